' Shows purchase-invoice statistics for a chosen period in three grids: one row per invoice,
' invoice line items grouped under each invoice, and totals per item. cmdXem_Click calls XemTK to
' turn the filter controls into the WHERE fragment dk and the period caption gd. It then runs
' ThongKeTheoPhieu, ThongKeGroupPhieu and ThongKeChiTiet, and each one splices dk into its own
' SQL, fills a new DataTable and binds it to its grid. cmdIn_Click runs XemTK again and builds a
' DevExpress report for the selected tab from its own copy of the query. cmdExcel_Click exports
' the selected grid to .xls and writes a title and gd above the data through Excel automation,
' using whatever gd the last XemTK run left.
Imports System.Data.SqlClient
Public Class frmThongKeHDMua

    ''' <summary>
    ''' Each query method replaces this with a fresh table. After cmdXem_Click it holds the per-item
    ''' table, because ThongKeChiTiet runs last.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' XemTK writes all three. dk is read by every query builder and by cmdIn_Click, and an empty
    ''' dk means the filter was refused. gd is the caption used for report labels and Excel row 2.
    ''' strdv is the promotion filter suffix that XemTK appends to dk.
    ''' </summary>
    Dim gd, dk, strdv As String
    ''' <summary>
    ''' The font block runs only when a global font name is set. The focus colours and the button
    ''' and year-box layout below it are applied every time.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            GridView3.Appearance.Row.Font = ts_myFont
            GridView3.Appearance.FocusedCell.Font = ts_myFont
            GridView3.Appearance.FocusedRow.Font = ts_myFont
            GridView3.Appearance.HeaderPanel.Font = ts_myFont
            GridView3.Appearance.FooterPanel.Font = ts_myFont
            GridView3.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            lblLoai.Font = ts_myFont
            lblThang.Font = ts_myFont
            lblQuy.Font = ts_myFont
            lblTuThang.Font = ts_myFont
            lblDenThang.Font = ts_myFont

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
            dDenThang.Font = ts_myFont
            dNam.Font = ts_myFont

            chkTheoNgayNhap.Font = ts_myFont


            rdoHangNhap.Font = ts_myFont
            rdoHangKM.Font = ts_myFont
            rdoTatCa.Font = ts_myFont

            XtraTabControl1.Font = ts_myFont
            XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            ' The active tab header gets a bold font built from the report font name and size, not
            ' the shared ts_myFont, so the selected tab stands out.
            XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font(ts_fontNamerp, ts_fontsizerp, System.Drawing.FontStyle.Bold)
            XtraTabControl1.AppearancePage.HeaderDisabled.Font = ts_myFont
            XtraTabControl1.AppearancePage.HeaderHotTracked.Font = ts_myFont

            tabTheoHoaDon.Font = ts_myFont
            tabGrupPhieu.Font = ts_myFont
            tabTheoHang.Font = ts_myFont

            cmdXem.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdExcel.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        ' These run even when no custom font is configured, so the focus highlight colours always
        ' follow the global settings.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView3.Appearance.FocusedRow.BackColor = ts_colorGrid
        cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText
        dNam.Properties.AppearanceFocused.BackColor = ts_colorText
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenThang.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTheoNgayNhap.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Each button starts at the previous one's right edge, so the order matters: every line
        ' reads the Left value set just before it.
        cmdIn.Left = cmdXem.Left + cmdXem.Width
        cmdExcel.Left = cmdIn.Left + cmdIn.Width
        cmdThoat.Left = cmdExcel.Left + cmdExcel.Width
        ' dNam is placed right of cobQuy and takes the rest of cobLoai's width. For example,
        ' cobLoai 200 wide and cobQuy 60 wide gives dNam 140, so the two boxes line up under
        ' cobLoai.
        dNam.Left = cobQuy.Left + cobQuy.Width
        dNam.Width = cobLoai.Width - cobQuy.Width
    End Sub
    ''' <summary>
    ''' The four period kinds are matched as literal text in cobLoai_KeyDown,
    ''' cobLoai_SelectedIndexChanged and XemTK, so a caption changed here must change in all three.
    ''' </summary>
    Private Sub LoadLoai()
        cobLoai.Properties.Items.Clear()
        cobLoai.Properties.Items.Add("Tháng")
        cobLoai.Properties.Items.Add("Giai đoạn")
        cobLoai.Properties.Items.Add("Quý")
        cobLoai.Properties.Items.Add("Năm")
        ' Selects "Tháng" (month), making single-month reporting the starting mode.
        cobLoai.Text = cobLoai.Properties.Items.Item(0)
    End Sub
    ''' <summary>
    ''' Quarters are added as integers. XemTK reads the chosen one back with Val, and the input is
    ''' refused when that gives zero or less.
    ''' </summary>
    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)
    End Sub

    Private Sub frmThongKeHDMua_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the statistics form from the form-level key handler.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the year list with 21 years, from ten before to ten after the current year. A current
    ''' year n gives items n-10 through n+10.
    ''' </summary>
    Private Sub LoadNam()
        dNam.Properties.Items.Clear()
        Dim y As Integer
        Dim n As Integer
        n = Now.Date.Year
        For y = n - 10 To n + 10
            dNam.Properties.Items.Add(y)
        Next y
        ' LoadThang reads dNam.Text, so this default must be set before LoadThang runs, which is
        ' the order used in the Load handler.
        dNam.Text = n
    End Sub

    ''' <summary>
    ''' Builds 36 "MM/yyyy" entries covering the year before, the year in dNam and the year after,
    ''' then selects the current month in dNam's year. That entry always exists because year n is in
    ''' the range.
    ''' </summary>
    Private Sub LoadThang()
        dThang.Properties.Items.Clear()
        Dim y, m, n As Integer
        Dim s As String
        Dim homNay As Date = Now
        ' Months are zero-padded so every entry is exactly seven characters. XemTK takes the left
        ' two characters as the month and the right four as the year, so month 3 of 2030 becomes
        ' "03/2030".
        If homNay.Month < 10 Then
            s = "0" & homNay.Month & "/" & dNam.Text
        Else
            s = homNay.Month & "/" & dNam.Text
        End If
        ' Implicit String-to-Integer conversion, which fails on non-numeric text. That is why
        ' dNam_SelectedIndexChanged calls this only after TryParse succeeds.
        n = dNam.Text
        For y = n - 1 To n + 1
            For m = 1 To 12
                If m < 10 Then
                    dThang.Properties.Items.Add("0" & m & "/" & y)
                Else
                    dThang.Properties.Items.Add(m & "/" & y)
                End If
            Next m
        Next y
        dThang.Text = s
    End Sub

    Private Sub frmThongKeHDMua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: LoadNam must fill dNam before LoadThang builds the month list from it.
        SetFont()
        LoadQuy()
        LoadLoai()
        LoadNam()
        LoadThang()
        ' Starts on the per-invoice tab and puts focus on the view button, so Enter runs the
        ' report with the default month filter.
        XtraTabControl1.SelectedTabPageIndex = 0
        cmdXem.Select()
    End Sub
    Private Sub cobLoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobLoai.KeyDown
        ' Enter moves focus to the first input of the chosen period kind, matching the controls
        ' that cobLoai_SelectedIndexChanged enables. The chains continue in the handlers below and
        ' end at cmdXem.
        If e.KeyCode = Keys.Enter Then
            Dim strTemp As String
            strTemp = cobLoai.Text
            If strTemp = "Tháng" Then
                dThang.Focus()
            ElseIf strTemp = "Giai đoạn" Then
                dTuThang.Focus()
            ElseIf strTemp = "Quý" Then
                cobQuy.Focus()
            ElseIf strTemp = "Năm" Then
                dNam.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables only the inputs the chosen period kind uses and resets their defaults. XemTK reads
    ''' just those inputs for the same kind.
    ''' </summary>
    Private Sub cobLoai_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobLoai.SelectedIndexChanged
        Dim s As String
        s = cobLoai.Text
        If s = "Tháng" Then
            dThang.Enabled = True : cobQuy.Enabled = False : dNam.Enabled = False : dTuThang.Enabled = False : dDenThang.Enabled = False
        ElseIf s = "Giai đoạn" Then
            dThang.Enabled = False : cobQuy.Enabled = False : dNam.Enabled = False : dTuThang.Enabled = True : dDenThang.Enabled = True
            ' The range defaults to today through one month later. DateAdd clamps to the end of a
            ' shorter month, so the 31st of a month can move to the 30th or to the end of
            ' February. The default always gives a one-month DateDiff, which passes XemTK's range
            ' check.
            dTuThang.EditValue = Now.Date
            dDenThang.EditValue = DateAdd(DateInterval.Month, 1, dTuThang.EditValue)
        ElseIf s = "Quý" Then
            dThang.Enabled = False : cobQuy.Enabled = True : dNam.Enabled = True : dTuThang.Enabled = False : dDenThang.Enabled = False
            Dim homNay As Date = Now
            ' Derives the current quarter from the month. For example, month 5 falls in 4..6 and
            ' selects quarter 2.
            If homNay.Month >= 1 And homNay.Month <= 3 Then
                cobQuy.Text = 1
            ElseIf homNay.Month >= 4 And homNay.Month <= 6 Then
                cobQuy.Text = 2
            ElseIf homNay.Month >= 7 And homNay.Month <= 9 Then
                cobQuy.Text = 3
            Else
                cobQuy.Text = 4
            End If
            ' Quarter mode also resets the year to the current one, whatever dNam held before.
            dNam.Text = homNay.Year
        ElseIf s = "Năm" Then
            dThang.Enabled = False : cobQuy.Enabled = False : dNam.Enabled = True : dTuThang.Enabled = False : dDenThang.Enabled = False
            dNam.Text = Now.Date.Year
        End If
    End Sub

    Private Sub cobQuy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobQuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            dNam.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in any last input of a chain moves focus to cmdXem. dTuThang hands on to dDenThang
    ''' first, and cobQuy to dNam.
    ''' </summary>
    Private Sub dThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub

    Private Sub dTuThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTuThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            dDenThang.Focus()
        End If
    End Sub

    Private Sub dDenThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub

    Private Sub dNam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One row per invoice. The invoice joins its supplier and line items, and the line totals are
    ''' summed. VAT is worked out per line as tt*(vat/100) and then summed. For example, lines of
    ''' 100,000 and 50,000 at vat 10 give 150,000, 15,000 and 165,000. Grouping includes hd.id, so
    ''' invoices that share a number stay separate rows.
    ''' </summary>
    Private Sub ThongKeTheoPhieu()
        Dim sqlQuery As String = ""
        sqlQuery = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], hd.ngaynhap AS [Ngày nhập], ncc.tenncc AS [Nhà cung cấp], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.httt AS [Thanh toán], hd.vat, SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.loai AS Loại, hd.id FROM dbo.tbl_hoadonnhap AS hd INNER JOIN dbo.tbl_nhacungcap AS ncc ON hd.mancc = ncc.mancc INNER JOIN dbo.tbl_cthdnhap AS ct ON hd.id = ct.id" & dk &
            "GROUP BY hd.sohd, hd.khhd, hd.ngayhd, hd.ngaynhap, ncc.tenncc, ncc.diachi, " &
            "ncc.dienthoai, hd.httt, hd.vat, hd.thang, hd.nam, hd.loai, hd.id"

        ' The adapter opens and closes its own connection during Fill.
        dt_adapter = New SqlDataAdapter(sqlQuery, connectstring)

        ' A new table each run, so rows from the previous filter never mix with the new ones.
        dt_table = New DataTable("vThongKeMuaVaoPhieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' Column indexes follow the SELECT order: 12, 13 and 14 are Tháng, Năm and Loại. Any
        ' change to the select list shifts every index used below.
        GridView1.Columns.Item(12).Visible = False
        GridView1.Columns.Item(13).Visible = False
        GridView1.Columns.Item(14).Visible = False
        ' The "contains" auto-filter covers columns 0 through 14. The id column at index 15 keeps
        ' its default filter condition.
        For i As Integer = 0 To 14
            GridView1.Columns.Item(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' Columns 2 and 3 are the invoice date and the entry date, shown day-first.
        GridView1.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(3).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Columns 9 to 11 are the three money columns. They show n0 (no decimals, with grouping
        ' separators) and get a sum in the column footer.
        GridView1.Columns(9).DisplayFormat.FormatString = "n0"
        GridView1.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(10).DisplayFormat.FormatString = "n0"
        GridView1.Columns(10).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(11).DisplayFormat.FormatString = "n0"
        GridView1.Columns(11).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(10).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(10).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(11).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(11).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.BestFitColumns()
    End Sub

    ''' <summary>
    ''' One row per item per invoice. The "Số HĐ" column is a caption built in SQL from the invoice
    ''' number, both dates in style 103 (dd/mm/yyyy) and the supplier name. The GROUP BY repeats
    ''' that same expression, so the two must change together. The grid then groups on this caption.
    ''' </summary>
    Private Sub ThongKeGroupPhieu()
        Dim sqlQuery As String = "SELECT hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' ngày nhập ' + CONVERT(VARCHAR(10), hd.ngaynhap, 103) + N' - Nhà cung cấp: ' + ncc.tenncc AS [Số HĐ], mh.mamh AS [Mã hàng], " &
            "mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " &
            "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.loai AS Loại, hd.id FROM dbo.tbl_cthdnhap AS ct INNER JOIN dbo.tbl_hoadonnhap AS hd ON ct.id = hd.id " &
            "INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_nhacungcap AS ncc ON hd.mancc = ncc.mancc " & dk &
            "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.loai, hd.id, hd.vat, hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' ngày nhập ' + CONVERT(VARCHAR(10), hd.ngaynhap, 103) + N' - Nhà cung cấp: ' + ncc.tenncc"
        dt_adapter = New SqlDataAdapter(sqlQuery, connectstring)

        dt_table = New DataTable("vThongKeMuaVaoGroupPhieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        ' This query returns 14 columns, 0 through 13, and all of them get the "contains" filter.
        For i As Integer = 0 To 13
            GridView2.Columns.Item(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView2.Columns.Item(10).Visible = False 'thang
        GridView2.Columns.Item(11).Visible = False 'nam
        GridView2.Columns.Item(12).Visible = False 'loai
        GridView2.Columns.Item(13).Visible = False 'id

        ' Columns 4 and 5 are quantity and unit price. Columns 7 to 9 are the money columns, and
        ' only those get footer sums.
        GridView2.Columns(4).DisplayFormat.FormatString = "n0"
        GridView2.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView2.Columns(7).DisplayFormat.FormatString = "n0"
        GridView2.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(8).DisplayFormat.FormatString = "n0"
        GridView2.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView2.Columns(9).DisplayFormat.FormatString = "n0"
        GridView2.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"

        ' Grouping is done by column name, so it does not depend on the index shifts that affect
        ' the lines above.
        GridView2.Columns("Số HĐ").GroupIndex = 0

        ' Group summaries sum the three money columns inside each invoice group and show each sum
        ' under its own column in the group footer.
        Dim summaryItem1, summaryItem2, summaryItem3 As DevExpress.XtraGrid.GridGroupSummaryItem
        summaryItem1 = New DevExpress.XtraGrid.GridGroupSummaryItem
        summaryItem2 = New DevExpress.XtraGrid.GridGroupSummaryItem
        summaryItem3 = New DevExpress.XtraGrid.GridGroupSummaryItem
        summaryItem1.FieldName = "Tiền chưa Vat"
        summaryItem2.FieldName = "Tiền Vat"
        summaryItem3.FieldName = "Tiền có Vat"
        summaryItem1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summaryItem2.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summaryItem3.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summaryItem1.DisplayFormat = "{0:n0}"
        summaryItem2.DisplayFormat = "{0:n0}"
        summaryItem3.DisplayFormat = "{0:n0}"
        summaryItem1.ShowInGroupColumnFooter = GridView2.Columns("Tiền chưa Vat")
        summaryItem2.ShowInGroupColumnFooter = GridView2.Columns("Tiền Vat")
        summaryItem3.ShowInGroupColumnFooter = GridView2.Columns("Tiền có Vat")
        ' This method runs on every view click, so the old group summaries are cleared first.
        ' Without this, each refresh would add another three copies.
        GridView2.GroupSummary.Clear()
        GridView2.GroupSummary.Add(summaryItem1)
        GridView2.GroupSummary.Add(summaryItem2)
        GridView2.GroupSummary.Add(summaryItem3)

        ' Groups are expanded so every line item is visible without the user opening each invoice.
        GridView2.ExpandAllGroups()
        GridView2.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Totals per item across all matching invoices. Rows are split by unit, price, month, year,
    ''' type and VAT rate, so the same item bought at two prices, or in two months, gives two rows.
    ''' </summary>
    Private Sub ThongKeChiTiet()
        Dim sqlQuery As String = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, SUM(ct.tt) AS [Tiền chưa Vat], " &
            "SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.loai AS Loại FROM dbo.tbl_cthdnhap " &
            "AS ct INNER JOIN dbo.tbl_hoadonnhap AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh" & dk &
            "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.loai, hd.vat"
        dt_adapter = New SqlDataAdapter(sqlQuery, connectstring)

        dt_table = New DataTable("vThongKeMuaVaoChiTiet")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv3.DataSource = dt_view
        ' This query has 12 columns, and 9 to 11 are the month, year and type fields that are
        ' hidden below.
        For i As Integer = 0 To 11
            GridView3.Columns.Item(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        GridView3.Columns.Item(9).Visible = False 'thang
        GridView3.Columns.Item(10).Visible = False 'nam
        GridView3.Columns.Item(11).Visible = False 'loai

        GridView3.Columns(3).DisplayFormat.FormatString = "n0"
        GridView3.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView3.Columns(4).DisplayFormat.FormatString = "n0"
        GridView3.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView3.Columns(6).DisplayFormat.FormatString = "n0"
        GridView3.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView3.Columns(7).DisplayFormat.FormatString = "n0"
        GridView3.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView3.Columns(8).DisplayFormat.FormatString = "n0"
        GridView3.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView3.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView3.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView3.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView3.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"

        GridView3.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Turns the filter controls into two form-level strings. dk is a WHERE clause starting with a
    ''' space, and gd is the period caption used in report and Excel headers. Every query method
    ''' splices dk in, so this must run before them. dk is left empty when an input is refused.
    ''' </summary>
    Private Sub XemTK()
        Dim s, strngb, strnkt As String
        Dim m, d, d1, m1 As String
        ' dk is cleared first, so a value from an earlier run cannot survive a refused input.
        ' Callers test for the empty string.
        dk = ""
        ' The range ends are built as MM/dd/yyyy text for BETWEEN. For example, the 5th of March
        ' becomes "03/05/" plus the year. SQL Server reads such a literal according to the
        ' session's date format.
        If dTuThang.DateTime.Day < 10 Then
            d = "0" & dTuThang.DateTime.Day
        Else
            d = dTuThang.DateTime.Day
        End If
        If dTuThang.DateTime.Month < 10 Then
            m = "0" & dTuThang.DateTime.Month
        Else
            m = dTuThang.DateTime.Month
        End If
        strngb = m & "/" & d & "/" & dTuThang.DateTime.Year

        If dDenThang.DateTime.Day < 10 Then
            d1 = "0" & dDenThang.DateTime.Day
        Else
            d1 = dDenThang.DateTime.Day
        End If
        If dDenThang.DateTime.Month < 10 Then
            m1 = "0" & dDenThang.DateTime.Month
        Else
            m1 = dDenThang.DateTime.Month
        End If
        strnkt = m1 & "/" & d1 & "/" & dDenThang.DateTime.Year

        ' Promotion filter on the line items: ct.km=0 for purchased goods only, ct.km=1 for
        ' promotional goods only, and nothing when "all" is chosen. strdv is appended to every
        ' branch of dk below.
        If rdoHangNhap.Checked = True Then
            strdv = " and ct.km=0"
        ElseIf rdoHangKM.Checked = True Then
            strdv = " and ct.km=1"
        Else
            strdv = ""
        End If
        ' Only the four captions from LoadLoai produce a filter. Any other text leaves dk empty.
        s = cobLoai.Text
        If s = "Tháng" Then
            If dThang.Text = "" Then
                MsgBox("Chưa chọn tháng")
                dThang.Focus()
                Exit Sub
            End If
            ' The check box chooses whether the period applies to the entry date (ngaynhap) or the
            ' invoice date (ngayhd). The same choice appears in every branch.
            If chkTheoNgayNhap.Checked = True Then
                ' The month comes from the first two characters and the year from the last four,
                ' so "03/2030" gives 3 and 2030. Val returns 0 for text that is not numeric.
                dk = " where MONTH(hd.ngaynhap) = " & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " AND YEAR(hd.ngaynhap) = " & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & strdv
            Else
                dk = " where MONTH(hd.ngayhd) = " & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " AND YEAR(hd.ngayhd) = " & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & strdv
            End If
            gd = "Tháng " & dThang.Text
        ElseIf s = "Giai đoạn" Then
            If dTuThang.Text = "" Then
                MsgBox("Chưa chọn tháng bắt đầu")
                dTuThang.Focus()
                Exit Sub
            End If
            If dDenThang.Text = "" Then
                MsgBox("Chưa chọn tháng kết thúc")
                dDenThang.Focus()
                Exit Sub
            End If
            ' DateDiff by month counts calendar-month boundaries, not elapsed time. The 31st of
            ' one month to the 1st of the next gives 1 and is accepted, while the 1st to the 31st
            ' of the same month gives 0 and is refused.
            If DateDiff(DateInterval.Month, dTuThang.DateTime.Date, dDenThang.DateTime.Date) <= 0 Then
                MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                dTuThang.Focus()
                Exit Sub
            End If
            If chkTheoNgayNhap.Checked = True Then
                dk = " WHERE hd.ngaynhap BETWEEN '" & strngb & "' and '" & strnkt & "'" & strdv
            Else
                dk = " WHERE hd.ngayhd BETWEEN '" & strngb & "' and '" & strnkt & "'" & strdv
            End If
            gd = "Từ tháng " & dTuThang.Text & " đến tháng " & dDenThang.Text
        ElseIf s = "Quý" Then
            ' Val gives 0 for empty or non-numeric text, so that is refused here. A value above 4
            ' passes this check but matches no Case below, which leaves dk empty.
            If Val(cobQuy.Text) <= 0 Then
                MsgBox("Quý không hợp lệ")
                cobQuy.Focus()
                Exit Sub
            End If
            ' TryParse is only used as a check and the parsed value is thrown away. dNam.Text
            ' itself is written into the SQL.
            If Not Integer.TryParse(dNam.Text, Nothing) Then
                MsgBox("Năm không hợp lệ")
                dNam.Focus()
                Exit Sub
            End If
            ' Each quarter becomes a month range in the chosen year. Quarter 3 becomes months 7 to
            ' 9.
            Select Case Val(cobQuy.Text)
                Case 1
                    If chkTheoNgayNhap.Checked = True Then
                        dk = " WHERE (MONTH(hd.ngaynhap)>=1 and MONTH(hd.ngaynhap)<= 3) and YEAR(hd.ngaynhap)=" & dNam.Text & strdv
                    Else
                        dk = " WHERE (MONTH(hd.ngayhd)>=1 and MONTH(hd.ngayhd)<= 3) and YEAR(hd.ngayhd)=" & dNam.Text & strdv
                    End If
                    gd = "Quý 1 năm " & dNam.Text
                Case 2
                    If chkTheoNgayNhap.Checked = True Then
                        dk = " WHERE (MONTH(hd.ngaynhap)>=4 and MONTH(hd.ngaynhap)<= 6) and YEAR(hd.ngaynhap)=" & dNam.Text & strdv
                    Else
                        dk = " WHERE (MONTH(hd.ngayhd)>=4 and MONTH(hd.ngayhd)<= 6) and YEAR(hd.ngayhd)=" & dNam.Text & strdv
                    End If
                    gd = "Quý 2 năm " & dNam.Text
                Case 3
                    If chkTheoNgayNhap.Checked = True Then
                        dk = " WHERE (MONTH(hd.ngaynhap)>=7 and MONTH(hd.ngaynhap)<= 9) and YEAR(hd.ngaynhap)=" & dNam.Text & strdv
                    Else
                        dk = " WHERE (MONTH(hd.ngayhd)>=7 and MONTH(hd.ngayhd)<= 9) and YEAR(hd.ngayhd)=" & dNam.Text & strdv
                    End If
                    gd = "Quý 3 năm " & dNam.Text
                Case 4
                    If chkTheoNgayNhap.Checked = True Then
                        dk = " WHERE (MONTH(hd.ngaynhap)>=10 and MONTH(hd.ngaynhap)<= 12) and YEAR(hd.ngaynhap)=" & dNam.Text & strdv
                    Else
                        dk = " WHERE (MONTH(hd.ngayhd)>=10 and MONTH(hd.ngayhd)<= 12) and YEAR(hd.ngayhd)=" & dNam.Text & strdv
                    End If
                    gd = "Quý 4 năm " & dNam.Text
            End Select

        ElseIf s = "Năm" Then
            If Not Integer.TryParse(dNam.Text, Nothing) Then
                MsgBox("Năm không hợp lệ")
                dNam.Focus()
                Exit Sub
            End If
            If chkTheoNgayNhap.Checked = True Then
                dk = " WHERE YEAR(hd.ngaynhap)=" & dNam.Text & strdv
            Else
                dk = " WHERE YEAR(hd.ngayhd)=" & dNam.Text & strdv
            End If
            gd = "Năm " & dNam.Text
        End If
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        ' The splash form shows the message in nhanflash. DoEvents lets it paint before the
        ' queries block the UI thread.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XemTK()
        ' A refused filter leaves all three grids showing their previous results.
        If dk = "" Then
            frmFlash.Close()
            Exit Sub
        End If
        ' All three tabs are refreshed from the same dk, whichever tab is selected.
        ThongKeTheoPhieu()
        ThongKeGroupPhieu()
        ThongKeChiTiet()
        frmFlash.Close()
    End Sub

    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        ' XemTK runs again, so the report follows the current controls. These may differ from the
        ' grid contents checked below if a filter was changed after the last view click.
        XemTK()
        If dk = "" Then Exit Sub
        Dim sqlQuery, khuyenmai As String
        ' The " KHUYẾN MÃI" title suffix is added only when promotional goods are selected.
        If rdoHangKM.Checked = True Then
            khuyenmai = " KHUYẾN MÃI"
        Else
            khuyenmai = ""
        End If
        ' Tab index 0 is the per-invoice view, 1 the grouped view and 2 the per-item view.
        Select Case XtraTabControl1.SelectedTabPageIndex
            Case 0
                If GridView1.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                Else
                    nhanflash = "Đang nạp dữ liệu..."
                    frmFlash.Show()
                    Application.DoEvents()
                    Dim rpThongKeHoaDonNhap As New rpThongKeHoaDonNhap
                    rpThongKeHoaDonNhap.lblTuaDe.Text = "THỐNG KÊ HOÁ ĐƠN MUA VÀO" & khuyenmai

                    ' The report has its own DevExpress data source built from the global server,
                    ' database and SQL-login settings, not from connectstring, and it runs the
                    ' query itself when the document is created.
                    Dim conn As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                    Dim sqlDs As New DevExpress.DataAccess.Sql.SqlDataSource(conn)
                    Dim que As New DevExpress.DataAccess.Sql.CustomSqlQuery()
                    ' The query name must equal the report DataMember set below, or the report
                    ' finds no data.
                    que.Name = "vThongKeMuaVaoPhieu"
                    sqlQuery = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], hd.ngaynhap AS [Ngày nhập], ncc.tenncc AS [Nhà cung cấp], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.httt AS [Thanh toán], hd.vat, SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.loai AS Loại, hd.id FROM dbo.tbl_hoadonnhap AS hd INNER JOIN dbo.tbl_nhacungcap AS ncc ON hd.mancc = ncc.mancc INNER JOIN dbo.tbl_cthdnhap AS ct ON hd.id = ct.id" & dk &
                    "GROUP BY hd.sohd, hd.khhd, hd.ngayhd, hd.ngaynhap, ncc.tenncc, ncc.diachi, " &
                    "ncc.dienthoai, hd.httt, hd.vat, hd.thang, hd.nam, hd.loai, hd.id"
                    que.Sql = sqlQuery
                    sqlDs.Queries.Add(que)
                    rpThongKeHoaDonNhap.DataSource = sqlDs
                    rpThongKeHoaDonNhap.DataMember = "vThongKeMuaVaoPhieu"

                    rpThongKeHoaDonNhap.lblDonVi.Text = ts_tendonvi
                    rpThongKeHoaDonNhap.lblDiaChi.Text = ts_diachidonvi
                    rpThongKeHoaDonNhap.lblDienThoai.Text = ts_dienthoaidv
                    rpThongKeHoaDonNhap.lblGiaiDoan.Text = gd
                    Dim ngayIn As Date = Now
                    rpThongKeHoaDonNhap.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
                    ' The document is generated before it is handed to the viewer, so the viewer
                    ' opens with pages ready.
                    rpThongKeHoaDonNhap.CreateDocument()
                    Dim frm As New frmIn()
                    frm.Text = "In thống kê hóa đơn mua vào"
                    frm.DocumentViewer1.DocumentSource = rpThongKeHoaDonNhap
                    frm.cmdCauHinh.Enabled = False
                    ' The viewer opens as a non-modal MDI child of the main form, and its
                    ' configuration button is disabled.
                    frm.MdiParent = frmMain
                    frm.Show()
                    frm.Focus()
                    frmFlash.Close()
                    Application.DoEvents()
                End If
            Case 1
                If GridView2.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                Else
                    nhanflash = "Đang nạp dữ liệu..."
                    frmFlash.Show()
                    Application.DoEvents()
                    Dim rpThongKeHoaDonNhapGroup As New rpThongKeHoaDonNhapGroup
                    rpThongKeHoaDonNhapGroup.lblTuaDe.Text = "THỐNG KÊ HOÁ ĐƠN MUA VÀO" & khuyenmai

                    Dim conn1 As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                    Dim sqlDs1 As New DevExpress.DataAccess.Sql.SqlDataSource(conn1)
                    Dim que1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
                    que1.Name = "vThongKeMuaVaoGroupPhieu"
                    ' This report query differs from the grid's. Its caption uses commas and
                    ' leaves out the supplier, it drops the supplier join and it adds the payment
                    ' method column.
                    sqlQuery = "SELECT hd.sohd + N', Ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N', Ngày nhập ' + CONVERT(VARCHAR(10), hd.ngaynhap, 103) AS [Số HĐ], hd.httt AS [Thanh toán], mh.mamh AS [Mã hàng], " &
                    "mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " &
                    "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.loai AS Loại, hd.id FROM dbo.tbl_cthdnhap AS ct INNER JOIN dbo.tbl_hoadonnhap AS hd ON ct.id = hd.id " &
                    "INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh " & dk &
                    "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.loai, hd.id, hd.vat, hd.sohd + N', Ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N', Ngày nhập ' + CONVERT(VARCHAR(10), hd.ngaynhap, 103), hd.httt"
                    que1.Sql = sqlQuery
                    sqlDs1.Queries.Add(que1)
                    rpThongKeHoaDonNhapGroup.DataSource = sqlDs1
                    rpThongKeHoaDonNhapGroup.DataMember = "vThongKeMuaVaoGroupPhieu"

                    rpThongKeHoaDonNhapGroup.lblDonVi.Text = ts_tendonvi
                    rpThongKeHoaDonNhapGroup.lblDiaChi.Text = ts_diachidonvi
                    rpThongKeHoaDonNhapGroup.lblDienThoai.Text = ts_dienthoaidv
                    rpThongKeHoaDonNhapGroup.lblGiaiDoan.Text = gd
                    Dim ngayIn As Date = Now
                    rpThongKeHoaDonNhapGroup.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
                    rpThongKeHoaDonNhapGroup.CreateDocument()
                    Dim frm1 As New frmIn()
                    frm1.Text = "In thống kê hóa đơn mua vào"
                    frm1.DocumentViewer1.DocumentSource = rpThongKeHoaDonNhapGroup
                    frm1.cmdCauHinh.Enabled = False
                    frm1.MdiParent = frmMain
                    frm1.Show()
                    frm1.Focus()
                    frmFlash.Close()
                    Application.DoEvents()
                End If
            Case 2
                If GridView3.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                Else
                    nhanflash = "Đang nạp dữ liệu..."
                    frmFlash.Show()
                    Application.DoEvents()
                    Dim rpThongKeHoaDonNhapCT As New rpThongKeHoaDonNhapCT
                    ' The per-item report gets its own title, describing goods bought with
                    ' invoices.
                    rpThongKeHoaDonNhapCT.lblTuaDe.Text = "THỐNG KÊ HÀNG HÓA MUA VÀO CÓ HÓA ĐƠN" & khuyenmai

                    Dim conn2 As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                    Dim sqlDs2 As New DevExpress.DataAccess.Sql.SqlDataSource(conn2)
                    Dim que2 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
                    que2.Name = "vThongKeMuaVaoChiTiet"
                    sqlQuery = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, SUM(ct.tt) AS [Tiền chưa Vat], " &
                    "SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.loai AS Loại FROM dbo.tbl_cthdnhap " &
                    "AS ct INNER JOIN dbo.tbl_hoadonnhap AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh" & dk &
                    "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.loai, hd.vat"
                    que2.Sql = sqlQuery
                    sqlDs2.Queries.Add(que2)
                    rpThongKeHoaDonNhapCT.DataSource = sqlDs2
                    rpThongKeHoaDonNhapCT.DataMember = "vThongKeMuaVaoChiTiet"

                    rpThongKeHoaDonNhapCT.lblDonVi.Text = ts_tendonvi
                    rpThongKeHoaDonNhapCT.lblDiaChi.Text = ts_diachidonvi
                    rpThongKeHoaDonNhapCT.lblDienThoai.Text = ts_dienthoaidv
                    rpThongKeHoaDonNhapCT.lblGiaiDoan.Text = gd
                    Dim ngayIn As Date = Now
                    rpThongKeHoaDonNhapCT.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
                    rpThongKeHoaDonNhapCT.CreateDocument()
                    Dim frm2 As New frmIn()
                    frm2.Text = "In thống kê hàng hoá mua vào"
                    frm2.DocumentViewer1.DocumentSource = rpThongKeHoaDonNhapCT
                    frm2.cmdCauHinh.Enabled = False
                    frm2.MdiParent = frmMain
                    frm2.Show()
                    frm2.Focus()
                    frmFlash.Close()
                    Application.DoEvents()
                End If
        End Select
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ' Output a single value 
    Public Sub Set_Range_Value(ByVal tSheet As Object, ByVal Column_Label As String, ByVal Row_Num As Integer, ByVal tValue As Object)
        Dim tRange As String
        tRange = Column_Label & Row_Num
        tSheet.Range(tRange).Value = tValue
    End Sub


    ''' <summary>
    ''' Export does not call XemTK. The caption in row 2 is the gd left by the last view or print
    ''' click.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Select Case XtraTabControl1.SelectedTabPageIndex
            Case 0
                If GridView1.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                Else
                    nhanflash = "Đang nạp dữ liệu..."
                    frmFlash.Show()
                    Application.DoEvents()
                    SaveFileDialog1.Filter = "Excel|*.xls"
                    SaveFileDialog1.Title = "Chọn đường dẫn lưu file"
                    If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                        Dim dirfile As String = SaveFileDialog1.FileName
                        ' Writes the grid as it is shown, with hidden columns, formatting and the
                        ' current filter, to the chosen file. Excel then reopens that file.
                        GridView1.ExportToXls(dirfile)
                        ' The thread culture is switched to en-US for the Excel automation and
                        ' restored after the save.
                        Dim bkCultureInfo As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                        Dim ApplExcel, objWorkBook, objWorkSheet As Object
                        '  Open an Excel application. 
                        ApplExcel = CreateObject("Excel.Application")
                        objWorkBook = ApplExcel.Workbooks.Open(dirfile)
                        '  Get the first worksheet in the current workbook. 
                        objWorkSheet = objWorkBook.Worksheets(1)
                        ' A blank row is inserted at the top and the title goes into A1. A second
                        ' insert at row 2 takes gd, so the exported table moves down two rows.
                        objWorkSheet.Rows(1).Resize(1).insert()
                        Call Set_Range_Value(objWorkSheet, "A", 1, "THỐNG KÊ HÓA ĐƠN MUA VÀO")
                        objWorkSheet.Rows(2).Resize(1).insert()
                        Call Set_Range_Value(objWorkSheet, "A", 2, gd)
                        '  Save the active workbook. 
                        objWorkBook.Save()
                        System.Threading.Thread.CurrentThread.CurrentCulture = bkCultureInfo
                        frmFlash.Close()
                        MsgBox("Export excel thành công")
                        '  Finished with the application. 
                        objWorkSheet.application.visible = True
                    Else
                        ' When the save dialog is cancelled, only the splash form is closed and
                        ' nothing is written.
                        frmFlash.Close()
                    End If
                End If
            Case 1
                If GridView2.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                Else
                    nhanflash = "Đang nạp dữ liệu..."
                    frmFlash.Show()
                    Application.DoEvents()
                    SaveFileDialog1.Filter = "Excel|*.xls"
                    SaveFileDialog1.Title = "Chọn đường dẫn lưu file"
                    If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                        Dim dirfile1 As String = SaveFileDialog1.FileName
                        GridView2.ExportToXls(dirfile1)
                        Dim bkCultureInfo1 As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                        Dim ApplExcel1, objWorkBook1, objWorkSheet1 As Object
                        '  Open an Excel application. 
                        ApplExcel1 = CreateObject("Excel.Application")
                        objWorkBook1 = ApplExcel1.Workbooks.Open(dirfile1)
                        '  Get the first worksheet in the current workbook. 
                        objWorkSheet1 = objWorkBook1.Worksheets(1)
                        objWorkSheet1.Rows(1).Resize(1).insert()
                        Call Set_Range_Value(objWorkSheet1, "A", 1, "THỐNG KÊ HÓA ĐƠN MUA VÀO")
                        objWorkSheet1.Rows(2).Resize(1).insert()
                        Call Set_Range_Value(objWorkSheet1, "A", 2, gd)
                        '  Save the active workbook. 
                        objWorkBook1.Save()
                        System.Threading.Thread.CurrentThread.CurrentCulture = bkCultureInfo1
                        frmFlash.Close()
                        MsgBox("Export excel thành công")
                        '  Finished with the application. 
                        objWorkSheet1.application.visible = True
                    Else
                        frmFlash.Close()
                    End If
                End If
            Case 2
                If GridView3.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                Else
                    nhanflash = "Đang nạp dữ liệu..."
                    frmFlash.Show()
                    Application.DoEvents()
                    SaveFileDialog1.Filter = "Excel|*.xls"
                    SaveFileDialog1.Title = "Chọn đường dẫn lưu file"
                    If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                        Dim dirfile2 As String = SaveFileDialog1.FileName
                        GridView3.ExportToXls(dirfile2)
                        Dim bkCultureInfo2 As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                        Dim ApplExcel2, objWorkBook2, objWorkSheet2 As Object
                        '  Open an Excel application. 
                        ApplExcel2 = CreateObject("Excel.Application")
                        objWorkBook2 = ApplExcel2.Workbooks.Open(dirfile2)
                        '  Get the first worksheet in the current workbook. 
                        objWorkSheet2 = objWorkBook2.Worksheets(1)
                        objWorkSheet2.Rows(1).Resize(1).insert()
                        ' The per-item export gets its own title, describing invoice detail.
                        Call Set_Range_Value(objWorkSheet2, "A", 1, "THỐNG KÊ CHI TIẾT HÓA ĐƠN MUA VÀO")
                        objWorkSheet2.Rows(2).Resize(1).insert()
                        Call Set_Range_Value(objWorkSheet2, "A", 2, gd)
                        '  Save the active workbook. 
                        objWorkBook2.Save()
                        System.Threading.Thread.CurrentThread.CurrentCulture = bkCultureInfo2
                        frmFlash.Close()
                        MsgBox("Export excel thành công")
                        '  Finished with the application. 
                        objWorkSheet2.application.visible = True
                    Else
                        frmFlash.Close()
                    End If
                End If
        End Select
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Data rows have row handles of zero or more, so adding one shows numbering from 1.
        ' Negative handles, such as group rows, keep their default indicator.
        Dim rowHandle As Integer = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle += 1
            e.Info.DisplayText = rowHandle.ToString()
        End If

    End Sub
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        ' Same numbering for the grouped grid. Group header rows have negative handles, so only
        ' item rows get numbers.
        Dim rowHandle As Integer = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle += 1
            e.Info.DisplayText = rowHandle.ToString()
        End If

    End Sub

    Private Sub GridView3_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView3.CustomDrawRowIndicator
        ' Same 1-based numbering for the per-item grid.
        Dim rowHandle As Integer = e.RowHandle
        If rowHandle >= 0 Then
            rowHandle += 1
            e.Info.DisplayText = rowHandle.ToString()
        End If

    End Sub


    Private Sub dNam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNam.SelectedIndexChanged
        ' When the year changes, the month list is rebuilt around the new year, but only for
        ' numeric text, because LoadThang converts dNam.Text to an Integer.
        If Integer.TryParse(dNam.Text, Nothing) Then LoadThang()
    End Sub
End Class
