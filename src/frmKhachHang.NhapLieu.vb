' Holds the data-entry side of the customer form. Focusing or clicking a grid row copies that row
' into the edit boxes and stores a text snapshot of the loaded values in strcapnhatcu. Enter moves
' forward through the fields in a fixed chain, and Left at the start of a box moves back. When
' bienchonloai holds a recognised value, cmdChon_Click (also reached by Enter or a double-click on
' gv1) returns the chosen customer, either through ModuleBien or by writing into another form, and
' then closes this form. cmdInDS_Click builds a printable customer list from the database,
' filtered like the grid.
Partial Public Class frmKhachHang
    Inherits System.Windows.Forms.Form

#Region "Khai báo biến"
#End Region


    Private Sub GridView1_FocusedRowChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Only non-negative handles are copied, because DevExpress uses negative handles for group
        ' rows and the new-item row. Rows are also loaded only while cmdMoi is enabled, so moving
        ' the focus while cmdMoi is disabled leaves the boxes untouched. The column names read
        ' here are the captions the grid's data source exposes.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã số")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
            txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
            txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
            txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
            txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
            txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            ' Builds a "label: value; " snapshot of the fields as they were loaded. CheckState is
            ' concatenated as its numeric value, so a checked box ends the string with "Mặc định:
            ' 1".
            strcapnhatcu = "Mã KH: " & txtMaKH.Text & "; Tên KH: " & txtTenKH.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienthoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & Me.chkMacDinh.CheckState
            ' Both grid handlers pass this same flag set to MoButton after a row is loaded.
            Call MoButton(True, False, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Repeats the FocusedRowChanged logic because clicking the row that already has focus raises
    ''' no FocusedRowChanged event. Without this handler, clicking that row would not reload the
    ''' boxes.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã số")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
            txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
            txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
            txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
            txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
            txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            strcapnhatcu = "Mã KH: " & txtMaKH.Text & "; Tên KH: " & txtTenKH.Text & "; Địa chỉ: " & txtDiaChi.Text & "; Điện thoại: " & txtDienthoai.Text & "; Fax: " & txtFax.Text & "; Mail: " & txtMail.Text & "; Mã số thuế: " & txtMST.Text & "; Số TK: " & txtSoTK.Text & "; Chủ TK: " & txtChuTK.Text & "; Ngân hàng: " & txtNganHang.Text & "; Mặc định: " & Me.chkMacDinh.CheckState
            Call MoButton(True, False, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter walks the fields in the order MaKH, TenKH, DiaChi, DienThoai, Fax, Mail, MST, SoTK,
    ''' ChuTK, NganHang, then chkMacDinh. Neither txtMaKH nor txtTenKH has a Left step back.
    ''' </summary>
    Private Sub txtMaKH_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenKH.Focus()
        End If
    End Sub

    Private Sub txtTenKH_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTenKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDiaChi.Focus()
        End If
    End Sub

    Private Sub txtDiaChi_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienThoai.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDiaChi.SelectionStart <= 0 Then
            txtTenKH.Select()
        End If
    End Sub

    Private Sub txtDienThoai_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtFax.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDienThoai.SelectionStart <= 0 Then
            txtDiaChi.Select()
        End If
    End Sub

    Private Sub txtFax_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFax.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMail.Focus()
        ElseIf e.KeyCode = Keys.Left And txtFax.SelectionStart <= 0 Then
            txtDienThoai.Select()
        End If
    End Sub

    Private Sub txtMail_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMail.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMST.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMail.SelectionStart <= 0 Then
            txtFax.Select()
        End If
    End Sub

    Private Sub txtMST_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMST.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoTK.Focus()
        ElseIf e.KeyCode = Keys.Left And txtMST.SelectionStart <= 0 Then
            txtMail.Select()
        End If
    End Sub

    Private Sub txtSoTK_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSoTK.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtChuTK.Focus()
        ElseIf e.KeyCode = Keys.Left And txtSoTK.SelectionStart <= 0 Then
            txtMST.Select()
        End If
    End Sub

    Private Sub txtChuTK_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtChuTK.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNganHang.Focus()
        ElseIf e.KeyCode = Keys.Left And txtChuTK.SelectionStart <= 0 Then
            txtSoTK.Select()
        End If
    End Sub

    Private Sub txtNganHang_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNganHang.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkMacDinh.Focus()
        ElseIf e.KeyCode = Keys.Left And txtNganHang.SelectionStart <= 0 Then
            txtChuTK.Select()
        End If
    End Sub

    Private Sub chkMacDinh_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles chkMacDinh.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the last control calls the cmdLuu click handler directly, with the
            ' KeyEventArgs passed on as its EventArgs, so entry ends in that handler's action.
            cmdLuu_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left Then
            txtNganHang.Select()
        End If
    End Sub

    Private Sub cmdDongLai_Click(sender As Object, e As System.EventArgs) Handles cmdDongLai.Click
        Call Me.Close()
    End Sub


    Private Sub gv1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts only when bienchonloai is non-empty, the same value cmdChon_Click
            ' dispatches on. Otherwise the key is ignored here.
            If bienchonloai <> "" Then Call cmdChon_Click(sender, e)
        End If
    End Sub

    Private Sub gv1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        ' Only a left double-click triggers the pick, again only when bienchonloai is set.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If bienchonloai <> "" Then Call cmdChon_Click(sender, e)
        End If
    End Sub
    Private Sub txtTenKH_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenKH.KeyUp
        ' ts_dinhdangvb selects the casing rule for the name box. Any other value leaves the typed
        ' text as it is. With "Hoa đầu từ", typing "an" becomes "An" on key release.
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                ' Assigning Text moves the caret back to the start, so the position is saved first
                ' and restored afterwards. Without this, every keystroke would send the caret to
                ' the front.
                Dim start = Me.txtTenKH.SelectionStart
                Me.txtTenKH.Text = StrConv(Me.txtTenKH.Text, VbStrConv.Uppercase)
                Me.txtTenKH.SelectionStart = start
            Case "Chữ thường"
                Dim start = Me.txtTenKH.SelectionStart
                Me.txtTenKH.Text = StrConv(Me.txtTenKH.Text, VbStrConv.Lowercase)
                Me.txtTenKH.SelectionStart = start
            Case "Hoa đầu từ"
                Dim start = Me.txtTenKH.SelectionStart
                Me.txtTenKH.Text = StrConv(Me.txtTenKH.Text, VbStrConv.ProperCase)
                Me.txtTenKH.SelectionStart = start
        End Select
    End Sub
    Private Sub txtDiaChi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi.KeyUp
        ' Applies the same casing rule and caret restore as txtTenKH_KeyUp, here to the address
        ' box.
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim start = Me.txtDiaChi.SelectionStart
                Me.txtDiaChi.Text = StrConv(Me.txtDiaChi.Text, VbStrConv.Uppercase)
                Me.txtDiaChi.SelectionStart = start
            Case "Chữ thường"
                Dim start = Me.txtDiaChi.SelectionStart
                Me.txtDiaChi.Text = StrConv(Me.txtDiaChi.Text, VbStrConv.Lowercase)
                Me.txtDiaChi.SelectionStart = start
            Case "Hoa đầu từ"
                Dim start = Me.txtDiaChi.SelectionStart
                Me.txtDiaChi.Text = StrConv(Me.txtDiaChi.Text, VbStrConv.ProperCase)
                Me.txtDiaChi.SelectionStart = start
        End Select
    End Sub
    Private Sub txtNganHang_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNganHang.KeyUp
        ' Applies the same casing rule and caret restore to the bank box.
        Select Case ts_dinhdangvb
            Case "Chữ hoa"
                Dim start = Me.txtNganHang.SelectionStart
                Me.txtNganHang.Text = StrConv(Me.txtNganHang.Text, VbStrConv.Uppercase)
                Me.txtNganHang.SelectionStart = start
            Case "Chữ thường"
                Dim start = Me.txtNganHang.SelectionStart
                Me.txtNganHang.Text = StrConv(Me.txtNganHang.Text, VbStrConv.Lowercase)
                Me.txtNganHang.SelectionStart = start
            Case "Hoa đầu từ"
                Dim start = Me.txtNganHang.SelectionStart
                Me.txtNganHang.Text = StrConv(Me.txtNganHang.Text, VbStrConv.ProperCase)
                Me.txtNganHang.SelectionStart = start
        End Select
    End Sub
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        ' An empty txtMaKH means no row has been loaded, so nothing is returned and the form stays
        ' open.
        If txtMaKH.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
        Else
            ' An unlisted bienchonloai value matches no case, so nothing is returned and the form
            ' stays open.
            Select Case bienchonloai
                ' Six of the cases return the pick through ModuleBien (code, name and the cochon
                ' flag). bienchonloai is cleared before closing so the gv1 Enter and double-click
                ' handlers stop triggering picks.
                Case "hoadonxuat"
                    ModuleBien.maloaichon = txtMaKH.Text
                    ModuleBien.tenloaichon = txtTenKH.Text
                    ModuleBien.cochon = True
                    ModuleBien.bienchonloai = ""
                    Me.Close()
                Case "hoadondientu"
                    ModuleBien.maloaichon = txtMaKH.Text
                    ModuleBien.tenloaichon = txtTenKH.Text
                    ModuleBien.cochon = True
                    ModuleBien.bienchonloai = ""
                    Me.Close()
                Case "phieuxuat"
                    ModuleBien.maloaichon = txtMaKH.Text
                    ModuleBien.tenloaichon = txtTenKH.Text
                    ModuleBien.cochon = True
                    ModuleBien.bienchonloai = ""
                    Me.Close()
                Case "baogia"
                    ModuleBien.maloaichon = txtMaKH.Text
                    ModuleBien.tenloaichon = txtTenKH.Text
                    ModuleBien.cochon = True
                    ModuleBien.bienchonloai = ""
                    Me.Close()
                Case "nobandauky"
                    ' This case writes straight into frmNoKhachHangDauKy's boxes, including
                    ' address and phone, instead of going through maloaichon and tenloaichon.
                    frmNoKhachHangDauKy.txtMaKH.Text = txtMaKH.Text
                    frmNoKhachHangDauKy.txtTenKH.Text = txtTenKH.Text
                    frmNoKhachHangDauKy.txtDiaChi.Text = txtDiaChi.Text
                    frmNoKhachHangDauKy.txtDienThoai.Text = txtDienThoai.Text
                    cochon = True
                    bienchonloai = ""
                    Call Me.Close()
                Case "phieuthu"
                    ' Fills frmPhieuThu's code, name and address boxes directly. Phone is not
                    ' copied here.
                    frmPhieuThu.txtMaKH.Text = txtMaKH.Text
                    frmPhieuThu.txtTenKH.Text = txtTenKH.Text
                    frmPhieuThu.txtDiaChi.Text = txtDiaChi.Text
                    cochon = True
                    bienchonloai = ""
                    Call Me.Close()


                Case "phieunhaptra"
                    ModuleBien.maloaichon = txtMaKH.Text
                    ModuleBien.tenloaichon = txtTenKH.Text
                    ModuleBien.cochon = True
                    ModuleBien.bienchonloai = ""
                    Me.Close()
                Case "tkxuat"
                    ModuleBien.maloaichon = txtMaKH.Text
                    ModuleBien.tenloaichon = txtTenKH.Text
                    ModuleBien.cochon = True
                    ModuleBien.bienchonloai = ""
                    Me.Close()
            End Select
        End If

    End Sub

    Private Sub GridView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridView1.MouseDown
        ' A right-click opens the form's context menu at the click point relative to gv1, but only
        ' when at least one grid row is selected.
        If e.Button = Windows.Forms.MouseButtons.Right And GridView1.SelectedRowsCount > 0 Then
            ContextMenuStrip.Show(gv1, e.X, e.Y)
        End If
    End Sub

    Private Sub cmdInDS_Click(sender As System.Object, e As System.EventArgs) Handles cmdInDS.Click
        ' An empty grid shows a message and builds no report.
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
        Else
            nhanflash = "Đang nạp dữ liệu..."
            ' DoEvents lets the flash form paint before the slower report building blocks the UI
            ' thread.
            frmFlash.Show()
            Application.DoEvents()

            Dim rpt As New rpDanhsachKhachHang
            Dim sqldata As New ClsDuLieu

            Dim kieusort As String
            Dim strsort As String
            Dim strngay, strthang As String
            Dim ngayIn As Date = Now
            ' Pads day and month to two digits, so the 5th of March prints as "ngày 05 tháng 03".
            If ngayIn.Day < 10 Then
                strngay = "0" & ngayIn.Day
            Else
                strngay = CStr(ngayIn.Day)
            End If
            If ngayIn.Month < 10 Then
                strthang = "0" & ngayIn.Month
            Else
                strthang = CStr(ngayIn.Month)
            End If
            Dim strdiadanh As String
            strdiadanh = ts_diadanh
            rpt.lblDonVi.Text = ts_tendonvi
            rpt.lblDiaChi.Text = "Địa chỉ: " & ts_diachidonvi
            rpt.lblDienThoai.Text = "Điện thoại: " & ts_dienthoaidv
            rpt.lblNgayin.Text = strdiadanh & ", ngày " & strngay & " tháng " & strthang & " năm " & ngayIn.Year
            rpt.lblTuade.Text = "DANH SÁCH KHÁCH HÀNG"
            strsort = ts_kieusort
            ' ts_kieusort picks the ORDER BY direction. Any other value gives an empty suffix, and
            ' SQL Server then sorts ascending by stt.
            Select Case strsort
                Case "Tăng dần"
                    kieusort = "ASC"
                Case "Giảm dần"
                    kieusort = "DESC"
                Case Else
                    kieusort = ""
            End Select
            Dim strsql As String
            ' The aliases match the grid's column names, so the grid filter expression copied
            ' below refers to the same fields in the report.
            strsql = "select makh as [Mã số], tenkh as [Tên khách hàng], diachi as [Địa chỉ], dienthoai as [Điện thoại], fax as [Fax], email as [Mail]," & _
            " mst as [Mã số thuế], stk as [Số tài khoản],chutk as [Chủ tài khoản], nganhang as [Ngân hàng], macdinh as [Mặc định] from tbl_khachhang order by stt " & kieusort
            ' Connects with SQL Server authentication, using the server, database, login and
            ' password held in the shared variables.
            Dim connectionParameters As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, _
                                                                       databasename, _
                                                                       taikhoankn, _
                                                                       matkhaukn, _
                                                                       DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
            Dim ds As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)
            Dim query As New DevExpress.DataAccess.Sql.CustomSqlQuery()
            query.Name = "CustomSqlQuery"
            query.Sql = strsql
            ds.Queries.Add(query)
            ' The report reuses the grid's active filter, so it prints the same rows the user
            ' sees. Row order comes from stt and kieusort, not from any sorting applied in the
            ' grid.
            rpt.FilterString = GridView1.ActiveFilterString
            rpt.DataSource = ds
            rpt.DataMember = "CustomSqlQuery"
            ' CreateDocument builds the pages before the viewer is given the report.
            rpt.CreateDocument()
            Dim frm As New frmIn
            frm.Text = "Danh sách khách hàng"
            frm.DocumentViewer1.DocumentSource = rpt
            frm.cmdCauHinh.Enabled = False
            ' The preview opens as an MDI child of frmMain with the configure button disabled. The
            ' flash form is closed only after the preview is shown.
            frm.MdiParent = frmMain
            frm.Show()
            frm.Focus()
            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Releases a COM object with FinalReleaseComObject, which drops the runtime wrapper's
    ''' reference count to zero at once.
    ''' </summary>
    Public Sub releaseObject(ByVal obj As Object)
        Try
            '--- các thao tác giải phóng đối tượng
            'ví dụ như ,Close workbook ,Quit excel..
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            ' A Nothing argument or a non-COM object makes FinalReleaseComObject throw. The
            ' exception is printed to debug output and swallowed, so the caller never sees it.
            Debug.Print(ex.ToString)
            obj = Nothing
        Finally
            ' Runs whether or not the release succeeded, forcing a collection so that released
            ' wrappers are finalised promptly.
            GC.Collect()
        End Try
    End Sub


End Class
