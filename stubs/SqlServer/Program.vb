' Stands in for Microsoft SQL Server: listens for TDS clients (System.Data.SqlClient) on 127.0.0.1:1433
' and hands each statement, rewritten, to PostgreSQL 15 (127.0.0.1:5432); the login's user and
' password are the PostgreSQL role's.
'   SqlServer [--port 1433] [--pghost 127.0.0.1] [--pgport 5432] [--log]
'   SqlServer --create <database> [--user sa] [--password pw] script.sql ...   (new database from T-SQL scripts)
Module Program

    Function Main(args As String()) As Integer
        Dim cong = 1433
        Dim taoCSDL As String = Nothing
        Dim user = If(Environment.GetEnvironmentVariable("PGUSER"), "sa")
        Dim pass = If(Environment.GetEnvironmentVariable("PGPASSWORD"), "")
        Dim tep As New List(Of String)
        Dim i = 0
        While i < args.Length
            Select Case args(i)
                Case "--port" : i += 1 : cong = CInt(args(i))
                Case "--pghost" : i += 1 : PgHost = args(i)
                Case "--pgport" : i += 1 : PgPort = CInt(args(i))
                Case "--log" : GhiNhatKy = True
                Case "--create" : i += 1 : taoCSDL = args(i)
                Case "--user" : i += 1 : user = args(i)
                Case "--password" : i += 1 : pass = args(i)
                Case Else
                    If taoCSDL IsNot Nothing Then
                        tep.Add(args(i))
                    ElseIf Integer.TryParse(args(i), cong) Then
                    Else
                        Console.Error.WriteLine("unknown argument " & args(i)) : Return 2
                    End If
            End Select
            i += 1
        End While
        If taoCSDL IsNot Nothing Then Return TaoTuScript(taoCSDL, user, pass, tep)

        Dim nghe As New TcpListener(IPAddress.Loopback, cong)
        Try
            nghe.Start(100)
        Catch e As SocketException
            Console.Error.WriteLine("cannot listen on 127.0.0.1:" & cong & ": " & e.Message)
            Return 1
        End Try
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & cong & " → PostgreSQL " & PgHost & ":" & PgPort)
        While True
            Dim s = nghe.AcceptSocket()
            Dim kn As New KetNoiTds(s)
            Dim t As New Thread(AddressOf kn.Chay) With {.IsBackground = True}
            t.Start()
        End While
        Return 0
    End Function

    ' Prints what a script batch returns (errors stop that batch).
    Private Class NoiInRa
        Implements INoiNhan
        Public SoLoi As Integer
        ''' <summary>
        ''' Result sets and row counts are discarded here, unlike sqlcmd, which prints them; only
        ''' errors are counted.
        ''' </summary>
        Public Sub BangKetQua(cot As List(Of CotKetQua), dong As List(Of Object())) Implements INoiNhan.BangKetQua
        End Sub
        Public Sub Xong(soDong As Long, lenh As Integer, coDem As Boolean) Implements INoiNhan.Xong
        End Sub
        Public Sub Loi(so As Integer, thongBao As String, lop As Byte) Implements INoiNhan.Loi
            SoLoi += 1
        End Sub
        Public Sub DoiCSDL(cu As String, moi As String) Implements INoiNhan.DoiCSDL
        End Sub
    End Class

    ' Drops and creates the PostgreSQL database, then runs each T-SQL script (batches split at GO lines).
    Private Function TaoTuScript(ten As String, user As String, pass As String, tep As List(Of String)) As Integer
        Dim db = TenCSDL(ten)
        Using cn As New NpgsqlConnection(ChuoiKetNoi(user, pass, "postgres"))
            cn.Open()
            Using c As New NpgsqlCommand("DROP DATABASE IF EXISTS " & Executor.TenPgQuote(db) & " WITH (FORCE)", cn)
                c.ExecuteNonQuery()
            End Using
            Executor.TaoCSDL(cn, db, user, pass, True)
        End Using
        Dim ex As New Executor(user, pass, ten)
        ex.MoKetNoi()
        ex.GhiTenVao = New Dictionary(Of String, String)
        Dim noi As New NoiInRa
        Dim soLo = 0
        For Each f In tep
            Dim lo As New StringBuilder
            Dim dongSo = 0, dongDau = 1
            For Each dong In File.ReadAllLines(f) .Concat({"GO"})
                dongSo += 1
                ' A line is a batch separator only when its whole trimmed text is GO; sqlcmd also
                ' accepts a repeat count such as GO 5, which here stays in the batch as text.
                If dong.Trim().Equals("GO", StringComparison.OrdinalIgnoreCase) Then
                    If lo.ToString().Trim() <> "" Then
                        soLo += 1
                        Dim truoc = noi.SoLoi
                        ex.ChayLo(lo.ToString(), Nothing, noi)
                        If noi.SoLoi > truoc Then Console.Error.WriteLine("  at " & f & ":" & dongDau)
                    End If
                    lo.Clear() : dongDau = dongSo + 1
                Else
                    lo.AppendLine(dong)
                End If
            Next
        Next
        Using c As New NpgsqlCommand("INSERT INTO tds_names (lname, name) VALUES (@l, @n) ON CONFLICT (lname) DO UPDATE SET name = EXCLUDED.name", ex.Pg)
            Dim l = c.Parameters.Add("l", NpgsqlTypes.NpgsqlDbType.Text)
            Dim n = c.Parameters.Add("n", NpgsqlTypes.NpgsqlDbType.Text)
            For Each kv In ex.GhiTenVao
                If kv.Key <> kv.Value Then
                    l.Value = kv.Key : n.Value = kv.Value
                    c.ExecuteNonQuery()
                End If
            Next
        End Using
        Executor.DongBoIdentity(ex.Pg)
        ex.Dong()
        Console.WriteLine("database " & db & ": " & soLo & " batches, " & noi.SoLoi & " errors")
        Return If(noi.SoLoi > 0, 1, 0)
    End Function
End Module
