' Stand-in for the e-invoice portal's invoice view (convertForStore): lays one stored invoice out as an HTML page
' for viewing and printing.
Namespace EInvoice

    Public Module TrangHoaDon
        Private Function H(ByVal s As String) As String
            Return If(s, "").Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
        End Function

        Public Function Html(ByVal hd As HoaDon) As String
            Dim sb As New StringBuilder()
            sb.Append("<!DOCTYPE html><html><head><meta charset=""utf-8""><title>Hóa đơn ").Append(hd.So).Append("</title>")
            sb.Append("<style>body{font-family:Arial,sans-serif;font-size:13px}table.ds{border-collapse:collapse;width:100%}table.ds td,table.ds th{border:1px solid #000;padding:3px}td.so{text-align:right}.huy{color:red;font-weight:bold;font-size:20px}</style></head><body>")
            sb.Append("<h2 style=""text-align:center"">HÓA ĐƠN GIÁ TRỊ GIA TĂNG</h2>")
            sb.Append("<p style=""text-align:center"">Ngày ").Append(H(hd.NgayHD)).Append("</p>")
            sb.Append("<p>Mẫu số: ").Append(H(hd.MauSo)).Append(" &nbsp; Ký hiệu: ").Append(H(hd.KyHieu)).Append(" &nbsp; Số: ").Append(hd.So.ToString("0000000")).Append("</p>")
            If hd.Huy Then sb.Append("<p class=""huy"">HÓA ĐƠN ĐÃ BỊ HỦY</p>")
            If hd.NguoiBan <> "" Then
                sb.Append("<p>Đơn vị bán hàng: ").Append(H(hd.NguoiBan)).Append("<br>Mã số thuế: ").Append(H(hd.MSTBan))
                sb.Append("<br>Địa chỉ: ").Append(H(hd.DiaChiBan)).Append("<br>Điện thoại: ").Append(H(hd.DienThoaiBan)).Append("</p>")
            End If
            sb.Append("<p>Họ tên người mua hàng: ").Append(H(hd.NguoiMua))
            sb.Append("<br>Tên đơn vị: ").Append(H(hd.TenKH)).Append(If(hd.MaKH <> "", " (" & H(hd.MaKH) & ")", ""))
            sb.Append("<br>Mã số thuế: ").Append(H(hd.MST))
            sb.Append("<br>Địa chỉ: ").Append(H(hd.DiaChi))
            sb.Append("<br>Điện thoại: ").Append(H(hd.DienThoai))
            sb.Append("<br>Hình thức thanh toán: ").Append(H(hd.HTTT)).Append(" &nbsp; Số tài khoản: ").Append(H(hd.STK)).Append("</p>")
            sb.Append("<table class=""ds""><tr><th>STT</th><th>Tên hàng hóa, dịch vụ</th><th>Đơn vị tính</th><th>Số lượng</th><th>Đơn giá</th><th>Thành tiền</th></tr>")
            Dim stt As Integer = 0
            For Each p In hd.Hang
                stt += 1
                sb.Append("<tr><td>").Append(stt).Append("</td><td>").Append(H(p.Ten)).Append("</td><td>").Append(H(p.DVT))
                sb.Append("</td><td class=""so"">").Append(H(p.SoLuong)).Append("</td><td class=""so"">").Append(H(p.DonGia))
                sb.Append("</td><td class=""so"">").Append(H(p.ThanhTien)).Append("</td></tr>")
            Next
            sb.Append("<tr><td colspan=""5"">Cộng tiền hàng</td><td class=""so"">").Append(H(hd.TienHang)).Append("</td></tr>")
            sb.Append("<tr><td colspan=""5"">Thuế suất GTGT: ").Append(H(hd.ThueSuat)).Append("% &nbsp; Tiền thuế GTGT</td><td class=""so"">").Append(H(hd.TienThue)).Append("</td></tr>")
            sb.Append("<tr><td colspan=""5"">Tổng cộng tiền thanh toán</td><td class=""so"">").Append(H(hd.TongTien)).Append("</td></tr></table>")
            sb.Append("<p>Số tiền viết bằng chữ: ").Append(H(hd.BangChu)).Append("</p>")
            sb.Append("<p>Phát hành lúc ").Append(hd.NgayPhatHanh.ToString("dd/MM/yyyy HH:mm:ss")).Append(If(hd.ThanhToan, " - đã thanh toán", " - chưa thanh toán")).Append("</p>")
            sb.Append("</body></html>")
            Return sb.ToString()
        End Function
    End Module

End Namespace
