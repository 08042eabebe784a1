' Stand-in for the e-invoice provider's invoice store: publishes invoices from the program's XML (numbered per
' pattern and serial), cancels them, undoes their payment and renders them as HTML. Kept in memory.
Namespace EInvoice

    Public Class HangHoa
        Public Ten, DVT As String
        Public SoLuong, DonGia, ThanhTien, ThueSuat, TienThue As String
    End Class

    Public Class HoaDon
        Public MauSo, KyHieu, Khoa As String
        Public So As Integer
        Public Huy As Boolean
        Public ThanhToan As Boolean
        Public NgayPhatHanh As Date
        Public NgayHD, NguoiMua, MaKH, TenKH, DiaChi, DienThoai, MST, HTTT, STK As String
        Public NguoiBan, MSTBan, DiaChiBan, DienThoaiBan As String
        Public TienHang, ThueSuat, TienThue, TongTien, BangChu As String
        Public Hang As New List(Of HangHoa)
        Public Xml As String
    End Class

    Public Class KhoHoaDon
        Private Const SoHoaDonToiDa As Integer = 5000
        Private ReadOnly _ac, _acpass, _user, _pass As String
        Private ReadOnly _dangky As List(Of String)
        Private ReadOnly _ds As New List(Of HoaDon)

        Public Sub New(ByVal ac As String, ByVal acpass As String, ByVal user As String, ByVal pass As String, ByVal dangky As List(Of String))
            _ac = ac : _acpass = acpass : _user = user : _pass = pass
            _dangky = dangky
        End Sub

        ' ERR:1 wrong account or password, ERR:7 unknown user name.
        Private Function KiemTra(ByVal ac As String, ByVal acpass As String, ByVal user As String, ByVal pass As String) As String
            If ac <> _ac OrElse acpass <> _acpass Then Return "ERR:1"
            If user <> _user Then Return "ERR:7"
            If pass <> _pass Then Return "ERR:1"
            Return ""
        End Function

        ' publishInvWithToken / ImportAndPublishInv: "OK:pattern;serial-key_number,key_number..."; ERR:1/ERR:7 account,
        ' ERR:3 not invoice XML, ERR:5 not publishable, ERR:10 too many in one batch, ERR:20 pattern/serial not registered.
        Public Function PhatHanh(ByVal ac As String, ByVal acpass As String, ByVal xml As String, ByVal user As String, ByVal pass As String, ByVal mau As String, ByVal kh As String) As String
            Dim loi As String = KiemTra(ac, acpass, user, pass)
            If loi <> "" Then Return loi
            If mau.Trim() = "" OrElse kh.Trim() = "" Then Return "ERR:20"
            If _dangky.Count > 0 AndAlso Not _dangky.Contains(mau & ";" & kh) Then Return "ERR:20"
            Dim goc As XElement
            Try
                goc = XElement.Parse(xml)
            Catch
                Return "ERR:3"
            End Try
            Dim moi As New List(Of HoaDon)
            For Each inv In goc.Elements()
                Dim hd As HoaDon
                Try
                    hd = DocHoaDon(inv)
                Catch ex As Exception
                    ' Any other failure while reading the invoice: it cannot be published.
                    Console.Error.WriteLine(ex.ToString())
                    Return "ERR:5"
                End Try
                If hd Is Nothing Then Return "ERR:3"
                hd.Xml = inv.ToString()
                moi.Add(hd)
            Next
            If moi.Count = 0 Then Return "ERR:3"
            If moi.Count > SoHoaDonToiDa Then Return "ERR:10"
            Dim so As Integer = _ds.Where(Function(h) h.MauSo = mau AndAlso h.KyHieu = kh).Select(Function(h) h.So).DefaultIfEmpty(0).Max()
            Dim kq As New List(Of String)
            For Each hd In moi
                so += 1
                hd.MauSo = mau : hd.KyHieu = kh : hd.So = so
                hd.NgayPhatHanh = Now
                _ds.Add(hd)
                kq.Add(hd.Khoa & "_" & so)
                Console.WriteLine("  published " & mau & ";" & kh & ";" & so & " key " & hd.Khoa)
            Next
            Return "OK:" & mau & ";" & kh & "-" & String.Join(",", kq)
        End Function

        ' One <Inv> (Invoices format) or <HDon> (DSHDon format); Nothing when it is not an invoice.
        Private Function DocHoaDon(ByVal inv As XElement) As HoaDon
            Dim hd As New HoaDon With {.Khoa = Gt(inv, "key")}
            Dim i As XElement = inv.Element("Invoice")
            If i IsNot Nothing Then
                hd.MaKH = Gt(i, "CusCode") : hd.TenKH = Gt(i, "CusName") : hd.NguoiMua = Gt(i, "Buyer")
                hd.DiaChi = Gt(i, "CusAddress") : hd.DienThoai = Gt(i, "CusPhone") : hd.MST = Gt(i, "CusTaxCode")
                hd.HTTT = Gt(i, "PaymentMethod") : hd.STK = Gt(i, "CusBankNo") : hd.NgayHD = Gt(i, "ArisingDate")
                hd.TienHang = Gt(i, "Total") : hd.ThueSuat = Gt(i, "VATRate") : hd.TienThue = Gt(i, "VATAmount")
                hd.TongTien = Gt(i, "Amount") : hd.BangChu = Gt(i, "AmountInWords")
                hd.ThanhToan = Gt(i, "PaymentStatus") = "1"
                Dim sp As XElement = i.Element("Products")
                If sp IsNot Nothing Then
                    For Each p In sp.Elements("Product")
                        hd.Hang.Add(New HangHoa With {.Ten = Gt(p, "ProdName"), .DVT = Gt(p, "ProdUnit"), .SoLuong = Gt(p, "ProdQuantity"),
                            .DonGia = Gt(p, "ProdPrice"), .ThanhTien = Gt(p, "Total"), .ThueSuat = Gt(p, "VATRate"), .TienThue = Gt(p, "VATAmount")})
                    Next
                End If
                Return hd
            End If
            Dim dl As XElement = inv.Element("DLHDon")
            If dl Is Nothing Then Return Nothing
            Dim nd As XElement = dl.Element("NDHDon")
            If nd Is Nothing Then Return Nothing
            hd.HTTT = Gt(dl.Element("TTChung"), "HTTToan")
            hd.NgayHD = Now.ToString("dd/MM/yyyy")
            hd.ThanhToan = True
            Dim ban As XElement = nd.Element("NBan")
            hd.NguoiBan = Gt(ban, "Ten") : hd.MSTBan = Gt(ban, "MST") : hd.DiaChiBan = Gt(ban, "DChi") : hd.DienThoaiBan = Gt(ban, "SDThoai")
            Dim mua As XElement = nd.Element("NMua")
            hd.TenKH = Gt(mua, "Ten") : hd.MST = Gt(mua, "MST") : hd.DiaChi = Gt(mua, "DChi") : hd.DienThoai = Gt(mua, "SDThoai")
            hd.NguoiMua = Gt(mua, "HVTNMHang") : hd.STK = Gt(mua, "STKNHang")
            Dim ds As XElement = nd.Element("DSHHDVu")
            If ds IsNot Nothing Then
                For Each p In ds.Elements("HHDVu")
                    hd.Hang.Add(New HangHoa With {.Ten = Gt(p, "THHDVu"), .DVT = Gt(p, "DVTinh"), .SoLuong = Gt(p, "SLuong"),
                        .DonGia = Gt(p, "DGia"), .ThanhTien = Gt(p, "ThTien"), .ThueSuat = Gt(p, "TSuat"), .TienThue = Gt(p, "TThue")})
                Next
            End If
            Dim tt As XElement = nd.Element("TToan")
            hd.TienHang = Gt(tt, "TgTCThue") : hd.TienThue = Gt(tt, "TgTThue") : hd.TongTien = Gt(tt, "TgTTTBSo") : hd.BangChu = Gt(tt, "TgTTTBChu")
            If hd.Hang.Count > 0 Then hd.ThueSuat = hd.Hang(0).ThueSuat
            Return hd
        End Function

        Private Shared Function Gt(ByVal e As XElement, ByVal ten As String) As String
            If e Is Nothing Then Return ""
            Dim c As XElement = e.Element(ten)
            If c Is Nothing Then Return ""
            Return c.Value
        End Function

        ' CancelInvoiceWithToken: <Invoices><Inv><Serial>..</Serial><InvNo>..</InvNo></Inv></Invoices> → OK,
        ' ERR:2 no such invoice, ERR:9 already cancelled.
        Public Function HuyHoaDon(ByVal ac As String, ByVal acpass As String, ByVal xml As String, ByVal user As String, ByVal pass As String, ByVal mau As String) As String
            Dim loi As String = KiemTra(ac, acpass, user, pass)
            If loi <> "" Then Return loi
            Dim goc As XElement
            Try
                goc = XElement.Parse(xml)
            Catch
                Return "ERR:3"
            End Try
            Dim inv As XElement = goc.Element("Inv")
            If inv Is Nothing Then Return "ERR:3"
            Dim hd As HoaDon = Tim(mau, Gt(inv, "Serial"), Gt(inv, "InvNo"))
            If hd Is Nothing Then Return "ERR:2"
            If hd.Huy Then Return "ERR:9"
            hd.Huy = True
            Console.WriteLine("  cancelled " & hd.MauSo & ";" & hd.KyHieu & ";" & hd.So)
            Return "OK"
        End Function

        ' unConfirmPayment: "pattern;serial;number" tokens joined by "_" → "OK:", ERR:1 wrong user,
        ' ERR:6 no such invoice, ERR:13 not marked paid.
        Public Function BoThanhToan(ByVal ds As String, ByVal user As String, ByVal pass As String) As String
            If user <> _user OrElse pass <> _pass Then Return "ERR:1"
            Dim dsTim As New List(Of HoaDon)
            For Each t In ds.Split("_"c)
                Dim p() As String = t.Split(";"c)
                If p.Length <> 3 Then Return "ERR:6"
                Dim hd As HoaDon = Tim(p(0), p(1), p(2))
                If hd Is Nothing OrElse hd.Huy Then Return "ERR:6"
                If Not hd.ThanhToan Then Return "ERR:13"
                dsTim.Add(hd)
            Next
            For Each hd In dsTim
                hd.ThanhToan = False
                Console.WriteLine("  payment undone " & hd.MauSo & ";" & hd.KyHieu & ";" & hd.So)
            Next
            Return "OK:"
        End Function

        ' convertForStore: the invoice "pattern;serial;number" as an HTML page; ERR:1 wrong user, ERR:6 no such invoice.
        Public Function XemHoaDon(ByVal token As String, ByVal user As String, ByVal pass As String) As String
            If user <> _user OrElse pass <> _pass Then Return "ERR:1"
            Dim p() As String = token.Split(";"c)
            If p.Length <> 3 Then Return "ERR:6"
            Dim hd As HoaDon = Tim(p(0), p(1), p(2))
            If hd Is Nothing Then Return "ERR:6"
            Return TrangHoaDon.Html(hd)
        End Function

        Private Function Tim(ByVal mau As String, ByVal kh As String, ByVal so As String) As HoaDon
            Dim n As Integer
            If Not Integer.TryParse(so.Trim(), n) Then Return Nothing
            Return _ds.FirstOrDefault(Function(h) h.MauSo = mau AndAlso h.KyHieu = kh AndAlso h.So = n)
        End Function
    End Class

End Namespace
