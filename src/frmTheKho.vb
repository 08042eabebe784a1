' Shows a monthly stock card: an upper grid of opening, incoming, outgoing and closing quantities
' per item for the month picked in dThang, and a lower grid listing the selected item's receipts
' and issues by date. cmdXem_Click fills the upper grid from one of two SQL views, with chkKhoHD
' choosing the source tables. It then calls LoadTheKho for the focused item, and clicking a row or
' releasing a key in that grid calls it again. LoadTheKho binds the receipts to the lower grid and
' merges the issues into it through ThemVaoLuoi, which depends on the receipt rows being in date
' order. The selected item's balances are kept in dauky and cuoiky for the printed report, and the
' lower grid's rows feed both printing and Excel export.
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql

Public Class frmTheKho
    ''' <summary>
    ''' These form-level objects are replaced by every load. After LoadTheKho they hold the issue
    ''' query's table, not what either grid shows, because each grid keeps its own reference through
    ''' DataSource.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Opening and closing balance of the item shown in the lower grid. They are set from the upper
    ''' grid before each LoadTheKho call and read only by cmdIn_Click for the report labels.
    ''' </summary>
    Dim dauky, cuoiky As Integer

    Private Sub SetFont()
        ' With no font name set, controls keep their designer fonts, but the focus colour and the
        ' layout below are still applied.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            g2.AppearanceCaption.Font = ts_myFont

            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            gv2.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            ' The footer shows the Nhập and Xuất sums set up in LoadTheKho, so it gets a bold copy
            ' of the shared font.
            GridView2.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            chkKhoHD.Font = ts_myFont

            dThang.Font = ts_myFont

            cmdXem.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdExcel.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        chkKhoHD.Properties.AppearanceFocused.BackColor = ts_colorGrid
        ' Lays the toolbar out left to right after lblThang, with 5-pixel gaps after the label and
        ' the date editor and the buttons placed edge to edge.
        dThang.Left = lblThang.Left + lblThang.Width + 5
        cmdXem.Left = dThang.Left + dThang.Width + 5
        cmdIn.Left = cmdXem.Left + cmdXem.Width
        cmdExcel.Left = cmdIn.Left + cmdIn.Width
        cmdThoat.Left = cmdExcel.Left + cmdExcel.Width
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim row_num As Integer
        row_num = e.RowHandle
        ' Negative handles, which are not data rows, keep their default text. Data row handle 0 is
        ' shown as "1".
        If row_num >= 0 Then
            row_num = row_num + 1
            e.Info.DisplayText = row_num.ToString
        End If
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        Dim mysql As String
        Dim row_stt As Integer
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        ' Both queries return the same grouped columns and differ only in the view they read.
        ' Month and year from dThang are concatenated into the text as integers.
        If chkKhoHD.Checked = True Then
            mysql = "SELECT [Mã hàng], [Tên hàng], ĐVT, sum([Tồn đầu]) as [Tồn đầu], sum(Nhập) as [Nhập], sum(Xuất) as [Xuất], sum([Tồn cuối]) as [Tồn cuối] FROM dbo.vNhapXuatTonhd where [Tháng]=" & dThang.DateTime.Month & " and [Năm]=" & dThang.DateTime.Year & " GROUP BY [Mã hàng], [Tên hàng], ĐVT order by [Tên hàng]"
        Else
            mysql = "SELECT [Mã hàng], [Tên hàng], ĐVT, sum([Tồn đầu]) as [Tồn đầu], sum(Nhập) as [Nhập], sum(Xuất) as [Xuất], sum([Tồn cuối]) as [Tồn cuối] FROM dbo.vNhapXuatTon where [Tháng]=" & dThang.DateTime.Month & " and [Năm]=" & dThang.DateTime.Year & " GROUP BY [Mã hàng], [Tên hàng], ĐVT order by [Tên hàng]"
        End If
        ' A new adapter and table on each run replace the previous result instead of appending to
        ' it.
        dt_adapter = New SqlClient.SqlDataAdapter(mysql, connectstring)
        dt_table = New DataTable("tbl_thekho")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' Columns 0 to 5 get a Contains filter, and column 6 keeps the default. Columns 3 to 6 are
        ' the summed quantities, shown with thousands separators and no decimals.
        For row_stt = 0 To 5
            GridView1.Columns(row_stt).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        GridView1.Columns(3).DisplayFormat.FormatString = "n0"
        GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.BestFitColumns()

        ' On an empty result LoadTheKho still runs with an empty code, so the lower grid is
        ' re-queried instead of keeping the previous item's detail.
        If GridView1.RowCount > 0 Then
            Dim index As Integer = GridView1.FocusedRowHandle
            dauky = GridView1.GetRowCellValue(index, "Tồn đầu")
            cuoiky = GridView1.GetRowCellValue(index, "Tồn cuối")
            LoadTheKho(GridView1.GetRowCellValue(index, "Mã hàng"))
        Else
            LoadTheKho("")
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the lower grid in two passes. Receipts are bound first with a constant 0 Xuất column,
    ''' and issues are then written into those same rows or into new ones.
    ''' </summary>
    Private Sub LoadTheKho(ByVal mamh As String)
        Dim mysql As String
        Dim row_stt As Integer
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        If chkKhoHD.Checked = True Then
            ' Receipts are filtered on their stored thang and nam columns and ordered by date.
            ' ThemVaoLuoi needs that order to find insertion points.
            mysql = "SELECT p.ngayhd AS [Ngày PS], ct.sl AS Nhập, 0 AS Xuất, p.thang, p.nam FROM dbo.tbl_cthdnhap AS ct INNER JOIN dbo.tbl_hoadonnhap AS p ON ct.id = p.id WHERE ct.mamh=@mamh and (p.thang = " & dThang.DateTime.Month & ") AND (p.nam = " & dThang.DateTime.Year & ") order by p.ngayhd"
        Else
            mysql = "SELECT p.ngaylap AS [Ngày PS], ct.sl AS Nhập, 0 AS Xuất, p.thang, p.nam FROM dbo.tbl_ctpnhap AS ct INNER JOIN dbo.tbl_phieunhap AS p ON ct.id = p.id WHERE ct.mamh=@mamh and (p.thang = " & dThang.DateTime.Month & ") AND (p.nam = " & dThang.DateTime.Year & ") order by p.ngaylap"
        End If
        dt_adapter = New SqlClient.SqlDataAdapter(mysql, connectstring)
        ' A Nothing code is sent as an empty string, so the parameter always carries a value.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@mamh", If(mamh, ""))
        dt_table = New DataTable("tbl_nhap")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        ' Columns 3 and 4 (thang, nam) are hidden but kept, because ThemVaoLuoi copies them when
        ' it shifts rows down.
        GridView2.Columns(3).Visible = False
        GridView2.Columns(4).Visible = False

        GridView2.Columns(0).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView2.Columns(0).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(1).DisplayFormat.FormatString = "n0"
        GridView2.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(2).DisplayFormat.FormatString = "n0"
        GridView2.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(1).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(1).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(2).SummaryItem.DisplayFormat = "{0:n0}"

        'Read HDXuat
        If chkKhoHD.Checked = True Then
            ' ts_sdhddt = 1 reads issues from the electronic invoice tables. These queries filter
            ' by Month() and Year() of the document date and return date, quantity and day number,
            ' unordered. Order does not matter here because each issue row is placed by its day.
            If ts_sdhddt = 1 Then
                mysql = "SELECT p.ngayhd AS [Ngày PS], ct.sl  AS Xuất, DAY(p.ngayhd) AS Ngày, Month(p.ngayhd), Year(p.ngayhd) FROM dbo.tbl_cthddientu AS ct INNER JOIN dbo.tbl_hoadondientu AS p ON ct.id = p.id WHERE ct.mamh=@mamh and (Month(p.ngayhd) = " & dThang.DateTime.Month & ") AND (Year(p.ngayhd) = " & dThang.DateTime.Year & ")"
            Else
                mysql = "SELECT p.ngayhd AS [Ngày PS], ct.sl  AS Xuất, DAY(p.ngayhd) AS Ngày, Month(p.ngayhd), Year(p.ngayhd) FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS p ON ct.id = p.id WHERE ct.mamh=@mamh and (Month(p.ngayhd) = " & dThang.DateTime.Month & ") AND (Year(p.ngayhd) = " & dThang.DateTime.Year & ")"
            End If
        Else
            mysql = "SELECT p.ngaylap AS [Ngày PS], ct.sl  AS Xuất, DAY(p.ngaylap) AS Ngày, Month(p.ngaylap), Year(p.ngaylap) FROM dbo.tbl_ctpxuat AS ct INNER JOIN dbo.tbl_phieuxuat AS p ON ct.id = p.id WHERE ct.mamh=@mamh and (Month(p.ngaylap) = " & dThang.DateTime.Month & ") AND (Year(p.ngaylap) = " & dThang.DateTime.Year & ")"
        End If

        dt_adapter = New SqlClient.SqlDataAdapter(mysql, connectstring)
        dt_adapter.SelectCommand.Parameters.AddWithValue("@mamh", If(mamh, ""))
        dt_table = New DataTable("tbl_xuat")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)

        ' Passes each issue's day number (column 2), quantity (column 1) and full date (column 0).
        For row_stt = 0 To dt_table.Rows.Count - 1
            ThemVaoLuoi(dt_table.Rows(row_stt)(2), dt_table.Rows(row_stt)(1), dt_table.Rows(row_stt)(0))
        Next

        For row_stt = 0 To 4
            GridView2.Columns(row_stt).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Refreshes the footer sums so they include the issue quantities merged in above.
        GridView2.UpdateSummary()

        GridView2.BestFitColumns()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Merges one issue into the lower grid, keeping rows in day order. It adds the quantity to the
    ''' first row with the same day, inserts a new row before the first later day, or appends when
    ''' no later day exists.
    ''' </summary>
    Private Sub ThemVaoLuoi(ByVal valueTim As Integer, ByVal valueThem As Integer, ByVal ngayThem As DateTime)
        Dim row_stt, rowtempo As Integer
        Dim tempngay As DateTime
        Dim value As Integer

        For row_stt = 0 To GridView2.RowCount - 1
            tempngay = GridView2.GetRowCellValue(row_stt, "Ngày PS")
            value = tempngay.Date.Day
            ' The first row whose day is at or after the issue's day decides the outcome. Because
            ' only day numbers are compared, all rows are assumed to be in the month being viewed.
            If valueTim <= value Then
                If valueTim = value Then
                    ' Same day: the quantity is added to that row's Xuất, which starts at 0 for
                    ' receipts. Later issues on the same day therefore accumulate in one row.
                    GridView2.SetRowCellValue(row_stt, GridView2.Columns(2), GridView2.GetRowCellValue(row_stt, "Xuất") + valueThem)
                Else

                    ' Appends a blank row, then copies each row from the end back to row_stt one
                    ' place down. The loop exits with rowtempo equal to row_stt, so the new values
                    ' fill the vacated slot. Example: days 3, 10, 20 and an issue on day 12 give
                    ' row_stt 2 and the result 3, 10, 12, 20.
                    GridView2.AddNewRow()
                    GridView2.UpdateCurrentRow()
                    For rowtempo = GridView2.RowCount - 1 To row_stt + 1 Step -1
                        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(0), GridView2.GetRowCellValue(rowtempo - 1, "Ngày PS"))
                        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(1), GridView2.GetRowCellValue(rowtempo - 1, "Nhập"))
                        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(2), GridView2.GetRowCellValue(rowtempo - 1, "Xuất"))
                        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(3), GridView2.GetRowCellValue(rowtempo - 1, "thang"))
                        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(4), GridView2.GetRowCellValue(rowtempo - 1, "nam"))
                    Next
                    GridView2.SetRowCellValue(rowtempo, GridView2.Columns(0), ngayThem)
                    GridView2.SetRowCellValue(rowtempo, GridView2.Columns(1), 0)
                    GridView2.SetRowCellValue(rowtempo, GridView2.Columns(2), valueThem)
                    GridView2.SetRowCellValue(rowtempo, GridView2.Columns(3), dThang.DateTime.Month)
                    GridView2.SetRowCellValue(rowtempo, GridView2.Columns(4), dThang.DateTime.Year)
                End If
                ' Stops after one placement so an issue is never counted twice.
                Exit Sub
            End If
        Next

        ' The grid is empty or every row is earlier than the issue, so the issue is appended with
        ' Nhập 0 and the month and year from dThang.
        GridView2.AddNewRow()
        GridView2.UpdateCurrentRow()
        rowtempo = GridView2.RowCount - 1
        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(0), ngayThem)
        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(1), 0)
        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(2), valueThem)
        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(3), dThang.DateTime.Month)
        GridView2.SetRowCellValue(rowtempo, GridView2.Columns(4), dThang.DateTime.Year)

    End Sub


    ''' <summary>
    ''' Escape closes the form.
    ''' </summary>
    Private Sub frmTheKho_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmTheKho_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFont()
        ' Defaults the period to the current month. The grids stay empty until a view is
        ' requested.
        dThang.EditValue = Now.Date
    End Sub

    Private Sub dThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the date editor runs the same load as the Xem button.
            cmdXem_Click(sender, e)
        End If
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fires for any key release, including arrow keys that move focus. Keyboard navigation
    ''' therefore reloads the detail for the newly focused row, as RowClick does for the mouse.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 Then
            Dim index As Integer = GridView1.FocusedRowHandle
            dauky = GridView1.GetRowCellValue(index, "Tồn đầu")
            cuoiky = GridView1.GetRowCellValue(index, "Tồn cuối")
            LoadTheKho(GridView1.GetRowCellValue(index, "Mã hàng"))
        End If
    End Sub

    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 Then
            Dim index As Integer = GridView1.FocusedRowHandle
            dauky = GridView1.GetRowCellValue(index, "Tồn đầu")
            cuoiky = GridView1.GetRowCellValue(index, "Tồn cuối")
            LoadTheKho(GridView1.GetRowCellValue(index, "Mã hàng"))
        End If
    End Sub

    Private Sub cmdIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        Dim mysql As String
        Dim countRow As Integer

        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim Cl As New ClsDuLieu
        ' tbl_inthekho is emptied and refilled from the lower grid on every print, so it holds
        ' only the card printed last.
        mysql = "delete from tbl_inthekho"
        Cl.ExeCuteNonquery(mysql)
        For countRow = 0 To GridView2.RowCount - 1
            Dim dateTemp As Date = GridView2.GetRowCellValue(countRow, "Ngày PS")
            ' The date is written as month/day/year text inside the SQL literal.
            Dim datestr As String = dateTemp.Date.Month & "/" & dateTemp.Date.Day & "/" & dateTemp.Date.Year
            ' Commas are turned into dots so a locale decimal comma cannot split the values. The
            ' values are inserted by position as date, Nhập, Xuất.
            mysql = "insert into tbl_inthekho values('" & datestr & "'," & Replace(GridView2.GetRowCellValue(countRow, "Nhập"), ",", ".") & "," & Replace(GridView2.GetRowCellValue(countRow, "Xuất"), ",", ".") & ")"
            Cl.ExeCuteNonquery(mysql)
        Next

        Dim report As New rpTheKho
        report.lblTuaDe.Text = "CHI TIẾT THẺ KHO"
        report.lblGaiDoan.Text = "Tháng " & dThang.Text
        ' The balances come from dauky and cuoiky, which were captured when the item was last
        ' selected, and are shown without decimals.
        report.lblNoDK.Text = "Đầu kỳ: " & FormatNumber(dauky, 0)
        report.lblNoCK.Text = "Cuối kỳ: " & FormatNumber(cuoiky, 0)

        ' The report reads tbl_inthekho back through its own SQL Server login connection. The
        ' query name must equal DataMember for the report to bind to it.
        Dim connectionParameters As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
        Dim ds As New SqlDataSource(connectionParameters)
        Dim query2 As New CustomSqlQuery()
        query2.Name = "tbl_inthekho"
        query2.Sql = "SELECT * FROM tbl_inthekho"
        ds.Queries.Add(query2)
        report.DataSource = ds
        report.DataMember = "tbl_inthekho"
        report.CreateDocument()
        ' Sử dụng biến form sẽ thuận tiện trong việc quản lý nhiều đối tượng trên đó
        Dim frm As New frmIn
        frm.Text = "In thẻ kho"
        ' The report opens in frmIn as an MDI child of frmMain, with its configuration button
        ' disabled.
        frm.DocumentViewer1.DocumentSource = report
        frm.cmdCauHinh.Enabled = False
        frm.MdiParent = frmMain
        frm.Show()
        frm.Focus()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Late-bound write to one worksheet cell. The address joins column and row, so "A" and 2 give
    ''' "A2".
    ''' </summary>
    Sub Set_Range_Value(ByVal tSheet As Object, ByVal Column_Label As String, ByVal Row_Num As Integer, ByVal tValue As Object)
        Dim MyRangeObject = tSheet.Range(Column_Label & Row_Num)
        MyRangeObject.Value = tValue
    End Sub

    ''' <summary>
    ''' Exports the lower grid to the chosen .xls file, then reopens it in Excel to add a title and
    ''' a month line above the data.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Dim objApp As Object
        Dim objBook As Object
        Dim objSheets As Object
        Dim culture As System.Globalization.CultureInfo

        SaveFileDialog1.Title = "Chọn đường dẫn lưu"
        SaveFileDialog1.Filter = "Excel files (*.xls)|*.xls"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        nhanflash = "Đang xuất dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        GridView2.ExportToXls(SaveFileDialog1.FileName)
        culture = System.Threading.Thread.CurrentThread.CurrentCulture
        ' The thread culture is switched to en-US for the Excel automation calls and restored
        ' after the workbook is saved.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        objApp = CreateObject("Excel.Application")
        objBook = objApp.Workbooks.Open(SaveFileDialog1.FileName)
        objSheets = objBook.Worksheets(1)
        ' Row 1 is inserted for the title, then row 2 for the month. This pushes the exported
        ' header down twice, giving title, month, header, data.
        objSheets.Rows(1).Resize(1).insert
        Set_Range_Value(objSheets, "A", 1, "THẺ KHO")
        objSheets.Rows(2).Resize(1).insert
        Set_Range_Value(objSheets, "A", 2, "Tháng " & dThang.Text)

        objBook.Save()
        System.Threading.Thread.CurrentThread.CurrentCulture = culture
        frmFlash.Close()
        MsgBox("Export excel thành công")
        ' Excel is shown after the message with the saved workbook still open and left running.
        objSheets.application.visible = True
    End Sub

    Private Sub cmdThoat_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    Private Sub frmTheKho_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Gives the first pane 70 percent of the form width, for example 700 for a width of 1000.
        SplitContainerControl1.SplitterPosition = Me.Width * 0.7
    End Sub
End Class
