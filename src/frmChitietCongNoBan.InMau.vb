' Builds a receipt report from values already stored in form fields and the customer text boxes,
' then shows it in a print-preview window. The print handler checks that a receipt number is set
' and shows a loading splash. It then fills the rpPhieuThu labels, renders the document, closes
' the splash and opens the preview modally. Once the preview closes, both the preview form and the
' report are disposed.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars

Partial Public Class frmChitietCongNoBan
    Inherits System.Windows.Forms.Form

    Private Sub cmdMauBTC_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles cmdMauBTC.ItemClick
        If sophieuthu = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the splash paint before the report work blocks the UI thread.
        Application.DoEvents()
        Dim rp As New rpPhieuThu
        Dim duLieu As New ClsDuLieu

        Dim ngay, thang As String
        Dim ngayIn As Date = Now
        ' Day and month are padded to two digits by hand, so day 5 becomes "05" while day 12 stays
        ' "12".
        If ngayIn.Day < 10 Then
            ngay = "0" & ngayIn.Day
        Else
            ngay = ngayIn.Day
        End If
        If ngayIn.Month < 10 Then
            thang = "0" & ngayIn.Month
        Else
            thang = ngayIn.Month
        End If
        rp.lblTaikhoanTao.Text = "Tài khoản tạo: " & duLieu.Laytendangnhap(manv)
        rp.lblTuaDe.Text = "PHIẾU THU"
        rp.lblNgayLap.Text = "Ngày lập " & ngaylapthu
        rp.lblNgayIn.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
        rp.lblSoPhieu.Text = "Số phiếu: " & sophieuthu
        rp.lblTenNguoiNop.Text = "Họ tên người nộp: " & txtKH.Text
        rp.lblDiaChiNop.Text = "Địa chỉ: " & txtDiachi.Text
        rp.lblDienThoai.Text = "Địện thoại: " & txtDienthoai.Text
        rp.lblLyDo.Text = "Lý do: " & noidung

        ' For a negative amount the figure keeps its minus sign, but vndABC gets the formatted
        ' positive value with "Âm" written before it; -1500 passes "1,500" (or the local grouping)
        ' to vndABC.
        If sotien < 0 Then
            rp.lblSoTien.Text = "Số tiền: " & FormatNumber(sotien, 0) & "   (Viết bằng chữ: Âm " & DoiDonVi.vndABC(FormatNumber(-1 * sotien, 0)) & ")"
        Else
            rp.lblSoTien.Text = "Số tiền: " & FormatNumber(sotien, 0) & "   (Viết bằng chữ: " & DoiDonVi.vndABC(FormatNumber(sotien, 0)) & ")"
        End If

        rp.lblCTGoc.Text = "Kèm theo: " & soctgoc & " chứng từ gốc"
        rp.lblTaikhoan.Text = "Người lập: " & duLieu.Laytendangnhap(manv)
        ' The box is ticked only when tiengui exactly equals "Tiền gửi".
        If tiengui = "Tiền gửi" Then
            rp.chkTienGui.Checked = True
        Else
            rp.chkTienGui.Checked = False
        End If
        ' The pages are rendered here, before the report is handed to the viewer.
        rp.CreateDocument()
        Dim frmInPhieu As New frmIn
        frmInPhieu.Text = "In phiếu thu"
        frmInPhieu.DocumentViewer1.DocumentSource = rp
        frmInPhieu.cmdCauHinh.Enabled = False
        frmFlash.Close()
        Application.DoEvents()
        ' ShowDialog blocks until the preview closes, so the disposals below run only afterwards.
        frmInPhieu.ShowDialog()
        frmInPhieu.Dispose()
        rp.Dispose()
    End Sub
    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click

    End Sub

End Class
