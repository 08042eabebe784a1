' Builds an electronic invoice as XML from the customer record, the form's fields and the rows of
' GridView2, and sends it to a publishing web service. The service's reply is returned as a
' string. The other routines adjust the stock counters in tbl_tonkhohd (xuattam, choxuat, xuat,
' toncuoi) by the quantities on invoice detail rows in tbl_cthddientu or in the grid. The only
' state they share is the form's controls and the ts_ settings values.
Imports System.Data.SqlClient

Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    Public Function phathanhhoadonTT78() As String
        Dim d As New ClsDuLieu
        Dim diachi, dienthoai, httt As String
        httt = ""
        Dim i As Integer
        Dim mst, nh As String
        ' The publishing proxy is created before any data is read, and it is used only in the
        ' final call that returns the function's result.
        Dim sv1 As New publish.PublishService
        ' Doubling single quotes keeps the customer code inside the N'...' literal. A code like
        ' O'Hara becomes O''Hara.
        Dim sql As String = "select mst, diachi,dienthoai,stk,nganhang from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
        Dim dr As SqlDataReader = d.ExeCuteReader(sql)
        Dim hinhthuctt, stkn As String
        ' Only the first matching customer row is used. A NULL column is taken as an empty string.
        If dr.Read Then
            mst = dr(0).ToString()
            diachi = dr(1).ToString()
            dienthoai = dr(2).ToString()
            stkn = dr(3).ToString()
            nh = dr(4).ToString()
        Else
            mst = ""
            diachi = ""
            dienthoai = ""
            stkn = ""
            nh = ""
        End If
        dr.Close()
        hinhthuctt = cobHTTT.Text
        ' Maps the payment combo text to a short code for HTTToan. Text that matches none of the
        ' four cases leaves httt empty, so the element goes out empty.
        If hinhthuctt = "Tiền mặt" Then
            httt = "TM"
        ElseIf hinhthuctt = "Chuyển khoản" Then
            httt = "CK"
        ElseIf hinhthuctt = "TM/CK" Then
            httt = "TM, CK"
        ElseIf hinhthuctt = "Công nợ" Then
            httt = "CTCN"
        End If
        Dim tong As String
        ' New String(33) holds 34 slots, indexes 0 to 33, that alternate between fixed markup and
        ' values. String.Concat joins them in index order, so changing the layout means keeping
        ' that order.
        Dim xml = New String(33) {}
        xml(0) = "<DSHDon><HDon><key>"
        Dim bayGio As Date = Now
        ' The key is the current year, month, day, hour, minute and second written as numbers with
        ' no zero padding. Month 3 adds "3", not "03".
        xml(1) = bayGio.Year
        xml(2) = bayGio.Month
        xml(3) = bayGio.Day
        xml(4) = bayGio.Hour
        xml(5) = bayGio.Minute
        xml(6) = bayGio.Second
        xml(7) = "</key><DLHDon><TTChung><SHDon></SHDon><MHSo></MHSo><SBKe></SBKe><NBKe></NBKe><DVTTe>VNĐ</DVTTe><TGia></TGia><HTTToan>"
        xml(8) = httt
        xml(9) = "</HTTToan></TTChung><NDHDon><NBan><Ten>"
        xml(10) = ts_tendonvi
        xml(11) = "</Ten><MST>"
        xml(12) = ts_mstdv
        xml(13) = "</MST><DChi>"
        xml(14) = ts_diachidonvi
        xml(15) = "</DChi><SDThoai>"
        xml(16) = ts_dienthoaidv
        xml(17) = "</SDThoai><DCTDTu></DCTDTu><STKNHang>"
        xml(18) = ts_stkdv
        xml(19) = "</STKNHang><TNHang></TNHang><Fax></Fax><LDDNBo></LDDNBo><HDSo></HDSo><HVTNXHang></HVTNXHang><TNVChuyen></TNVChuyen><PTVChuyen></PTVChuyen><HDKTSo></HDKTSo><HDKTNgay></HDKTNgay></NBan><NMua><Ten>"
        ' SecurityElement.Escape replaces &, <, >, quotes and apostrophes with XML entities, so
        ' the customer name cannot break the markup.
        xml(20) = System.Security.SecurityElement.Escape(txtTenKH.Text)
        xml(21) = "</Ten><MST>"
        xml(22) = mst
        xml(23) = "</MST><DChi>"
        xml(24) = diachi
        xml(25) = "</DChi><MKHang></MKHang><SDThoai>"
        xml(26) = dienthoai
        xml(27) = "</SDThoai><DCTDTu></DCTDTu><HVTNMHang>"
        xml(28) = txtNguoiMua.Text
        xml(29) = "</HVTNMHang><STKNHang>"
        xml(30) = stkn
        xml(31) = "</STKNHang><TNHang>"
        xml(32) = nh
        xml(33) = "</TNHang><HVTNNHang></HVTNNHang></NMua><DSHHDVu>"
        tong = String.Concat(xml)
        Dim mathue As Integer
        Dim tiensauthue As Double
        For i = 0 To GridView2.RowCount - 1
            ' An empty VAT box gives a rate of -1, which is written into TSuat. Tax is computed
            ' with Math.Max(mathue, 0), so -1 adds no tax. Val reads only the leading number, so
            ' "10%" gives 10.
            If txtVat.Text = "" Then mathue = -1 Else mathue = Val(txtVat.Text)
            ' Example: a Thành tiền of 150000.4 at 10 rounds to 150000, the tax is 15000, and
            ' tiensauthue is 165000.
            tiensauthue = Math.Round(GridView2.GetRowCellValue(i, "Thành tiền"), 0) + Math.Round(GridView2.GetRowCellValue(i, "Thành tiền"), 0) * (Math.Max(mathue, 0) / 100)
            ' STT numbers the lines from 1. Each line repeats the same tax rate taken from txtVat.
            tong = tong & "<HHDVu><TChat>1</TChat>" _
                & "<STT>" & i + 1 & "</STT>" _
                & "<MHHDVu>" & GridView2.GetRowCellValue(i, "Mã MH") & "</MHHDVu>" _
                & "<THHDVu>" & System.Security.SecurityElement.Escape(Convert.ToString(GridView2.GetRowCellValue(i, "Tên mặt hàng"))) & "</THHDVu>" _
                & "<DVTinh>" & GridView2.GetRowCellValue(i, "ĐVT") & "</DVTinh>" _
                & "<SLuong>" & GridView2.GetRowCellValue(i, "SL") & "</SLuong>" _
                & "<DGia>" & GridView2.GetRowCellValue(i, "Đơn giá") & "</DGia>" _
                & "<TLCKhau></TLCKhau>" _
                & "<STCKhau></STCKhau>" _
                & "<ThTien>" & GridView2.GetRowCellValue(i, "Thành tiền") & "</ThTien>" _
                & "<TSuat>" & mathue & "</TSuat>" _
                & "<TThue>" & Math.Round(GridView2.GetRowCellValue(i, "Thành tiền"), 0) * (Math.Max(mathue, 0) / 100) & "</TThue>" _
                & "<TSThue>" & tiensauthue & "</TSThue>" _
                & "<TTKhac>" _
                & "<TTin>" _
                & "<TTruong></TTruong>" _
                & "<KDLieu></KDLieu>" _
                & "<DLieu></DLieu>" _
                & "</TTin>" _
                & "</TTKhac></HHDVu>"
        Next

        ' sla holds the grand total from txtTongTien, rounded to whole units and converted to a
        ' string. It fills both the numeric total and the amount in words.
        Dim sla As String
        sla = Math.Round(txtTongTien.EditValue, 0)
        If txtVat.Text = "" Then mathue = -1 Else mathue = Val(txtVat.Text)
        ' The totals section has a single rate block. Its pre-tax amount is the summary value of
        ' grid column 5, rounded, and its tax applies the same non-negative rate to that amount.
        tong = tong & "</DSHHDVu>" & "<TToan>" & "<THTTLTSuat>" _
            & "<LTSuat>" & "<TSuat>" & mathue & "</TSuat>" _
            & "<ThTien>" _
            & Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0) & "</ThTien>" _
            & "<TThue>" & Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0) * (Math.Max(mathue, 0) / 100) & "</TThue>" _
            & "</LTSuat>" _
            & "</THTTLTSuat>" & "<TgTCThue>" & Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0) & "</TgTCThue>" _
            & "<TgTThue>" & Math.Round(GridView2.Columns(5).SummaryItem.SummaryValue, 0) * (Math.Max(mathue, 0) / 100) & "</TgTThue>" _
            & "<TTCKTMai></TTCKTMai>" _
            & "<TgTTTBSo>" & sla & "</TgTTTBSo>" _
            & "<TgTTTBChu>" & DoiDonVi.TienBangChu(sla) & "</TgTTTBChu>" _
            & "</TToan></NDHDon></DLHDon></HDon></DSHDon>"
        ' Both passwords are stored encrypted and are decrypted only for this call. ts_mauhd and
        ' ts_khhd select the invoice template and series.
        phathanhhoadonTT78 = sv1.ImportAndPublishInv(ts_taikhoanhd, d.Decrypt(ts_matkhauhd), tong, ts_taikhoanph, d.Decrypt(ts_matkhauph), ts_mauhd, ts_khhd, 0)
    End Function

    ''' <summary>
    ''' For each detail row of invoice idp whose dv is 0, subtracts sl from xuattam on stock row
    ''' idtk. Rows with any other dv are skipped.
    ''' </summary>
    Private Sub XoaXuatTam(ByVal idp As Integer)
        Dim dr As SqlDataReader
        Dim c As New ClsDuLieu
        Dim sql As String

        sql = "select idtk,sl,dv from tbl_cthddientu where id=" & idp
        dr = c.ExeCuteReader(sql)
        While dr.Read
            Dim idtk As Integer
            Dim xt As Double
            If dr.GetValue(2) = 0 Then
                idtk = dr.GetValue(0)
                xt = dr.GetValue(1)
                ' Double-to-string conversion uses the current culture, so a comma decimal
                ' separator is replaced with a dot for SQL. 2,5 becomes 2.5.
                sql = "update tbl_tonkhohd set xuattam=xuattam-" & Replace(xt, ",", ".") & " where id=" & idtk
                c.ExeCuteNonquery(sql)
            End If
        End While
        dr.Close()
    End Sub
    ''' <summary>
    ''' For every grid row, subtracts SL from choxuat on the stock row named by the ID column. Val
    ''' returns 0 for an empty ID.
    ''' </summary>
    Private Sub XoaSLChoXuat()
        Dim c As New ClsDuLieu
        Dim i As Integer
        For i = 0 To GridView2.RowCount - 1
            Dim j As Integer = Val(GridView2.GetRowCellValue(i, "ID"))
            Dim xt As Double = GridView2.GetRowCellValue(i, "SL")
            Dim sql As String = "update tbl_tonkhohd set choxuat=choxuat-" & Replace(xt, ",", ".") & " where id=" & j
            c.ExeCuteNonquery(sql)
        Next
    End Sub
    ''' <summary>
    ''' Does the reverse of the two routines above for invoice idp. Each dv = 0 detail row adds sl
    ''' back to both xuattam and choxuat.
    ''' </summary>
    Private Sub TraSLChoXuat(ByVal idp As Integer)
        Dim dr As SqlDataReader
        Dim c As New ClsDuLieu
        Dim sql As String

        sql = "select idtk,sl, dv from tbl_cthddientu where id=" & idp
        dr = c.ExeCuteReader(sql)
        While dr.Read
            Dim idtk As Integer
            Dim xt As Double
            If dr.GetValue(2) = 0 Then
                idtk = dr.GetValue(0)
                xt = dr.GetValue(1)
                sql = "update tbl_tonkhohd set xuattam=xuattam+" & Replace(xt, ",", ".") & ",choxuat=choxuat+" & Replace(xt, ",", ".") & " where id=" & idtk
                c.ExeCuteNonquery(sql)
            End If
        End While
        dr.Close()
    End Sub

    ''' <summary>
    ''' Reverses the stock export for invoice id, but only when ts_trukhohd is 1. The join with
    ''' tbl_hoadondientu supplies the invoice's vat rate for each detail row.
    ''' </summary>
    Private Sub XoaChiTiet(ByVal id As Integer)
        Dim dr As SqlDataReader
        Dim d As New ClsDuLieu
        Dim sql As String
        Dim idsp As Integer
        Dim slxuat As Double
        sql = "select ct.idtk, ct.sl, ct.dg, ct.tt, ct.dv, hd.vat from tbl_cthddientu as ct, tbl_hoadondientu as hd where ct.id=" & id & " and ct.id=hd.id"
        dr = d.ExeCuteReader(sql)
        While dr.Read
            idsp = dr.GetValue(0)
            slxuat = dr.GetValue(1)
            Dim tt As Double = dr.GetValue(3)
            If ts_trukhohd = 1 Then
                If dr.GetValue(4) = 0 Then
                    ' tt becomes the line total plus VAT. For example, tt 200000 with vat 10 gives
                    ' 220000, and that is removed from tienxuat.
                    tt = tt + (tt * dr.GetValue(5)) / 100
                    ' Export quantity and value go down, and closing quantity goes up. Closing
                    ' value grows by giatoncuoi times the quantity, using the stock row's own
                    ' price rather than the invoice price.
                    sql = "update tbl_tonkhohd set xuat=xuat-" & Replace(slxuat, ",", ".") & ", tienxuat=tienxuat-" & Replace(tt, ",", ".") & ",toncuoi=toncuoi+" & Replace(slxuat, ",", ".") & ", tientoncuoi=tientoncuoi+(giatoncuoi*" & Replace(slxuat, ",", ".") & ") where id=" & idsp
                    d.ExeCuteNonquery(sql)
                End If
            End If
        End While
        dr.Close()

        If ts_trukhohd = 1 Then
            ' Afterwards, deletes every stock row whose quantity counters are all zero, including
            ' rows this reversal has just emptied.
            sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0"
            d.ExeCuteNonquery(sql)
        End If
    End Sub

End Class
