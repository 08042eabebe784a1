' Builds and previews the printed payment voucher, totals the debts of the invoices selected in a
' grid, and gates requests to delete or edit a voucher. Both print handlers share one sequence:
' show the splash form, fill report labels from the form's fields and a supplier lookup, render
' the report, then show it in an MDI child of frmMain and close the splash. The two handlers
' differ only in the report class they instantiate. The selection handler relies on two parallel
' comma lists, strphieutruno and strtientruno, whose entries pair up by position.
Imports DevExpress.Data

Partial Public Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    Private Sub cmdMauThuong_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdMauThuong.ItemClick
        ' An empty voucher number means nothing is loaded, so printing stops with a message.
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in", MsgBoxStyle.OkOnly)
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            ' DoEvents lets the splash form paint before the report work blocks the UI thread.
            Application.DoEvents()
            Dim rp As New rpPhieuChiThuong
            Dim dl As New ClsDuLieu
            Dim ngay As String
            Dim ngayIn As Date = Now
            ' Day and month are zero-padded by hand; for example, day 5 becomes "05" while 12 is
            ' converted to "12" unchanged.
            If ngayIn.Day < 10 Then
                ngay = "0" & ngayIn.Day
            Else
                ngay = ngayIn.Day
            End If
            Dim thang As String
            If ngayIn.Month < 10 Then
                thang = "0" & ngayIn.Month
            Else
                thang = ngayIn.Month
            End If
            rp.lblTaikhoanTao.Text = "Tài khoản tạo: " & dl.Laytendangnhap(manv)
            rp.lblTuaDe.Text = "PHIẾU CHI"
            ' The creation date comes from dNgayLap and is not padded, unlike the print date
            ' below, which is taken from the clock.
            rp.lblNgayLap.Text = "Ngày " & dNgayLap.DateTime.Day & " tháng " & dNgayLap.DateTime.Month & " năm " & dNgayLap.DateTime.Year
            rp.lblNgayIn.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
            rp.lblSoPhieu.Text = "Số phiếu: " & txtSoPhieu.Text
            rp.lblTenNguoiNop.Text = "Họ tên người nhận: " & txtTenNCC.Text
            'thongtinnganhang
            Dim sql1 As String = "select diachi, dienthoai, stk, nganhang from tbl_nhacungcap where mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "'"
            Dim myread1 As SqlClient.SqlDataReader
            myread1 = dl.ExeCuteReader(sql1)
            ' Only the first matching supplier row is used; with no row, the four labels keep just
            ' their captions.
            If myread1.Read Then
                rp.lblDiaChiNop.Text = "Địa chỉ: " & myread1(0).ToString()
                rp.lblDT.Text = "Điện thoại: " & myread1(1).ToString()
                rp.lblTK.Text = "Tài khoản: " & myread1(2).ToString()
                rp.lblNganhang.Text = "Ngân hàng: " & myread1(3).ToString()
            Else
                rp.lblDiaChiNop.Text = "Địa chỉ:"
                rp.lblDT.Text = "Điện thoại:"
                rp.lblTK.Text = "Tài khoản:"
                rp.lblNganhang.Text = "Ngân hàng:"
            End If
            ' The reader is closed before anything else uses dl.
            myread1.Close()
            rp.lblLyDo.Text = "Lý do: " & txtNoiDung.Text
            ' For a negative amount, the figure keeps its minus sign, but the words are built from
            ' the absolute value with "Âm" prefixed. For example, -1500000 is spelled from
            ' 1500000. Val returns 0 for non-numeric input, so such input takes the non-negative
            ' branch.
            If Val(txtSoTien.EditValue) < 0 Then
                rp.lblSoTien.Text = "Số tiền: " & FormatNumber(Val(txtSoTien.EditValue), 0) & "   (Viết bằng chữ: Âm " & DoiDonVi.vndABC(FormatNumber(-1 * Val(txtSoTien.EditValue), 0)) & ")"
            Else
                rp.lblSoTien.Text = "Số tiền: " & FormatNumber(Val(txtSoTien.EditValue), 0) & "   (Viết bằng chữ: " & DoiDonVi.vndABC(FormatNumber(txtSoTien.EditValue, 0)) & ")"
            End If
            rp.lblCTGoc.Text = "Kèm theo: " & txtSoCTGoc.Text & " chứng từ gốc"
            rp.lblTaikhoan.Text = "Người lập: " & dl.Laytendangnhap(manv)

            'inthemkyhieu
            If chkTiengui.Checked = True Then
                rp.chkTienGui.Checked = True
            Else
                rp.chkTienGui.Checked = False
            End If
            ' CreateDocument renders the pages before the report is handed to the viewer.
            rp.CreateDocument()
            Dim frm As New frmIn
            frm.Text = "In phiếu chi"
            frm.DocumentViewer1.DocumentSource = rp
            ' The configuration button of the preview form is disabled for this report.
            frm.cmdCauHinh.Enabled = False
            frm.MdiParent = frmMain
            frm.Show()
            frm.Focus()
            ' The splash form closes only after the preview is shown, so it covers the whole load.
            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as cmdMauThuong_ItemClick, but filling rpPhieuChi instead of rpPhieuChiThuong.
    ''' </summary>
    Private Sub cmdMau01TT_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdMau01TT.ItemClick
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in", MsgBoxStyle.OkOnly)
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim rp As New rpPhieuChi
            Dim dl As New ClsDuLieu
            Dim ngay As String
            Dim ngayIn As Date = Now
            If ngayIn.Day < 10 Then
                ngay = "0" & ngayIn.Day
            Else
                ngay = ngayIn.Day
            End If
            Dim thang As String
            If ngayIn.Month < 10 Then
                thang = "0" & ngayIn.Month
            Else
                thang = ngayIn.Month
            End If
            rp.lblTaikhoanTao.Text = "Tài khoản tạo: " & dl.Laytendangnhap(manv)
            rp.lblTuaDe.Text = "PHIẾU CHI"
            rp.lblNgayLap.Text = "Ngày " & dNgayLap.DateTime.Day & " tháng " & dNgayLap.DateTime.Month & " năm " & dNgayLap.DateTime.Year
            rp.lblNgayIn.Text = ts_diadanh & ", ngày " & ngay & " tháng " & thang & " năm " & ngayIn.Year
            rp.lblSoPhieu.Text = "Số phiếu: " & txtSoPhieu.Text
            rp.lblTenNguoiNop.Text = "Họ tên người nhận: " & txtTenNCC.Text
            'thongtinnganhang
            Dim sql1 As String = "select diachi, dienthoai, stk, nganhang from tbl_nhacungcap where mancc=N'" & Replace(txtMaNCC.Text, "'", "''") & "'"
            Dim myread1 As SqlClient.SqlDataReader
            myread1 = dl.ExeCuteReader(sql1)
            If myread1.Read Then
                rp.lblDiaChiNop.Text = "Địa chỉ: " & myread1(0).ToString()
                rp.lblDT.Text = "Điện thoại: " & myread1(1).ToString()
                rp.lblTK.Text = "Tài khoản: " & myread1(2).ToString()
                rp.lblNganhang.Text = "Ngân hàng: " & myread1(3).ToString()
            Else
                rp.lblDiaChiNop.Text = "Địa chỉ:"
                rp.lblDT.Text = "Điện thoại:"
                rp.lblTK.Text = "Tài khoản:"
                rp.lblNganhang.Text = "Ngân hàng:"
            End If
            myread1.Close()
            rp.lblLyDo.Text = "Lý do: " & txtNoiDung.Text
            If Val(txtSoTien.EditValue) < 0 Then
                rp.lblSoTien.Text = "Số tiền: " & FormatNumber(Val(txtSoTien.EditValue), 0) & "   (Viết bằng chữ: Âm " & DoiDonVi.vndABC(FormatNumber(-1 * Val(txtSoTien.EditValue), 0)) & ")"
            Else
                rp.lblSoTien.Text = "Số tiền: " & FormatNumber(Val(txtSoTien.EditValue), 0) & "   (Viết bằng chữ: " & DoiDonVi.vndABC(FormatNumber(txtSoTien.EditValue, 0)) & ")"
            End If
            rp.lblCTGoc.Text = "Kèm theo: " & txtSoCTGoc.Text & " chứng từ gốc"
            rp.lblTaikhoan.Text = "Người lập: " & dl.Laytendangnhap(manv)

            'inthemkyhieu
            If chkTiengui.Checked = True Then
                rp.chkTienGui.Checked = True
            Else
                rp.chkTienGui.Checked = False
            End If
            rp.CreateDocument()
            Dim frm As New frmIn
            frm.Text = "In phiếu chi"
            frm.DocumentViewer1.DocumentSource = rp
            frm.cmdCauHinh.Enabled = False
            frm.MdiParent = frmMain
            frm.Show()
            frm.Focus()
            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the amount from the selected invoice rows, but only while cmdLuu is enabled. The
    ''' amount, the voucher-number list and the per-voucher amount list are reset and rebuilt from
    ''' scratch on every selection change.
    ''' </summary>
    Private Sub GridView2_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles GridView2.SelectionChanged
        If cmdLuu.Enabled = True Then
            Dim dl As New ClsDuLieu
            txtSoTien.Text = 0
            txtSophieuTN.Text = ""
            txtTientungPhieu.Text = ""
            Dim i As Integer
            For i = 0 To GridView2.RowCount - 1
                If GridView2.IsRowSelected(i) Then
                    Dim tienno As String = ""
                    If cmdLuu.Enabled = True Then
                        ' Local copies are consumed, so the shared lists stay intact for the next
                        ' row and the next event.
                        Dim phieutruno As String = strphieutruno
                        Dim tientruno As String = strtientruno
                        Dim sophieu As String
                        Dim sotien As String
                        ' The loop walks both lists in step, taking one entry from each per pass.
                        ' If strtientruno runs out first, sotien becomes "" and counts as 0.
                        While Not phieutruno = ""
                            If InStr(phieutruno, ",") > 0 Then
                                sophieu = Microsoft.VisualBasic.Left(phieutruno, InStr(phieutruno, ",") - 1)
                                phieutruno = Mid(phieutruno, InStr(phieutruno, ",") + 1)
                            Else
                                sophieu = phieutruno
                                phieutruno = ""
                            End If
                            If InStr(tientruno, ",") > 0 Then
                                sotien = Microsoft.VisualBasic.Left(tientruno, InStr(tientruno, ",") - 1)
                                tientruno = Mid(tientruno, InStr(tientruno, ",") + 1)
                            Else
                                sotien = tientruno
                                tientruno = ""
                            End If
                            ' On a match, the paired amount is kept and the loop ends by emptying
                            ' phieutruno.
                            If sophieu = GridView2.GetRowCellValue(i, "Số phiếu") Then
                                tienno = sotien
                                phieutruno = ""
                            End If
                        End While
                        ' An unmatched row contributes its outstanding debt alone; a matched one
                        ' adds the debt to the listed amount. For example, lists "PN01,PN02" and
                        ' "100,200" with row PN02 owing 50 give 250. Str puts a leading space
                        ' before positive numbers, which Val ignores.
                        If tienno = "" Then
                            tienno = GridView2.GetRowCellValue(i, "Còn nợ").ToString
                        Else
                            tienno = Str(Val(tienno) + Val(GridView2.GetRowCellValue(i, "Còn nợ")))
                        End If
                    End If
                    ' Voucher numbers and amounts are appended in the same order, so position i in
                    ' txtSophieuTN matches position i in txtTientungPhieu.
                    If txtSophieuTN.Text = "" Then
                        txtSophieuTN.Text = GridView2.GetRowCellValue(i, "Số phiếu")
                    Else
                        txtSophieuTN.Text = txtSophieuTN.Text + "," & GridView2.GetRowCellValue(i, "Số phiếu")
                    End If
                    If txtTientungPhieu.Text = "" Then
                        txtTientungPhieu.Text = tienno
                    Else
                        txtTientungPhieu.Text = txtTientungPhieu.Text & "," & tienno
                    End If
                    ' Running total: the current amount plus this row's contribution.
                    txtSoTien.Text = Val(txtSoTien.EditValue) + Val(tienno)
                End If
            Next
            ' With more than one row selected, the amount is a computed sum and cannot be edited;
            ' with one row or none it stays editable.
            If GridView2.SelectedRowsCount > 1 Then
                txtSoTien.Enabled = False
            Else
                txtSoTien.Enabled = True
            End If
        End If
    End Sub

    Private Sub GridView1_MouseDown(sender As Object, e As MouseEventArgs) Handles GridView1.MouseDown
        ' The context menu opens at the click point, relative to gv1, only for a right click while
        ' at least one row is selected.
        If e.Button = System.Windows.Forms.MouseButtons.Right And GridView1.SelectedRowsCount > 0 Then
            ContextMenuStrip1.Show(gv1, e.X, e.Y)
        End If
    End Sub

    Private Sub cmdGuiXoa_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuiXoa.Click
        Dim dl As New ClsDuLieu
        ' The shared ts_guiyeucau is set before any check, so it already holds the delete-request
        ' tag when frmInButBox opens, and it also stays set when the handler exits early.
        ts_guiyeucau = "guixoaphieuchi"
        Dim myread As SqlClient.SqlDataReader
        Dim sql As String = "select duyetxoa from tbl_phieuchi where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
        myread = dl.ExeCuteReader(sql)
        If myread.Read Then
            ' Following the messages, duyetxoa 2 means a delete request is waiting for approval
            ' and 1 means it was approved but not yet carried out. Either state blocks a new
            ' request, and any other value lets it through.
            If myread.GetValue(0) = 2 Then
                ' Each branch closes the reader itself before showing a message or leaving.
                myread.Close()
                MsgBox("Phiếu chi đã gửi yêu cầu xóa, đang chờ duyệt nên không thể gửi thêm yêu cầu", MsgBoxStyle.OkOnly)
                Exit Sub
            ElseIf myread.GetValue(0) = 1 Then
                myread.Close()
                MsgBox("Phiếu chi đã được duyệt yêu cầu xóa, đang chờ thao tác xóa nên không thể gửi thêm yêu cầu", MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                myread.Close()
            End If
        Else
            ' A missing voucher number ends the handler without opening the dialog.
            myread.Close()
            MsgBox("Không tìm thấy phiếu chi có số phiếu [" & txtSoPhieu.Text & "]", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The request dialog is modal, so this handler returns only after it closes.
        frmInButBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Mirrors cmdGuiXoa_Click for edit requests: it uses the guisuaphieuchi tag and the duyetsua
    ''' column with the same 2 and 1 meanings.
    ''' </summary>
    Private Sub cmdGuiSua_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuiSua.Click
        Dim dl As New ClsDuLieu
        ts_guiyeucau = "guisuaphieuchi"
        Dim myread As SqlClient.SqlDataReader
        Dim sql As String = "select duyetsua from tbl_phieuchi where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
        myread = dl.ExeCuteReader(sql)
        If myread.Read Then
            If myread.GetValue(0) = 2 Then
                myread.Close()
                MsgBox("Phiếu chi đã gửi yêu cầu sửa, đang chờ duyệt nên không thể gửi thêm yêu cầu", MsgBoxStyle.OkOnly)
                Exit Sub
            ElseIf myread.GetValue(0) = 1 Then
                myread.Close()
                MsgBox("Phiếu chi đã được duyệt yêu cầu sửa, đang chờ thao tác sửa nên không thể gửi thêm yêu cầu", MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                myread.Close()
            End If
        Else
            myread.Close()
            MsgBox("Không tìm thấy phiếu chi có số phiếu [" & txtSoPhieu.Text & "]", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The request dialog opens only when the voucher exists and no edit request is pending or
        ' approved.
        frmInButBox.ShowDialog()
    End Sub

End Class
