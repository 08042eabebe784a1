' Shows customer debt on screen and prints it as a report. Selecting a row in GridView1, by click
' or key release, copies that customer's code, name, address, phone and opening and closing
' amounts into the form's shared fields. It also passes the code to LoadChiTietCN and LoadCTTP.
' The print button later reads those shared fields, so a printout always describes the last row
' selected. Printing copies the rows of the visible tab's grid into a working table, then binds a
' report to that table through an SqlDataSource and opens it in a viewer inside frmMain.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraReports.UI
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql

Partial Public Class frmNoKhachHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escape closes the form the same way as the close button.
    ''' </summary>
    Private Sub frmNoKhachHang_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the year combo with 21 consecutive years centred on the current year n, from n-10 up
    ''' to n+10, then shows n. Clearing the items first keeps them from doubling up if this runs
    ''' again.
    ''' </summary>
    Private Sub LoadNam()
        Dim i, nam1, nam2, n As Integer
        cobNam.Properties.Items.Clear()
        n = Now.Date.Year
        nam1 = n - 10
        nam2 = n + 10
        For i = nam1 To nam2
            cobNam.Properties.Items.Add(i)
        Next
        ' The integer year is turned into text implicitly for the combo's Text.
        cobNam.Text = n
    End Sub
    ''' <summary>
    ''' SetFont runs first so the controls are styled before the combos are filled. Both date
    ''' pickers start at the current date and time, and focus then moves to the view button.
    ''' </summary>
    Private Sub frmNoKhachHang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadQuy()
        LoadNam()
        LoadLoaiTK()
        dTungay.EditValue = DateTime.Now
        dDenngay.EditValue = DateTime.Now
        cmdXem.Select()
    End Sub
    ''' <summary>
    ''' Fonts are applied only when a font name is set; with an empty ts_fontName the designer fonts
    ''' stay. Focus colours and button layout are applied in every case.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            Me.XtraTabControl1.Font = ts_myFont
            Me.XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            ' Active and hot-tracked tab headers, and the grid footers below, get a bold copy of
            ' the configured font, built from its name and size.
            Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)
            Me.XtraTabControl1.AppearancePage.HeaderHotTracked.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)

            gv1.Font = ts_myFont
            Me.GridView1.Appearance.FocusedRow.Font = ts_myFont
            Me.GridView1.Appearance.FocusedCell.Font = ts_myFont
            Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)
            Me.GridView1.Appearance.GroupFooter.Font = ts_myFont
            Me.GridView1.Appearance.GroupPanel.Font = ts_myFont
            Me.GridView1.Appearance.GroupRow.Font = ts_myFont
            Me.GridView1.Appearance.HeaderPanel.Font = ts_myFont
            Me.GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            Me.GridView1.Appearance.OddRow.Font = ts_myFont
            Me.GridView1.Appearance.Row.Font = ts_myFont
            Me.GridView1.Appearance.SelectedRow.Font = ts_myFont

            gv2.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            gv3.Font = ts_myFont
            Me.GridView3.Appearance.Row.Font = ts_myFont
            Me.GridView3.Appearance.FocusedRow.Font = ts_myFont
            Me.GridView3.Appearance.FocusedCell.Font = ts_myFont
            Me.GridView3.Appearance.HeaderPanel.Font = ts_myFont
            Me.GridView3.Appearance.HideSelectionRow.Font = ts_myFont
            Me.GridView3.Appearance.OddRow.Font = ts_myFont
            Me.GridView3.Appearance.SelectedRow.Font = ts_myFont
            Me.GridView3.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)

            lblLoai.AppearanceItemCaption.Font = ts_myFont
            lblTungay.AppearanceItemCaption.Font = ts_myFont
            lblDenngay.AppearanceItemCaption.Font = ts_myFont
            lblThang.AppearanceItemCaption.Font = ts_myFont
            lblQuy.AppearanceItemCaption.Font = ts_myFont
            lblNam.AppearanceItemCaption.Font = ts_myFont
            lblMaKH.AppearanceItemCaption.Font = ts_myFont
            lblTenKH.AppearanceItemCaption.Font = ts_myFont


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

            txtMaKH.Font = ts_myFont
            txtTenKH.Font = ts_myFont

            cmdXem.Font = ts_myFont
            cmdInCT.Font = ts_myFont
            cmdInDS.Font = ts_myFont
            cmdDong.Font = ts_myFont

        End If
        ' Only GridView1 and GridView2 get the focused-row colour; GridView3 keeps its own.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        dTungay.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenngay.Properties.AppearanceFocused.BackColor = ts_colorText
        cobThang.Properties.AppearanceFocused.BackColor = ts_colorText
        cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText
        cobNam.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Chains the buttons left to right so each starts where the previous one ends, in the
        ' order view, print list, print detail, close.
        cmdInDS.Left = cmdXem.Left + cmdXem.Width
        cmdInCT.Left = cmdInDS.Left + cmdInDS.Width
        cmdDong.Left = cmdInCT.Left + cmdInCT.Width
    End Sub

    ''' <summary>
    ''' A filter change can move focus off the selected customer, so the code and name boxes are
    ''' cleared to avoid showing a customer that may no longer be focused.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        txtMaKH.Text = ""
        txtTenKH.Text = ""
    End Sub

    ''' <summary>
    ''' Writes a 1-based row number in the indicator column, so handle 0 shows "1". Negative
    ''' handles, such as group rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim rowHandle As Integer = e.RowHandle
        If rowHandle < 0 Then Return
        rowHandle += 1
        e.Info.DisplayText = rowHandle.ToString()

    End Sub

    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim rowHandle As Integer = e.RowHandle
        If rowHandle < 0 Then Return
        rowHandle += 1
        e.Info.DisplayText = rowHandle.ToString()
    End Sub

    ''' <summary>
    ''' Repeats the RowClick logic so moving through rows with the keyboard also reloads the
    ''' selected customer. Cells are read by column caption, so renaming a caption breaks these
    ''' reads.
    ''' </summary>
    Private Sub GridView1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle < 0 Then Exit Sub
        ' indext is shared form state that holds the handle of the last selected customer row.
        indext = GridView1.FocusedRowHandle
        txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
        txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
        diachi = GridView1.GetRowCellValue(indext, "Địa chỉ")
        dienthoai = GridView1.GetRowCellValue(indext, "Điện thoại")
        dauky = GridView1.GetRowCellValue(indext, "Đầu kỳ")
        cuoiky = GridView1.GetRowCellValue(indext, "Cuối kỳ")
        ' The code is read from the grid again rather than from txtMaKH, so both loaders get the
        ' raw cell value.
        LoadChiTietCN(GridView1.GetRowCellValue(indext, "Mã KH"))
        LoadCTTP(GridView1.GetRowCellValue(indext, "Mã KH"))
    End Sub

    Private Sub GridView1_RowClick(sender As Object, e As RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle < 0 Then Exit Sub
        indext = GridView1.FocusedRowHandle
        txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
        txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
        diachi = GridView1.GetRowCellValue(indext, "Địa chỉ")
        dienthoai = GridView1.GetRowCellValue(indext, "Điện thoại")
        dauky = GridView1.GetRowCellValue(indext, "Đầu kỳ")
        cuoiky = GridView1.GetRowCellValue(indext, "Cuối kỳ")
        LoadChiTietCN(GridView1.GetRowCellValue(indext, "Mã KH"))
        LoadCTTP(GridView1.GetRowCellValue(indext, "Mã KH"))
    End Sub

    ''' <summary>
    ''' Keeps the splitter at 60% of the form width; a width of 1000 gives position 600, since the
    ''' Double result is converted to Integer on assignment.
    ''' </summary>
    Private Sub frmNoKhachHang_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        SplitContainerControl1.SplitterPosition = Me.Width * 0.6
    End Sub

    Private Sub cmdDong_Click(sender As Object, e As EventArgs) Handles cmdDong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tab 0 prints from GridView2 into tbl_inctcongno; any other tab prints from GridView3 into
    ''' tbl_insoquy. Both paths show the flash form, clear the working table, insert the grid rows,
    ''' then build and show the report.
    ''' </summary>
    Private Sub cmdInCT_Click(sender As Object, e As EventArgs) Handles cmdInCT.Click
        Dim data As ClsDuLieu, sql As String
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            If GridView2.RowCount <= 0 Then
                MsgBox("Không có số liệu cần in")
                Exit Sub
            End If
            data = New ClsDuLieu
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            ' DoEvents lets the flash form paint before the long insert loop blocks the UI thread.
            Application.DoEvents()
            Dim i As Integer
            ' Emptying the table first means the report holds only the rows inserted by this run.
            sql = "delete from tbl_inctcongno"
            data.ExeCuteNonquery(sql)
            Dim ngay As String
            For i = 0 To GridView2.RowCount - 1
                ' Reorders display text assumed to be dd/MM/yyyy into MM/dd/yyyy: "ab/cd/efgh"
                ' becomes "cd/ab/efgh", taking characters 4–5, then 1–2, then the last four.
                ngay = Mid(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 4, 2) & "/" & Strings.Left(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 2) & "/" & Strings.Right(GridView2.GetRowCellDisplayText(i, "Ngày phát sinh"), 4)
                ' Amounts go through SoSQL so blank cells become 0 and the decimal separator is
                ' always a dot, whatever the current culture.
                sql = "insert into tbl_inctcongno values('" & ngay & "'," & SoSQL(GridView2.GetRowCellValue(i, "Phát sinh nợ")) & "," & SoSQL(GridView2.GetRowCellValue(i, "Phát sinh có")) & ")"
                data.ExeCuteNonquery(sql)
            Next
            Dim rp As New rpCTNoKhachHang
            rp.lblTuaDe.Text = "CHI TIẾT CÔNG NỢ BÁN HÀNG HOÁ"
            rp.lblGaiDoan.Text = chuoigiaidoan
            rp.lblKhachHang.Text = "Khách hàng: " & txtTenKH.Text
            rp.lblDiaChiKH.Text = "Địa chỉ: " & diachi
            rp.lblDienThoaiKH.Text = "Điện thoại: " & dienthoai
            rp.lblNoDK.Text = "Đầu kỳ: " & FormatNumber(dauky, 0)
            rp.lblNoCK.Text = "Cuối kỳ: " & FormatNumber(cuoiky, 0)
            ' For a negative closing balance, the amount spelled in words is built from its
            ' absolute value with "Âm" in front; cuoiky = -1500 calls vndABC(1500).
            If cuoiky < 0 Then
                rp.lblBangchu.Text = "Nợ cuối kỳ bằng chữ: (" & "Âm " & DoiDonVi.vndABC(-1 * cuoiky) & ")"
            Else
                rp.lblBangchu.Text = "Nợ cuối kỳ bằng chữ: (" & DoiDonVi.vndABC(cuoiky) & ")"
            End If
            ' The report reads the just-filled table back from the server using the stored
            ' connection values and SQL Server authentication.
            Dim connection As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
            Dim src As New SqlDataSource(connection)
            Dim query As New CustomSqlQuery()
            query.Name = "tbl_inctcongno"
            query.Sql = "SELECT * FROM tbl_inctcongno"
            src.Queries.Add(query)
            rp.DataSource = src
            ' DataMember must equal the query's Name, not necessarily a table name.
            rp.DataMember = "tbl_inctcongno"
            ' The pages are generated before the report is handed to the viewer.
            rp.CreateDocument()
            Dim view As New frmIn
            view.cmdCauHinh.Enabled = False
            view.DocumentViewer1.DocumentSource = rp
            view.MdiParent = frmMain
            view.Show()
            view.Focus()
            ' The flash form closes only after the viewer is shown, so it covers the whole load.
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
            data = New ClsDuLieu
            ' In T-SQL, FROM is optional in DELETE, so this empties tbl_insoquy just as the first
            ' branch empties its table.
            sql = "delete tbl_insoquy"
            data.ExeCuteNonquery(sql)
            Dim i As Integer
            For i = 0 To GridView3.RowCount - 1
                ' No column list is given, so values must follow the table's column order: date,
                ' voucher number, description, debit, credit, closing balance. Text fields are
                ' Unicode literals with single quotes doubled, so a'b becomes a''b. The three
                ' amounts are concatenated as their default string form, without SoSQL.
                sql = "insert into tbl_insoquy values('" & Mid(GridView3.GetRowCellDisplayText(i, "Ngày phát sinh"), 4, 2) & "/" & Strings.Left(GridView3.GetRowCellDisplayText(i, "Ngày phát sinh"), 2) & "/" & Strings.Right(GridView3.GetRowCellDisplayText(i, "Ngày phát sinh"), 4) & "',N'" & Replace(Convert.ToString(GridView3.GetRowCellValue(i, "Số hiệu")), "'", "''") & "',N'" & Replace(Convert.ToString(GridView3.GetRowCellValue(i, "Diễn giải nội dung")), "'", "''") & "'," & GridView3.GetRowCellValue(i, "Phát sinh nợ") & "," & GridView3.GetRowCellValue(i, "Phát sinh có") & "," & GridView3.GetRowCellValue(i, "Dư cuối") & ")"
                data.ExeCuteNonquery(sql)
            Next
            Dim rp As New rpCTNoKhachHangTungPhieu
            rp.lblTuaDe.Text = "CHI TIẾT CÔNG NỢ BÁN THEO PHIẾU XUẤT"
            rp.lblGaiDoan.Text = chuoigiaidoan
            rp.lblKhachHang.Text = "Khách hàng: " & txtTenKH.Text
            rp.lblDiaChiKH.Text = "Địa chỉ: " & diachi
            rp.lblDienThoaiKH.Text = "Điện thoại: " & dienthoai
            rp.lblNoDK.Text = "Đầu kỳ: " & FormatNumber(dauky, 0)
            rp.lblNoCK.Text = "Cuối kỳ: " & FormatNumber(cuoiky, 0)
            If cuoiky < 0 Then
                rp.lblBangchu.Text = "Nợ cuối kỳ bằng chữ: (" & "Âm " & DoiDonVi.vndABC(-1 * cuoiky) & ")"
            Else
                rp.lblBangchu.Text = "Nợ cuối kỳ bằng chữ: (" & DoiDonVi.vndABC(cuoiky) & ")"
            End If

            Dim connection As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
            Dim src As New SqlDataSource(connection)
            Dim query As New CustomSqlQuery()
            ' The query keeps the name tbl_inctcongno even though it reads tbl_insoquy, because
            ' the DataMember below refers to it by that name.
            query.Name = "tbl_inctcongno"
            ' Ordering by ngay puts the report rows in date order, whatever the grid's sort order
            ' was.
            sql = "select * from tbl_insoquy order by ngay"
            query.Sql = sql
            src.Queries.Add(query)
            rp.DataSource = src
            rp.DataMember = "tbl_inctcongno"
            rp.CreateDocument()
            Dim view As New frmIn
            view.Text = "In danh chi tiết công nợ"
            view.DocumentViewer1.DocumentSource = rp
            view.cmdCauHinh.Enabled = False
            view.MdiParent = frmMain
            view.Show()
            view.Focus()
            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub

    ' Writes an amount as an SQL numeric literal; an empty cell is written as 0.
    Private Function SoSQL(ByVal v As Object) As String
        ' A non-numeric value makes Convert.ToDecimal throw, which stops the insert loop partway
        ' through.
        If v Is Nothing OrElse IsDBNull(v) OrElse Convert.ToString(v).Trim() = "" Then Return "0"
        ' The invariant culture keeps a dot as the separator, so 1234.5 is written as "1234.5" and
        ' never as "1234,5".
        Return Convert.ToDecimal(v).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
