' Stand-in for DevExpress WinForms (DevExpress.Data.Filtering): the filter-criteria text that the grid's
' filter row produces and that a report's FilterString takes, e.g.
'   Contains([Tên mặt hàng], 'abc') And [Mã] = 'x' And StartsWith([Ghi chú], 'a') And [SL] >= 2
' CriteriaOperator.Parse reads such a text; Fit(row) evaluates it on a DataRow / DataRowView / dictionary,
' ToRowFilter() turns it into a DataView.RowFilter expression.

Namespace DevExpress.Data.Filtering

    ''' <summary>
    ''' Parses filter text into a tree built from this one class, with the node kind held in the
    ''' Kind string, unlike DevExpress, where each node kind is its own subclass of an abstract
    ''' CriteriaOperator. CriteriaParser builds the tree by recursive descent: Or binds loosest,
    ''' then And, then Not, then comparisons, and operands bind tightest. Evaluate and the Fit
    ''' overloads walk the tree against a function that looks up a field by name. ToRowFilter prints
    ''' the tree as DataView text and ToString prints it as criteria text. The DevExpress class
    ''' itself has no Fit or ToRowFilter members.
    ''' </summary>
    Public Class CriteriaOperator
        ' Node kinds: "and", "or", "not", "cmp" (Op), "func" (Op = name), "field", "value"
        Public Kind As String
        Public Op As String
        Public Name As String
        Public Value As Object
        Public Operands As New List(Of CriteriaOperator)

        Public Shared Function Parse(text As String) As CriteriaOperator
            If text Is Nothing OrElse text.Trim() = "" Then Return Nothing
            Dim p As New CriteriaParser(text)
            Dim r As CriteriaOperator = p.ParseExpression()
            p.ExpectEnd()
            Return r
        End Function

        ' Joins criteria with And, skipping empty ones.
        Public Shared Function [And](ParamArray items As CriteriaOperator()) As CriteriaOperator
            Dim list As New List(Of CriteriaOperator)
            For Each c As CriteriaOperator In items
                If c IsNot Nothing Then list.Add(c)
            Next
            If list.Count = 0 Then Return Nothing
            If list.Count = 1 Then Return list(0)
            Dim r As New CriteriaOperator With {.Kind = "and"}
            r.Operands.AddRange(list)
            Return r
        End Function

        ' True when the row passes the criteria; getValue returns a field's value by name.
        Public Function Fit(getValue As Func(Of String, Object)) As Boolean
            Return ToBool(Evaluate(getValue))
        End Function

        Public Function Fit(row As DataRow) As Boolean
            Return Fit(Function(n As String) If(row.Table.Columns.Contains(n), row(n), Nothing))
        End Function

        Public Function Fit(row As DataRowView) As Boolean
            Return Fit(row.Row)
        End Function

        Public Function Fit(values As IDictionary(Of String, Object)) As Boolean
            Return Fit(Function(n As String) If(values.ContainsKey(n), values(n), Nothing))
        End Function

        ' Evaluates the criteria text directly against a row (empty text lets every row pass).
        Public Shared Function Fit(criteria As String, row As DataRow) As Boolean
            Dim c As CriteriaOperator = Parse(criteria)
            If c Is Nothing Then Return True
            Return c.Fit(row)
        End Function

        Public Function Evaluate(getValue As Func(Of String, Object)) As Object
            Select Case Kind
                Case "value"
                    Return Value
                Case "field"
                    Return getValue(Name)
                Case "and"
                    For Each o As CriteriaOperator In Operands
                        If Not ToBool(o.Evaluate(getValue)) Then Return False
                    Next
                    Return True
                Case "or"
                    For Each o As CriteriaOperator In Operands
                        If ToBool(o.Evaluate(getValue)) Then Return True
                    Next
                    Return False
                Case "not"
                    Return Not ToBool(Operands(0).Evaluate(getValue))
                Case "isnull"
                    Return IsNullValue(Operands(0).Evaluate(getValue))
                Case "cmp"
                    Dim a As Object = Operands(0).Evaluate(getValue)
                    Dim b As Object = Operands(1).Evaluate(getValue)
                    If Op = "like" Then
                        If IsNullValue(a) OrElse IsNullValue(b) Then Return False
                        Return LikeMatch(Text(a), Text(b))
                    End If
                    If IsNullValue(a) OrElse IsNullValue(b) Then
                        If Op = "=" Then Return IsNullValue(a) AndAlso IsNullValue(b)
                        If Op = "<>" Then Return Not (IsNullValue(a) AndAlso IsNullValue(b))
                        Return False
                    End If
                    Dim c As Integer = CompareValues(a, b)
                    Select Case Op
                        Case "=" : Return c = 0
                        Case "<>" : Return c <> 0
                        Case "<" : Return c < 0
                        Case "<=" : Return c <= 0
                        Case ">" : Return c > 0
                        Case ">=" : Return c >= 0
                    End Select
                    Return False
                Case "func"
                    Dim args As New List(Of Object)
                    For Each o As CriteriaOperator In Operands
                        args.Add(o.Evaluate(getValue))
                    Next
                    ' Only the functions listed here can be evaluated, and any other name reaches
                    ' the throw below. DevExpress criteria can also evaluate many other functions,
                    ' such as Iif, Concat and Substring.
                    Select Case Op
                        Case "contains", "startswith", "endswith"
                            If IsNullValue(args(0)) OrElse IsNullValue(args(1)) Then Return False
                            Dim s As String = Text(args(0)).ToLowerInvariant()
                            Dim t As String = Text(args(1)).ToLowerInvariant()
                            If Op = "contains" Then Return s.Contains(t)
                            If Op = "startswith" Then Return s.StartsWith(t, StringComparison.Ordinal)
                            Return s.EndsWith(t, StringComparison.Ordinal)
                        Case "isnullorempty"
                            Return IsNullValue(args(0)) OrElse Text(args(0)) = ""
                        Case "isnull"
                            If args.Count > 1 Then Return If(IsNullValue(args(0)), args(1), args(0))
                            Return IsNullValue(args(0))
                        Case "lower"
                            Return If(IsNullValue(args(0)), Nothing, Text(args(0)).ToLowerInvariant())
                        Case "upper"
                            Return If(IsNullValue(args(0)), Nothing, Text(args(0)).ToUpperInvariant())
                        Case "trim"
                            Return If(IsNullValue(args(0)), Nothing, Text(args(0)).Trim())
                        Case "len"
                            Return If(IsNullValue(args(0)), Nothing, CObj(Text(args(0)).Length))
                    End Select
                    Throw New InvalidOperationException("Criteria function not supported: " & Name)
                Case "in"
                    Dim a As Object = Operands(0).Evaluate(getValue)
                    If IsNullValue(a) Then Return False
                    For i As Integer = 1 To Operands.Count - 1
                        Dim b As Object = Operands(i).Evaluate(getValue)
                        If Not IsNullValue(b) AndAlso CompareValues(a, b) = 0 Then Return True
                    Next
                    Return False
                Case "between"
                    Dim a As Object = Operands(0).Evaluate(getValue)
                    Dim lo As Object = Operands(1).Evaluate(getValue)
                    Dim hi As Object = Operands(2).Evaluate(getValue)
                    If IsNullValue(a) OrElse IsNullValue(lo) OrElse IsNullValue(hi) Then Return False
                    Return CompareValues(a, lo) >= 0 AndAlso CompareValues(a, hi) <= 0
            End Select
            Return Nothing
        End Function

        ' The same criteria as a DataView.RowFilter / DataTable.Select expression.
        Public Function ToRowFilter() As String
            Select Case Kind
                Case "value"
                    Return RowFilterLiteral(Value)
                Case "field"
                    Return FieldRef(Name)
                Case "and", "or"
                    Dim parts As New List(Of String)
                    For Each o As CriteriaOperator In Operands
                        parts.Add("(" & o.ToRowFilter() & ")")
                    Next
                    Return String.Join(If(Kind = "and", " AND ", " OR "), parts)
                Case "not"
                    Return "NOT (" & Operands(0).ToRowFilter() & ")"
                Case "isnull"
                    Return Operands(0).ToRowFilter() & " IS NULL"
                Case "cmp"
                    If Op = "like" Then Return Operands(0).ToRowFilter() & " LIKE " & Operands(1).ToRowFilter()
                    Return Operands(0).ToRowFilter() & " " & Op & " " & Operands(1).ToRowFilter()
                Case "func"
                    Select Case Op
                        Case "contains", "startswith", "endswith"
                            Dim f As String = "CONVERT(" & Operands(0).ToRowFilter() & ", 'System.String')"
                            Dim t As String = LikeEscape(Text(Operands(1).Value))
                            If Op = "contains" Then t = "%" & t & "%"
                            If Op = "startswith" Then t &= "%"
                            If Op = "endswith" Then t = "%" & t
                            Return f & " LIKE '" & t & "'"
                        Case "isnullorempty"
                            Return "ISNULL(CONVERT(" & Operands(0).ToRowFilter() & ", 'System.String'), '') = ''"
                        Case "isnull"
                            If Operands.Count > 1 Then Return "ISNULL(" & Operands(0).ToRowFilter() & ", " & Operands(1).ToRowFilter() & ")"
                            Return Operands(0).ToRowFilter() & " IS NULL"
                        Case "len"
                            Return "LEN(" & Operands(0).ToRowFilter() & ")"
                        Case "trim"
                            Return "TRIM(" & Operands(0).ToRowFilter() & ")"
                    End Select
                    Throw New InvalidOperationException("Criteria function not supported: " & Name)
                Case "in"
                    Dim parts As New List(Of String)
                    For i As Integer = 1 To Operands.Count - 1
                        parts.Add(Operands(i).ToRowFilter())
                    Next
                    Return Operands(0).ToRowFilter() & " IN (" & String.Join(", ", parts) & ")"
                Case "between"
                    Return "(" & Operands(0).ToRowFilter() & " >= " & Operands(1).ToRowFilter() & " AND " &
                        Operands(0).ToRowFilter() & " <= " & Operands(2).ToRowFilter() & ")"
            End Select
            Return ""
        End Function

        Public Shared Function ToRowFilter(criteria As String) As String
            Dim c As CriteriaOperator = Parse(criteria)
            If c Is Nothing Then Return ""
            Return c.ToRowFilter()
        End Function

        ' Criteria text in the product's own syntax.
        Public Overrides Function ToString() As String
            Select Case Kind
                Case "value"
                    Return Literal(Value)
                Case "field"
                    Return "[" & Name & "]"
                Case "and", "or"
                    Dim parts As New List(Of String)
                    For Each o As CriteriaOperator In Operands
                        Dim s As String = o.ToString()
                        If o.Kind = "and" OrElse o.Kind = "or" Then s = "(" & s & ")"
                        parts.Add(s)
                    Next
                    Return String.Join(If(Kind = "and", " And ", " Or "), parts)
                Case "not"
                    Return "Not " & Operands(0).ToString()
                Case "isnull"
                    Return Operands(0).ToString() & " Is Null"
                Case "cmp"
                    Return Operands(0).ToString() & " " & If(Op = "like", "Like", Op) & " " & Operands(1).ToString()
                Case "func"
                    Dim parts As New List(Of String)
                    For Each o As CriteriaOperator In Operands
                        parts.Add(o.ToString())
                    Next
                    Return Name & "(" & String.Join(", ", parts) & ")"
                Case "in"
                    Dim parts As New List(Of String)
                    For i As Integer = 1 To Operands.Count - 1
                        parts.Add(Operands(i).ToString())
                    Next
                    Return Operands(0).ToString() & " In (" & String.Join(", ", parts) & ")"
                Case "between"
                    Return Operands(0).ToString() & " Between(" & Operands(1).ToString() & ", " & Operands(2).ToString() & ")"
            End Select
            Return ""
        End Function

        ' ----- helpers -----
        Friend Shared Function Field(name As String) As CriteriaOperator
            Return New CriteriaOperator With {.Kind = "field", .Name = name}
        End Function

        Friend Shared Function Constant(v As Object) As CriteriaOperator
            Return New CriteriaOperator With {.Kind = "value", .Value = v}
        End Function

        Friend Shared Function Func(name As String, ParamArray args As CriteriaOperator()) As CriteriaOperator
            Dim r As New CriteriaOperator With {.Kind = "func", .Name = name, .Op = name.ToLowerInvariant()}
            r.Operands.AddRange(args)
            Return r
        End Function

        Friend Shared Function Compare(op As String, a As CriteriaOperator, b As CriteriaOperator) As CriteriaOperator
            Dim r As New CriteriaOperator With {.Kind = "cmp", .Op = op}
            r.Operands.Add(a)
            r.Operands.Add(b)
            Return r
        End Function

        Friend Shared Function IsNullValue(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function

        Private Shared Function Text(v As Object) As String
            If IsNullValue(v) Then Return ""
            Return Convert.ToString(v, Globalization.CultureInfo.CurrentCulture)
        End Function

        Private Shared Function ToBool(v As Object) As Boolean
            If IsNullValue(v) Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            Return Convert.ToBoolean(v)
        End Function

        Private Shared Function IsNumber(v As Object) As Boolean
            Return TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse
                TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is SByte OrElse
                TypeOf v Is UShort OrElse TypeOf v Is UInteger OrElse TypeOf v Is ULong
        End Function

        Friend Shared Function CompareValues(a As Object, b As Object) As Integer
            If IsNumber(a) OrElse IsNumber(b) Then
                Dim x, y As Decimal
                If Decimal.TryParse(Convert.ToString(a, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, x) AndAlso
                   Decimal.TryParse(Convert.ToString(b, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, y) Then
                    Return x.CompareTo(y)
                End If
                Dim dx, dy As Double
                If Double.TryParse(Convert.ToString(a, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, dx) AndAlso
                   Double.TryParse(Convert.ToString(b, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, dy) Then
                    Return dx.CompareTo(dy)
                End If
            End If
            If TypeOf a Is DateTime OrElse TypeOf b Is DateTime Then
                Dim da, db As DateTime
                If DateTime.TryParse(Convert.ToString(a), da) AndAlso DateTime.TryParse(Convert.ToString(b), db) Then Return da.CompareTo(db)
            End If
            If TypeOf a Is Boolean OrElse TypeOf b Is Boolean Then
                Return ToBool(a).CompareTo(ToBool(b))
            End If
            Return String.Compare(Text(a), Text(b), StringComparison.CurrentCultureIgnoreCase)
        End Function

        Private Shared Function LikeMatch(s As String, pattern As String) As Boolean
            Dim re As String = "^" & System.Text.RegularExpressions.Regex.Escape(pattern).Replace("%", ".*").Replace("_", ".") & "$"
            Return System.Text.RegularExpressions.Regex.IsMatch(s, re, System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Singleline)
        End Function

        Private Shared Function LikeEscape(s As String) As String
            Dim sb As New System.Text.StringBuilder
            For Each ch As Char In s
                Select Case ch
                    Case "*"c, "%"c, "["c, "]"c
                        sb.Append("[").Append(ch).Append("]")
                    Case "'"c
                        sb.Append("''")
                    Case Else
                        sb.Append(ch)
                End Select
            Next
            Return sb.ToString()
        End Function

        Private Shared Function FieldRef(name As String) As String
            Return "[" & name.Replace("\", "\\").Replace("]", "\]") & "]"
        End Function

        Private Shared Function RowFilterLiteral(v As Object) As String
            If IsNullValue(v) Then Return "NULL"
            If TypeOf v Is String Then Return "'" & CStr(v).Replace("'", "''") & "'"
            If TypeOf v Is DateTime Then Return "#" & CDate(v).ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#"
            If TypeOf v Is Boolean Then Return If(CBool(v), "TRUE", "FALSE")
            Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Literal(v As Object) As String
            If IsNullValue(v) Then Return "Null"
            If TypeOf v Is String Then Return "'" & CStr(v).Replace("'", "''") & "'"
            If TypeOf v Is DateTime Then Return "#" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#"
            If TypeOf v Is Boolean Then Return If(CBool(v), "True", "False")
            Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

    ' Recursive-descent reader of the criteria text.
    Friend Class CriteriaParser
        Private ReadOnly s As String
        Private pos As Integer

        Public Sub New(text As String)
            s = text
        End Sub

        Private Sub SkipWs()
            While pos < s.Length AndAlso Char.IsWhiteSpace(s(pos))
                pos += 1
            End While
        End Sub

        Private Function PeekWord() As String
            SkipWs()
            Dim p As Integer = pos
            While p < s.Length AndAlso (Char.IsLetterOrDigit(s(p)) OrElse s(p) = "_"c)
                p += 1
            End While
            Return s.Substring(pos, p - pos)
        End Function

        Private Function TryWord(w As String) As Boolean
            Dim pw As String = PeekWord()
            If String.Equals(pw, w, StringComparison.OrdinalIgnoreCase) Then
                pos += pw.Length
                Return True
            End If
            Return False
        End Function

        Private Function TrySym(sym As String) As Boolean
            SkipWs()
            If String.CompareOrdinal(s, pos, sym, 0, sym.Length) = 0 Then
                pos += sym.Length
                Return True
            End If
            Return False
        End Function

        Private Sub Expect(sym As String)
            If Not TrySym(sym) Then Throw New FormatException("Criteria: '" & sym & "' expected at " & pos & " in: " & s)
        End Sub

        Public Sub ExpectEnd()
            SkipWs()
            If pos < s.Length Then Throw New FormatException("Criteria: unexpected text at " & pos & " in: " & s)
        End Sub

        Public Function ParseExpression() As CriteriaOperator
            Dim left As CriteriaOperator = ParseAnd()
            While TryWord("Or") OrElse TrySym("||")
                Dim r As New CriteriaOperator With {.Kind = "or"}
                r.Operands.Add(left)
                r.Operands.Add(ParseAnd())
                left = r
            End While
            Return left
        End Function

        Private Function ParseAnd() As CriteriaOperator
            Dim left As CriteriaOperator = ParseNot()
            While TryWord("And") OrElse TrySym("&&")
                Dim right As CriteriaOperator = ParseNot()
                If left.Kind = "and" Then
                    left.Operands.Add(right)
                Else
                    Dim r As New CriteriaOperator With {.Kind = "and"}
                    r.Operands.Add(left)
                    r.Operands.Add(right)
                    left = r
                End If
            End While
            Return left
        End Function

        Private Function ParseNot() As CriteriaOperator
            If TryWord("Not") Then
                Dim r As New CriteriaOperator With {.Kind = "not"}
                r.Operands.Add(ParseNot())
                Return r
            End If
            Return ParseCompare()
        End Function

        Private Function ParseCompare() As CriteriaOperator
            Dim left As CriteriaOperator = ParseOperand()
            SkipWs()
            For Each op As String In {"<>", "!=", "<=", ">=", "==", "=", "<", ">"}
                If TrySym(op) Then
                    Dim o As String = op
                    If o = "!=" Then o = "<>"
                    If o = "==" Then o = "="
                    Return CriteriaOperator.Compare(o, left, ParseOperand())
                End If
            Next
            If TryWord("Like") Then Return CriteriaOperator.Compare("like", left, ParseOperand())
            Dim save As Integer = pos
            If TryWord("Is") Then
                Dim negate As Boolean = TryWord("Not")
                If TryWord("Null") Then
                    Dim r As New CriteriaOperator With {.Kind = "isnull"}
                    r.Operands.Add(left)
                    If negate Then
                        Dim n As New CriteriaOperator With {.Kind = "not"}
                        n.Operands.Add(r)
                        Return n
                    End If
                    Return r
                End If
                pos = save
            End If
            If TryWord("In") Then
                Dim r As New CriteriaOperator With {.Kind = "in"}
                r.Operands.Add(left)
                Expect("(")
                Do
                    r.Operands.Add(ParseOperand())
                Loop While TrySym(",")
                Expect(")")
                Return r
            End If
            If TryWord("Between") Then
                Dim r As New CriteriaOperator With {.Kind = "between"}
                r.Operands.Add(left)
                Expect("(")
                r.Operands.Add(ParseOperand())
                Expect(",")
                r.Operands.Add(ParseOperand())
                Expect(")")
                Return r
            End If
            Return left
        End Function

        Private Function ParseOperand() As CriteriaOperator
            SkipWs()
            If pos >= s.Length Then Throw New FormatException("Criteria: operand expected in: " & s)
            Dim ch As Char = s(pos)
            If ch = "("c Then
                pos += 1
                Dim e As CriteriaOperator = ParseExpression()
                Expect(")")
                Return e
            End If
            If ch = "["c Then
                Dim sb As New System.Text.StringBuilder
                pos += 1
                While pos < s.Length AndAlso s(pos) <> "]"c
                    If s(pos) = "\"c AndAlso pos + 1 < s.Length Then pos += 1
                    sb.Append(s(pos))
                    pos += 1
                End While
                Expect("]")
                Return CriteriaOperator.Field(sb.ToString())
            End If
            If ch = "'"c Then
                Dim sb As New System.Text.StringBuilder
                pos += 1
                Do
                    If pos >= s.Length Then Throw New FormatException("Criteria: unclosed string in: " & s)
                    If s(pos) = "'"c Then
                        If pos + 1 < s.Length AndAlso s(pos + 1) = "'"c Then
                            sb.Append("'"c)
                            pos += 2
                            Continue Do
                        End If
                        pos += 1
                        Exit Do
                    End If
                    sb.Append(s(pos))
                    pos += 1
                Loop
                Return CriteriaOperator.Constant(sb.ToString())
            End If
            If ch = "#"c Then
                Dim e As Integer = s.IndexOf("#"c, pos + 1)
                If e < 0 Then Throw New FormatException("Criteria: unclosed date in: " & s)
                Dim t As String = s.Substring(pos + 1, e - pos - 1)
                pos = e + 1
                Dim d As DateTime
                If Not DateTime.TryParse(t, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then d = DateTime.Parse(t)
                Return CriteriaOperator.Constant(d)
            End If
            If Char.IsDigit(ch) OrElse ((ch = "-"c OrElse ch = "."c) AndAlso pos + 1 < s.Length AndAlso Char.IsDigit(s(pos + 1))) Then
                Dim p As Integer = pos + 1
                While p < s.Length AndAlso (Char.IsDigit(s(p)) OrElse s(p) = "."c)
                    p += 1
                End While
                Dim t As String = s.Substring(pos, p - pos)
                pos = p
                ' type suffixes (m, d, f, L) are accepted and dropped
                If pos < s.Length AndAlso "mMdDfFlL".IndexOf(s(pos)) >= 0 AndAlso (pos + 1 >= s.Length OrElse Not Char.IsLetterOrDigit(s(pos + 1))) Then pos += 1
                ' A literal that contains a dot always becomes Decimal here, and one without a dot
                ' becomes Integer or Long by size, whatever suffix was written. DevExpress instead
                ' picks the type from the suffix, for example m for Decimal, f for Single and L
                ' for Long.
                If t.Contains(".") Then Return CriteriaOperator.Constant(Decimal.Parse(t, Globalization.CultureInfo.InvariantCulture))
                Dim l As Long = Long.Parse(t, Globalization.CultureInfo.InvariantCulture)
                If l >= Integer.MinValue AndAlso l <= Integer.MaxValue Then Return CriteriaOperator.Constant(CInt(l))
                Return CriteriaOperator.Constant(l)
            End If
            ' A ? placeholder always becomes a Null constant in this stub. DevExpress Parse also
            ' accepts parameter values and fills each ? from them in order.
            If ch = "?"c Then
                pos += 1
                Return CriteriaOperator.Constant(Nothing)
            End If
            Dim w As String = PeekWord()
            If w = "" Then Throw New FormatException("Criteria: unexpected '" & ch & "' at " & pos & " in: " & s)
            pos += w.Length
            If String.Equals(w, "True", StringComparison.OrdinalIgnoreCase) Then Return CriteriaOperator.Constant(True)
            If String.Equals(w, "False", StringComparison.OrdinalIgnoreCase) Then Return CriteriaOperator.Constant(False)
            If String.Equals(w, "Null", StringComparison.OrdinalIgnoreCase) Then Return CriteriaOperator.Constant(Nothing)
            If TrySym("(") Then
                Dim args As New List(Of CriteriaOperator)
                If Not TrySym(")") Then
                    Do
                        args.Add(ParseExpression())
                    Loop While TrySym(",")
                    Expect(")")
                End If
                Return CriteriaOperator.Func(w, args.ToArray())
            End If
            ' a bare word is taken as a field name
            Return CriteriaOperator.Field(w)
        End Function
    End Class

End Namespace
