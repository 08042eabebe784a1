' Stands in for SQL Server's network side: the TDS 7.x protocol (PRELOGIN, LOGIN7, SQL batches,
' RPC sp_executesql, ATTENTION) on one client connection, with results written as TDS tokens.
Imports System.Numerics

' Writes TDS tokens into a buffer.
Public Class GhiTds
    Implements INoiNhan

    Public ReadOnly Buf As New MemoryStream()
    Private ReadOnly w As New BinaryWriter(Buf, Encoding.Unicode)
    Public Tds72 As Boolean = True
    Public TokenXong As Byte = &HFD      ' DONE, or DONEINPROC inside an RPC
    Public ViTriXongCuoi As Long = -1
    Public CoLoi As Boolean
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub B(v As Byte)
        w.Write(v)
    End Sub
    Public Sub U16(v As Integer)
        w.Write(CUShort(v And &HFFFF))
    End Sub
    Public Sub I32(v As Integer)
        w.Write(v)
    End Sub
    Public Sub I64(v As Long)
        w.Write(v)
    End Sub
    Public Sub Bytes(v As Byte())
        w.Write(v)
    End Sub
    Public Sub BVarchar(s As String)
        s = If(s, "")
        If s.Length > 255 Then s = s.Substring(0, 255)
        B(CByte(s.Length)) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub USVarchar(s As String)
        s = If(s, "")
        If s.Length > 32000 Then s = s.Substring(0, 32000)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvChange(loai As Byte, moi As String, cu As String)
        Dim m = Encoding.Unicode.GetBytes(moi), c = Encoding.Unicode.GetBytes(cu)
        B(&HE3) : U16(3 + m.Length + c.Length) : B(loai)
        B(CByte(moi.Length)) : Bytes(m) : B(CByte(cu.Length)) : Bytes(c)
    End Sub

    Public Sub EnvCollation()
        B(&HE3) : U16(3 + 5) : B(7) : B(5) : Bytes(Collation) : B(0)
    End Sub

    Public Sub Done(token As Byte, trangThai As Integer, lenh As Integer, soDong As Long)
        B(token)
        ViTriXongCuoi = Buf.Position
        U16(trangThai) : U16(lenh)
        If Tds72 Then I64(soDong) Else I32(CInt(soDong))
    End Sub

    ' Clears DONE_MORE on the last DONE written (end of a batch).
    Public Sub KetThuc()
        If ViTriXongCuoi < 0 Then
            Done(&HFD, If(CoLoi, 2, 0), 0, 0)
        Else
            w.Flush()
            Dim p = Buf.Position
            Buf.Position = ViTriXongCuoi
            Dim a = Buf.ReadByte(), bb = Buf.ReadByte()
            Buf.Position = ViTriXongCuoi
            U16((a Or (bb << 8)) And Not 1)
            w.Flush()
            Buf.Position = p
        End If
    End Sub

    Public Sub Loi(so As Integer, thongBao As String, lop As Byte) Implements INoiNhan.Loi
        Dim m = Encoding.Unicode.GetBytes(If(thongBao, ""))
        Dim tenMay = Encoding.Unicode.GetBytes("pgtds")
        ' The error token always carries state 1, the fixed server name "pgtds", an empty
        ' procedure name and line number 1. SQL Server instead reports the real state, its own
        ' server name, and the procedure and line where the error arose.
        Dim len = 4 + 1 + 1 + 2 + m.Length + 1 + tenMay.Length + 1 + If(Tds72, 4, 2)
        B(&HAA) : U16(len) : I32(so) : B(1) : B(lop)
        U16(thongBao.Length) : Bytes(m)
        B(5) : Bytes(tenMay)
        B(0)
        If Tds72 Then I32(1) Else U16(1)
        CoLoi = True
        Done(TokenXong, &H3, 0, 0)   ' DONE_MORE | DONE_ERROR
    End Sub

    Public Sub Xong(soDong As Long, lenh As Integer, coDem As Boolean) Implements INoiNhan.Xong
        Done(TokenXong, If(coDem, &H11, &H1), lenh, If(coDem, soDong, 0))
    End Sub

    Public Sub DoiCSDL(cu As String, moi As String) Implements INoiNhan.DoiCSDL
        EnvChange(1, moi, If(cu, ""))
    End Sub

    Public Sub BangKetQua(cot As List(Of CotKetQua), dong As List(Of Object())) Implements INoiNhan.BangKetQua
        B(&H81) : U16(cot.Count)
        For Each c In cot
            If Tds72 Then I32(0) Else U16(0)
            ' Every column is flagged nullable and given user type 0, unlike SQL Server, which
            ' reports each column's real nullability and type flags in COLMETADATA.
            U16(&H1)   ' nullable
            Select Case c.Kieu
                Case KieuCot.SoNguyen1 : B(&H26) : B(1)
                Case KieuCot.SoNguyen2 : B(&H26) : B(2)
                Case KieuCot.SoNguyen4 : B(&H26) : B(4)
                Case KieuCot.SoNguyen8 : B(&H26) : B(8)
                Case KieuCot.Bit : B(&H68) : B(1)
                Case KieuCot.SoThuc : B(&H6D) : B(8)
                Case KieuCot.NgayGio : B(&H6F) : B(8)
                Case KieuCot.ThapPhan : B(&H6A) : B(DoDaiThapPhan(c.DoChinhXac)) : B(c.DoChinhXac) : B(c.SoLe)
                Case KieuCot.NhiPhan : B(&HA5) : U16(If(c.Dai, &HFFFF, 8000))
                Case Else : B(&HE7) : U16(If(c.Dai, &HFFFF, 8000)) : Bytes(Collation)
            End Select
            BVarchar(c.Ten)
        Next
        For Each d In dong
            B(&HD1)
            For i = 0 To cot.Count - 1
                GhiGiaTri(cot(i), d(i))
            Next
        Next
    End Sub

    Private Shared Function DoDaiThapPhan(p As Integer) As Byte
        If p <= 9 Then Return 5
        If p <= 19 Then Return 9
        If p <= 28 Then Return 13
        Return 17
    End Function

    Private Sub GhiGiaTri(c As CotKetQua, v As Object)
        Select Case c.Kieu
            Case KieuCot.SoNguyen1, KieuCot.SoNguyen2, KieuCot.SoNguyen4, KieuCot.SoNguyen8
                If v Is Nothing Then B(0) : Return
                Dim l = Convert.ToInt64(v)
                Select Case c.Kieu
                    Case KieuCot.SoNguyen1 : B(1) : B(CByte(l))
                    Case KieuCot.SoNguyen2 : B(2) : w.Write(CShort(l))
                    Case KieuCot.SoNguyen4 : B(4) : I32(CInt(l))
                    Case Else : B(8) : I64(l)
                End Select
            Case KieuCot.Bit
                If v Is Nothing Then B(0) : Return
                B(1) : B(If(CBool(v), CByte(1), CByte(0)))
            Case KieuCot.SoThuc
                If v Is Nothing Then B(0) : Return
                B(8) : w.Write(Convert.ToDouble(v))
            Case KieuCot.NgayGio
                If v Is Nothing Then B(0) : Return
                Dim d = CDate(v)
                Dim ngay = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim phan = CLng(Math.Round(d.TimeOfDay.Ticks / 10000D * 0.3D))
                If phan >= 25920000 Then phan = 25919999
                B(8) : I32(ngay) : I32(CInt(phan))
            Case KieuCot.ThapPhan
                If v Is Nothing Then B(0) : Return
                Dim len = DoDaiThapPhan(c.DoChinhXac)
                Dim bits = Decimal.GetBits(CDec(v))
                Dim tl = (bits(3) >> 16) And &HFF
                Dim am = bits(3) < 0
                Dim mant = New BigInteger(CUInt(bits(2))) << 64 Or New BigInteger(CUInt(bits(1))) << 32 Or New BigInteger(CUInt(bits(0)))
                If c.SoLe >= tl Then
                    mant *= BigInteger.Pow(10, c.SoLe - tl)
                Else
                    mant = BigInteger.Divide(mant + BigInteger.Pow(10, tl - c.SoLe) / 2, BigInteger.Pow(10, tl - c.SoLe))
                End If
                Dim mb = mant.ToByteArray()
                Dim outb(len - 2) As Byte
                Array.Copy(mb, outb, Math.Min(mb.Length, outb.Length))
                B(len) : B(If(am, CByte(0), CByte(1))) : Bytes(outb)
            Case KieuCot.NhiPhan
                Dim bb = If(v Is Nothing, Nothing, CType(v, Byte()))
                If c.Dai Then
                    Plp(bb)
                ElseIf bb Is Nothing Then
                    U16(&HFFFF)
                Else
                    U16(bb.Length) : Bytes(bb)
                End If
            Case Else
                Dim bb = If(v Is Nothing, Nothing, Encoding.Unicode.GetBytes(CStr(v)))
                If c.Dai Then
                    Plp(bb)
                ElseIf bb Is Nothing Then
                    U16(&HFFFF)
                Else
                    U16(bb.Length) : Bytes(bb)
                End If
        End Select
    End Sub

    Private Sub Plp(bb As Byte())
        If bb Is Nothing Then I64(-1) : Return
        I64(bb.Length)
        If bb.Length > 0 Then I32(bb.Length) : Bytes(bb)
        I32(0)
    End Sub

    Public Function LayBytes() As Byte()
        w.Flush()
        Return Buf.ToArray()
    End Function
End Class

Public Class KetNoiTds
    Private ReadOnly sock As Socket
    Private ReadOnly ns As NetworkStream
    Private coGoi As Integer = 4096
    Private tdsVersion As UInteger = &H74000004UI
    Private tds72 As Boolean = True
    Private ex As Executor
    Private soGoi As Byte = 1

    Public Sub New(s As Socket)
        sock = s
        sock.NoDelay = True
        ns = New NetworkStream(s, True)
    End Sub

    Public Sub Chay()
        Try
            While True
                Dim loai As Byte
                Dim goi = DocThongDiep(loai)
                If goi Is Nothing Then Exit While
                Select Case loai
                    Case &H12 : TraLoiPrelogin(goi)
                    Case &H10
                        If Not DangNhap(goi) Then Exit While
                    Case &H1 : ChayLo(goi)
                    Case &H3 : ChayRpc(goi)
                    Case &H6
                        Dim g As New GhiTds With {.Tds72 = tds72}
                        g.Done(&HFD, &H20, 0, 0)
                        Gui(g.LayBytes())
                    ' The transaction manager request's payload is never read, and a plain DONE
                    ' comes back. SQL Server acts on the request, such as begin, commit or
                    ' rollback, and answers a begin with an ENVCHANGE that carries the new
                    ' transaction descriptor.
                    Case &HE   ' transaction manager request: acknowledge
                        Dim g As New GhiTds With {.Tds72 = tds72}
                        g.Done(&HFD, 0, 0, 0)
                        Gui(g.LayBytes())
                    Case Else
                        Console.Error.WriteLine("unknown TDS packet type " & loai)
                        Exit While
                End Select
            End While
        Catch e As IOException
        Catch e As SocketException
        Catch e As ObjectDisposedException
        Catch e As Exception
            Console.Error.WriteLine("connection error: " & e.ToString())
        Finally
            If ex IsNot Nothing Then ex.Dong()
            Try : ns.Dispose() : Catch : End Try
        End Try
    End Sub

    ' ---------------------------------------------------------------- packets
    Private Function DocDu(buf As Byte(), n As Integer) As Boolean
        Dim da = 0
        While da < n
            Dim r = ns.Read(buf, da, n - da)
            If r <= 0 Then Return False
            da += r
        End While
        Return True
    End Function

    Private Function DocThongDiep(ByRef loai As Byte) As Byte()
        Dim ms As New MemoryStream()
        Dim hdr(7) As Byte
        While True
            If Not DocDu(hdr, 8) Then Return Nothing
            loai = hdr(0)
            Dim len = (CInt(hdr(2)) << 8) Or hdr(3)
            Dim data(len - 9) As Byte
            If len > 8 AndAlso Not DocDu(data, len - 8) Then Return Nothing
            ms.Write(data, 0, data.Length)
            If (hdr(1) And 1) <> 0 Then Exit While
        End While
        Return ms.ToArray()
    End Function

    Private Sub Gui(data As Byte(), Optional loai As Byte = 4)
        Dim toiDa = coGoi - 8
        Dim vt = 0
        Do
            Dim n = Math.Min(toiDa, data.Length - vt)
            Dim cuoi = vt + n >= data.Length
            Dim goi(n + 7) As Byte
            goi(0) = loai : goi(1) = If(cuoi, CByte(1), CByte(0))
            goi(2) = CByte((n + 8) >> 8) : goi(3) = CByte((n + 8) And &HFF)
            goi(4) = 0 : goi(5) = 0 : goi(6) = soGoi : goi(7) = 0
            soGoi = CByte((soGoi + 1) And &HFF)
            Array.Copy(data, vt, goi, 8, n)
            ns.Write(goi, 0, goi.Length)
            vt += n
            If cuoi Then Exit Do
        Loop
        ns.Flush()
    End Sub

    ' ---------------------------------------------------------------- PRELOGIN / LOGIN7
    Private Sub TraLoiPrelogin(goi As Byte())
        ' The client's PRELOGIN options are ignored and the reply is fixed: a constant version,
        ' and encryption byte 2 (not supported) whatever the client asks for. SQL Server
        ' negotiates encryption from both sides' settings and reports its own version.
        Dim ms As New MemoryStream()
        Dim tuyChon = New(Byte, Byte())() {
            (CByte(0), New Byte() {15, 0, 7, 208, 0, 0}),
            (CByte(1), New Byte() {2}),
            (CByte(2), New Byte() {0}),
            (CByte(3), New Byte() {}),
            (CByte(4), New Byte() {0})}
        Dim vt = tuyChon.Length * 5 + 1
        For Each t In tuyChon
            ms.WriteByte(t.Item1)
            ms.WriteByte(CByte(vt >> 8)) : ms.WriteByte(CByte(vt And &HFF))
            ms.WriteByte(CByte(t.Item2.Length >> 8)) : ms.WriteByte(CByte(t.Item2.Length And &HFF))
            vt += t.Item2.Length
        Next
        ms.WriteByte(&HFF)
        For Each t In tuyChon : ms.Write(t.Item2, 0, t.Item2.Length) : Next
        Gui(ms.ToArray())
    End Sub

    Private Shared Function ChuoiLogin(goi As Byte(), viTri As Integer, Optional matKhau As Boolean = False) As String
        Dim off = BitConverter.ToUInt16(goi, viTri)
        Dim n = BitConverter.ToUInt16(goi, viTri + 2)
        If n = 0 OrElse off + n * 2 > goi.Length Then Return ""
        Dim b(n * 2 - 1) As Byte
        Array.Copy(goi, off, b, 0, n * 2)
        If matKhau Then
            For i = 0 To b.Length - 1
                Dim x = b(i) Xor &HA5
                b(i) = CByte(((x << 4) And &HF0) Or ((x >> 4) And &HF))
            Next
        End If
        Return Encoding.Unicode.GetString(b)
    End Function

    Private Function DangNhap(goi As Byte()) As Boolean
        tdsVersion = BitConverter.ToUInt32(goi, 4)
        If tdsVersion < &H70000000UI OrElse tdsVersion > &H74000004UI Then tdsVersion = &H74000004UI
        tds72 = tdsVersion >= &H72000000UI
        Dim kichCo = BitConverter.ToInt32(goi, 8)
        If kichCo >= 512 AndAlso kichCo <= 32767 Then coGoi = kichCo
        Dim user = ChuoiLogin(goi, 40)
        Dim pass = ChuoiLogin(goi, 44, True)
        Dim db = ChuoiLogin(goi, 68)
        Dim g As New GhiTds With {.Tds72 = tds72}
        ex = New Executor(user, pass, db)
        Try
            ex.MoKetNoi()
        Catch e As PostgresException
            ex = Nothing
            If e.SqlState = "3D000" Then
                g.Loi(4060, "Cannot open database """ & db & """ requested by the login. The login failed.", 11)
            End If
            g.Loi(18456, "Login failed for user '" & user & "'.", 14)
            g.KetThuc()
            Gui(g.LayBytes())
            Return False
        Catch e As Exception
            ex = Nothing
            Console.Error.WriteLine("login: " & e.Message)
            g.Loi(18456, "Login failed for user '" & user & "'. " & e.Message, 14)
            g.KetThuc()
            Gui(g.LayBytes())
            Return False
        End Try
        g.EnvChange(1, If(db = "", "master", db), "master")
        g.EnvCollation()
        ' The language ENVCHANGE is always us_english and the LOGINACK below reports a fixed
        ' program version, whatever the login record requests. SQL Server applies the requested
        ' language and reports its own build.
        g.EnvChange(2, "us_english", "")
        ' LOGINACK
        Dim ten = Encoding.Unicode.GetBytes("Microsoft SQL Server")
        g.B(&HAD) : g.U16(1 + 4 + 1 + ten.Length + 4) : g.B(1)
        g.B(CByte(tdsVersion >> 24)) : g.B(CByte((tdsVersion >> 16) And &HFF)) : g.B(CByte((tdsVersion >> 8) And &HFF)) : g.B(CByte(tdsVersion And &HFF))
        g.B(CByte(ten.Length \ 2)) : g.Bytes(ten)
        g.B(15) : g.B(0) : g.B(7) : g.B(208)
        g.EnvChange(4, coGoi.ToString(), coGoi.ToString())
        g.Done(&HFD, 0, 0, 0)
        Gui(g.LayBytes())
        Return True
    End Function

    ' ---------------------------------------------------------------- SQL batch
    Private Function BoQuaHeader(goi As Byte()) As Integer
        If Not tds72 OrElse goi.Length < 4 Then Return 0
        Dim tong = BitConverter.ToInt32(goi, 0)
        If tong < 4 OrElse tong > goi.Length Then Return 0
        Return tong
    End Function

    Private Sub ChayLo(goi As Byte())
        Dim vt = BoQuaHeader(goi)
        Dim sql = Encoding.Unicode.GetString(goi, vt, goi.Length - vt)
        Dim g As New GhiTds With {.Tds72 = tds72}
        If GhiNhatKy Then Console.Error.WriteLine("batch: " & sql)
        ex.ChayLo(sql, Nothing, g)
        g.KetThuc()
        Gui(g.LayBytes())
    End Sub

    ' ---------------------------------------------------------------- RPC (sp_executesql)
    Private Sub ChayRpc(goi As Byte())
        Dim vt = BoQuaHeader(goi)
        Dim g As New GhiTds With {.Tds72 = tds72}
        While vt < goi.Length
            Dim nLen = BitConverter.ToUInt16(goi, vt) : vt += 2
            Dim ten As String
            If nLen = &HFFFF Then
                Dim id = BitConverter.ToUInt16(goi, vt) : vt += 2
                ten = If(id = 10, "sp_executesql", "proc#" & id)
            Else
                ten = Encoding.Unicode.GetString(goi, vt, nLen * 2) : vt += nLen * 2
            End If
            vt += 2 ' option flags
            Dim ds As New List(Of KeyValuePair(Of String, Object))
            While vt < goi.Length AndAlso goi(vt) <> &H80 AndAlso goi(vt) <> &HFF
                Dim n = goi(vt) : vt += 1
                Dim tenTs = Encoding.Unicode.GetString(goi, vt, n * 2) : vt += n * 2
                vt += 1 ' status flags
                Dim v = DocGiaTri(goi, vt)
                ds.Add(New KeyValuePair(Of String, Object)(tenTs, v))
            End While
            If vt < goi.Length Then vt += 1
            g.TokenXong = &HFF
            ' Only sp_executesql runs, and its second parameter (the parameter declaration list)
            ' is skipped without being checked. Every other procedure gets error 2812, including
            ' special procedure IDs such as sp_prepare or sp_execute that SQL Server accepts.
            If ten.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) AndAlso ds.Count >= 1 Then
                Dim thamSo As New Dictionary(Of String, Object)
                For k = 2 To ds.Count - 1
                    thamSo(ds(k).Key.TrimStart("@"c).ToLowerInvariant()) = ds(k).Value
                Next
                Dim sql = Convert.ToString(ds(0).Value)
                If GhiNhatKy Then Console.Error.WriteLine("rpc: " & sql & " | " & String.Join(", ", thamSo.Select(Function(p) p.Key & "=" & Convert.ToString(p.Value))))
                ex.ChayLo(sql, thamSo, g)
            Else
                g.Loi(2812, "Could not find stored procedure '" & ten & "'.", 16)
            End If
            ' Only a RETURNSTATUS and a DONEPROC follow each procedure. No RETURNVALUE token is
            ' written for OUTPUT parameters, whereas SQL Server sends one back for each output
            ' parameter.
            g.B(&H79) : g.I32(If(g.CoLoi, 1, 0))
            g.Done(&HFE, If(g.CoLoi, &H2, 0), &HE0, 0)
            g.ViTriXongCuoi = -2
        End While
        If g.ViTriXongCuoi = -1 Then g.KetThuc()
        Gui(g.LayBytes())
    End Sub

    Private Shared Function DocGiaTri(b As Byte(), ByRef vt As Integer) As Object
        Dim kieu = b(vt) : vt += 1
        Select Case kieu
            Case &H1F : Return Nothing
            Case &H30 : vt += 1 : Return b(vt - 1)
            Case &H32 : vt += 1 : Return b(vt - 1) <> 0
            Case &H34 : vt += 2 : Return BitConverter.ToInt16(b, vt - 2)
            Case &H38 : vt += 4 : Return BitConverter.ToInt32(b, vt - 4)
            Case &H7F : vt += 8 : Return BitConverter.ToInt64(b, vt - 8)
            Case &H3B : vt += 4 : Return CDbl(BitConverter.ToSingle(b, vt - 4))
            Case &H3E : vt += 8 : Return BitConverter.ToDouble(b, vt - 8)
            Case &H3D : vt += 8 : Return NgayGio(b, vt - 8)
            Case &H3A
                vt += 4
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, vt - 4)).AddMinutes(BitConverter.ToUInt16(b, vt - 2))
            Case &H3C : vt += 8 : Return Tien8(b, vt - 8)
            Case &H7A : vt += 4 : Return BitConverter.ToInt32(b, vt - 4) / 10000D
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                vt += 1 ' max length
                Dim n = b(vt) : vt += 1
                If n = 0 Then Return Nothing
                vt += n
                Dim p = vt - n
                Select Case kieu
                    Case &H26
                        Select Case n
                            Case 1 : Return b(p)
                            Case 2 : Return BitConverter.ToInt16(b, p)
                            Case 4 : Return BitConverter.ToInt32(b, p)
                            Case Else : Return BitConverter.ToInt64(b, p)
                        End Select
                    Case &H68 : Return b(p) <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(b, p)), BitConverter.ToDouble(b, p))
                    Case &H6E : Return If(n = 4, BitConverter.ToInt32(b, p) / 10000D, Tien8(b, p))
                    Case &H6F
                        If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, p)).AddMinutes(BitConverter.ToUInt16(b, p + 2))
                        Return NgayGio(b, p)
                    Case Else
                        Dim gb(15) As Byte : Array.Copy(b, p, gb, 0, 16)
                        Return New Guid(gb).ToString()
                End Select
            Case &H6A, &H6C
                vt += 1
                Dim scale = b(vt + 1) : vt += 2
                Dim n = b(vt) : vt += 1
                If n = 0 Then Return Nothing
                Dim duong = b(vt) = 1
                Dim mb(n - 1) As Byte
                Array.Copy(b, vt + 1, mb, 0, n - 1)
                vt += n
                Dim m = New BigInteger(mb)
                Dim d = CDec(m) / CDec(BigInteger.Pow(10, scale))
                Return If(duong, d, -d)
            Case &H28
                Dim n = b(vt) : vt += 1
                If n = 0 Then Return Nothing
                vt += 3
                Return New DateTime(1, 1, 1).AddDays(b(vt - 3) Or (CInt(b(vt - 2)) << 8) Or (CInt(b(vt - 1)) << 16))
            Case &H29, &H2A, &H2B
                Dim scale = b(vt) : vt += 1
                Dim n = b(vt) : vt += 1
                If n = 0 Then Return Nothing
                Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim t As Long = 0
                For k = tl - 1 To 0 Step -1 : t = (t << 8) Or b(vt + k) : Next
                Dim tick = t * CLng(Math.Pow(10, 7 - scale))
                Dim kq As DateTime
                If kieu = &H29 Then
                    kq = New DateTime(1900, 1, 1).AddTicks(tick)
                Else
                    Dim p = vt + tl
                    kq = New DateTime(1, 1, 1).AddDays(b(p) Or (CInt(b(p + 1)) << 8) Or (CInt(b(p + 2)) << 16)).AddTicks(tick)
                End If
                vt += n
                Return kq
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim maxLen = BitConverter.ToUInt16(b, vt) : vt += 2
                Dim laChu = kieu = &HA7 OrElse kieu = &HAF OrElse kieu = &HE7 OrElse kieu = &HEF
                If laChu Then vt += 5
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = DocPlp(b, vt)
                Else
                    Dim n = BitConverter.ToUInt16(b, vt) : vt += 2
                    If n = &HFFFF Then
                        data = Nothing
                    Else
                        data = New Byte(n - 1) {} : Array.Copy(b, vt, data, 0, n) : vt += n
                    End If
                End If
                If data Is Nothing Then Return Nothing
                If kieu = &HE7 OrElse kieu = &HEF Then Return Encoding.Unicode.GetString(data)
                ' Non-Unicode character data is always decoded as Latin-1, whatever collation
                ' bytes the client sent. SQL Server decodes it by the code page of the parameter's
                ' collation.
                If laChu Then Return Encoding.Latin1.GetString(data)
                Return data
            Case &H23, &H63, &H22
                vt += 4
                If kieu <> &H22 Then vt += 5
                Dim n = BitConverter.ToInt32(b, vt) : vt += 4
                If n = -1 Then Return Nothing
                Dim data(n - 1) As Byte : Array.Copy(b, vt, data, 0, n) : vt += n
                If kieu = &H63 Then Return Encoding.Unicode.GetString(data)
                If kieu = &H23 Then Return Encoding.Latin1.GetString(data)
                Return data
            Case &HF1
                If b(vt) <> 0 Then Throw New NotSupportedException("xml schema")
                vt += 1
                Dim data = DocPlp(b, vt)
                Return If(data Is Nothing, Nothing, Encoding.Unicode.GetString(data))
            Case Else
                ' Types not listed here throw, such as sql_variant, table-valued or CLR UDT
                ' parameters. Chay catches that as a general exception and ends the connection,
                ' while SQL Server accepts these parameter types.
                Throw New NotSupportedException("parameter type 0x" & kieu.ToString("X2"))
        End Select
    End Function

    Private Shared Function DocPlp(b As Byte(), ByRef vt As Integer) As Byte()
        Dim tong = BitConverter.ToUInt64(b, vt) : vt += 8
        If tong = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream()
        While True
            Dim n = BitConverter.ToInt32(b, vt) : vt += 4
            If n = 0 Then Exit While
            ms.Write(b, vt, n) : vt += n
        End While
        Return ms.ToArray()
    End Function

    Private Shared Function NgayGio(b As Byte(), p As Integer) As DateTime
        Dim ngay = BitConverter.ToInt32(b, p)
        Dim phan = BitConverter.ToUInt32(b, p + 4)
        Return New DateTime(1900, 1, 1).AddDays(ngay).AddMilliseconds(Math.Round(phan * 10.0 / 3.0))
    End Function

    Private Shared Function Tien8(b As Byte(), p As Integer) As Decimal
        Dim cao = BitConverter.ToInt32(b, p), thap = BitConverter.ToUInt32(b, p + 4)
        Return ((CLng(cao) << 32) Or thap) / 10000D
    End Function
End Class
