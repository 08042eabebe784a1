' Stands in for SQL Server's query processor: runs each T-SQL statement of a batch on PostgreSQL
' (after rewriting), and carries out IF/BEGIN…END, USE, BACKUP/RESTORE/CREATE/ALTER/DROP DATABASE.
Imports System.Diagnostics
Imports System.Globalization

Public Enum KieuCot
    SoNguyen1
    SoNguyen2
    SoNguyen4
    SoNguyen8
    Bit
    SoThuc
    ThapPhan
    NgayGio
    Chuoi
    NhiPhan
End Enum

Public Class CotKetQua
    Public Ten As String
    Public Kieu As KieuCot
    Public DoChinhXac As Byte = 38
    Public SoLe As Byte = 0
    Public Dai As Boolean            ' nvarchar(max) / varbinary(max)
End Class

' Where the results of a batch go (TDS tokens, or the console when creating a database).
Public Interface INoiNhan
    Sub BangKetQua(cot As List(Of CotKetQua), dong As List(Of Object()))
    Sub Xong(soDong As Long, lenh As Integer, coDem As Boolean)
    Sub Loi(so As Integer, thongBao As String, lop As Byte)
    Sub DoiCSDL(cu As String, moi As String)
End Interface

Public Class LoiTSql
    Inherits Exception
    Public So As Integer
    Public Sub New(so As Integer, thongBao As String)
        MyBase.New(thongBao)
        Me.So = so
    End Sub
End Class

Public Module CauHinh
    Public PgHost As String = "127.0.0.1"
    Public PgPort As Integer = 5432
    Public GhiNhatKy As Boolean = False
    Private ReadOnly daKiemTra As New System.Collections.Concurrent.ConcurrentDictionary(Of String, Boolean)

    Public Function ChuoiKetNoi(user As String, pass As String, db As String) As String
        Dim b As New NpgsqlConnectionStringBuilder With {
            .Host = PgHost, .Port = PgPort, .Username = user, .Password = pass, .Database = db,
            .Options = "-c DateStyle=ISO,MDY -c client_min_messages=warning",
            .Timeout = 15, .CommandTimeout = 0, .IncludeErrorDetail = True, .Pooling = True}
        Return b.ConnectionString
    End Function

    ' Installs the helper functions once per database (PgSetup.Script).
    Public Sub DamBaoHamTro(cn As NpgsqlConnection, Optional batBuoc As Boolean = False)
        If Not batBuoc AndAlso daKiemTra.ContainsKey(cn.Database) Then Return
        Dim phienBan = 0
        Try
            Using c As New NpgsqlCommand("SELECT tds_version()", cn)
                phienBan = CInt(c.ExecuteScalar())
            End Using
        Catch ex As PostgresException
        End Try
        If phienBan < PgSetup.PhienBan Then
            Try
                Using c As New NpgsqlCommand(PgSetup.Script, cn)
                    c.ExecuteNonQuery()
                End Using
            Catch ex As PostgresException
                Console.Error.WriteLine("setup of " & cn.Database & ": " & ex.MessageText)
                If batBuoc Then Throw
                Return
            End Try
        End If
        daKiemTra(cn.Database) = True
    End Sub

    ' One Npgsql data source (pool + type cache) per login and database.
    Private ReadOnly nguon As New System.Collections.Concurrent.ConcurrentDictionary(Of String, (Db As String, Nguon As NpgsqlDataSource))

    Private ReadOnly oidCSDL As New System.Collections.Concurrent.ConcurrentDictionary(Of String, Long)

    Public Function MoPg(user As String, pass As String, db As String) As NpgsqlConnection
        Dim k = ChuoiKetNoi(user, pass, db)
        Dim n = nguon.GetOrAdd(k, Function(x) (db, NpgsqlDataSource.Create(x)))
        Dim cn = n.Nguon.OpenConnection()
        ' A database recreated by another process (--create) has a new oid: drop the stale type cache.
        Dim oid As Long
        Using c As New NpgsqlCommand("select oid::int8 from pg_database where datname = current_database()", cn)
            oid = CLng(c.ExecuteScalar())
        End Using
        Dim cu As Long
        If oidCSDL.TryGetValue(k, cu) AndAlso cu <> oid Then
            cn.Dispose()
            QuenCSDL(db)
            oidCSDL(k) = oid
            Return MoPg(user, pass, db)
        End If
        oidCSDL(k) = oid
        Return cn
    End Function

    ' The database is being dropped/created/restored: close its pooled sessions and forget its
    ' helper check and type cache (type OIDs change when a database is recreated).
    Public Sub QuenCSDL(db As String)
        Dim b As Boolean
        daKiemTra.TryRemove(db, b)
        For Each kv In nguon.ToArray()
            If kv.Value.Db = db Then
                Dim bo As (Db As String, Nguon As NpgsqlDataSource) = Nothing
                If nguon.TryRemove(kv.Key, bo) Then
                    Try : bo.Nguon.Dispose() : Catch : End Try
                End If
            End If
        Next
    End Sub

    Public Function ThuMucPg() As String
        For Each d In {"/usr/lib/postgresql/15/bin", "/usr/lib/postgresql/16/bin", "/usr/lib/postgresql/17/bin"}
            If File.Exists(Path.Combine(d, "pg_dump")) Then Return d
        Next
        Return ""
    End Function

    Public Function TenCSDL(ten As String) As String
        Return ten.Trim().ToLowerInvariant()
    End Function
End Module

Public Class Executor
    Public Pg As NpgsqlConnection
    Public User As String, Pass As String
    Public CSDL As String                       ' name the client knows (as given)
    Public TenGocCSDL As New Dictionary(Of String, String)   ' lower → as written in the database scripts
    Public GhiTenVao As Dictionary(Of String, String)       ' when creating a database: collects names
    Private noi As INoiNhan

    Public Sub New(user As String, pass As String, csdl As String)
        Me.User = user : Me.Pass = pass : Me.CSDL = csdl
    End Sub

    Public ReadOnly Property TenPg As String
        Get
            Return If(String.IsNullOrWhiteSpace(CSDL), "postgres", TenCSDL(CSDL))
        End Get
    End Property

    Public Sub MoKetNoi()
        Pg = MoPg(User, Pass, TenPg)
        DamBaoHamTro(Pg)
        TenGocCSDL.Clear()
        Try
            Using c As New NpgsqlCommand("SELECT lname, name FROM tds_names", Pg)
                Using r = c.ExecuteReader()
                    While r.Read()
                        TenGocCSDL(r.GetString(0)) = r.GetString(1)
                    End While
                End Using
            End Using
        Catch ex As PostgresException
        End Try
    End Sub

    Public Sub Dong()
        Try
            If Pg IsNot Nothing Then Pg.Dispose()
        Catch
        End Try
        Pg = Nothing
    End Sub

    ' Runs one batch; stops at the first error (sent to the sink). Returns False on error.
    Public Function ChayLo(sql As String, thamSo As Dictionary(Of String, Object), noiNhan As INoiNhan) As Boolean
        noi = noiNhan
        Dim cac As List(Of CauLenh)
        Try
            cac = ChiaCauLenh(Tach(sql))
        Catch ex As Exception
            noi.Loi(102, "Incorrect syntax: " & ex.Message, 15)
            Return False
        End Try
        For Each c In cac
            ' A failing statement ends the whole batch here, while SQL Server, with XACT_ABORT
            ' off, goes on to the next statement after statement-level errors such as 2627 or 515.
            If Not Chay(c, thamSo) Then Return False
        Next
        Return True
    End Function

    Private Function Chay(c As CauLenh, thamSo As Dictionary(Of String, Object)) As Boolean
        If c.Khoi IsNot Nothing Then
            For Each con In c.Khoi
                If Not Chay(con, thamSo) Then Return False
            Next
            Return True
        End If
        If c.DieuKien IsNot Nothing Then
            Dim dk = ThayThamSo(c.DieuKien, thamSo)
            Dim sql = "SELECT CASE WHEN " & Doi(dk) & " THEN 1 ELSE 0 END"
            Dim dung As Boolean
            Try
                dung = ChayVoHuong(sql) = 1
            Catch ex As Exception
                BaoLoi(ex, sql)
                Return False
            End Try
            If dung AndAlso c.Thi IsNot Nothing Then Return Chay(c.Thi, thamSo)
            If Not dung AndAlso c.NguocLai IsNot Nothing Then Return Chay(c.NguocLai, thamSo)
            Return True
        End If
        Dim ts = ThayThamSo(c.Tokens, thamSo)
        Dim pgSql As String = Nothing
        Try
            If LenhRieng(ts) Then Return True
            Dim tenCau As New Dictionary(Of String, String)
            GhiTen(c.Tokens, tenCau)
            If GhiTenVao IsNot Nothing Then GhiTen(c.Tokens, GhiTenVao)
            pgSql = Doi(ts)
            If GhiNhatKy Then Console.Error.WriteLine("[" & TenPg & "] " & pgSql)
            Try
                ChayPg(pgSql, tenCau, LoaiLenh(ts))
            Catch e As NpgsqlException When MatKetNoi(e)
                ' the PostgreSQL session was ended (database dropped/restored, server restart): reconnect once
                Dong()
                MoKetNoi()
                ChayPg(pgSql, tenCau, LoaiLenh(ts))
            End Try
            Return True
        Catch ex As Exception
            BaoLoi(ex, If(pgSql, Ghep(ts)))
            Return False
        End Try
    End Function

    Private Function MatKetNoi(e As NpgsqlException) As Boolean
        If Pg Is Nothing OrElse Pg.State <> System.Data.ConnectionState.Open Then Return True
        Dim p = TryCast(e, PostgresException)
        Return p IsNot Nothing AndAlso p.SqlState.StartsWith("57P")
    End Function

    Private Sub BaoLoi(ex As Exception, sql As String)
        Dim so = 50000
        Dim tb = ex.Message
        If TypeOf ex Is PostgresException Then
            Dim p = CType(ex, PostgresException)
            tb = p.MessageText
            Select Case p.SqlState
                Case "42P01" : so = 208
                Case "42703" : so = 207
                Case "23505" : so = 2627
                Case "23502" : so = 515
                Case "22P02", "22007", "22008" : so = 245
                Case "22012" : so = 8134
                Case "42601" : so = 102
                Case "3D000" : so = 911
                Case "55006" : so = 3702
            End Select
        ElseIf TypeOf ex Is LoiTSql Then
            so = CType(ex, LoiTSql).So
        ElseIf TypeOf ex Is NpgsqlException AndAlso ex.InnerException IsNot Nothing Then
            tb = ex.Message & " " & ex.InnerException.Message
        End If
        Console.Error.WriteLine("error " & so & ": " & tb & " -- in: " & sql)
        If GhiNhatKy AndAlso so = 50000 Then Console.Error.WriteLine(ex.ToString())
        ' Every error is reported at severity 16, so a syntax error mapped to 102 here differs
        ' from the level 15 that SQL Server and ChayLo's own 102 use.
        noi.Loi(so, tb, 16)
    End Sub

    Private Function LoaiLenh(ts As List(Of Token)) As Integer
        If ts.Count = 0 Then Return 0
        Select Case ts(0).GiaTri.ToUpperInvariant()
            Case "SELECT" : Return &HC1
            Case "INSERT" : Return &HC3
            Case "DELETE" : Return &HC4
            Case "UPDATE" : Return &HC5
            Case Else : Return 0
        End Select
    End Function

    Private Sub KiemTraKetNoi()
        If Pg Is Nothing OrElse Pg.State <> System.Data.ConnectionState.Open Then
            Dong()
            MoKetNoi()
        End If
    End Sub

    Private Function ChayVoHuong(sql As String) As Integer
        KiemTraKetNoi()
        Try
            Using c As New NpgsqlCommand(sql, Pg)
                Return CInt(c.ExecuteScalar())
            End Using
        Catch e As NpgsqlException When MatKetNoi(e)
            Dong()
            MoKetNoi()
            Using c As New NpgsqlCommand(sql, Pg)
                Return CInt(c.ExecuteScalar())
            End Using
        End Try
    End Function

    Private Sub ChayLenh(sql As String, Optional cn As NpgsqlConnection = Nothing)
        If cn Is Nothing Then KiemTraKetNoi() : cn = Pg
        Using c As New NpgsqlCommand(sql, cn)
            c.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub ChayPg(sql As String, tenCau As Dictionary(Of String, String), lenh As Integer)
        KiemTraKetNoi()
        Using c As New NpgsqlCommand(sql, Pg)
            Using r = c.ExecuteReader()
                If r.FieldCount = 0 Then
                    noi.Xong(Math.Max(r.RecordsAffected, 0), lenh, lenh = &HC3 OrElse lenh = &HC4 OrElse lenh = &HC5)
                    Return
                End If
                Dim lo = r.GetColumnSchema()
                Dim cot As New List(Of CotKetQua)
                For i = 0 To r.FieldCount - 1
                    Dim k As New CotKetQua With {.Ten = TenCot(r.GetName(i), tenCau)}
                    Dim t = r.GetFieldType(i)
                    If t Is GetType(Integer) Then
                        k.Kieu = KieuCot.SoNguyen4
                    ElseIf t Is GetType(Short) Then
                        k.Kieu = KieuCot.SoNguyen2
                    ElseIf t Is GetType(Long) Then
                        k.Kieu = KieuCot.SoNguyen8
                    ElseIf t Is GetType(Byte) Then
                        k.Kieu = KieuCot.SoNguyen1
                    ElseIf t Is GetType(Boolean) Then
                        k.Kieu = KieuCot.Bit
                    ElseIf t Is GetType(Double) OrElse t Is GetType(Single) Then
                        k.Kieu = KieuCot.SoThuc
                    ElseIf t Is GetType(Decimal) Then
                        k.Kieu = KieuCot.ThapPhan
                        Dim p = lo(i).NumericPrecision, s = lo(i).NumericScale
                        If p.HasValue AndAlso p.Value > 0 AndAlso p.Value <= 38 Then
                            k.DoChinhXac = CByte(p.Value) : k.SoLe = CByte(If(s, 0))
                        Else
                            k.DoChinhXac = 0   ' decided from the values below
                        End If
                    ElseIf t Is GetType(DateTime) OrElse t Is GetType(DateOnly) OrElse t Is GetType(DateTimeOffset) Then
                        k.Kieu = KieuCot.NgayGio
                    ElseIf t Is GetType(Byte()) Then
                        k.Kieu = KieuCot.NhiPhan
                    Else
                        k.Kieu = KieuCot.Chuoi
                    End If
                    cot.Add(k)
                Next
                Dim dong As New List(Of Object())
                While r.Read()
                    Dim v(r.FieldCount - 1) As Object
                    For i = 0 To r.FieldCount - 1
                        Dim o = If(r.IsDBNull(i), Nothing, r.GetValue(i))
                        If o IsNot Nothing Then
                            Select Case cot(i).Kieu
                                Case KieuCot.Chuoi
                                    If Not TypeOf o Is String Then o = Convert.ToString(o, CultureInfo.InvariantCulture)
                                    If CStr(o).Length > 4000 Then cot(i).Dai = True
                                Case KieuCot.NhiPhan
                                    If CType(o, Byte()).Length > 8000 Then cot(i).Dai = True
                                Case KieuCot.NgayGio
                                    If TypeOf o Is DateOnly Then o = CType(o, DateOnly).ToDateTime(TimeOnly.MinValue)
                                    If TypeOf o Is DateTimeOffset Then o = CType(o, DateTimeOffset).DateTime
                            End Select
                        End If
                        v(i) = o
                    Next
                    dong.Add(v)
                End While
                For i = 0 To cot.Count - 1
                    If cot(i).Kieu = KieuCot.ThapPhan AndAlso cot(i).DoChinhXac = 0 Then
                        Dim sl = 0
                        For Each d In dong
                            If d(i) IsNot Nothing Then sl = Math.Max(sl, (Decimal.GetBits(CDec(d(i)))(3) >> 16) And &HFF)
                        Next
                        cot(i).DoChinhXac = 38 : cot(i).SoLe = CByte(Math.Min(sl, 20))
                    End If
                Next
                noi.BangKetQua(cot, dong)
                noi.Xong(dong.Count, &HC1, True)
            End Using
        End Using
    End Sub

    Private Function TenCot(ten As String, tenCau As Dictionary(Of String, String)) As String
        Dim k = ten.ToLowerInvariant()
        Dim g As String = Nothing
        If tenCau.TryGetValue(k, g) AndAlso g.ToLowerInvariant() = k Then Return g
        If TenGocCSDL.TryGetValue(k, g) Then Return g
        Select Case ten
            Case "?column?", "tds_sum", "tds_int", "tds_varchar", "tds_datetime", "day", "month", "year", "count", "max", "min",
                 "avg", "coalesce", "left", "right", "round", "str", "ltrim", "rtrim", "len", "upper", "lower", "getdate", "case",
                 "dateadd", "datediff", "datepart", "replace", "substring", "abs", "charindex", "timestamp", "float8", "numeric" : Return ""
        End Select
        Return ten
    End Function

    ' ---------------------------------------------------------------- statements handled here
    Private Function TenSau(ts As List(Of Token), i As Integer) As String
        If i >= ts.Count Then Throw New LoiTSql(102, "Incorrect syntax: database name expected.")
        Return ts(i).GiaTri
    End Function

    Private Function ChuoiSau(ts As List(Of Token), tu As String) As String
        For k = 0 To ts.Count - 2
            If ts(k).La(tu) Then
                Dim j = k + 1
                If ts(j).La("=") Then j += 1
                If j < ts.Count AndAlso ts(j).Loai = LoaiToken.Chuoi Then Return ts(j).GiaTri
            End If
        Next
        Throw New LoiTSql(102, "Incorrect syntax near '" & tu & "'.")
    End Function

    Private Function LenhRieng(ts As List(Of Token)) As Boolean
        If ts.Count = 0 Then Return True
        Dim w0 = ts(0).GiaTri.ToUpperInvariant()
        Dim w1 = If(ts.Count > 1, ts(1).GiaTri.ToUpperInvariant(), "")
        Select Case w0
            Case "SET"
                ' Every SET option is accepted and ignored, so options such as NOCOUNT or
                ' DATEFIRST have no effect, unlike SQL Server. The only exception is
                ' IDENTITY_INSERT ... OFF, which resyncs identity sequences.
                If w1 = "IDENTITY_INSERT" AndAlso ts.Count > 3 AndAlso ts(ts.Count - 1).La("OFF") Then DongBoIdentity(Pg)
                Return True
            ' PRINT sends no informational message to the client, unlike SQL Server. GO is also
            ' accepted as a statement, though SQL Server does not accept it as one.
            Case "PRINT", "GO"
                Return True
            Case "USE"
                Dim cu = CSDL
                Dim moi = TenSau(ts, 1)
                Dim cuPg = Pg
                Dim csdlCu = CSDL
                CSDL = moi
                Try
                    MoKetNoi()
                Catch ex As Exception
                    CSDL = csdlCu : Pg = cuPg
                    Throw New LoiTSql(911, "Database '" & moi & "' does not exist. Make sure that the name is entered correctly.")
                End Try
                If cuPg IsNot Nothing Then cuPg.Dispose()
                noi.DoiCSDL(cu, moi)
                Return True
            Case "BEGIN"
                ChayLenh("BEGIN") : noi.Xong(0, 0, False) : Return True
            Case "COMMIT"
                ChayLenh("COMMIT") : noi.Xong(0, 0, False) : Return True
            Case "ROLLBACK"
                ' Any name after ROLLBACK is ignored and the whole transaction is undone, where
                ' SQL Server would roll back only to a named savepoint.
                ChayLenh("ROLLBACK") : noi.Xong(0, 0, False) : Return True
            Case "DECLARE", "EXEC", "EXECUTE"
                ' Variables and procedure calls, which SQL Server supports, fail here with 2812.
                Throw New LoiTSql(2812, "Statement not supported by this server: " & w0)
            Case "BACKUP"
                ' Only BACKUP DATABASE is handled; BACKUP LOG, which SQL Server supports, fails
                ' here with 3013.
                If w1 <> "DATABASE" Then Throw New LoiTSql(3013, "BACKUP " & w1 & " is not supported; use BACKUP DATABASE.")
                ' The file written is a pg_dump custom-format archive, not a SQL Server backup
                ' set. Every clause other than DISK, such as WITH options, is ignored.
                SaoLuu(TenSau(ts, 2), ChuoiSau(ts, "DISK"))
                noi.Xong(0, 0, False)
                Return True
            Case "RESTORE"
                If w1 <> "DATABASE" Then Throw New LoiTSql(3013, "RESTORE " & w1 & " is not supported; use RESTORE DATABASE.")
                ' Options such as MOVE or REPLACE are ignored, and an existing database of that
                ' name is always dropped and recreated before the archive is loaded.
                PhucHoi(TenSau(ts, 2), ChuoiSau(ts, "DISK"))
                noi.Xong(0, 0, False)
                Return True
        End Select
        If w1 = "DATABASE" Then
            Select Case w0
                Case "CREATE"
                    Using cn As New NpgsqlConnection(ChuoiKetNoi(User, Pass, "postgres"))
                        cn.Open()
                        TaoCSDL(cn, TenCSDL(TenSau(ts, 2)), User, Pass, True)
                    End Using
                    noi.Xong(0, 0, False)
                    Return True
                Case "ALTER"
                    Dim ten = TenCSDL(TenSau(ts, 2))
                    ' Only SINGLE_USER or OFFLINE does anything, and then it ends every other
                    ' session on that database at once. Every other ALTER DATABASE option reports
                    ' success without changing anything, unlike SQL Server.
                    If ts.Any(Function(x) x.La("SINGLE_USER", "OFFLINE")) Then
                        QuenCSDL(ten)
                        Using c As New NpgsqlCommand("SELECT count(pg_terminate_backend(pid)) FROM pg_stat_activity WHERE datname = @d AND pid <> pg_backend_pid()", Pg)
                            c.Parameters.AddWithValue("d", ten)
                            c.ExecuteScalar()
                        End Using
                    End If
                    noi.Xong(0, 0, False)
                    Return True
                Case "DROP"
                    Dim i = 2
                    Dim neuCo = False
                    If ts.Count > 4 AndAlso ts(2).La("IF") AndAlso ts(3).La("EXISTS") Then i = 4 : neuCo = True
                    Dim ten = TenCSDL(TenSau(ts, i))
                    If ten = TenPg Then Throw New LoiTSql(3702, "Cannot drop database """ & ten & """ because it is currently in use.")
                    QuenCSDL(ten)
                    ' WITH (FORCE) ends the other sessions, so the drop succeeds where SQL Server
                    ' would fail with 3702 while another connection uses the database.
                    ChayLenh("DROP DATABASE " & If(neuCo, "IF EXISTS ", "") & TenPgQuote(ten) & " WITH (FORCE)")
                    QuenCSDL(ten)
                    noi.Xong(0, 0, False)
                    Return True
            End Select
        End If
        Return False
    End Function

    Public Shared Function TenPgQuote(ten As String) As String
        Return """" & ten.Replace("""", """""") & """"
    End Function

    Public Shared Sub TaoCSDL(cn As NpgsqlConnection, ten As String, user As String, pass As String, caiHamTro As Boolean)
        Try
            Using c As New NpgsqlCommand("CREATE DATABASE " & TenPgQuote(ten) & " TEMPLATE template0 ENCODING 'UTF8' LOCALE 'C.UTF-8' LOCALE_PROVIDER icu ICU_LOCALE 'vi'", cn)
                c.ExecuteNonQuery()
            End Using
        Catch ex As PostgresException When ex.SqlState <> "42P04"
            Using c As New NpgsqlCommand("CREATE DATABASE " & TenPgQuote(ten) & " TEMPLATE template0 ENCODING 'UTF8'", cn)
                c.ExecuteNonQuery()
            End Using
        End Try
        QuenCSDL(ten)
        If caiHamTro Then
            Using moi = MoPg(user, pass, ten)
                DamBaoHamTro(moi, True)
            End Using
        End If
    End Sub

    Public Shared Sub DongBoIdentity(cn As NpgsqlConnection)
        Using c As New NpgsqlCommand("DO $$ DECLARE r record; BEGIN
  FOR r IN SELECT c.relname, a.attname FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid
           JOIN pg_namespace n ON n.oid = c.relnamespace
           WHERE a.attidentity <> '' AND n.nspname = 'public' AND c.relkind = 'r' LOOP
    EXECUTE format('SELECT setval(pg_get_serial_sequence(%L, %L), coalesce((SELECT max(%I) FROM %I), 0) + 1, false)',
                   quote_ident(r.relname), r.attname, r.attname, r.relname);
  END LOOP; END $$", cn)
            c.ExecuteNonQuery()
        End Using
    End Sub

    Private Function ChayChuongTrinh(ten As String, ParamArray thamSo() As String) As String
        Dim psi As New ProcessStartInfo(Path.Combine(ThuMucPg(), ten)) With {
            .RedirectStandardError = True, .RedirectStandardOutput = True, .UseShellExecute = False}
        For Each a In thamSo : psi.ArgumentList.Add(a) : Next
        psi.Environment("PGPASSWORD") = Pass
        Using p = Process.Start(psi)
            Dim loiTask = p.StandardError.ReadToEndAsync()
            p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Dim loi = loiTask.Result
            If p.ExitCode <> 0 Then Return If(loi.Trim() = "", ten & " failed (" & p.ExitCode & ")", loi.Trim())
        End Using
        Return Nothing
    End Function

    ' BACKUP DATABASE x TO DISK = 'file' → pg_dump (custom format) into that file
    Private Sub SaoLuu(ten As String, tep As String)
        Dim db = TenCSDL(ten)
        Dim loi = ChayChuongTrinh("pg_dump", "-Fc", "-h", PgHost, "-p", PgPort.ToString(), "-U", User, "-f", tep, db)
        If loi IsNot Nothing Then Throw New LoiTSql(3201, "Cannot open backup device '" & tep & "'. BACKUP DATABASE is terminating abnormally. " & loi)
    End Sub

    ' RESTORE DATABASE x FROM DISK = 'file' → (re)create x and pg_restore the file into it
    Private Sub PhucHoi(ten As String, tep As String)
        Dim db = TenCSDL(ten)
        If Not File.Exists(tep) Then Throw New LoiTSql(3201, "Cannot open backup device '" & tep & "'. Operating system error 2(The system cannot find the file specified.). RESTORE DATABASE is terminating abnormally.")
        If db = TenPg Then Throw New LoiTSql(3101, "Exclusive access could not be obtained because the database is in use.")
        Dim kiemTra = ChayChuongTrinh("pg_restore", "-l", tep)
        If kiemTra IsNot Nothing Then Throw New LoiTSql(3241, "The media family on device '" & tep & "' is incorrectly formed. RESTORE DATABASE is terminating abnormally. " & kiemTra)
        QuenCSDL(db)
        Using cn As New NpgsqlConnection(ChuoiKetNoi(User, Pass, "postgres"))
            cn.Open()
            Using c As New NpgsqlCommand("DROP DATABASE IF EXISTS " & TenPgQuote(db) & " WITH (FORCE)", cn)
                c.ExecuteNonQuery()
            End Using
            TaoCSDL(cn, db, User, Pass, False)
        End Using
        Dim loi = ChayChuongTrinh("pg_restore", "--no-owner", "-h", PgHost, "-p", PgPort.ToString(), "-U", User, "-d", db, tep)
        If loi IsNot Nothing AndAlso loi.Split(ChrW(10)).Any(Function(d) d.Contains("error:") AndAlso Not d.Contains("already exists") AndAlso Not d.Contains("errors ignored")) Then
            Throw New LoiTSql(3013, "RESTORE DATABASE is terminating abnormally. " & loi)
        End If
        QuenCSDL(db)
    End Sub
End Class
