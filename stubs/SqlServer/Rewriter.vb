' Stands in for SQL Server's T-SQL parser: a tokenizer that splits a batch into statements and
' rewrites each T-SQL statement into PostgreSQL text (names, literals, TOP, CONVERT, types ...).
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Enum LoaiToken
    Tu          ' word: keyword, name or function
    Ten         ' [bracketed] or "quoted" name
    Chuoi       ' 'string' or N'string'
    So          ' number
    ThamSo      ' @name
    DauCau      ' punctuation / operator
    Tho         ' raw PostgreSQL text produced by a rewrite
End Enum

Public Class Token
    Public Loai As LoaiToken
    Public GiaTri As String     ' word / name / string value / operator text
    Public Truoc As String = "" ' whitespace and comments before the token

    Public Sub New(loai As LoaiToken, giatri As String, Optional truoc As String = "")
        Me.Loai = loai : Me.GiaTri = giatri : Me.Truoc = truoc
    End Sub

    Public Function La(ParamArray tu() As String) As Boolean
        If Loai <> LoaiToken.Tu AndAlso Loai <> LoaiToken.DauCau Then Return False
        For Each t In tu
            If String.Equals(GiaTri, t, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    Public ReadOnly Property Ma As String
        Get
            Select Case Loai
                ' Bracketed and double-quoted names both become lowercase PostgreSQL identifiers,
                ' whereas SQL Server reads "..." as a string rather than a name when
                ' QUOTED_IDENTIFIER is OFF.
                Case LoaiToken.Ten : Return """" & GiaTri.ToLowerInvariant().Replace("""", """""") & """"
                Case LoaiToken.Chuoi : Return "'" & GiaTri.Replace("'", "''") & "'"
                Case LoaiToken.ThamSo : Return "@" & GiaTri
                Case LoaiToken.Tu
                    If GiaTri.Any(Function(c) AscW(c) > 127) Then Return """" & GiaTri.ToLowerInvariant() & """"
                    Return GiaTri
                Case Else : Return GiaTri
            End Select
        End Get
    End Property
End Class

' One statement of a batch, or an IF / BEGIN…END block around others.
Public Class CauLenh
    Public Tokens As New List(Of Token)
    Public DieuKien As List(Of Token)    ' IF condition
    Public Thi As CauLenh                 ' IF body
    Public NguocLai As CauLenh            ' ELSE body
    Public Khoi As List(Of CauLenh)       ' BEGIN … END
End Class

Public Module Rewriter

    Private ReadOnly rePM As New Regex("^(\s*\d{1,4}[/.-]\d{1,2}[/.-]\d{1,4}\s+)(1[3-9]|2[0-4])(:[0-5]\d(:[0-5]\d(\.\d+)?)?)\s*[AaPp][Mm]\s*$")

    ' ---------------------------------------------------------------- tokenizer
    Public Function Tach(sql As String) As List(Of Token)
        Dim kq As New List(Of Token)
        Dim i = 0, n = sql.Length
        Dim truoc As New StringBuilder
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then
                truoc.Append(c) : i += 1 : Continue While
            End If
            If c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                Dim e = sql.IndexOf(ChrW(10), i) : If e < 0 Then e = n
                truoc.Append(" "c) : i = e : Continue While
            End If
            If c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2) : If e < 0 Then e = n - 2
                truoc.Append(" "c) : i = e + 2 : Continue While
            End If
            Dim tr = truoc.ToString() : truoc.Clear()
            If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder : i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                        i += 1 : Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                kq.Add(New Token(LoaiToken.Chuoi, sb.ToString(), tr))
            ElseIf c = "["c OrElse c = """"c Then
                Dim dong = If(c = "["c, "]"c, """"c)
                Dim sb As New StringBuilder : i += 1
                While i < n
                    If sql(i) = dong Then
                        If i + 1 < n AndAlso sql(i + 1) = dong Then sb.Append(dong) : i += 2 : Continue While
                        i += 1 : Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                kq.Add(New Token(LoaiToken.Ten, sb.ToString(), tr))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim s = i
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                End If
                kq.Add(New Token(LoaiToken.So, sql.Substring(s, i - s), tr))
            ElseIf c = "@"c Then
                Dim s = i + 1 : i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c) : i += 1 : End While
                kq.Add(New Token(LoaiToken.ThamSo, sql.Substring(s, i - s), tr))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim s = i
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c OrElse Char.GetUnicodeCategory(sql(i)) = UnicodeCategory.NonSpacingMark) : i += 1 : End While
                kq.Add(New Token(LoaiToken.Tu, sql.Substring(s, i - s), tr))
            Else
                Dim hai = If(i + 1 < n, sql.Substring(i, 2), "")
                If hai = "<=" OrElse hai = ">=" OrElse hai = "<>" OrElse hai = "!=" OrElse hai = "::" OrElse hai = "||" OrElse hai = "!<" OrElse hai = "!>" Then
                    kq.Add(New Token(LoaiToken.DauCau, hai, tr)) : i += 2
                Else
                    kq.Add(New Token(LoaiToken.DauCau, c.ToString(), tr)) : i += 1
                End If
            End If
        End While
        Return kq
    End Function

    Public Function Ghep(ts As IEnumerable(Of Token)) As String
        Dim sb As New StringBuilder
        For Each t In ts
            If sb.Length > 0 Then sb.Append(If(t.Truoc = "", If(CanCach(sb, t), " ", ""), t.Truoc))
            sb.Append(t.Ma)
        Next
        Return sb.ToString()
    End Function

    Private Function CanCach(sb As StringBuilder, t As Token) As Boolean
        If t.Loai = LoaiToken.Tho Then Return True
        Dim cuoi = sb(sb.Length - 1)
        Dim dau = t.Ma(0)
        Return (Char.IsLetterOrDigit(cuoi) OrElse cuoi = "_"c OrElse cuoi = """"c OrElse cuoi = "'"c) AndAlso
               (Char.IsLetterOrDigit(dau) OrElse dau = "_"c OrElse dau = """"c OrElse dau = "'"c)
    End Function

    ' ---------------------------------------------------------------- statement splitting
    Private ReadOnly MoDau As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "ALTER", "DROP", "CREATE", "BACKUP", "RESTORE",
        "USE", "IF", "ELSE", "BEGIN", "END", "SET", "DECLARE", "PRINT", "EXEC", "EXECUTE", "TRUNCATE", "COMMIT", "ROLLBACK", "GRANT", "WHILE", "RETURN"}

    Public Function ChiaCauLenh(ts As List(Of Token)) As List(Of CauLenh)
        ' flat segments first
        Dim doan As New List(Of List(Of Token))
        Dim cur As New List(Of Token)
        Dim sau = 0, caseSau = 0
        For k = 0 To ts.Count - 1
            Dim t = ts(k)
            If t.La("(") Then sau += 1
            If t.La(")") Then sau -= 1
            If t.La(";") AndAlso sau = 0 Then
                If cur.Count > 0 Then doan.Add(cur) : cur = New List(Of Token)
                caseSau = 0
                Continue For
            End If
            Dim batDau = False
            If sau = 0 AndAlso cur.Count > 0 Then
                Dim dau = cur(0).GiaTri.ToUpperInvariant()
                Dim tr = cur(cur.Count - 1)
                If cur.Count = 1 AndAlso cur(0).La("BEGIN") Then
                    batDau = Not t.La("TRAN", "TRANSACTION")
                ElseIf cur.Count = 1 AndAlso cur(0).La("END", "ELSE") Then
                    batDau = True
                ElseIf t.Loai = LoaiToken.Tu AndAlso MoDau.Contains(t.GiaTri.ToUpperInvariant()) Then
                    Select Case t.GiaTri.ToUpperInvariant()
                        Case "END", "ELSE"
                            batDau = (caseSau = 0)
                        Case "SELECT"
                            batDau = dau = "IF" OrElse Not (dau = "INSERT" OrElse dau = "CREATE" OrElse dau = "ALTER" OrElse tr.La("UNION", "ALL", "EXCEPT", "INTERSECT", "AS"))
                        Case "SET"
                            batDau = Not (dau = "UPDATE" OrElse dau = "ALTER" OrElse dau = "CREATE")
                        Case "INSERT", "UPDATE", "DELETE"
                            batDau = Not tr.La("ON", "FOR", "AFTER", "OF", ",") AndAlso Not (dau = "CREATE" AndAlso cur.Count > 1 AndAlso cur(1).La("TRIGGER"))
                        Case "DROP"
                            batDau = Not (dau = "ALTER" AndAlso cur.Count > 1 AndAlso cur(1).La("TABLE"))
                        Case "IF"
                            batDau = Not tr.La("TABLE", "VIEW", "DATABASE", "INDEX", "SCHEMA", "FUNCTION", "PROCEDURE", "EXTENSION", "SEQUENCE", "TRIGGER", "COLUMN", "CONSTRAINT")
                        Case "ROLLBACK"
                            batDau = Not tr.La("WITH")
                        Case Else
                            batDau = True
                    End Select
                End If
            End If
            If batDau Then doan.Add(cur) : cur = New List(Of Token) : caseSau = 0
            If t.La("CASE") Then caseSau += 1
            If t.La("END") AndAlso caseSau > 0 Then caseSau -= 1
            cur.Add(t)
        Next
        If cur.Count > 0 Then doan.Add(cur)
        Dim vt = 0
        Dim kq As New List(Of CauLenh)
        While vt < doan.Count
            Dim c = DocCau(doan, vt)
            If c IsNot Nothing Then kq.Add(c)
        End While
        Return kq
    End Function

    Private Function DocCau(doan As List(Of List(Of Token)), ByRef vt As Integer) As CauLenh
        Dim d = doan(vt) : vt += 1
        If d(0).La("IF") Then
            Dim c As New CauLenh With {.DieuKien = d.Skip(1).ToList()}
            If vt < doan.Count Then c.Thi = DocCau(doan, vt)
            If vt < doan.Count AndAlso doan(vt)(0).La("ELSE") AndAlso doan(vt).Count = 1 Then
                vt += 1
                If vt < doan.Count Then c.NguocLai = DocCau(doan, vt)
            End If
            Return c
        End If
        If d(0).La("BEGIN") AndAlso d.Count = 1 Then
            Dim c As New CauLenh With {.Khoi = New List(Of CauLenh)}
            While vt < doan.Count AndAlso Not (doan(vt)(0).La("END") AndAlso doan(vt).Count = 1)
                Dim con = DocCau(doan, vt)
                If con IsNot Nothing Then c.Khoi.Add(con)
            End While
            vt += 1
            Return c
        End If
        If d(0).La("ELSE", "END") AndAlso d.Count = 1 Then Return Nothing
        Return New CauLenh With {.Tokens = d}
    End Function

    ' ---------------------------------------------------------------- parameters
    Public Function ThayThamSo(ts As List(Of Token), thamSo As Dictionary(Of String, Object)) As List(Of Token)
        If thamSo Is Nothing OrElse thamSo.Count = 0 Then Return ts
        Dim kq As New List(Of Token)
        For Each t In ts
            Dim v As Object = Nothing
            If t.Loai = LoaiToken.ThamSo AndAlso thamSo.TryGetValue(t.GiaTri.ToLowerInvariant(), v) Then
                kq.Add(GiaTriToken(v, t.Truoc))
            Else
                kq.Add(t)
            End If
        Next
        Return kq
    End Function

    Public Function GiaTriToken(v As Object, truoc As String) As Token
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return New Token(LoaiToken.Tu, "NULL", truoc)
        If TypeOf v Is String Then Return New Token(LoaiToken.Chuoi, CStr(v), truoc)
        If TypeOf v Is Boolean Then Return New Token(LoaiToken.So, If(CBool(v), "1", "0"), truoc)
        If TypeOf v Is DateTime Then Return New Token(LoaiToken.Tho, "timestamp '" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture) & "'", truoc)
        If TypeOf v Is Double OrElse TypeOf v Is Single Then
            Dim d = Convert.ToDouble(v)
            Return New Token(LoaiToken.Tho, "(" & d.ToString("R", CultureInfo.InvariantCulture) & ")::float8", truoc)
        End If
        If TypeOf v Is Decimal Then Return New Token(LoaiToken.Tho, "(" & CDec(v).ToString(CultureInfo.InvariantCulture) & ")", truoc)
        If TypeOf v Is Byte() Then Return New Token(LoaiToken.Tho, "'\x" & Convert.ToHexString(CType(v, Byte())) & "'::bytea", truoc)
        If TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then
            Dim l = Convert.ToInt64(v)
            Return New Token(LoaiToken.Tho, If(l < 0, "(" & l & ")", l.ToString()), truoc)
        End If
        Return New Token(LoaiToken.Chuoi, Convert.ToString(v, CultureInfo.InvariantCulture), truoc)
    End Function

    ' ---------------------------------------------------------------- names as written (result column names)
    Private ReadOnly TuKhoa As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "select", "from", "where", "and", "or", "not", "as", "on", "join", "inner", "left", "right", "outer", "cross", "full",
        "group", "order", "by", "having", "case", "when", "then", "else", "end", "in", "is", "null", "insert", "into",
        "values", "update", "set", "delete", "create", "alter", "drop", "table", "view", "primary", "key", "default",
        "identity", "int", "bigint", "smallint", "tinyint", "nvarchar", "varchar", "nchar", "char", "datetime", "float",
        "money", "decimal", "numeric", "bit", "date", "go", "constraint", "unique", "references", "foreign", "sum", "count",
        "convert", "cast", "max", "min", "avg", "isnull", "coalesce", "distinct", "top", "union", "all", "asc", "desc",
        "between", "like", "exists", "round", "month", "year", "day", "ltrim", "rtrim", "str", "len", "getdate", "dbo"}

    Public Sub GhiTen(ts As IEnumerable(Of Token), tenGoc As Dictionary(Of String, String))
        ' aliases (after AS) and [bracketed] names first: SQL Server returns them as written
        Dim ds = ts.ToList()
        Dim biDanh As New HashSet(Of String)
        For k = 0 To ds.Count - 1
            Dim t = ds(k)
            If t.Loai = LoaiToken.Ten OrElse (t.Loai = LoaiToken.Tu AndAlso k > 0 AndAlso ds(k - 1).La("AS")) Then
                Dim l = t.GiaTri.ToLowerInvariant()
                If biDanh.Add(l) OrElse Not tenGoc.ContainsKey(l) Then tenGoc(l) = t.GiaTri
            End If
        Next
        For Each t In ds
            If t.Loai = LoaiToken.Tu AndAlso Not TuKhoa.Contains(t.GiaTri) Then
                Dim l = t.GiaTri.ToLowerInvariant()
                If biDanh.Contains(l) Then Continue For
                Dim cu As String = Nothing
                If Not tenGoc.TryGetValue(l, cu) OrElse (cu = l AndAlso t.GiaTri <> l) Then tenGoc(l) = t.GiaTri
            End If
        Next
    End Sub

    ' ---------------------------------------------------------------- rewriting one statement
    Public Function Doi(ts0 As List(Of Token)) As String
        Return Ghep(DoiTokens(ts0))
    End Function

    Public Function DoiTokens(ts0 As List(Of Token)) As List(Of Token)
        Dim ts As New List(Of Token)(ts0)
        Dim laDDL = ts.Count > 1 AndAlso ts(0).La("CREATE", "ALTER") AndAlso ts(1).La("TABLE")
        Dim i = 0
        While i < ts.Count
            Dim t = ts(i)
            Dim sau1 = If(i + 1 < ts.Count, ts(i + 1), Nothing)
            ' dbo. / [dbo]. prefixes
            If (t.Loai = LoaiToken.Tu OrElse t.Loai = LoaiToken.Ten) AndAlso t.GiaTri.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso sau1 IsNot Nothing AndAlso sau1.La(".") Then
                Dim tr = t.Truoc
                ts.RemoveRange(i, 2)
                If i < ts.Count Then ts(i) = New Token(ts(i).Loai, ts(i).GiaTri, tr)
                Continue While
            End If
            ' sys.databases
            If t.La("sys") AndAlso sau1 IsNot Nothing AndAlso sau1.La(".") AndAlso i + 2 < ts.Count AndAlso ts(i + 2).GiaTri.Equals("databases", StringComparison.OrdinalIgnoreCase) Then
                ts.RemoveRange(i, 3)
                ' The replacement has only name and database_id, whereas SQL Server's
                ' sys.databases has many more columns, so a query on any other column fails here.
                ts.Insert(i, New Token(LoaiToken.Tho, "(SELECT datname::citext AS name, oid::int AS database_id FROM pg_database WHERE NOT datistemplate) AS databases", t.Truoc))
                i += 1 : Continue While
            End If
            ' date strings with a 24-hour time and AM/PM
            If t.Loai = LoaiToken.Chuoi Then
                Dim m = rePM.Match(t.GiaTri)
                If m.Success Then ts(i) = New Token(LoaiToken.Chuoi, m.Groups(1).Value & m.Groups(2).Value & m.Groups(3).Value, t.Truoc)
            End If
            ' < = , > = , ! =
            If t.La("<", ">", "!") AndAlso sau1 IsNot Nothing AndAlso sau1.La("=") Then
                ts(i) = New Token(LoaiToken.DauCau, t.GiaTri & "=", t.Truoc) : ts.RemoveAt(i + 1)
                Continue While
            End If
            If t.La("!<") Then ts(i) = New Token(LoaiToken.DauCau, ">=", t.Truoc)
            If t.La("!>") Then ts(i) = New Token(LoaiToken.DauCau, "<=", t.Truoc)
            If t.Loai = LoaiToken.Tu Then
                Dim w = t.GiaTri.ToUpperInvariant()
                Dim truocLa = If(i > 0, ts(i - 1), Nothing)
                Dim laHam = sau1 IsNot Nothing AndAlso sau1.La("(")
                Select Case w
                    Case "TOP"
                        If truocLa IsNot Nothing AndAlso truocLa.La("SELECT", "DISTINCT") Then
                            If DoiTop(ts, i) Then Continue While
                        End If
                    Case "CONVERT"
                        If laHam Then DoiConvert(ts, i)
                    Case "CAST"
                        If laHam Then DoiCast(ts, i)
                    Case "ISNULL"
                        ' SQL Server's ISNULL gives the type of its first argument and cuts the
                        ' second to fit it, while coalesce picks a common type, so a longer
                        ' replacement value is not truncated here.
                        If laHam Then ts(i) = New Token(LoaiToken.Tu, "coalesce", t.Truoc)
                    Case "SUM"
                        If laHam Then ts(i) = New Token(LoaiToken.Tu, "tds_sum", t.Truoc)
                    Case "COUNT", "COUNT_BIG"
                        If laHam Then
                            Dim d = TimDong(ts, i + 1)
                            If d > 0 AndAlso Not (d + 1 < ts.Count AndAlso ts(d + 1).La("OVER")) Then
                                ts(i) = New Token(LoaiToken.Tu, "count", t.Truoc)
                                If w = "COUNT" Then ts.Insert(d + 1, New Token(LoaiToken.Tho, "::int", ""))
                            End If
                        End If
                    Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                        If laHam AndAlso i + 2 < ts.Count AndAlso ts(i + 2).Loai = LoaiToken.Tu Then
                            ts(i + 2) = New Token(LoaiToken.Chuoi, ts(i + 2).GiaTri.ToLowerInvariant(), ts(i + 2).Truoc)
                        End If
                        ' DATENAME becomes datepart, so a month or weekday comes back as a number
                        ' here, whereas SQL Server's DATENAME returns it as character text such as
                        ' the month's name.
                        If w = "DATENAME" Then ts(i) = New Token(LoaiToken.Tu, "datepart", t.Truoc)
                    Case "DELETE"
                        If i = 0 AndAlso sau1 IsNot Nothing AndAlso Not sau1.La("FROM") Then
                            ts.Insert(i + 1, New Token(LoaiToken.Tu, "FROM", " "))
                        End If
                    Case "INSERT"
                        If i = 0 AndAlso sau1 IsNot Nothing AndAlso Not sau1.La("INTO") Then
                            ts.Insert(i + 1, New Token(LoaiToken.Tu, "INTO", " "))
                        End If
                    Case "CLUSTERED", "NONCLUSTERED"
                        ts.RemoveAt(i) : Continue While
                    Case "IDENTITY"
                        If laDDL Then DoiIdentity(ts, i)
                    Case "AS"
                        If laDDL AndAlso i >= 2 AndAlso ts(i - 2).La("(", ",") Then DoiCotTinh(ts, i)
                    Case "TEXTIMAGE_ON"
                        If laDDL AndAlso i + 1 < ts.Count Then ts.RemoveRange(i, 2) : Continue While
                    Case "ON"
                        If laDDL AndAlso sau1 IsNot Nothing AndAlso (sau1.Loai = LoaiToken.Ten OrElse sau1.La("PRIMARY")) AndAlso sau1.GiaTri.Equals("PRIMARY", StringComparison.OrdinalIgnoreCase) Then
                            ts.RemoveRange(i, 2) : Continue While
                        End If
                    Case "WITH"
                        If laDDL AndAlso sau1 IsNot Nothing AndAlso sau1.La("(") Then
                            Dim d = TimDong(ts, i + 1)
                            If d > 0 Then ts.RemoveRange(i, d - i + 1) : Continue While
                        End If
                    Case "PRIMARY", "UNIQUE"
                        If laDDL Then
                            Dim m = i + 1
                            If m < ts.Count AndAlso ts(m).La("KEY") Then m += 1
                            While m < ts.Count AndAlso ts(m).La("CLUSTERED", "NONCLUSTERED") : ts.RemoveAt(m) : End While
                            If m < ts.Count AndAlso ts(m).La("(") Then
                                Dim d = TimDong(ts, m)
                                For k = d - 1 To m + 1 Step -1
                                    If ts(k).La("ASC", "DESC") Then ts.RemoveAt(k)
                                Next
                            End If
                        End If
                    Case "OR"
                        If i = 1 AndAlso ts(0).La("CREATE") AndAlso sau1 IsNot Nothing AndAlso sau1.La("ALTER") Then
                            ts(i + 1) = New Token(LoaiToken.Tu, "REPLACE", sau1.Truoc)
                        End If
                End Select
            End If
            ' column types in CREATE TABLE / ALTER TABLE ADD
            If laDDL AndAlso (t.Loai = LoaiToken.Tu OrElse t.Loai = LoaiToken.Ten) AndAlso i >= 2 AndAlso i < ts.Count AndAlso ts(i) Is t AndAlso
               (ts(i - 1).Loai = LoaiToken.Ten OrElse ts(i - 1).Loai = LoaiToken.Tu) AndAlso
               ts(i - 2).La("(", ",", "ADD", "COLUMN", "TYPE") AndAlso LaKieu(t.GiaTri.ToUpperInvariant()) Then
                DoiKieu(ts, i)
            End If
            i += 1
        End While
        Return ts
    End Function

    Private Function TimDong(ts As List(Of Token), mo As Integer) As Integer
        Dim sau = 0
        For k = mo To ts.Count - 1
            If ts(k).La("(") Then sau += 1
            If ts(k).La(")") Then
                sau -= 1
                If sau = 0 Then Return k
            End If
        Next
        Return -1
    End Function

    Private Function DoiTop(ts As List(Of Token), i As Integer) As Boolean
        Dim n As String
        Dim het As Integer
        If i + 1 < ts.Count AndAlso ts(i + 1).Loai = LoaiToken.So Then
            n = ts(i + 1).GiaTri : het = i + 1
        ElseIf i + 1 < ts.Count AndAlso ts(i + 1).La("(") Then
            Dim d = TimDong(ts, i + 1)
            If d < 0 Then Return False
            n = Ghep(ts.GetRange(i + 2, d - i - 2)) : het = d
        Else
            Return False
        End If
        ' TOP n PERCENT is removed with no LIMIT put in its place, so every row comes back,
        ' whereas SQL Server returns only that percentage of them.
        Dim phanTram = het + 1 < ts.Count AndAlso ts(het + 1).La("PERCENT")
        If phanTram Then het += 1
        ts.RemoveRange(i, het - i + 1)
        If phanTram Then Return True
        ' LIMIT at the end of this SELECT (its closing bracket or the end of the statement)
        Dim sau = 0, k = i
        While k < ts.Count
            If ts(k).La("(") Then sau += 1
            If ts(k).La(")") Then
                If sau = 0 Then Exit While
                sau -= 1
            End If
            k += 1
        End While
        ts.Insert(k, New Token(LoaiToken.Tho, "LIMIT " & n, " "))
        Return True
    End Function

    Private ReadOnly KieuChuoi As String() = {"VARCHAR", "NVARCHAR", "CHAR", "NCHAR", "TEXT", "NTEXT", "SYSNAME", "CITEXT"}
    Private ReadOnly KieuNgay As String() = {"DATETIME", "SMALLDATETIME", "DATETIME2", "DATE"}
    Private ReadOnly KieuSo As String() = {"INT", "INTEGER", "BIGINT", "SMALLINT", "TINYINT", "BIT"}

    Private Function LaKieu(w As String) As Boolean
        Return KieuChuoi.Contains(w) OrElse KieuNgay.Contains(w) OrElse KieuSo.Contains(w) OrElse
               {"FLOAT", "REAL", "MONEY", "SMALLMONEY", "DECIMAL", "NUMERIC", "UNIQUEIDENTIFIER", "IMAGE", "VARBINARY", "BINARY", "TIME", "XML"}.Contains(w)
    End Function

    ' Replaces the SQL Server type starting at ts(i) (with its "(n)" arguments) by the PostgreSQL type.
    Private Sub DoiKieu(ts As List(Of Token), i As Integer)
        Dim w = ts(i).GiaTri.ToUpperInvariant()
        Dim het = i
        Dim doiSo As String = ""
        If i + 1 < ts.Count AndAlso ts(i + 1).La("(") Then
            het = TimDong(ts, i + 1)
            If het < 0 Then het = i
            doiSo = Ghep(ts.GetRange(i + 1, het - i))
        End If
        Dim moi As String
        Select Case w
            ' Character types lose their declared length, so over-long values are neither rejected
            ' nor cut, and CHAR/NCHAR values are not space-padded as SQL Server pads them.
            Case "VARCHAR", "NVARCHAR", "CHAR", "NCHAR", "TEXT", "NTEXT", "SYSNAME", "CITEXT" : moi = "citext"
            ' timestamp(3) keeps whole milliseconds, while SQL Server's datetime rounds to steps
            ' of .000, .003 and .007 seconds and smalldatetime rounds to the minute.
            Case "DATETIME", "SMALLDATETIME" : moi = "timestamp(3)"
            Case "DATETIME2" : moi = "timestamp" & doiSo
            Case "DATE" : moi = "date"
            Case "TIME" : moi = "time" & doiSo
            ' BIT and TINYINT widen to int, so a bit column keeps values other than 0 and 1 and a
            ' tinyint column keeps values outside 0 to 255; SQL Server stores any nonzero bit as 1
            ' and rejects out-of-range tinyint values.
            Case "BIT", "TINYINT", "INT", "INTEGER" : moi = "int"
            Case "SMALLINT" : moi = "smallint"
            Case "BIGINT" : moi = "bigint"
            Case "FLOAT" : moi = "float8"
            Case "REAL" : moi = "real"
            Case "MONEY", "SMALLMONEY" : moi = "numeric(19,4)"
            Case "DECIMAL", "NUMERIC" : moi = "numeric" & If(doiSo = "", "(18,0)", doiSo)
            Case "UNIQUEIDENTIFIER" : moi = "uuid"
            ' Binary lengths are dropped too, so BINARY(n) values are not zero-padded to n bytes
            ' as in SQL Server.
            Case "IMAGE", "VARBINARY", "BINARY" : moi = "bytea"
            Case "XML" : moi = "xml"
            Case Else : Return
        End Select
        Dim tr = ts(i).Truoc
        ts.RemoveRange(i, het - i + 1)
        ts.Insert(i, New Token(LoaiToken.Tho, moi, tr))
    End Sub

    Private Sub DoiIdentity(ts As List(Of Token), i As Integer)
        Dim tr = ts(i).Truoc
        Dim them = ""
        If i + 1 < ts.Count AndAlso ts(i + 1).La("(") Then
            Dim d = TimDong(ts, i + 1)
            Dim thamSo = Ghep(ts.GetRange(i + 2, d - i - 2)).Split(","c).Select(Function(x) x.Trim()).ToArray()
            If thamSo.Length = 2 Then them = " (START WITH " & thamSo(0) & " INCREMENT BY " & thamSo(1) & ")"
            ts.RemoveRange(i, d - i + 1)
        Else
            ts.RemoveAt(i)
        End If
        ts.Insert(i, New Token(LoaiToken.Tho, "GENERATED BY DEFAULT AS IDENTITY" & them, tr))
    End Sub

    ' Computed column "name AS othercolumn [PERSISTED]": a stored generated column of othercolumn's (already mapped) type.
    Private Sub DoiCotTinh(ts As List(Of Token), i As Integer)
        Dim nguon = ts(i + 1).GiaTri
        Dim k = Enumerable.Range(1, i - 2).FirstOrDefault(Function(x) ts(x - 1).La("(", ",") AndAlso ts(x).Loai <> LoaiToken.Chuoi AndAlso ts(x).GiaTri.Equals(nguon, StringComparison.OrdinalIgnoreCase))
        If k = 0 Then Return
        Dim het = If(i + 2 < ts.Count AndAlso ts(i + 2).La("PERSISTED"), i + 2, i + 1)
        Dim moi = ts(k + 1).GiaTri & " GENERATED ALWAYS AS (" & ts(i + 1).Ma & ") STORED"
        ts.RemoveRange(i, het - i + 1)
        ts.Insert(i, New Token(LoaiToken.Tho, moi, " "))
    End Sub

    ' CONVERT(type, expr [, style])
    Private Sub DoiConvert(ts As List(Of Token), i As Integer)
        Dim mo = i + 1
        Dim dong = TimDong(ts, mo)
        If dong < 0 Then Return
        Dim phan As New List(Of List(Of Token)) From {New List(Of Token)}
        Dim sau = 0
        For k = mo + 1 To dong - 1
            Dim t = ts(k)
            If t.La("(") Then sau += 1
            If t.La(")") Then sau -= 1
            If sau = 0 AndAlso t.La(",") Then phan.Add(New List(Of Token)) : Continue For
            phan(phan.Count - 1).Add(t)
        Next
        If phan.Count < 2 OrElse phan(0).Count = 0 Then Return
        Dim kieu = phan(0)(0).GiaTri.ToUpperInvariant()
        Dim doDai As String = Nothing
        ' With no length given, SQL Server's CONVERT to a character type cuts the result to 30
        ' characters; here a missing length means no cut at all.
        If phan(0).Count >= 4 AndAlso phan(0)(2).Loai = LoaiToken.So Then doDai = phan(0)(2).GiaTri
        Dim bieuThuc = DoiTokens(phan(1))
        Dim bt = Ghep(bieuThuc)
        Dim kieuDang = If(phan.Count > 2, Ghep(DoiTokens(phan(2))), "0")
        Dim laChuoi = bieuThuc.Count = 1 AndAlso bieuThuc(0).Loai = LoaiToken.Chuoi
        Dim moi As String
        If KieuChuoi.Contains(kieu) Then
            If laChuoi Then
                Dim s = bieuThuc(0).GiaTri
                If doDai IsNot Nothing AndAlso s.Length > CInt(doDai) Then s = s.Substring(0, CInt(doDai))
                moi = New Token(LoaiToken.Chuoi, s).Ma
            Else
                moi = "tds_varchar(" & bt & ", " & kieuDang & ")"
                If doDai IsNot Nothing Then moi = "left(" & moi & ", " & doDai & ")"
            End If
        ElseIf KieuNgay.Contains(kieu) Then
            moi = "tds_datetime(" & If(laChuoi, bt & "::text", bt) & ", " & kieuDang & ")"
            If kieu = "DATE" Then moi = "(" & moi & ")::date"
        ElseIf kieu = "BIGINT" Then
            ' PostgreSQL rounds a fractional value cast to bigint (2.7 gives 3), while SQL
            ' Server's CONVERT truncates it (2.7 gives 2).
            moi = "(" & bt & ")::bigint"
        ElseIf KieuSo.Contains(kieu) Then
            moi = "tds_int(" & If(laChuoi, bt & "::text", bt) & ")"
        ElseIf kieu = "FLOAT" OrElse kieu = "REAL" Then
            ' REAL also becomes float8 here, while SQL Server's real is a 4-byte single, so
            ' converted values keep more digits than SQL Server would.
            moi = "(" & bt & ")::float8"
        Else
            Dim tk = New List(Of Token)(phan(0))
            DoiKieu(tk, 0)
            moi = "CAST(" & bt & " AS " & Ghep(tk) & ")"
        End If
        Dim tr = ts(i).Truoc
        ts.RemoveRange(i, dong - i + 1)
        ts.Insert(i, New Token(LoaiToken.Tho, moi, tr))
    End Sub

    ' CAST(expr AS type): only the type needs mapping
    Private Sub DoiCast(ts As List(Of Token), i As Integer)
        Dim dong = TimDong(ts, i + 1)
        If dong < 0 Then Return
        Dim sau = 0
        For k = i + 2 To dong - 1
            If ts(k).La("(") Then sau += 1
            If ts(k).La(")") Then sau -= 1
            If sau = 0 AndAlso ts(k).La("AS") AndAlso k + 1 < dong Then
                Dim w = ts(k + 1).GiaTri.ToUpperInvariant()
                If KieuChuoi.Contains(w) Then
                    Dim h = k + 1
                    If h + 1 < ts.Count AndAlso ts(h + 1).La("(") Then h = TimDong(ts, h + 1)
                    Dim tr = ts(k + 1).Truoc
                    ' The declared length is discarded when text replaces the type, so CAST(x AS
                    ' varchar(3)) is not cut to 3 characters as SQL Server would cut it.
                    ts.RemoveRange(k + 1, h - k)
                    ts.Insert(k + 1, New Token(LoaiToken.Tho, "text", tr))
                ElseIf LaKieu(w) Then
                    DoiKieu(ts, k + 1)
                End If
                Exit For
            End If
        Next
    End Sub

End Module
