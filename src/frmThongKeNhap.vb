' Produces goods-receipt statistics from SQL Server for a chosen month, date range, quarter or
' year. The results can be narrowed to promotional or non-promotional lines and to the employee
' who created or handled the receipt. On load the form fills its pickers. Each Xem click then
' calls XemTK to build the shared WHERE clause dk and the period caption gd, and three query
' methods run that same filter against a per-receipt grouping, a per-receipt-and-item grouping and
' a per-item grouping, each into its own grid tab. Printing re-runs XemTK, rebuilds the query for
' the active tab as a report data source and copies that grid's active filter. Employee-name
' pickers and employee-code pickers are filled in the same order, so a name's index selects its
' code.
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports System.Data.SqlClient

Public Class frmThongKeNhap

    ''' <summary>
    ''' Shared by all three query methods, and each one replaces all three objects. After a Xem
    ''' click they therefore hold the per-item data from the last query run, while each grid keeps
    ''' the DataView it was given.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' gd is the human-readable period shown on printed reports. dk is the WHERE clause appended to
    ''' every query. strdv is the promotional-flag condition that XemTK folds into dk.
    ''' </summary>
    Dim gd, dk, strdv As String

    ''' <summary>
    ''' The font is applied only when ts_fontName is set. Focused colours and the button and
    ''' year-box layout are applied in every case, so the form looks consistent even with the
    ''' default font.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont

            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            GridView3.Appearance.FocusedCell.Font = ts_myFont
            GridView3.Appearance.FocusedRow.Font = ts_myFont
            GridView3.Appearance.HeaderPanel.Font = ts_myFont
            GridView3.Appearance.FooterPanel.Font = ts_myFont
            GridView3.Appearance.GroupPanel.Font = ts_myFont
            GridView3.Appearance.GroupRow.Font = ts_myFont
            GridView3.Appearance.HideSelectionRow.Font = ts_myFont
            GridView3.Appearance.OddRow.Font = ts_myFont
            GridView3.Appearance.Row.Font = ts_myFont
            GridView3.Appearance.SelectedRow.Font = ts_myFont

            lblLoai.Font = ts_myFont
            lblThang.Font = ts_myFont
            lblQuy.Font = ts_myFont
            lblTuThang.Font = ts_myFont
            lblDenThang.Font = ts_myFont

            lblNhanVienLap.Font = ts_myFont
            lblNhanVienSell.Font = ts_myFont

            cobLoai.Font = ts_myFont
            cobLoai.Properties.AppearanceDisabled.Font = ts_myFont
            cobLoai.Properties.AppearanceDropDown.Font = ts_myFont
            cobLoai.Properties.AppearanceFocused.Font = ts_myFont
            cobQuy.Font = ts_myFont
            cobQuy.Properties.AppearanceDisabled.Font = ts_myFont
            cobQuy.Properties.AppearanceDropDown.Font = ts_myFont
            cobQuy.Properties.AppearanceFocused.Font = ts_myFont
            dThang.Font = ts_myFont
            dThang.Properties.AppearanceDisabled.Font = ts_myFont
            dThang.Properties.AppearanceDropDown.Font = ts_myFont
            dThang.Properties.AppearanceFocused.Font = ts_myFont
            dTuThang.Font = ts_myFont
            dTuThang.Properties.AppearanceDropDown.Font = ts_myFont
            dTuThang.Properties.AppearanceFocused.Font = ts_myFont
            dDenThang.Font = ts_myFont
            dDenThang.Properties.AppearanceDropDown.Font = ts_myFont
            dDenThang.Properties.AppearanceFocused.Font = ts_myFont
            dNam.Font = ts_myFont
            dNam.Properties.AppearanceDropDown.Font = ts_myFont
            dNam.Properties.AppearanceFocused.Font = ts_myFont

            rdoHangNhap.Font = ts_myFont
            rdoHangKM.Font = ts_myFont
            rdoTatca.Font = ts_myFont

            cobMaNVLap.Font = ts_myFont
            cobMaNVSel.Font = ts_myFont
            cobNhanVienLap.Properties.AppearanceDisabled.Font = ts_myFont
            cobNhanVienLap.Properties.AppearanceDropDown.Font = ts_myFont
            cobNhanVienLap.Properties.AppearanceFocused.Font = ts_myFont
            cobNhanVienSell.Properties.AppearanceDisabled.Font = ts_myFont
            cobNhanVienSell.Properties.AppearanceDropDown.Font = ts_myFont
            cobNhanVienSell.Properties.AppearanceFocused.Font = ts_myFont

            XtraTabControl1.Font = ts_myFont
            XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            XtraTabControl1.AppearancePage.HeaderHotTracked.Font = ts_myFont
            ' The active tab header gets a bold font built from the report font name and size,
            ' which sets it apart from the other headers that share ts_myFont.
            XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsize, FontStyle.Bold)
            XtraTabControl1.AppearancePage.HeaderDisabled.Font = ts_myFont
            XtraTabControl1.AppearancePage.PageClient.Font = ts_myFont
            tabTheoHoaDon.Font = ts_myFont
            tabGrupPhieu.Font = ts_myFont
            tabTheoHang.Font = ts_myFont

            cmdXem.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If

        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView3.Appearance.FocusedRow.BackColor = ts_colorGrid

        cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        cobNhanVienLap.Properties.AppearanceFocused.BackColor = ts_colorText
        cobNhanVienSell.Properties.AppearanceFocused.BackColor = ts_colorText
        cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText
        dNam.Properties.AppearanceFocused.BackColor = ts_colorText
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenThang.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Each button is placed at the right edge of the previous one, so the row of buttons stays
        ' contiguous whatever widths the font gives them.
        cmdIn.Left = cmdXem.Left + cmdXem.Width
        cmdThoat.Left = cmdIn.Left + cmdIn.Width
        dNam.Left = cobQuy.Left + cobQuy.Width
        ' The year box sits to the right of the quarter box and takes the rest of cobLoai's width.
        ' For example, with cobLoai 200 wide and cobQuy 80 wide, dNam starts at cobQuy.Left + 80
        ' and is 120 wide.
        dNam.Width = cobLoai.Width - cobQuy.Width

    End Sub

    ''' <summary>
    ''' These four texts are matched literally by the Select Case blocks in cobLoai_KeyDown,
    ''' cobLoai_SelectedIndexChanged and XemTK, so any change to a text must be made in all of them.
    ''' The first item, Tháng, is the default mode.
    ''' </summary>
    Private Sub LoadLoai()
        cobLoai.Properties.Items.Clear()
        cobLoai.Properties.Items.Add("Tháng")
        cobLoai.Properties.Items.Add("Giai đoạn")
        cobLoai.Properties.Items.Add("Quý")
        cobLoai.Properties.Items.Add("Năm")
        cobLoai.Text = cobLoai.Properties.Items(0)
    End Sub
    ''' <summary>
    ''' Items are stored as integers 1 to 4, and XemTK reads the chosen one back through Val.
    ''' </summary>
    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)
    End Sub
    ''' <summary>
    ''' Offers the 21 years from ten before to ten after the current year and selects the current
    ''' year.
    ''' </summary>
    Private Sub LoadNam()
        dNam.Properties.Items.Clear()
        Dim i As Integer
        Dim NamNow As Integer = Now.Date.Year
        Dim min As Integer = NamNow - 10
        Dim max As Integer = NamNow + 10
        For i = min To max
            dNam.Properties.Items.Add(i)
        Next
        ' LoadThang converts dNam.Text with CType, so this must run before it, as the Load handler
        ' does.
        dNam.Text = NamNow
    End Sub

    Private Sub frmThongKeNhap_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the month picker with MM/yyyy entries for the year in dNam and the years on either
    ''' side of it, then preselects the current month in that year.
    ''' </summary>
    Private Sub LoadThang()
        dThang.Properties.Items.Clear()
        Dim NamNow As Integer
        Dim min As Integer
        Dim max As Integer
        Dim giatrithangmacdinh As String
        Dim homNay As Date = Now
        ' The month is zero-padded so the default matches the item format. Month 3 gives 03/
        ' followed by dNam.Text.
        If homNay.Month < 10 Then
            giatrithangmacdinh = "0" + homNay.Month.ToString + "/" + dNam.Text
        Else
            giatrithangmacdinh = homNay.Month.ToString + "/" + dNam.Text
        End If
        ' CType throws if dNam.Text is not numeric, so dNam_SelectedIndexChanged checks it with
        ' TryParse before calling here.
        NamNow = CType(dNam.Text, Integer)
        min = NamNow - 1
        max = NamNow + 1
        ' 3 years × 12 months gives 36 items, ordered by year and then by month. XemTK later reads
        ' the first two and last four characters of the chosen text.
        For i = min To max
            For j As Integer = 1 To 12
                If j < 10 Then
                    dThang.Properties.Items.Add("0" + j.ToString + "/" + i.ToString)
                Else
                    dThang.Properties.Items.Add(j.ToString + "/" + i.ToString)
                End If
            Next
        Next

        ' The default always names a generated item, because its year is the middle year of the
        ' range.
        dThang.Text = giatrithangmacdinh
    End Sub
    ''' <summary>
    ''' The order matters: LoadNam sets dNam.Text before LoadThang reads it, and the employee lists
    ''' are loaded last behind a splash window.
    ''' </summary>
    Private Sub frmThongKeNhap_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetFont()
        LoadQuy()
        LoadLoai()
        LoadNam()
        LoadThang()
        LoadNhanVien()
        XtraTabControl1.SelectedTabPageIndex = 0
        cmdXem.Select()
    End Sub
    ''' <summary>
    ''' Enter jumps to the input that belongs to the chosen mode, so keyboard users follow the same
    ''' path the mode enables.
    ''' </summary>
    Private Sub cobLoai_KeyDown(sender As Object, e As KeyEventArgs) Handles cobLoai.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case cobLoai.Text
                Case "Tháng"
                    dThang.Focus()
                Case "Giai đoạn"
                    dTuThang.Focus()
                Case "Quý"
                    cobQuy.Focus()
                Case "Năm"
                    dNam.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Enables only the inputs that the chosen mode uses and fills them with defaults based on
    ''' today. XemTK reads the disabled inputs too, but only the ones for the current mode end up in
    ''' dk.
    ''' </summary>
    Private Sub cobLoai_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cobLoai.SelectedIndexChanged
        Select Case cobLoai.Text
            Case "Tháng"
                dThang.Enabled = True
                cobQuy.Enabled = False
                dNam.Enabled = False
                dTuThang.Enabled = False
                dDenThang.Enabled = False
            Case "Giai đoạn"
                dThang.Enabled = False
                cobQuy.Enabled = False
                dNam.Enabled = False
                dTuThang.Enabled = True
                dDenThang.Enabled = True
                dTuThang.EditValue = DateAndTime.Now.Date
                ' The range defaults to today through the same day next month. DateAdd clamps to
                ' the last valid day, so starting on the 31st of a month followed by a 30-day
                ' month ends on the 30th.
                dDenThang.EditValue = DateAndTime.DateAdd(DateInterval.Month, 1, dTuThang.EditValue)
            Case "Quý"
                dThang.Enabled = False
                cobQuy.Enabled = True
                dNam.Enabled = True
                dTuThang.Enabled = False
                dDenThang.Enabled = False
                Dim homNay As Date = Now
                ' Picks the quarter that contains today. For example, month 8 falls in 7–9 and
                ' selects quarter 3.
                If homNay.Month >= 1 And homNay.Month <= 3 Then
                    cobQuy.Text = 1
                ElseIf homNay.Month >= 4 And homNay.Month <= 6 Then
                    cobQuy.Text = 2
                ElseIf homNay.Month >= 7 And homNay.Month <= 9 Then
                    cobQuy.Text = 3
                Else
                    cobQuy.Text = 4
                End If
                dNam.Text = homNay.Year
            Case "Năm"
                dThang.Enabled = False
                cobQuy.Enabled = False
                dNam.Enabled = True
                dTuThang.Enabled = False
                dDenThang.Enabled = False
                dNam.Text = DateAndTime.Now.Date.Year
        End Select
    End Sub
    ''' <summary>
    ''' Enter on the quarter moves on to the year, because a quarter statistic needs both values.
    ''' </summary>
    Private Sub cobQuy_KeyDown(sender As Object, e As KeyEventArgs) Handles cobQuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            dNam.Focus()
        End If
    End Sub
    Private Sub dThang_KeyDown(sender As Object, e As KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub
    Private Sub dTuThang_KeyDown(sender As Object, e As KeyEventArgs) Handles dTuThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            dDenThang.Focus()
        End If
    End Sub
    Private Sub dDenThang_KeyDown(sender As Object, e As KeyEventArgs) Handles dDenThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub
    Private Sub dNam_KeyDown(sender As Object, e As KeyEventArgs) Handles dNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Loads one row per receipt with its supplier and its tax totals into the first tab. The
    ''' column indexes used below follow the order of the SELECT list, so that list and these
    ''' indexes must change together.
    ''' </summary>
    Private Sub ThongKeTheoPhieu()
        Dim cmd As String
        ' hd.vat is a percentage applied to each line total. A line with tt 1,000,000 and vat 10
        ' adds 100,000 to Tiền vat and 1,100,000 to Tiền có vat. dk is placed between the joins
        ' and GROUP BY.
        cmd = "SELECT hd.sophieu AS [Số phiếu], hd.ngaylap AS [Ngày lập], hd.httt as HTTT, " & _
        "ncc.tenncc AS [Nhà cung cấp], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.vat AS VAT, " & _
        "SUM(ct.tt) AS [Tiền chưa vat], " & _
        "SUM(ct.tt * hd.vat / 100) AS [Tiền vat], " & _
        "SUM(ct.tt + ct.tt * hd.vat / 100) AS [Tiền có vat], " & _
        "hd.thang AS Tháng, hd.nam AS Năm, hd.id " & _
        "FROM  dbo.tbl_ctpnhap AS ct " & _
        "INNER JOIN dbo.tbl_phieunhap AS hd ON ct.id = hd.id " & _
        "INNER JOIN dbo.tbl_nhacungcap AS ncc ON hd.mancc = ncc.mancc" & dk & _
        "GROUP BY hd.thang, hd.nam, hd.id, hd.sophieu, hd.ngaylap, hd.httt, " & _
        "ncc.tenncc, ncc.diachi, ncc.dienthoai, hd.vat"
        dt_adapter = New SqlDataAdapter(cmd, connectstring)
        dt_table = New DataTable("vThongKeNhapPhieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' Columns 10 to 12 are Tháng, Năm and id. They are kept in the data for grouping and
        ' filtering but hidden from the user.
        GridView1.Columns(10).Visible = False
        GridView1.Columns(11).Visible = False
        GridView1.Columns(12).Visible = False
        ' Every column's auto-filter row uses substring matching, so typing part of a receipt
        ' number or supplier name finds it.
        For c As Integer = 0 To 12
            GridView1.Columns(c).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' Only the receipt date is formatted as a date. The three money columns (7–9) use n0,
        ' which shows whole numbers with thousands separators.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom

        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(9).DisplayFormat.FormatString = "n0"
        GridView1.Columns(9).DisplayFormat.FormatType = FormatType.Custom

        ' Footer totals cover only the money columns. The VAT percentage in column 6 is not
        ' summed.
        GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(0).Width = 100
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 100
        GridView1.Columns(3).Width = 200
        GridView1.Columns(4).Width = 200
        GridView1.Columns(5).Width = 100
        GridView1.Columns(6).Width = 50
        GridView1.Columns(7).Width = 100
        GridView1.Columns(8).Width = 150
        GridView1.Columns(9).Width = 150

        ' The memo editor lets long supplier names and addresses wrap inside their 200-wide cells.
        GridView1.Columns(3).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(4).ColumnEdit = RepositoryItemMemoEdit1

    End Sub

    ''' <summary>
    ''' Loads one row per item and unit price within each receipt into the second tab, grouped under
    ''' a single heading per receipt. Columns 9 to 11 (Tháng, Năm, id) are hidden.
    ''' </summary>
    Private Sub ThongKeGroupPhieu()
        Dim cmd As String
        ' The group heading is one string made of the receipt number, its date in dd/mm/yyyy form
        ' (CONVERT style 103) and the supplier name. SQL Server does not accept a column alias in
        ' GROUP BY, so the same expression is repeated there.
        cmd = "SELECT hd.sophieu + N' ngày lập ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + N' - Nhà cung cấp: ' " & _
        "+ ncc.tenncc AS [Số phiếu], " & _
       "mh.mamh AS [Mã hàng], " & _
       "mh.tenmh AS [Tên hàng], " & _
       "ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, " & _
       "SUM(ct.tt) AS [Tiền chưa vat], " & _
       "SUM(ct.tt * hd.vat / 100) AS [Tiền vat], " & _
       "SUM(ct.tt + ct.tt * hd.vat / 100) AS [Tiền có vat], " & _
       "hd.thang AS Tháng, hd.nam AS Năm, hd.id " & _
        "FROM dbo.tbl_ctpnhap AS ct " & _
        "INNER JOIN dbo.tbl_phieunhap AS hd ON ct.id = hd.id " & _
        "INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & _
        "INNER JOIN dbo.tbl_nhacungcap AS ncc ON hd.mancc = ncc.mancc " & dk & _
        "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, " & _
        "hd.thang, hd.nam, hd.id, hd.sophieu + N' ngày lập ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) " & _
        "+ N' - Nhà cung cấp: ' + ncc.tenncc"
        dt_adapter = New SqlDataAdapter(cmd, connectstring)
        dt_table = New DataTable("vThongKeNhapGroupPhieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view


        ' Column 0 is the grouping column, so its width is not set below. Columns 1 to 8 are item
        ' code, name, unit, quantity, unit price and the three money totals.
        For c As Integer = 0 To 9
            GridView2.Columns(c).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView2.Columns(9).Visible = False
        GridView2.Columns(10).Visible = False
        GridView2.Columns(11).Visible = False

        GridView2.Columns(4).DisplayFormat.FormatString = "n0"
        GridView2.Columns(4).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(6).DisplayFormat.FormatString = "n0"
        GridView2.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(7).DisplayFormat.FormatString = "n0"
        GridView2.Columns(7).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(8).DisplayFormat.FormatString = "n0"
        GridView2.Columns(8).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(4).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(4).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"

        ' Grouping by the heading column moves it out of the grid body, so each receipt shows as a
        ' group row with its items beneath it.
        GridView2.Columns("Số phiếu").GroupIndex = 0

        ' Each group footer shows the receipt's tax-inclusive total under the Tiền có vat column.
        Dim groupSummaryItem2 As New GridGroupSummaryItem
        groupSummaryItem2.FieldName = "Tiền có vat"
        groupSummaryItem2.SummaryType = DevExpress.Data.SummaryItemType.Sum
        groupSummaryItem2.DisplayFormat = "{0:n0}"
        groupSummaryItem2.ShowInGroupColumnFooter = GridView2.Columns("Tiền có vat")
        ' Clearing first keeps repeated Xem clicks from stacking duplicate group totals.
        GridView2.GroupSummary.Clear()
        GridView2.GroupSummary.Add(groupSummaryItem2)

        ' Groups are shown expanded so every item row is visible without a click.
        GridView2.ExpandAllGroups()

        GridView2.Columns(1).Width = 100
        GridView2.Columns(2).Width = 250
        GridView2.Columns(3).Width = 100
        GridView2.Columns(4).Width = 100
        GridView2.Columns(5).Width = 100
        GridView2.Columns(6).Width = 100
        GridView2.Columns(7).Width = 100
        GridView2.Columns(8).Width = 150
        GridView2.Columns(2).ColumnEdit = RepositoryItemMemoEdit1
    End Sub
    ''' <summary>
    ''' Loads item totals across all receipts in the filter into the third tab, one row per item,
    ''' unit, unit price, month and year. The same item bought at two prices therefore appears
    ''' twice.
    ''' </summary>
    Private Sub ThongKeChiTiet()
        Dim cmd As String
        ' This query does not join the supplier table, so dk must not refer to ncc. XemTK builds
        ' conditions only on hd and ct.
        cmd = "SELECT mh.mamh AS [Mã hàng], " & _
       "mh.tenmh AS [Tên hàng], " & _
       "ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, " & _
       "SUM(ct.tt) AS [Tiền chưa vat], " & _
       "SUM(ct.tt * hd.vat / 100) AS [Tiền vat], " & _
       "SUM(ct.tt + ct.tt * hd.vat / 100)  AS [Tiền có vat], " & _
       "hd.thang AS Tháng, hd.nam AS Năm " & _
        "FROM dbo.tbl_ctpnhap AS ct " & _
        "INNER JOIN dbo.tbl_phieunhap AS hd ON ct.id = hd.id " & _
        "INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & dk & _
        "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, " & _
        "hd.thang, hd.nam"
        dt_adapter = New SqlDataAdapter(cmd, connectstring)
        dt_table = New DataTable("vThongKeNhapChiTiet")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv3.DataSource = dt_view

        ' Columns 8 and 9 hold the month and year of each group. They are hidden but kept for
        ' filtering.
        GridView3.Columns(8).Visible = False
        GridView3.Columns(9).Visible = False
        For c As Integer = 0 To 9
            GridView3.Columns(c).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next


        GridView3.Columns(3).DisplayFormat.FormatString = "n0"
        GridView3.Columns(3).DisplayFormat.FormatType = FormatType.Custom
        GridView3.Columns(4).DisplayFormat.FormatString = "n0"
        GridView3.Columns(4).DisplayFormat.FormatType = FormatType.Custom
        GridView3.Columns(5).DisplayFormat.FormatString = "n0"
        GridView3.Columns(5).DisplayFormat.FormatType = FormatType.Custom
        GridView3.Columns(6).DisplayFormat.FormatString = "n0"
        GridView3.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView3.Columns(7).DisplayFormat.FormatString = "n0"
        GridView3.Columns(7).DisplayFormat.FormatType = FormatType.Custom

        ' Quantity and the three money columns are summed in the footer. Unit price (column 4) is
        ' formatted but not totalled, because adding prices has no meaning.
        GridView3.Columns(3).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(3).SummaryItem.DisplayFormat = "{0:n0}"
        GridView3.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        GridView3.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView3.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        GridView3.Columns(0).Width = 100
        GridView3.Columns(1).Width = 250
        GridView3.Columns(2).Width = 100
        GridView3.Columns(3).Width = 100
        GridView3.Columns(4).Width = 100
        GridView3.Columns(5).Width = 100
        GridView3.Columns(6).Width = 100
        GridView3.Columns(7).Width = 150
        GridView3.Columns(1).ColumnEdit = RepositoryItemMemoEdit1
    End Sub
    ''' <summary>
    ''' Builds dk and gd from the current inputs. Every query appends dk after its joins and before
    ''' GROUP BY, so dk must start with " WHERE" and hold only conditions on hd and ct. It must run
    ''' before ThongKeTheoPhieu, ThongKeGroupPhieu, ThongKeChiTiet and each print query, which all
    ''' read dk and gd. dk is left empty when an input is refused.
    ''' </summary>
    Private Sub XemTK()
        ' strtuthang and strdenthangnam end up as MM/dd/yyyy strings for the date-range query.
        ' strsql collects the employee conditions.
        Dim strtuthang, strdenthang, strthang, strdenthangnam, strsql As String
        ' Resetting dk first means any branch that stops early leaves it empty, which both callers
        ' test.
        dk = ""

        ' Day and month are padded and joined month first. For example, day 5 of month 3 gives
        ' 03/05 followed by the four-digit year.
        If dTuThang.DateTime.Day < 10 Then
            strtuthang = "0" + dTuThang.DateTime.Day.ToString
        Else
            strtuthang = dTuThang.DateTime.Day.ToString
        End If
        If dTuThang.DateTime.Month < 10 Then
            strthang = "0" + dTuThang.DateTime.Month.ToString
        Else
            strthang = dTuThang.DateTime.Month.ToString
        End If

        strtuthang = strthang + "/" + strtuthang + "/" + dTuThang.DateTime.Year.ToString

        If dDenThang.DateTime.Day < 10 Then
            strdenthang = "0" + dDenThang.DateTime.Day.ToString
        Else
            strdenthang = dDenThang.DateTime.Day.ToString
        End If
        If dDenThang.DateTime.Month < 10 Then
            strdenthangnam = "0" + dDenThang.DateTime.Month.ToString
        Else
            strdenthangnam = dDenThang.DateTime.Month.ToString
        End If

        strdenthangnam = strdenthangnam + "/" + strdenthang + "/" + dDenThang.DateTime.Year.ToString

        ' Neither option checked (Tất cả) adds no condition on ct.km, so both promotional and
        ' regular lines are counted.
        If rdoHangNhap.Checked = True Then
            strdv = " and ct.km=0"
        ElseIf rdoHangKM.Checked = True Then
            strdv = " and ct.km=1"
        Else
            strdv = ""
        End If
        ' The employee code is placed inside an N'...' literal with single quotes doubled, so a
        ' code containing an apostrophe stays inside the literal. Each condition starts with "
        ' and" so it can follow the period condition directly.
        If cobMaNVLap.Text <> "" Then
            strsql = " and hd.manv=N'" + Replace(cobMaNVLap.Text, "'", "''") + "'"
        Else
            strsql = ""
        End If
        If cobMaNVSel.Text <> "" Then
            If strsql <> "" Then
                strsql = strsql + " and hd.manvsell=N'" + Replace(cobMaNVSel.Text, "'", "''") + "'"
            Else
                strsql = " and hd.manvsell=N'" + Replace(cobMaNVSel.Text, "'", "''") + "'"
            End If
        End If
        ' Each mode sets dk and gd from its own inputs. The promotional and employee conditions
        ' are appended in every branch.
        Select Case cobLoai.Text
            Case "Tháng"

                ' This branch has no Return. When the month is empty, dk stays at the empty value
                ' set above and the callers stop.
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                Else
                    ' For text 07/yyyy, Left gives 07, which Val turns into 7. Right gives the
                    ' four year digits, so the condition becomes hd.thang=7 and hd.nam=yyyy.
                    dk = " WHERE hd.thang=" + Val(Strings.Left(dThang.Text, 2)).ToString + " and hd.nam=" + Val(Strings.Right(dThang.Text, 4)).ToString + strdv + strsql
                    gd = "Tháng " + dThang.Text
                End If
            Case "Giai đoạn"
                If dTuThang.Text = "" Then
                    MsgBox("Chưa chọn tháng bắt đầu")
                    dTuThang.Focus()
                    Return
                End If
                If dDenThang.Text = "" Then
                    MsgBox("Chưa chọn tháng kết thúc")
                    dDenThang.Focus()
                    Return
                End If
                ' A negative day difference means the end is before the start. An equal start and
                ' end is allowed and selects a single day.
                If DateDiff(DateInterval.Day, dTuThang.DateTime.Date, dDenThang.DateTime.Date) < 0 Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                    dTuThang.Focus()
                    Return
                End If
                ' The end bound carries the time 23:59:59 so receipts made at any time on the end
                ' day fall inside BETWEEN.
                dk = " WHERE hd.ngaylap BETWEEN '" + strtuthang + " 00:00:00 AM" + "' and '" + strdenthangnam + " 23:59:59 PM'" + strdv + strsql
                gd = "Từ ngày " + dTuThang.Text + " đến ngày " + dDenThang.Text
            Case "Quý"
                ' Val returns 0 for empty or non-numeric text, so this check refuses those along
                ' with negative values.
                If Val(cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    cobQuy.Focus()
                    Return
                End If
                If Not Integer.TryParse(dNam.Text, Nothing) Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Return
                End If
                ' Each quarter maps to three consecutive months of hd.thang. A positive value
                ' other than 1 to 4 matches no case and leaves dk empty.
                Select Case Val(cobQuy.Text)
                    Case 1
                        dk = " WHERE (hd.thang>=1 and hd.thang<= 3) and hd.nam=" + dNam.Text + strdv + strsql
                        gd = "Quý 1 năm " + dNam.Text
                    Case 2
                        dk = " WHERE (hd.thang>=4 and hd.thang<= 6) and hd.nam=" + dNam.Text + strdv + strsql
                        gd = "Quý 2 năm " + dNam.Text
                    Case 3
                        dk = " WHERE (hd.thang>=7 and hd.thang<= 9) and hd.nam=" + dNam.Text + strdv + strsql
                        gd = "Quý 3 năm " + dNam.Text
                    Case 4
                        dk = " WHERE (hd.thang>=10 and hd.thang<= 12) and hd.nam=" + dNam.Text + strdv + strsql
                        gd = "Quý 4 năm " + dNam.Text
                End Select
            Case "Năm"
                If Not Integer.TryParse(dNam.Text, Nothing) Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Return
                End If
                ' dNam.Text is placed in the SQL unquoted, which is why the TryParse check above
                ' must pass first.
                dk = " WHERE hd.nam=" + dNam.Text + strdv + strsql
                gd = "Năm " + dNam.Text
        End Select
    End Sub
    ''' <summary>
    ''' Fills four pickers from one read of the employee table: codes into cobMaNVLap and
    ''' cobMaNVSel, names into cobNhanVienLap and cobNhanVienSell. Row i of each list comes from the
    ''' same record.
    ''' </summary>
    Private Sub LoadNhanVien()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        System.Windows.Forms.Application.DoEvents()

        Dim dv As New ClsDuLieu
        Dim reader As SqlDataReader = Nothing
        Dim sort As String
        ' ts_kieusort picks the direction for ordering by stt. Any other value leaves the
        ' database's default ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                sort = "ASC"
            Case "Giảm dần"
                sort = "DESC"
            Case Else
                sort = ""
        End Select
        Dim cmd As String = "SELECT manv, hoten FROM dbo.tbl_nhanvien order by stt " + sort
        ' The Finally block closes the reader and the splash window even when the query fails. The
        ' exception itself still reaches the caller.
        Try
            reader = dv.ExeCuteReader(cmd)
            cobMaNVLap.Properties.Items.Clear()
            cobMaNVSel.Properties.Items.Clear()
            cobNhanVienLap.Properties.Items.Clear()
            cobNhanVienSell.Properties.Items.Clear()
            ' The lists must be filled in step, because the TextChanged handlers use a name's
            ' index to look up the code at the same index.
            While reader.Read
                cobMaNVLap.Properties.Items.Add(reader.GetString(0))
                cobMaNVSel.Properties.Items.Add(reader.GetString(0))
                cobNhanVienLap.Properties.Items.Add(reader.GetString(1))
                cobNhanVienSell.Properties.Items.Add(reader.GetString(1))
            End While
        Finally
            If reader IsNot Nothing Then reader.Close()
            frmFlash.Close()
        End Try
        ' Lets the form repaint after the splash window closes.
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Refreshes all three tabs from one filter, whichever tab is showing. The splash window is
    ''' shown first, and DoEvents lets it paint before the queries block the UI thread.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        System.Windows.Forms.Application.DoEvents()

        XemTK()
        ' An empty dk means XemTK refused the input and already showed a message, so no query
        ' runs.
        If dk = "" Then
            frmFlash.Close()
            Exit Sub
        End If

        ThongKeTheoPhieu()

        ThongKeGroupPhieu()

        ThongKeChiTiet()

        frmFlash.Close()
    End Sub
    ''' <summary>
    ''' Builds a printable report for the tab currently selected, using the same SQL as that tab's
    ''' grid and the same active filter. The result opens in a viewer window inside the main form.
    ''' </summary>
    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        Dim strsql As String
        Dim khuyenmai As String
        ' XemTK is rebuilt from the inputs as they are now, so gd and dk reflect the current
        ' pickers. The row check below looks at the grid as it was filled by the last Xem.
        XemTK()
        If dk = "" Then Exit Sub
        ' The promotional suffix is added to the report title only when promotional lines alone
        ' are selected.
        If rdoHangKM.Checked = True Then
            khuyenmai = " KHUYẾN MÃI"
        Else
            khuyenmai = ""
        End If
        ' Tab indexes 0, 1 and 2 match the tabs filled by ThongKeTheoPhieu, ThongKeGroupPhieu and
        ' ThongKeChiTiet.
        Select Case XtraTabControl1.SelectedTabPageIndex

            Case 0
                If GridView1.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                System.Windows.Forms.Application.DoEvents()


                Dim rpt As New rpThongKePhieuNhap, frm As frmIn
                ' The report opens its own SQL Server connection from the global server, database
                ' and login values, separate from connectstring used by the grids.
                Dim connectionParameters As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
                Dim rpDs As New SqlDataSource(connectionParameters)
                Dim rpQuery As New CustomSqlQuery
                rpt.lblTuaDe.Text = "THỐNG KÊ PHIẾU NHẬP" + khuyenmai
                ' The query name must equal the report's DataMember set below, or the report binds
                ' to no data.
                rpQuery.Name = "vThongKeNhapPhieu"
                If cobMaNVLap.Text <> "" Then
                    rpt.lblNhanVienLap.Text = "Nhân viên lập: " + cobNhanVienLap.Text
                Else
                    rpt.lblNhanVienLap.Text = "Nhân viên lập: Tất cả"
                End If
                If cobMaNVSel.Text <> "" Then
                    rpt.lblNhanVienSel.Text = "Nhân viên sell: " + cobNhanVienSell.Text
                Else
                    rpt.lblNhanVienSel.Text = "Nhân viên sell: Tất cả"
                End If

                ' Same SQL as ThongKeTheoPhieu, so the report fields carry the same names as the
                ' grid columns and the copied filter string resolves against them.
                strsql = "SELECT hd.sophieu AS [Số phiếu], hd.ngaylap AS [Ngày lập], hd.httt as HTTT, " & _
                "ncc.tenncc AS [Nhà cung cấp], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.vat AS VAT, " & _
                "SUM(ct.tt) AS [Tiền chưa vat], " & _
                "SUM(ct.tt * hd.vat / 100) AS [Tiền vat], " & _
                "SUM(ct.tt + ct.tt * hd.vat / 100) AS [Tiền có vat], " & _
                "hd.thang AS Tháng, hd.nam AS Năm, hd.id " & _
                "FROM  dbo.tbl_ctpnhap AS ct " & _
                "INNER JOIN dbo.tbl_phieunhap AS hd ON ct.id = hd.id " & _
                "INNER JOIN dbo.tbl_nhacungcap AS ncc ON hd.mancc = ncc.mancc" & dk & _
                "GROUP BY hd.thang, hd.nam, hd.id, hd.sophieu, hd.ngaylap, hd.httt, " & _
                "ncc.tenncc, ncc.diachi, ncc.dienthoai, hd.vat"

                rpQuery.Sql = strsql
                rpDs.Queries.Add(rpQuery)
                rpt.DataSource = rpDs
                ' Copying the grid's active filter makes the printed rows match what the user has
                ' filtered on screen.
                rpt.FilterString = GridView1.ActiveFilterString
                rpt.DataMember = "vThongKeNhapPhieu"

                rpt.lblDonVi.Text = ts_tendonvi
                rpt.lblDiaChi.Text = ts_diachidonvi
                rpt.lblDienThoai.Text = ts_dienthoaidv
                rpt.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                ' The place-and-date line uses unpadded numbers. For example, day 5 of month 3
                ' prints as ngày 5 tháng 3.
                rpt.lblNgay.Text = ts_diadanh + ", ngày " + ngayIn.Day.ToString + " tháng " + ngayIn.Month.ToString + " năm " + ngayIn.Year.ToString
                ' The document is built before the viewer receives it, so the viewer opens with
                ' pages ready.
                rpt.CreateDocument()

                frm = New frmIn
                frm.Text = "In thống kê phiếu nhập"
                frm.DocumentViewer1.DocumentSource = rpt

                frm.cmdCauHinh.Enabled = False
                ' The viewer opens as a child window of frmMain, and its configuration button is
                ' disabled for these reports.
                frm.MdiParent = frmMain

                frm.Show()
                frm.Focus()
                frmFlash.Close()
                System.Windows.Forms.Application.DoEvents()

            Case 1
                If GridView2.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                System.Windows.Forms.Application.DoEvents()

                ' Grouped-receipt report. Its query name differs from the grid's table name, but
                ' it matches its own DataMember below, which is all the binding needs.
                Dim rptg As New rpThongKePhieuNhapGroup, frmg As frmIn
                Dim connectionParametersg As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
                Dim rpDsg As New SqlDataSource(connectionParametersg)
                Dim rpQueryg As New CustomSqlQuery
                rptg.lblTuaDe.Text = "THỐNG KÊ PHIẾU NHẬP" + khuyenmai
                rpQueryg.Name = "vThongKeMuaVaoGroupPhieu"
                If cobMaNVLap.Text <> "" Then
                    rptg.lblNhanVienLap.Text = "Nhân viên lập: " + cobNhanVienLap.Text
                Else
                    rptg.lblNhanVienLap.Text = "Nhân viên lập: Tất cả"
                End If
                If cobMaNVSel.Text <> "" Then
                    rptg.lblNhanVienSel.Text = "Nhân viên sell: " + cobNhanVienSell.Text
                Else
                    rptg.lblNhanVienSel.Text = "Nhân viên sell: Tất cả"
                End If

                ' Same SQL as ThongKeGroupPhieu, including the combined receipt heading, so the
                ' report can group on the Số phiếu field the grid groups on.
                strsql = "SELECT hd.sophieu + N' ngày lập ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) + N' - Nhà cung cấp: ' " & _
                "+ ncc.tenncc AS [Số phiếu], " & _
               "mh.mamh AS [Mã hàng], " & _
               "mh.tenmh AS [Tên hàng], " & _
               "ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, " & _
               "SUM(ct.tt) AS [Tiền chưa vat], " & _
               "SUM(ct.tt * hd.vat / 100) AS [Tiền vat], " & _
               "SUM(ct.tt + ct.tt * hd.vat / 100) AS [Tiền có vat], " & _
               "hd.thang AS Tháng, hd.nam AS Năm, hd.id " & _
                "FROM dbo.tbl_ctpnhap AS ct " & _
                "INNER JOIN dbo.tbl_phieunhap AS hd ON ct.id = hd.id " & _
                "INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & _
                "INNER JOIN dbo.tbl_nhacungcap AS ncc ON hd.mancc = ncc.mancc " & dk & _
                "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, " & _
                "hd.thang, hd.nam, hd.id, hd.sophieu + N' ngày lập ' + CONVERT(VARCHAR(10), hd.ngaylap, 103) " & _
                "+ N' - Nhà cung cấp: ' + ncc.tenncc"

                rpQueryg.Sql = strsql
                rpDsg.Queries.Add(rpQueryg)
                rptg.DataSource = rpDsg
                ' The grid filter is expressed in the grid's column names, which match this
                ' query's aliases.
                rptg.FilterString = GridView2.ActiveFilterString
                rptg.DataMember = "vThongKeMuaVaoGroupPhieu"

                rptg.lblDonVi.Text = ts_tendonvi
                rptg.lblDiaChi.Text = ts_diachidonvi
                rptg.lblDienThoai.Text = ts_dienthoaidv
                rptg.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                rptg.lblNgay.Text = ts_diadanh + ", ngày " + ngayIn.Day.ToString + " tháng " + ngayIn.Month.ToString + " năm " + ngayIn.Year.ToString
                rptg.CreateDocument()

                frmg = New frmIn
                frmg.Text = "In thống kê phiếu nhập"
                frmg.DocumentViewer1.DocumentSource = rptg

                frmg.cmdCauHinh.Enabled = False
                frmg.MdiParent = frmMain

                frmg.Show()
                frmg.Focus()
                frmFlash.Close()
                System.Windows.Forms.Application.DoEvents()
            Case 2
                If GridView3.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                System.Windows.Forms.Application.DoEvents()

                ' Per-item report, built from the same SQL as ThongKeChiTiet with a title for
                ' goods received into stock.
                Dim rptct As New rpThongKeNhapCT, frmct As frmIn
                Dim connectionParameters As New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
                Dim rpDs As New SqlDataSource(connectionParameters)
                Dim rpQuery As New CustomSqlQuery
                rptct.lblTuaDe.Text = "THỐNG KÊ HÀNG HÓA NHẬP KHO" + khuyenmai
                ' Again the query name and the DataMember below must stay equal.
                rpQuery.Name = "vThongKeMuaVaoChiTiet"
                If cobMaNVLap.Text <> "" Then
                    rptct.lblNhanVienLap.Text = "Nhân viên lập: " + cobNhanVienLap.Text
                Else
                    rptct.lblNhanVienLap.Text = "Nhân viên lập: Tất cả"
                End If
                If cobMaNVSel.Text <> "" Then
                    rptct.lblNhanVienSel.Text = "Nhân viên sell: " + cobNhanVienSell.Text
                Else
                    rptct.lblNhanVienSel.Text = "Nhân viên sell: Tất cả"
                End If

                strsql = "SELECT mh.mamh AS [Mã hàng], " & _
               "mh.tenmh AS [Tên hàng], " & _
               "ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, " & _
               "SUM(ct.tt) AS [Tiền chưa vat], " & _
               "SUM(ct.tt * hd.vat / 100) AS [Tiền vat], " & _
               "SUM(ct.tt + ct.tt * hd.vat / 100)  AS [Tiền có vat], " & _
               "hd.thang AS Tháng, hd.nam AS Năm " & _
                "FROM dbo.tbl_ctpnhap AS ct " & _
                "INNER JOIN dbo.tbl_phieunhap AS hd ON ct.id = hd.id " & _
                "INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & dk & _
                "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, " & _
                "hd.thang, hd.nam"
                rpQuery.Sql = strsql
                rpDs.Queries.Add(rpQuery)
                rptct.DataSource = rpDs
                rptct.FilterString = GridView3.ActiveFilterString
                rptct.DataMember = "vThongKeMuaVaoChiTiet"

                rptct.lblDonVi.Text = ts_tendonvi
                rptct.lblDiaChi.Text = ts_diachidonvi
                rptct.lblDienThoai.Text = ts_dienthoaidv
                rptct.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                rptct.lblNgay.Text = ts_diadanh + ", ngày " + ngayIn.Day.ToString + " tháng " + ngayIn.Month.ToString + " năm " + ngayIn.Year.ToString
                rptct.CreateDocument()

                frmct = New frmIn
                frmct.Text = "In thống kê hàng hoá nhập kho"
                frmct.DocumentViewer1.DocumentSource = rptct

                frmct.cmdCauHinh.Enabled = False
                frmct.MdiParent = frmMain

                frmct.Show()
                frmct.Focus()
                frmFlash.Close()
                System.Windows.Forms.Application.DoEvents()
        End Select

    End Sub
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes a value into a spreadsheet cell through late binding on tSheet, which therefore needs
    ''' an object with a Range member. Column B and row 3 address B3.
    ''' </summary>
    Public Sub Set_Range_Value(ByVal tSheet As Object, ByVal Column_Label As String, ByVal Row_Num As Integer,
    ByVal tValue As Object)
        Dim tRange As String = Column_Label & Row_Num
        tSheet.Range(tRange).Value = tValue
    End Sub

    ''' <summary>
    ''' Data rows have handles from 0, so the indicator shows 1-based row numbers (handle 0 shows
    ''' 1). Negative handles, used for group rows and other special rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim index As Integer = e.Info.RowHandle

        If index >= 0 Then
            index += 1
            e.Info.DisplayText = index.ToString
        End If
    End Sub
    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim index As Integer = e.Info.RowHandle

        If index >= 0 Then
            index += 1
            e.Info.DisplayText = index.ToString
        End If
    End Sub
    Private Sub GridView3_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView3.CustomDrawRowIndicator
        Dim index As Integer = e.Info.RowHandle

        If index >= 0 Then
            index += 1
            e.Info.DisplayText = index.ToString
        End If
    End Sub

    ''' <summary>
    ''' Changing the year rebuilds the month list around the new year. TryParse keeps LoadThang's
    ''' CType from failing on partial or non-numeric text.
    ''' </summary>
    Private Sub dNam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dNam.SelectedIndexChanged
        If Integer.TryParse(dNam.Text, Nothing) Then LoadThang()
    End Sub
    Private Sub cobNhanVienLap_KeyDown(sender As Object, e As KeyEventArgs) Handles cobNhanVienLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub
    Private Sub cobNhanVienSell_KeyDown(sender As Object, e As KeyEventArgs) Handles cobNhanVienSell.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the chosen name into the hidden code picker by index, relying on LoadNhanVien's
    ''' same-order fill. Clearing the name clears the code, which removes the filter. Typed text
    ''' that matches no item (index -1) leaves the previous code in place.
    ''' </summary>
    Private Sub cobNhanVienLap_TextChanged(sender As Object, e As EventArgs) Handles cobNhanVienLap.TextChanged
        If cobNhanVienLap.Text = "" Then
            cobMaNVLap.Text = ""
        Else
            If cobNhanVienLap.SelectedIndex >= 0 Then
                cobMaNVLap.Text = cobMaNVLap.Properties.Items(cobNhanVienLap.SelectedIndex)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same mapping for the second employee. XemTK reads only the code picker.
    ''' </summary>
    Private Sub cobNhanVienSell_TextChanged(sender As Object, e As EventArgs) Handles cobNhanVienSell.TextChanged
        If cobNhanVienSell.Text = "" Then
            cobMaNVSel.Text = ""
        Else
            If cobNhanVienSell.SelectedIndex >= 0 Then
                cobMaNVSel.Text = cobMaNVSel.Properties.Items(cobNhanVienSell.SelectedIndex)
            End If

        End If
    End Sub

End Class
