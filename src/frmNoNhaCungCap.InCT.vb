' Shows a list of summary rows in GridView1. Clicking a row, or releasing a key on it, copies that
' row's code, name, address, phone, opening and closing balance into the form and loads the detail
' grids through LoadChiTietCN and LoadCTTP. cmdInCT_Click prints whichever detail tab is selected:
' it empties a staging table, inserts one row per grid row, and binds a report to a SqlDataSource
' that reads the table back. The header values printed on the report (txtTenNCC, diachi,
' dienthoai, dauky, cuoiky) come only from the last row selection. A row must therefore be
' selected before printing, or the header will not match the detail rows.
Partial Public Class frmNoNhaCungCap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SetFont runs first, so controls are styled before the combo boxes are filled.
    ''' </summary>
    Private Sub frmNoNhaCungCap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadQuy()
        LoadNam()
        LoadLoaiTK()
        ' Both date pickers start at the current date and time, and focus goes to cmdXem.
        dTungay.EditValue = Now
        dDenngay.EditValue = Now
        cmdXem.Select()
    End Sub
    Private Sub SetFont()
        ' Fonts change only when a shared font name is configured; otherwise the designer fonts
        ' stay. The active and hot-tracked tab headers and the grid footers get a bold font built
        ' from the same name and size rather than the shared font object.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            XtraTabControl1.Font = ts_myFont
            XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            XtraTabControl1.AppearancePage.HeaderActive.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            XtraTabControl1.AppearancePage.HeaderHotTracked.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            'Tab2
            gv3.Font = ts_myFont
            GridView3.Appearance.Row.Font = ts_myFont
            GridView3.Appearance.FocusedRow.Font = ts_myFont
            GridView3.Appearance.FocusedCell.Font = ts_myFont
            GridView3.Appearance.HeaderPanel.Font = ts_myFont
            GridView3.Appearance.HideSelectionRow.Font = ts_myFont
            GridView3.Appearance.OddRow.Font = ts_myFont
            GridView3.Appearance.SelectedRow.Font = ts_myFont
            GridView3.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            gv2.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)

            lblLoai.AppearanceItemCaption.Font = ts_myFont
            lblTNgay.AppearanceItemCaption.Font = ts_myFont
            lblDNgay.AppearanceItemCaption.Font = ts_myFont
            lblThang.AppearanceItemCaption.Font = ts_myFont
            lblQuy.AppearanceItemCaption.Font = ts_myFont
            lblNam.AppearanceItemCaption.Font = ts_myFont
            lblMaNCC.AppearanceItemCaption.Font = ts_myFont
            lblTenNCC.AppearanceItemCaption.Font = ts_myFont
            cobLoai.Font = ts_myFont
            cobLoai.Properties.Appearance.Font = ts_myFont
            cobLoai.Properties.AppearanceDropDown.Font = ts_myFont
            cobLoai.Properties.AppearanceFocused.Font = ts_myFont
            cobLoai.Properties.AppearanceDisabled.Font = ts_myFont
            dTungay.Font = ts_myFont
            dTungay.Properties.Appearance.Font = ts_myFont
            dTungay.Properties.AppearanceDropDown.Font = ts_myFont
            dTungay.Properties.AppearanceFocused.Font = ts_myFont
            dTungay.Properties.AppearanceDisabled.Font = ts_myFont
            dDenngay.Font = ts_myFont
            dDenngay.Properties.Appearance.Font = ts_myFont
            dDenngay.Properties.AppearanceDropDown.Font = ts_myFont
            dDenngay.Properties.AppearanceFocused.Font = ts_myFont
            dDenngay.Properties.AppearanceDisabled.Font = ts_myFont
            cobThang.Font = ts_myFont
            cobThang.Properties.Appearance.Font = ts_myFont
            cobThang.Properties.AppearanceDropDown.Font = ts_myFont
            cobThang.Properties.AppearanceFocused.Font = ts_myFont
            cobThang.Properties.AppearanceDisabled.Font = ts_myFont
            cobQuy.Font = ts_myFont
            cobQuy.Properties.Appearance.Font = ts_myFont
            cobQuy.Properties.AppearanceDropDown.Font = ts_myFont
            cobQuy.Properties.AppearanceFocused.Font = ts_myFont
            cobQuy.Properties.AppearanceDisabled.Font = ts_myFont
            cobNam.Font = ts_myFont
            cobNam.Properties.Appearance.Font = ts_myFont
            cobNam.Properties.AppearanceDropDown.Font = ts_myFont
            cobNam.Properties.AppearanceFocused.Font = ts_myFont
            cobNam.Properties.AppearanceDisabled.Font = ts_myFont
            txtMaNCC.Font = ts_myFont
            txtTenNCC.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdInCT.Font = ts_myFont
            cmdInDS.Font = ts_myFont
            cmdDong.Font = ts_myFont
        End If
        ' Focus colours are applied whether or not a font name is configured.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        dTungay.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenngay.Properties.AppearanceFocused.BackColor = ts_colorText
        cobThang.Properties.AppearanceFocused.BackColor = ts_colorText
        cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText
        cobNam.Properties.AppearanceFocused.BackColor = ts_colorText

        ' The buttons are chained left to right from cmdXem's position, so a font change that
        ' resizes one button cannot make them overlap. For example, if cmdXem is at Left 10 with
        ' Width 80, cmdInDS lands at 90.
        cmdInDS.Left = cmdXem.Left + cmdXem.Width
        cmdInCT.Left = cmdInDS.Left + cmdInDS.Width
        cmdDong.Left = cmdInCT.Left + cmdInCT.Width
    End Sub

    ''' <summary>
    ''' A new filter may hide the row whose code and name were shown, so both boxes are cleared
    ''' rather than left describing a row that is no longer visible.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        txtMaNCC.Text = ""
        txtTenNCC.Text = ""
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Only data rows (handle 0 and up) get a number, shown 1-based, so handle 0 displays "1".
        ' Negative handles keep their default indicator.
        If e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString()
        End If
    End Sub

    ''' <summary>
    ''' One handler numbers the rows of both detail grids, GridView2 and GridView3.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator, GridView3.CustomDrawRowIndicator
        If e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString()
        End If
    End Sub

    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' Mirrors RowClick so that moving through rows with the keyboard also refreshes the fields
        ' and detail grids. The shared fields set here are what cmdInCT_Click later puts in the
        ' report header.
        If Not GridView1.FocusedRowHandle < 0 Then
            indext = GridView1.FocusedRowHandle
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
            diachi = GridView1.GetRowCellValue(indext, "Địa chỉ")
            dienthoai = GridView1.GetRowCellValue(indext, "Điện thoại")
            dauky = GridView1.GetRowCellValue(indext, "Đầu kỳ")
            cuoiky = GridView1.GetRowCellValue(indext, "Cuối kỳ")
            LoadChiTietCN(GridView1.GetRowCellValue(indext, "Mã NCC"))
            LoadCTTP(GridView1.GetRowCellValue(indext, "Mã NCC"))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as GridView1_KeyUp. Any change to which columns are read must be made in both
    ''' handlers.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If Not GridView1.FocusedRowHandle < 0 Then
            indext = GridView1.FocusedRowHandle
            txtMaNCC.Text = GridView1.GetRowCellValue(indext, "Mã NCC")
            txtTenNCC.Text = GridView1.GetRowCellValue(indext, "Tên nhà cung cấp")
            diachi = GridView1.GetRowCellValue(indext, "Địa chỉ")
            dienthoai = GridView1.GetRowCellValue(indext, "Điện thoại")
            dauky = GridView1.GetRowCellValue(indext, "Đầu kỳ")
            cuoiky = GridView1.GetRowCellValue(indext, "Cuối kỳ")
            LoadChiTietCN(GridView1.GetRowCellValue(indext, "Mã NCC"))
            LoadCTTP(GridView1.GetRowCellValue(indext, "Mã NCC"))
        End If
    End Sub

    Private Sub frmNoNhaCungCap_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the left pane at 60% of the form width; for a 1000-pixel form, the splitter sits
        ' at 600.
        SplitContainerControl1.SplitterPosition = Me.Width * 0.6
    End Sub

    Private Sub cmdDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    Private Sub cmdInCT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInCT.Click
        ' Tab 0 prints the GridView2 rows with rpCTNoNhaCungCap. Any other tab prints the
        ' GridView3 rows with rpCTNoNhaCungCapTungPhieu, which also carries the "Số hiệu", "Diễn
        ' giải nội dung" and "Dư cuối" columns.
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            If GridView2.RowCount <= 0 Then
                MsgBox("Không có số liệu cần in")
                Exit Sub
            End If
            Dim dl As New ClsDuLieu
            Dim sql As String = ""
            'Xoa du lieu
            nhanflash = "Đang nạp dữ liệu..."
            ' DoEvents lets the flash form paint before the blocking insert loop starts.
            frmFlash.Show()
            Application.DoEvents()
            ' The staging table is emptied first so the report shows only the rows currently in
            ' the grid; each print replaces its whole contents.
            sql = "delete from tbl_inctcongno"
            dl.ExeCuteNonquery(sql)
            Dim ngay As String
            For i As Integer = 0 To GridView2.RowCount - 1
                ' Reorders the grid's display text by position: characters 4–5, then the first
                ' two, then the last four. A text laid out as dd/MM/yyyy therefore becomes
                ' MM/dd/yyyy, which only holds if the column displays in that layout.
                ngay = Mid(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 4, 2) & "/" & Strings.Left(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 2) & "/" & Strings.Right(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 4)
                ' The insert has no column list, so values must follow the table's column order:
                ' date, debit movement, credit movement. SoSQL writes the amounts as numeric
                ' literals.
                sql = "insert into tbl_inctcongno values('" & ngay & "'," & SoSQL(GridView2.GetRowCellValue(i, "Phát sinh nợ")) & "," & SoSQL(GridView2.GetRowCellValue(i, "Phát sinh có")) & ")"
                dl.ExeCuteNonquery(sql)
            Next
            Dim rp As New rpCTNoNhaCungCap
            rp.lblTuaDe.Text = "CHI TIẾT CÔNG NỢ MUA HÀNG HOÁ"
            rp.lblGaiDoan.Text = chuoigiaidoan
            rp.lblNhaCC.Text = "Nhà cung cấp: " & txtTenNCC.Text
            rp.lblDiaChiNCC.Text = "Địa chỉ: " & diachi
            rp.lblDienThoaiNCC.Text = "Điện thoại: " & dienthoai
            rp.lblNoDK.Text = "Đầu kỳ: " & FormatNumber(dauky, 0)
            rp.lblNoCK.Text = "Cuối kỳ: " & FormatNumber(cuoiky, 0)
            ' A negative closing balance is negated before vndABC and prefixed with "Âm", so -1500
            ' is spelled as 1500 with that prefix.
            If cuoiky < 0 Then
                rp.lblBangchu.Text = "Nợ cuối kỳ bằng chữ: (Âm " & DoiDonVi.vndABC(-1 * cuoiky) & ")"
            Else
                rp.lblBangchu.Text = "Nợ cuối kỳ bằng chữ: (" & DoiDonVi.vndABC(cuoiky) & ")"
            End If
            ' The report opens its own connection from the shared server, database and login
            ' values, using SQL Server authentication, and reads the staging table filled above.
            Dim msqlcnp As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
            Dim sqlDataSource As New DevExpress.DataAccess.Sql.SqlDataSource(msqlcnp)
            Dim customSqlQuery As New DevExpress.DataAccess.Sql.CustomSqlQuery
            customSqlQuery.Name = "tbl_inctcongno"
            customSqlQuery.Sql = "SELECT * FROM tbl_inctcongno"
            sqlDataSource.Queries.Add(customSqlQuery)

            rp.DataSource = sqlDataSource
            ' DataMember must equal the query's Name, or the report finds no rows.
            rp.DataMember = "tbl_inctcongno"
            rp.CreateDocument()

            Dim frm As New frmIn
            frm.Text = "In công nợ nhà cung cấp"
            frm.DocumentViewer1.DocumentSource = rp
            frm.cmdCauHinh.Enabled = False
            ' The viewer opens as an MDI child of frmMain, with cmdCauHinh disabled for this
            ' report.
            frm.MdiParent = frmMain
            frm.Show()
            frm.Focus()
            ' The flash form stays up until the document has been created and the viewer shown.
            frmFlash.Close()
            Application.DoEvents()
        Else
            If GridView3.RowCount <= 0 Then
                MsgBox("Không có dữ liệu cần in")
                Exit Sub
            End If
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim dl As New ClsDuLieu
            ' SQL Server accepts DELETE without FROM, so this empties tbl_insoquy just as the
            ' first branch empties its table.
            Dim sql As String = "delete tbl_insoquy"
            dl.ExeCuteNonquery(sql)
            For i As Integer = 0 To GridView3.RowCount - 1
                ' Text columns are sent as N'' literals so Unicode survives, and single quotes are
                ' doubled. Appending "" turns a null cell into an empty string before Replace
                ' runs.
                sql = "insert into tbl_insoquy values('" & Mid(GridView3.GetRowCellDisplayText(i, "Ngày phát sinh"), 4, 2) & "/" & Strings.Left(GridView3.GetRowCellDisplayText(i, "Ngày phát sinh"), 2) & "/" & Strings.Right(GridView3.GetRowCellDisplayText(i, "Ngày phát sinh"), 4) & "',N'" & Replace(GridView3.GetRowCellValue(i, "Số hiệu") & "", "'", "''") & "',N'" & Replace(GridView3.GetRowCellValue(i, "Diễn giải nội dung") & "", "'", "''") & "'," _
                & GridView3.GetRowCellValue(i, "Phát sinh nợ") & "," & GridView3.GetRowCellValue(i, "Phát sinh có") & "," & GridView3.GetRowCellValue(i, "Dư cuối") & ")"
                dl.ExeCuteNonquery(sql)

            Next
            Dim rp As New rpCTNoNhaCungCapTungPhieu
            rp.lblTuaDe.Text = "CHI TIẾT CÔNG NỢ MUA THEO PHIẾU NHẬP"
            rp.lblGaiDoan.Text = chuoigiaidoan
            rp.lblNhaCC.Text = "Nhà cung cấp: " & txtTenNCC.Text
            rp.lblDiaChiNCC.Text = "Địa chỉ: " & diachi
            rp.lblDienThoaiNCC.Text = "Điện thoại: " & dienthoai
            rp.lblNoDK.Text = "Đầu kỳ: " & FormatNumber(dauky, 0)
            rp.lblNoCK.Text = "Cuối kỳ: " & FormatNumber(cuoiky, 0)
            If cuoiky < 0 Then
                rp.lblBangchu.Text = "Nợ cuối kỳ bằng chữ: (Âm " & DoiDonVi.vndABC(-1 * cuoiky) & ")"
            Else
                rp.lblBangchu.Text = "Nợ cuối kỳ bằng chữ: (" & DoiDonVi.vndABC(cuoiky) & ")"
            End If
            Dim msqlcnp As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
            Dim sqlDataSource As New DevExpress.DataAccess.Sql.SqlDataSource(msqlcnp)
            Dim customSqlQuery As New DevExpress.DataAccess.Sql.CustomSqlQuery
            ' The query reads tbl_insoquy but keeps the name tbl_inctcongno, because the
            ' DataMember set on the report uses that name; rows are ordered by ngay.
            customSqlQuery.Name = "tbl_inctcongno"
            sql = "select * from tbl_insoquy order by ngay"
            customSqlQuery.Sql = sql
            sqlDataSource.Queries.Add(customSqlQuery)
            rp.DataSource = sqlDataSource
            rp.DataMember = "tbl_inctcongno"
            rp.CreateDocument()
            Dim frm As New frmIn
            frm.Text = "In danh chi tiết công nợ"
            frm.DocumentViewer1.DocumentSource = rp
            frm.cmdCauHinh.Enabled = False
            frm.MdiParent = frmMain
            frm.Show()
            frm.Focus()
            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub

End Class
