' Builds and previews a payment voucher for the selected record in one of two report layouts, one
' per toolbar button. Both handlers read the same form state (voucher number, creation date,
' reason, amount, attachment count, payment kind, staff id) and the customer name and address
' boxes. They fill the report's labels, then show it in a modal frmIn viewer. A splash form covers
' the report build and is closed before the viewer opens.
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Partial Public Class frmChitietCongNoMua
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints with the rpPhieuChiThuong layout; an empty sophieu means no record is selected, so
    ''' only a message is shown.
    ''' </summary>
    Private Sub cmdMauThuong_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdMauThuong.ItemClick
        If sophieu = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
        Else
            ' nhanflash is set before frmFlash.Show so the splash shows this text; DoEvents lets
            ' it paint before the slow report build.
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim rp As New rpPhieuChiThuong
            Dim l As New ClsDuLieu
            Dim day, month As String
            Dim ngayIn As Date = Now
            ' Day and month are zero-padded to two digits: the 5th gives "05", while the 15th
            ' stays "15".
            If ngayIn.Day < 10 Then
                day = "0" & ngayIn.Day
            Else
                day = ngayIn.Day
            End If
            If ngayIn.Month < 10 Then
                month = "0" & ngayIn.Month
            Else
                month = ngayIn.Month
            End If
            rp.lblTaikhoanTao.Text = "Tài khoản tạo: " & l.Laytendangnhap(manv)
            rp.lblTuaDe.Text = "PHIẾU CHI"
            rp.lblNgayLap.Text = "Ngày lập " & ngaylap
            rp.lblNgayIn.Text = ts_diadanh & ", ngày " & day & " tháng " & month & " năm " & ngayIn.Year
            rp.lblSoPhieu.Text = "Số phiếu: " & sophieu
            rp.lblTenNguoiNop.Text = "Họ tên người nhận: " + txtKH.Text
            rp.lblDiaChiNop.Text = "Địa chỉ: " + txtDiachi.Text
            rp.lblLyDo.Text = "Lý do: " & noidung
            ' FormatNumber rounds the amount to whole units before it is spelled out. A negative
            ' amount such as -1500000 is parsed back by CDbl, negated to 1500000 and given the
            ' negative-word prefix, so vndABC always receives a non-negative value.
            If sotien < 0 Then
                rp.lblSoTien.Text = "Số tiền: " & FormatNumber(sotien, 0) + "   (Viết bằng chữ: Âm " & DoiDonVi.vndABC(-1 * CDbl(FormatNumber(sotien, 0))) & ")"
            Else
                rp.lblSoTien.Text = "Số tiền: " & FormatNumber(sotien, 0) + "   (Viết bằng chữ: " & DoiDonVi.vndABC(FormatNumber(sotien, 0)) & ")"
            End If
            rp.lblCTGoc.Text = "Kèm theo: " & soctgoc & " chứng từ gốc"
            rp.lblTaikhoan.Text = "Người lập: " & l.Laytendangnhap(manv)
            ' The checkbox is ticked only on an exact text match.
            If tiengui = "Tiền gửi" Then
                rp.chkTienGui.Checked = True
            Else
                rp.chkTienGui.Checked = False
            End If
            ' CreateDocument builds the pages before the report is handed to the viewer.
            rp.CreateDocument()
            Dim frm As New frmIn
            frm.Text = "In phiếu chi"
            frm.DocumentViewer1.DocumentSource = rp
            frm.cmdCauHinh.Enabled = False
            ' The splash closes before ShowDialog, which blocks until the user closes the viewer.
            ' The viewer and report are disposed only after that.
            frmFlash.Close()
            Application.DoEvents()
            frm.ShowDialog()
            frm.Dispose()
            rp.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as cmdMauThuong_ItemClick but with the rpPhieuChi layout, so any change to label
    ''' text or amount handling must be made in both handlers.
    ''' </summary>
    Private Sub cmdMauBTC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdMauBTC.ItemClick
        If sophieu = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim rp As New rpPhieuChi
            Dim l As New ClsDuLieu
            Dim day, month As String
            Dim ngayIn As Date = Now
            If ngayIn.Day < 10 Then
                day = "0" & ngayIn.Day
            Else
                day = ngayIn.Day
            End If
            If ngayIn.Month < 10 Then
                month = "0" & ngayIn.Month
            Else
                month = ngayIn.Month
            End If
            rp.lblTaikhoanTao.Text = "Tài khoản tạo: " & l.Laytendangnhap(manv)
            rp.lblTuaDe.Text = "PHIẾU CHI"
            rp.lblNgayLap.Text = "Ngày lập " & ngaylap
            rp.lblNgayIn.Text = ts_diadanh & ", ngày " & day & " tháng " & month & " năm " & ngayIn.Year
            rp.lblSoPhieu.Text = "Số phiếu: " & sophieu
            rp.lblTenNguoiNop.Text = "Họ tên người nhận: " + txtKH.Text
            rp.lblDiaChiNop.Text = "Địa chỉ: " + txtDiachi.Text
            rp.lblLyDo.Text = "Lý do: " & noidung
            If sotien < 0 Then
                rp.lblSoTien.Text = "Số tiền: " & FormatNumber(sotien, 0) + "   (Viết bằng chữ: Âm " & DoiDonVi.vndABC(-1 * CDbl(FormatNumber(sotien, 0))) & ")"
            Else
                rp.lblSoTien.Text = "Số tiền: " & FormatNumber(sotien, 0) + "   (Viết bằng chữ: " & DoiDonVi.vndABC(FormatNumber(sotien, 0)) & ")"
            End If
            rp.lblCTGoc.Text = "Kèm theo: " & soctgoc & " chứng từ gốc"
            rp.lblTaikhoan.Text = "Người lập: " & l.Laytendangnhap(manv)
            If tiengui = "Tiền gửi" Then
                rp.chkTienGui.Checked = True
            Else
                rp.chkTienGui.Checked = False
            End If
            rp.CreateDocument()
            Dim frm As New frmIn
            frm.Text = "In phiếu chi"
            frm.DocumentViewer1.DocumentSource = rp
            frm.cmdCauHinh.Enabled = False
            frmFlash.Close()
            Application.DoEvents()
            frm.ShowDialog()
            frm.Dispose()
            rp.Dispose()
        End If
    End Sub
End Class
