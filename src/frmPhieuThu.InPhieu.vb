' Prints a single receipt and a list of receipts as DevExpress reports, each shown in a new frmIn
' viewer under frmMain while frmFlash covers the build time. When cmdLuu is enabled, selecting
' rows in GridView2 totals their outstanding debt. The results go into txtSoPhieuTN and
' txtTienTungPhieu as two comma lists in the same order, and the sum goes into txtSoTien. The
' delete and edit request buttons check the receipt's status in tbl_phieuthu before opening
' frmInButBox. Each sets the shared ts_guiyeucau first, so that value is already in place when the
' dialog opens.
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ConnectionParameters
Imports System.Data.SqlClient
Partial Public Class frmPhieuThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs a receipt number in txtSoPhieu, then fills rpPhieuThu's labels from the form's fields,
    ''' plus one customer lookup.
    ''' </summary>
    Private Sub cmdInMau01TT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdInMau01TT.ItemClick
        If txtSoPhieu.Text = "" Then
            MsgBox("Vui lòng chọn dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the flash form paint before the report work keeps the UI thread busy.
        Application.DoEvents()
        Dim rep As New rpPhieuThu
        Dim objDuLieu As New ClsDuLieu
        Dim day1, month1 As String
        Dim ngayIn As Date = Now
        ' Pads the print date to two digits through string concatenation, so 5 becomes "05" and 15
        ' stays "15".
        If ngayIn.Day < 10 Then
            day1 = "0" & ngayIn.Day
        Else
            day1 = ngayIn.Day
        End If
        If ngayIn.Month < 10 Then
            month1 = "0" & ngayIn.Month
        Else
            month1 = ngayIn.Month
        End If
        rep.lblTaikhoanTao.Text = "Tài khoản tạo: " & objDuLieu.Laytendangnhap(manv)
        rep.lblTuaDe.Text = "PHIẾU THU"
        ' The creation date comes from dNgayLap and, unlike the print date, is not zero-padded.
        rep.lblNgayLap.Text = "Ngày " & dNgayLap.DateTime.Day & " tháng " & dNgayLap.DateTime.Month & " năm " & dNgayLap.DateTime.Year
        rep.lblNgayIn.Text = ts_diadanh & ", ngày " & day1 & " tháng " & month1 & " năm " & ngayIn.Year
        rep.lblSoPhieu.Text = "Số phiếu: " & txtSoPhieu.Text
        rep.lblTenNguoiNop.Text = "Họ tên người nộp: " & txtTenKH.Text
        rep.lblDiaChiNop.Text = "Địa chỉ: " & txtDiaChi.Text
        ' Doubling single quotes keeps a code such as O'Neil inside the N'...' literal.
        Dim sqllayttkh As String = "select diachi, dienthoai,stk,nganhang from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
        Dim dtrkh As SqlDataReader = objDuLieu.ExeCuteReader(sqllayttkh)
        ' A found customer overrides the address already taken from txtDiaChi. With no match, all
        ' four labels keep only their captions, so the typed address is dropped too.
        If dtrkh.Read = True Then
            rep.lblDiaChiNop.Text = "Địa chỉ: " & dtrkh(0).ToString()
            rep.lblDTKH.Text = "Điện thoại: " & dtrkh(1).ToString()
            rep.lblTK.Text = "Tài khoản: " & dtrkh(2).ToString()
            rep.lblNganhang.Text = "Ngân hàng: " & dtrkh(3).ToString()
        Else
            rep.lblDiaChiNop.Text = "Địa chỉ:"
            rep.lblDTKH.Text = "Điện thoại:"
            rep.lblTK.Text = "Tài khoản:"
            rep.lblNganhang.Text = "Ngân hàng:"
        End If
        dtrkh.Close()
        rep.lblLyDo.Text = "Lý do: " & txtNoiDung.Text
        ' For a negative amount, the formatted value is multiplied by -1 so vndABC receives a
        ' positive number, and "Âm" is written before the words.
        If txtSoTien.EditValue < 0 Then
            rep.lblSoTien.Text = "Số tiền: " & FormatNumber(Val(txtSoTien.EditValue), 0) & "   (Viết bằng chữ: Âm " & DoiDonVi.vndABC(-1 * FormatNumber(txtSoTien.EditValue, 0)) & ")"
        Else
            rep.lblSoTien.Text = "Số tiền: " & FormatNumber(Val(txtSoTien.EditValue), 0) & "   (Viết bằng chữ: " & DoiDonVi.vndABC(FormatNumber(txtSoTien.EditValue, 0)) & ")"
        End If
        rep.lblCTGoc.Text = "Kèm theo: " & txtSoCTGoc.Text & " chứng từ gốc"
        rep.lblTaikhoan.Text = "Người lập: " & objDuLieu.Laytendangnhap(manv)
        If chkTienGui.Checked = True Then
            rep.chkTienGui.Checked = True
        Else
            rep.chkTienGui.Checked = False
        End If
        ' Pages are generated before the report is handed to the viewer; the viewer's
        ' configuration button is disabled for this report.
        rep.CreateDocument()
        Dim frm As New frmIn
        frm.Text = "In phiếu thu"
        frm.DocumentViewer1.DocumentSource = rep
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Runs only while cmdLuu is enabled. It resets the three fields, then walks every grid row and
    ''' rebuilds them from the selected ones.
    ''' </summary>
    Private Sub GridView2_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView2.SelectionChanged
        If cmdLuu.Enabled = True Then
            Dim objDuLieu As New ClsDuLieu
            Dim i As Integer
            Dim tienno, dsphieu, dstien, sophieu, tienphieu As String
            txtSoTien.Text = 0
            txtSoPhieuTN.Text = ""
            txtTienTungPhieu.Text = ""
            For i = 0 To GridView2.RowCount - 1
                If GridView2.IsRowSelected(i) = True Then
                    tienno = ""
                    If cmdLuu.Enabled = True Then
                        ' strphieutruno and strtientruno are parallel comma lists that are
                        ' consumed in step, so the nth number pairs with the nth amount. Example:
                        ' "PT1,PT2" with "100,200" and a row numbered PT2 gives tienno "200".
                        dsphieu = strphieutruno
                        dstien = strtientruno
                        Do While dsphieu <> ""
                            If InStr(dsphieu, ",") > 0 Then
                                sophieu = Microsoft.VisualBasic.Left(dsphieu, InStr(dsphieu, ",") - 1)
                                dsphieu = Mid(dsphieu, InStr(dsphieu, ",") + 1)
                            Else
                                sophieu = dsphieu
                                dsphieu = ""
                            End If
                            If InStr(dstien, ",") > 0 Then
                                tienphieu = Microsoft.VisualBasic.Left(dstien, InStr(dstien, ",") - 1)
                                dstien = Mid(dstien, InStr(dstien, ",") + 1)
                            Else
                                tienphieu = dstien
                                dstien = ""
                            End If
                            ' A match clears dsphieu so the loop ends at the first hit.
                            If sophieu = GridView2.GetRowCellValue(i, "Số phiếu") Then
                                tienno = tienphieu
                                dsphieu = ""
                            End If
                        Loop
                        ' With no match, the grid's remaining debt is used as it stands. With a
                        ' match, the listed amount is added back to it: 200 plus 300 gives " 500",
                        ' and Str's leading space is harmless to Val later.
                        If tienno = "" Then
                            tienno = GridView2.GetRowCellValue(i, "Còn nợ").ToString
                        Else
                            tienno = Str(Val(tienno) + Val(GridView2.GetRowCellValue(i, "Còn nợ")))
                        End If
                    End If
                    ' Numbers and amounts are appended in the same order, so position n in each
                    ' list refers to the same receipt.
                    If txtSoPhieuTN.Text = "" Then
                        txtSoPhieuTN.Text = GridView2.GetRowCellValue(i, "Số phiếu")
                    Else
                        txtSoPhieuTN.Text = txtSoPhieuTN.Text & "," & GridView2.GetRowCellValue(i, "Số phiếu")
                    End If
                    If txtTienTungPhieu.Text = "" Then
                        txtTienTungPhieu.Text = tienno
                    Else
                        txtTienTungPhieu.Text = txtTienTungPhieu.Text & "," & tienno
                    End If
                    ' Running total of the selected rows' debt.
                    txtSoTien.Text = Val(txtSoTien.EditValue) + Val(tienno)
                End If
            Next
            ' The amount can only be typed when at most one row is selected, since txtSoTien_Leave
            ' then copies it as that single receipt's amount.
            If GridView2.SelectedRowsCount > 1 Then
                txtSoTien.Enabled = False
            Else
                txtSoTien.Enabled = True
            End If
        End If
    End Sub
    Private Sub GridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridView1.MouseDown
        ' Shows the context menu only for a right-click while GridView1 has a selection,
        ' positioned at the pointer relative to gv1.
        If e.Button = Windows.Forms.MouseButtons.Right And GridView1.SelectedRowsCount > 0 Then
            ContextMenuStrip1.Show(gv1, e.X, e.Y)
        End If
    End Sub
    Private Sub cmdGuiXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuiXoa.Click
        Dim objDuLieu As New ClsDuLieu
        ' Judging by the messages, duyetxoa 2 means a pending request and 1 an approved one; both
        ' block a new request. Any other value goes on to the dialog, and a missing receipt stops
        ' with a message.
        ts_guiyeucau = "guixoaphieuthu"
        Dim sqldaidien As String = "select duyetxoa from tbl_phieuthu where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
        Dim dtr As SqlDataReader = objDuLieu.ExeCuteReader(sqldaidien)
        If dtr.Read = True Then
            If dtr.GetValue(0) = 2 Then
                dtr.Close()
                MsgBox("Phiếu thu đã gửi yêu cầu xóa, đang chờ duyệt nên không thể gửi thêm yêu cầu")
                Exit Sub
            ElseIf dtr.GetValue(0) = 1 Then
                dtr.Close()
                MsgBox("Phiếu thu đã được duyệt yêu cầu xóa, đang chờ thao tác xóa nên không thể gửi thêm yêu cầu")
                Exit Sub
            End If
            dtr.Close()
        Else
            dtr.Close()
            MsgBox("Không tìm thấy phiếu thu có số phiếu [" & txtSoPhieu.Text & "]")
            Exit Sub
        End If
        frmInButBox.ShowDialog()
    End Sub
    Private Sub cmdGuiSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuiSua.Click
        Dim objDuLieu As New ClsDuLieu
        ' Same flow as the delete request, but reads duyetsua and sets ts_guiyeucau to the edit
        ' request value.
        ts_guiyeucau = "guisuaphieuthu"
        Dim sqldaidien As String = "select duyetsua from tbl_phieuthu where sophieu=N'" & Replace(txtSoPhieu.Text, "'", "''") & "'"
        Dim dtr As SqlDataReader = objDuLieu.ExeCuteReader(sqldaidien)
        If dtr.Read = True Then
            If dtr.GetValue(0) = 2 Then
                dtr.Close()
                MsgBox("Phiếu thu đã gửi yêu cầu sửa, đang chờ duyệt nên không thể gửi thêm yêu cầu")
                Exit Sub
            ElseIf dtr.GetValue(0) = 1 Then
                dtr.Close()
                MsgBox("Phiếu thu đã được duyệt yêu cầu sửa, đang chờ thao tác sửa nên không thể gửi thêm yêu cầu")
                Exit Sub
            End If
            dtr.Close()
        Else
            dtr.Close()
            MsgBox("Không tìm thấy phiếu thu có số phiếu [" & txtSoPhieu.Text & "]")
            Exit Sub
        End If
        frmInButBox.ShowDialog()
    End Sub
    ''' <summary>
    ''' Requires at least one row in GridView1, then builds rpDanhSachThuChi with the unit's header
    ''' details and data from sqlIn.
    ''' </summary>
    Private Sub cmdDanhSach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDanhSach.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rep As New rpDanhSachThuChi
        Dim objDuLieu As New ClsDuLieu
        Dim day1, month1 As String
        Dim ngayIn As Date = Now
        If ngayIn.Day < 10 Then
            day1 = "0" & ngayIn.Day
        Else
            day1 = ngayIn.Day
        End If
        If ngayIn.Month < 10 Then
            month1 = "0" & ngayIn.Month
        Else
            month1 = ngayIn.Month
        End If
        rep.lblDonVi.Text = ts_tendonvi
        rep.lblDiaChi.Text = ts_diachidonvi
        rep.lblDienThoai.Text = "ĐT: " & ts_dienthoaidv
        rep.lblMST.Text = "MST: " & ts_mstdv
        rep.lblTaikhoanDV.Text = "Tài khoản: " & ts_stkdv
        rep.lblEmail.Text = "Email: " & diachimail
        rep.lblWebsite.Text = "Website: " & website
        rep.lblTuaDe.Text = "DANH SÁCH PHIẾU THU"
        rep.lblDaidien.Text = "Đại diện " & tenviettat
        rep.lblNgayIn.Text = ts_diadanh & ", ngày " & day1 & " tháng " & month1 & " năm " & ngayIn.Year
        rep.lblTaikhoan.Text = "Người lập: " & objDuLieu.Laytendangnhap(manv)
        ' The binding path "CustomSqlQuery.Người nộp" only resolves because query.Name and the
        ' report's DataMember use that same name, and the query returns a column called "Người
        ' nộp".
        rep.txtBH.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CustomSqlQuery.Người nộp")})
        ' Connects with the shared server, database and SQL Server login values. The report lists
        ' whatever rows the text in sqlIn returns when the document is created.
        Dim sqlcnn As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlsource As New DevExpress.DataAccess.Sql.SqlDataSource(sqlcnn)
        Dim query As New CustomSqlQuery
        query.Name = "CustomSqlQuery"
        query.Sql = sqlIn
        sqlsource.Queries.Add(query)
        rep.DataSource = sqlsource
        rep.DataMember = "CustomSqlQuery"
        rep.CreateDocument()
        Dim frm As New frmIn
        frm.Text = "Danh sách phiếu thu"
        frm.DocumentViewer1.DocumentSource = rep
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' With exactly one row selected, the typed amount becomes that receipt's entry once separators
    ''' are stripped, so "1.500.000" is stored as "1500000".
    ''' </summary>
    Private Sub txtSoTien_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSoTien.Leave
        If GridView2.SelectedRowsCount = 1 Then
            Dim sst As String
            sst = Replace(txtSoTien.Text, ".", "")
            sst = Replace(sst, ",", "")
            txtTienTungPhieu.Text = sst
        End If
    End Sub
    ''' <summary>
    ''' Keeps the splitter at 65% of the form width, for example 650 on a 1000-pixel-wide form.
    ''' </summary>
    Private Sub frmPhieuThu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        SplitContainerControl1.SplitterPosition = Me.Width * 0.65
    End Sub
End Class
