' Lists electronic invoices from SQL Server for one month, a date range, a quarter or a year, and
' shows them three ways: one row per invoice, item lines grouped under each invoice, and totals
' per item. XemTK reads the period and filter controls and leaves a WHERE fragment in dk and a
' period caption in gd. ThongKeTheoPhieu, ThongKeGroupPhieu and ThongKeChiTiet splice dk into
' their queries and fill the three grids, so XemTK must run first. cmdIn calls XemTK again and
' builds a printed report for the selected tab, and cmdExcel exports that tab's grid using gd from
' the last run. cmdKienTra builds its own dk and lists invoices whose stored pre-VAT total differs
' from the rounded sum of their detail lines.
Imports System.Data.SqlClient
Imports System.Globalization
Public Class frmThongKeHDDT
    ''' <summary>
    ''' The three ThongKe methods share these fields and each one replaces all three. After a full
    ''' load they hold the per-item result, while each grid keeps its own view through its
    ''' DataSource.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' dk is the WHERE fragment placed between the JOIN text and GROUP BY, so it starts with a
    ''' space; an empty dk tells cmdXem and cmdIn that XemTK rejected the input. gd is the period
    ''' caption for reports and Excel sheets. strhuy and strdv are the deletion and line-type parts
    ''' of dk, and strboloc collects a readable summary of the same filters.
    ''' </summary>
    Dim gd, dk, strdv, strxoa, strhuy, strnhanvien, strthanhtoan, strloaihang, strboloc As String

    ''' <summary>
    ''' Fonts are applied only when a font name is set, but the focused-row and focused-editor
    ''' colours and the layout at the end are applied on every call.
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
            GridView1.Appearance.GroupFooter.Font = ts_myFont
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
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            GridView3.Appearance.Row.Font = ts_myFont
            GridView3.Appearance.FocusedCell.Font = ts_myFont
            GridView3.Appearance.FocusedRow.Font = ts_myFont
            GridView3.Appearance.HeaderPanel.Font = ts_myFont
            GridView3.Appearance.FooterPanel.Font = ts_myFont
            GridView3.Appearance.GroupPanel.Font = ts_myFont
            GridView3.Appearance.HideSelectionRow.Font = ts_myFont
            GridView3.Appearance.OddRow.Font = ts_myFont
            GridView3.Appearance.SelectedRow.Font = ts_myFont

            lblLoai.Font = ts_myFont
            lblThang.Font = ts_myFont
            lblQuy.Font = ts_myFont
            lblTuThang.Font = ts_myFont
            lblDenThang.Font = ts_myFont
            lblKiemTra.Font = ts_myFont

            cobLoai.Properties.AppearanceDisabled.Font = ts_myFont
            cobLoai.Properties.AppearanceDropDown.Font = ts_myFont
            cobLoai.Properties.AppearanceFocused.Font = ts_myFont
            cobQuy.Properties.AppearanceDisabled.Font = ts_myFont
            cobQuy.Properties.AppearanceDropDown.Font = ts_myFont
            cobQuy.Properties.AppearanceFocused.Font = ts_myFont
            dThang.Font = ts_myFont
            dThang.Properties.AppearanceDisabled.Font = ts_myFont
            dThang.Properties.AppearanceDropDown.Font = ts_myFont
            dThang.Properties.AppearanceFocused.Font = ts_myFont
            dNam.Font = ts_myFont
            dNam.Properties.AppearanceDisabled.Font = ts_myFont
            dNam.Properties.AppearanceDropDown.Font = ts_myFont
            dNam.Properties.AppearanceFocused.Font = ts_myFont
            dTuThang.Font = ts_myFont
            dTuThang.Properties.AppearanceDisabled.Font = ts_myFont
            dTuThang.Properties.AppearanceDropDown.Font = ts_myFont
            dTuThang.Properties.AppearanceFocused.Font = ts_myFont
            dDenThang.Font = ts_myFont
            dDenThang.Properties.AppearanceDisabled.Font = ts_myFont
            dDenThang.Properties.AppearanceDropDown.Font = ts_myFont
            dDenThang.Properties.AppearanceFocused.Font = ts_myFont
            chkXoa.Font = ts_myFont

            XtraTabControl1.Font = ts_myFont
            XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            ' The active tab header is the only place that gets a new bold font built from the
            ' report font name and size instead of ts_myFont.
            XtraTabControl1.AppearancePage.HeaderActive.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            tabTheoHoaDon.Font = ts_myFont
            tabGrupPhieu.Font = ts_myFont
            tabTheoHang.Font = ts_myFont

            cmdXem.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdExcel.Font = ts_myFont
            cmdKienTra.Font = ts_myFont
            cmdThoat.Font = ts_myFont
            rdoDichvu.Font = ts_myFont
            rdoHanghoa.Font = ts_myFont
            rdoKhuyenMai.Font = ts_myFont
            rdoTatca.Font = ts_myFont
            chkXoa.Font = ts_myFont
        End If

        ' Colour settings sit outside the font check, so the grids and editors get the configured
        ' highlight colours even with the default font.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView3.Appearance.FocusedRow.BackColor = ts_colorGrid

        cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText
        dNam.Properties.AppearanceFocused.BackColor = ts_colorText
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenThang.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Each button starts where the previous one ends, so a width change on one, for example
        ' from a larger font, pushes the ones after it to the right instead of overlapping.
        cmdIn.Left = cmdXem.Left + cmdXem.Width
        cmdExcel.Left = cmdIn.Left + cmdIn.Width
        cmdKienTra.Left = cmdExcel.Left + cmdExcel.Width
        cmdThoat.Left = cmdKienTra.Left + cmdKienTra.Width

        ' Puts dNam directly after cobQuy and sizes it so that the two together are as wide as
        ' cobLoai, which keeps the quarter and year pair aligned with the mode box.
        dNam.Left = cobQuy.Left + cobQuy.Width
        dNam.Width = cobLoai.Width - cobQuy.Width
    End Sub

    ''' <summary>
    ''' These four texts are the period modes that cobLoai_KeyDown, cobLoai_SelectedIndexChanged,
    ''' XemTK and cmdKienTra test by exact text, so renaming one entry means changing every Select
    ''' Case that compares against it.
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
    ''' Quarters 1 to 4 are the only values XemTK and cmdKienTra turn into month ranges; any other
    ''' number leaves their filter unset.
    ''' </summary>
    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)
    End Sub

    ''' <summary>
    ''' Fills a window centred on the current year: a current year Y lists Y-10 through Y+10, 21
    ''' entries, and preselects Y.
    ''' </summary>
    Private Sub LoadNam()
        dNam.Properties.Items.Clear()
        Dim i As Integer
        Dim _nam As Integer = Now.Date.Year
        Dim _namstart As Integer = _nam - 10
        Dim _namend As Integer = _nam + 10

        For i = _namstart To _namend
            dNam.Properties.Items.Add(i)
        Next
        dNam.Text = _nam
    End Sub

    ''' <summary>
    ''' Escape closes the form from anywhere the form receives the key.
    ''' </summary>
    Private Sub frmThongKeHDDT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' SetFont runs before the lists are filled so the editors are styled first; the month picker
    ''' defaults to today and focus goes to the view button, so Enter can run the first query at
    ''' once.
    ''' </summary>
    Private Sub frmThongKeHDDT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadQuy()
        LoadLoai()
        LoadNam()

        dThang.EditValue = Now.Date
        XtraTabControl1.SelectedTabPageIndex = 0
        cmdXem.Select()
    End Sub

    ''' <summary>
    ''' Enter moves to the first editor of the current mode, and the editors' own Enter handlers
    ''' continue the chain: in range mode dTuThang goes to dDenThang, then dDenThang goes to cmdXem.
    ''' </summary>
    Private Sub cobLoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobLoai.KeyDown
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
    ''' Enables only the editors the chosen mode reads in XemTK and seeds them with current values,
    ''' so switching modes always starts from today rather than from older input.
    ''' </summary>
    Private Sub cobLoai_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobLoai.SelectedIndexChanged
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

                ' The range defaults to today through one month later; DateDiff by month between
                ' those gives 1, so the default range passes the check in XemTK and cmdKienTra.
                dTuThang.EditValue = Now.Date
                dDenThang.EditValue = DateAdd(DateInterval.Month, 1, dTuThang.EditValue)
            Case "Quý"
                dThang.Enabled = False
                cobQuy.Enabled = True
                dNam.Enabled = True
                dTuThang.Enabled = False
                dDenThang.Enabled = False

                ' The quarter follows the current month: month 8 falls in 7 to 9 and sets quarter
                ' 3, and months 10 to 12 fall through to quarter 4.
                Dim homNay As Date = Now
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

                dNam.Text = Now.Date.Year
        End Select
    End Sub

    Private Sub cobQuy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobQuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            dNam.Focus()
        End If
    End Sub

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
    ''' One row per invoice: the header is joined to its customer and to its detail lines, and the
    ''' line amounts are summed into pre-VAT, VAT and total columns using the header's vat as a
    ''' percentage. Every other selected column is in GROUP BY, so each invoice id yields one row;
    ''' because the joins are INNER, an invoice with no detail lines or no matching customer does
    ''' not appear.
    ''' </summary>
    Private Sub ThongKeTheoPhieu()
        Dim _SQLStr As String = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], " &
                                "ncc.tenkh AS [Khách hàng], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.httt AS [Thanh toán], " &
                                "hd.vat, SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], SUM(ct.tt + ct.tt * " &
                                "(hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, " &
                                "hd.phathanh, hd.thanhtoan, hd.xoa " &
                                "FROM dbo.tbl_hoadondientu AS hd INNER JOIN " &
                                "dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN " &
                                "dbo.tbl_cthddientu AS ct ON hd.id = ct.id" & dk & "GROUP BY hd.sohd, hd.khhd, hd.ngayhd, ncc.tenkh, ncc.diachi, " &
                                "ncc.dienthoai, hd.httt, hd.vat, hd.thang, hd.nam, hd.id, " &
                                "hd.phathanh, hd.thanhtoan, hd.xoa"
        ' SqlDataAdapter.Fill opens and closes its own connection when given a closed one, so no
        ' connection stays open after this method.
        dt_adapter = New SqlDataAdapter(_SQLStr, connectstring)
        dt_table = New DataTable("vThongKeBanRaPhieuDT")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' Grid columns follow the SELECT order, 0 to 16; 11 to 16 are month, year, id, phathanh,
        ' thanhtoan and xoa, kept in the data but hidden. Reordering or adding SELECT columns
        ' shifts every index used in this method.
        GridView1.Columns(11).Visible = False
        GridView1.Columns(12).Visible = False
        GridView1.Columns(13).Visible = False
        GridView1.Columns(14).Visible = False
        GridView1.Columns(15).Visible = False
        GridView1.Columns(16).Visible = False
        ' The loop covers all 17 columns, so typing in any column's auto-filter cell matches by
        ' substring instead of by prefix.
        For i As Integer = 0 To 16
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Column 2 is the invoice date; columns 8 to 10 are the money columns, shown with
        ' thousands separators and no decimals and summed in the footer.
        GridView1.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(9).DisplayFormat.FormatString = "n0"
        GridView1.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(10).DisplayFormat.FormatString = "n0"
        GridView1.Columns(10).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(10).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(10).SummaryItem.DisplayFormat = "{0:n0}"

        ' Customer name and address use the memo editor and get a fixed width of 300, set after
        ' BestFitColumns so that the fit does not override them.
        GridView1.Columns(3).ColumnEdit = RepositoryItemMemoEdit1
        GridView1.Columns(4).ColumnEdit = RepositoryItemMemoEdit1

        GridView1.BestFitColumns()
        GridView1.Columns(3).Width = 300
        GridView1.Columns(4).Width = 300
    End Sub

    ''' <summary>
    ''' Item lines grouped per invoice: the first column joins invoice number, invoice date in style
    ''' 103 (day/month/year) and customer name into one text, which the grid later groups on.
    ''' Quantity and amounts are summed per item, unit, unit price, VAT rate and invoice, so the
    ''' same item at two prices on one invoice gives two rows.
    ''' </summary>
    Private Sub ThongKeGroupPhieu()
        Dim _strsql As String = _
                        "SELECT hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh AS [Số HĐ], mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, " & _
                        "SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, " & _
                        "SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " & _
                        "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, " & _
                        "hd.nam AS Năm, hd.id, hd.phathanh, hd.thanhtoan, hd.xoa " & _
                        "FROM dbo.tbl_cthddientu AS ct INNER JOIN " & _
                        "dbo.tbl_hoadondientu AS hd ON ct.id = hd.id INNER JOIN " & _
                        "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN " & _
                        "dbo.tbl_khachhang AS KH ON hd.makh = KH.makh " & dk & "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, " & _
                        "hd.nam, hd.id, hd.vat, hd.xoa, hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh, " & _
                        "hd.phathanh, hd.thanhtoan"
        ' The first column's text repeats in GROUP BY, so the SELECT and GROUP BY copies of that
        ' expression must stay identical.
        dt_adapter = New SqlDataAdapter(_strsql, connectstring)
        dt_table = New DataTable("vThongKeBanRaGroupPhieuDT")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        ' Columns 10 to 15 are month, year, id, phathanh, thanhtoan and xoa; they are hidden, and
        ' the loop below covers all 16 columns.
        GridView2.Columns(10).Visible = False
        GridView2.Columns(11).Visible = False
        GridView2.Columns(12).Visible = False
        GridView2.Columns(13).Visible = False
        GridView2.Columns(14).Visible = False
        GridView2.Columns(15).Visible = False

        For i As Integer = 0 To 15
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' Column 4 is quantity, 5 unit price, and 7 to 9 the money columns; only the money columns
        ' get footer sums.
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

        ' Grouping uses the column found by the name "Số HĐ", so the SQL alias must stay exactly
        ' that text.
        GridView2.Columns("Số HĐ").GroupIndex = 0

        ' Three group summaries total the money fields for each invoice group and show them under
        ' their own columns in the group footer; FieldName has to match the SQL aliases or the
        ' sums stay empty.
        Dim item As New DevExpress.XtraGrid.GridGroupSummaryItem()
        Dim item1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
        Dim item2 As New DevExpress.XtraGrid.GridGroupSummaryItem()

        item.FieldName = "Tiền chưa Vat"
        item1.FieldName = "Tiền Vat"
        item2.FieldName = "Tiền có Vat"

        item.SummaryType = DevExpress.Data.SummaryItemType.Sum
        item1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        item2.SummaryType = DevExpress.Data.SummaryItemType.Sum

        item.DisplayFormat = "{0:n0}"
        item1.DisplayFormat = "{0:n0}"
        item2.DisplayFormat = "{0:n0}"

        item.ShowInGroupColumnFooter = GridView2.Columns("Tiền chưa Vat")
        item1.ShowInGroupColumnFooter = GridView2.Columns("Tiền Vat")
        item2.ShowInGroupColumnFooter = GridView2.Columns("Tiền có Vat")

        ' Clearing first keeps each reload from adding a second set of identical group totals.
        GridView2.GroupSummary.Clear()
        GridView2.GroupSummary.Add(item)
        GridView2.GroupSummary.Add(item1)
        GridView2.GroupSummary.Add(item2)

        ' Groups are expanded so every item line is visible after each reload instead of only the
        ' invoice headers.
        GridView2.ExpandAllGroups()
        GridView2.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Totals per item across all matching invoices, without customer data. Rows stay split by
    ''' unit, unit price, VAT rate, month, year and deletion flag, so one item sold in two months,
    ''' or at two prices, appears on separate rows.
    ''' </summary>
    Private Sub ThongKeChiTiet()
        Dim _strsql As String = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, " & _
                        "SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " & _
                        "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, " & _
                        "hd.nam AS Năm, hd.xoa " & _
                        "FROM dbo.tbl_cthddientu AS ct INNER JOIN " & _
                        "dbo.tbl_hoadondientu AS hd ON ct.id = hd.id INNER JOIN " & _
                        "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh" & dk & "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.vat, hd.xoa"
        dt_adapter = New SqlDataAdapter(_strsql, connectstring)
        dt_table = New DataTable("vThongKeBanRaChiTietDT")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv3.DataSource = dt_view

        ' Columns 9 to 11 are month, year and xoa and are hidden; the loop covers all 12 columns.
        GridView3.Columns(9).Visible = False
        GridView3.Columns(10).Visible = False
        GridView3.Columns(11).Visible = False

        For i As Integer = 0 To 11
            GridView3.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' Column 3 is quantity, 4 unit price, 6 to 8 the money columns; quantity and price are
        ' formatted but only the money columns are summed in the footer.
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
    ''' XemTK clears dk first, so every early Exit Sub leaves it empty, which cmdXem and cmdIn treat
    ''' as the signal to stop. The range strings are built before the mode is known and are used
    ''' only by the range case.
    ''' </summary>
    Private Sub XemTK()
        Dim sngay, sthang As String
        dk = ""

        ' Day and month are zero-padded and written month first: day 5 of month 3 gives sngay "05"
        ' and sthang "03", so _tu reads "03/05/" followed by the year.
        If dTuThang.DateTime.Day < 10 Then
            sngay = "0" & dTuThang.DateTime.Day
        Else
            sngay = dTuThang.DateTime.Day
        End If
        If dTuThang.DateTime.Month < 10 Then
            sthang = "0" & dTuThang.DateTime.Month
        Else
            sthang = dTuThang.DateTime.Month
        End If
        Dim _tu As String = sthang & "/" & sngay & "/" & dTuThang.DateTime.Year

        If dDenThang.DateTime.Day < 10 Then
            sngay = "0" & dDenThang.DateTime.Day
        Else
            sngay = dDenThang.DateTime.Day
        End If
        If dDenThang.DateTime.Month < 10 Then
            sthang = "0" & dDenThang.DateTime.Month
        Else
            sthang = dDenThang.DateTime.Month
        End If
        Dim _den As String = sthang & "/" & sngay & "/" & dDenThang.DateTime.Year

        ' The deletion filter always picks one side: checked lists only rows with hd.xoa=1,
        ' unchecked only rows with hd.xoa=0, never both.
        If chkXoa.Checked = True Then
            strhuy = " and hd.xoa=1"
            strboloc = "Hóa đơn xóa"
        Else
            strhuy = " and hd.xoa=0"
            strboloc = ""
        End If

        ' Service and goods filters both exclude promotional lines, while the promotion filter
        ' takes every line with km=1 whatever its dv value. With chkXoa checked and services
        ' selected, strboloc becomes "Hóa đơn xóa; xuất dịch vụ"; if no line-type option is
        ' selected, strdv stays empty and line type is not filtered.
        If rdoDichvu.Checked = True Then
            strdv = " and ct.dv=1 and ct.km=0"
            If strboloc = "" Then
                strboloc = "Xuất dịch vụ"
            Else
                strboloc = strboloc & "; xuất dịch vụ"
            End If
        ElseIf rdoHanghoa.Checked = True Then
            strdv = " and ct.dv=0 and ct.km=0"
            If strboloc = "" Then
                strboloc = "Xuất hàng hóa"
            Else
                strboloc = strboloc & "; xuất hàng hóa"
            End If
        ElseIf rdoKhuyenMai.Checked = True Then
            strdv = " and ct.km=1"
            If strboloc = "" Then
                strboloc = "Xuất khuyến mãi"
            Else
                strboloc = strboloc & "; xuất khuyến mãi"
            End If
        Else
            strdv = ""
        End If

        ' A cobLoai text that matches no case leaves dk empty, with the same effect as a failed
        ' check.
        Select Case cobLoai.Text
            Case "Tháng"
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                    Exit Sub
                End If
                ' Month mode compares the stored month and year columns of the header, not the
                ' invoice date.
                dk = " where hd.thang=" & dThang.DateTime.Month & " and hd.nam=" & dThang.DateTime.Year & _
                      strhuy & strdv
                gd = "Tháng " & dThang.Text
            Case "Giai đoạn"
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
                ' DateDiff by month counts calendar-month boundaries, not whole months: a range
                ' inside one calendar month gives 0 and is rejected, while the 28th of one month
                ' to the 2nd of the next gives 1 and passes.
                If DateDiff(DateInterval.Month, dTuThang.DateTime.Date, dDenThang.DateTime.Date) <= 0 Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                    dTuThang.Focus()
                    Exit Sub
                End If

                ' Range mode is the only one that filters on hd.ngayhd; BETWEEN includes both end
                ' dates.
                dk = " WHERE hd.ngayhd BETWEEN '" & _tu & "' and '" & _den & "'" & _
                     strhuy & strdv

                gd = "Từ ngày " & dTuThang.Text & " đến ngày " & dDenThang.Text
            Case "Quý"
                ' Val returns 0 for non-numeric text, which is rejected here; a number above 4
                ' passes this check but matches no case below, so dk stays empty.
                If Val(cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    cobQuy.Focus()
                    Exit Sub
                End If
                ' TryParse is used only as a check; the year text itself is then placed into dk as
                ' typed.
                If Not Integer.TryParse(dNam.Text, Nothing) Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                End If
                ' Each quarter maps to three stored months in the chosen year: quarter 2 gives
                ' months 4 to 6.
                Select Case Val(cobQuy.Text)
                    Case 1
                        dk = " where hd.thang>=1 and hd.thang<= 3 and hd.nam=" & dNam.Text & _
                              strhuy & strdv
                        gd = "Quý 1 năm " & dNam.Text
                    Case 2
                        dk = " where hd.thang>=4 and hd.thang<= 6 and hd.nam=" & dNam.Text & _
                             strhuy & strdv
                        gd = "Quý 2 năm " & dNam.Text
                    Case 3
                        dk = " where hd.thang>=7 and hd.thang<= 9 and hd.nam=" & dNam.Text & _
                             strhuy & strdv
                        gd = "Quý 3 năm " & dNam.Text
                    Case 4
                        dk = " where hd.thang>=10 and hd.thang<= 12 and hd.nam=" & dNam.Text & _
                             strhuy & strdv
                        gd = "Quý 4 năm " & dNam.Text
                End Select

            ' Year mode filters on the year column only, still combined with the deletion and
            ' line-type parts.
            Case "Năm"
                If Not Integer.TryParse(dNam.Text, Nothing) Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                End If
                dk = " where hd.nam=" & dNam.Text & _
                     strhuy & strdv

                gd = "Năm " & dNam.Text
        End Select
    End Sub

    ''' <summary>
    ''' The splash is shown and DoEvents lets it paint before the three blocking queries run on the
    ''' UI thread.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        XemTK()
        ' When XemTK rejects the input, the splash is closed and the grids keep their previous
        ' contents.
        If dk = "" Then
            frmFlash.Close()
            Exit Sub
        End If
        ' All three tabs are reloaded from the same dk on every view, whichever tab is showing.
        ThongKeTheoPhieu()
        ThongKeGroupPhieu()
        ThongKeChiTiet()
        frmFlash.Close()
    End Sub

    ''' <summary>
    ''' cmdIn calls XemTK again so the report's dk and gd reflect the controls at print time; the
    ''' row-count check below looks at the grid as last loaded.
    ''' </summary>
    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        XemTK()
        If dk = "" Then
            Exit Sub
        End If

        ' Title suffix: deleted invoices add a deleted marker; services or promotions add their
        ' own marker, and goods or all lines add none.
        Dim _xoa, _dichvu As String
        If chkXoa.Checked = True Then
            _xoa = " ĐÃ XÓA"
        Else
            _xoa = ""
        End If
        If rdoDichvu.Checked = True Then
            _dichvu = " DỊCH VỤ"
        Else
            If rdoKhuyenMai.Checked = True Then
                _dichvu = " KHUYẾN MÃI"
            Else
                _dichvu = ""
            End If
        End If

        ' The selected tab picks the report: 0 per invoice, 1 items grouped by invoice, 2 per
        ' item; each branch repeats the same steps with its own query and report class.
        Select Case XtraTabControl1.SelectedTabPageIndex
            Case 0
                If GridView1.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If

                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                Application.DoEvents()

                Dim rpThongKeHoaDonXuat As New rpThongKeHoaDonXuat
                rpThongKeHoaDonXuat.lblTuaDe.Text = "THỐNG KÊ HOÁ ĐƠN ĐIỆN TỬ" & _dichvu & _xoa
                'Lấy cấu hình SQL, dữ liệu
                '===================================================================================
                Dim mMsSqlConnectionParameters As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters
                ' The report gets its own data source built from the server, database and login
                ' globals with SQL Server authentication, so it runs its query again instead of
                ' reading the grid's rows.
                mMsSqlConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                Dim mSqlDataSource As DevExpress.DataAccess.Sql.SqlDataSource
                mSqlDataSource = New DevExpress.DataAccess.Sql.SqlDataSource(mMsSqlConnectionParameters)
                'Thiết lập SQL
                '===================================================================================
                Dim mCustomSqlQuery As New DevExpress.DataAccess.Sql.CustomSqlQuery
                ' The query name has to equal the DataMember set below, because the report binds
                ' to the query by that name.
                mCustomSqlQuery.Name = "vThongKeBanRaPhieu"
                ' This SQL duplicates ThongKeTheoPhieu's query, and the report's fields bind to
                ' these aliases, so a change to either query must be made in both.
                Dim _strlenh As String = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], " & _
                                         "ncc.tenkh AS [Khách hàng], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.httt AS [Thanh toán], " & _
                                         "hd.vat, SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], SUM(ct.tt + ct.tt * " & _
                                         "(hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, " & _
                                         "hd.phathanh, hd.thanhtoan, hd.xoa " & _
                                         "FROM dbo.tbl_hoadondientu AS hd INNER JOIN " & _
                                         "dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN " & _
                                         "dbo.tbl_cthddientu AS ct ON hd.id = ct.id" & dk & "GROUP BY hd.sohd, hd.khhd, hd.ngayhd, ncc.tenkh, ncc.diachi, " & _
                                         "ncc.dienthoai, hd.httt, hd.vat, hd.thang, hd.nam, hd.id, " & _
                                         "hd.phathanh, hd.thanhtoan, hd.xoa"

                mCustomSqlQuery.Sql = _strlenh
                mSqlDataSource.Queries.Add(mCustomSqlQuery)
                rpThongKeHoaDonXuat.DataSource = mSqlDataSource
                rpThongKeHoaDonXuat.DataMember = "vThongKeBanRaPhieu"

                rpThongKeHoaDonXuat.lblDonVi.Text = ts_tendonvi
                rpThongKeHoaDonXuat.lblDiaChi.Text = ts_diachidonvi
                rpThongKeHoaDonXuat.lblDienThoai.Text = ts_dienthoaidv
                rpThongKeHoaDonXuat.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                ' The print-date line combines the place-name setting with today's day, month and
                ' year.
                rpThongKeHoaDonXuat.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year

                ' CreateDocument builds the pages before the report is handed to the viewer; the
                ' viewer opens as an MDI child of frmMain with cmdCauHinh disabled, and the splash
                ' closes only after it is shown.
                rpThongKeHoaDonXuat.CreateDocument()
                Dim frm As New frmIn()
                frm.Text = "in thống kê hóa đơn điện tử"
                frm.DocumentViewer1.DocumentSource = rpThongKeHoaDonXuat
                frm.cmdCauHinh.Enabled = False
                frm.MdiParent = frmMain
                frm.Show()
                frm.Focus()
                frmFlash.Close()
                Application.DoEvents()
            ' Same steps for the grouped tab, using the grouped query under the name
            ' "vThongKeBanRaGroupPhieu".
            Case 1
                If GridView2.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If

                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                Application.DoEvents()

                Dim rpThongKeHoaDonXuatGroup As New rpThongKeHoaDonXuatGroup
                rpThongKeHoaDonXuatGroup.lblTuaDe.Text = "THỐNG KÊ HOÁ ĐƠN ĐIỆN TỬ" & _dichvu & _xoa
                'Lấy cấu hình SQL, dữ liệu
                '===================================================================================
                Dim mMsSqlConnectionParameters As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters
                mMsSqlConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                Dim mSqlDataSource As DevExpress.DataAccess.Sql.SqlDataSource
                mSqlDataSource = New DevExpress.DataAccess.Sql.SqlDataSource(mMsSqlConnectionParameters)
                'Thiết lập SQL
                '===================================================================================
                Dim mCustomSqlQuery As New DevExpress.DataAccess.Sql.CustomSqlQuery
                mCustomSqlQuery.Name = "vThongKeBanRaGroupPhieu"
                ' Duplicates ThongKeGroupPhieu's query, including the composite invoice text the
                ' report groups on; keep both in step.
                Dim _strlenh As String = "SELECT hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh AS [Số HĐ], mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, " & _
                        "SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, " & _
                        "SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " & _
                        "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, " & _
                        "hd.nam AS Năm, hd.id, hd.phathanh, hd.thanhtoan, hd.xoa " & _
                        "FROM dbo.tbl_cthddientu AS ct INNER JOIN " & _
                        "dbo.tbl_hoadondientu AS hd ON ct.id = hd.id INNER JOIN " & _
                        "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN " & _
                        "dbo.tbl_khachhang AS KH ON hd.makh = KH.makh " & dk & "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, " & _
                        "hd.nam, hd.id, hd.vat, hd.xoa, hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh, " & _
                        "hd.phathanh, hd.thanhtoan"

                mCustomSqlQuery.Sql = _strlenh
                mSqlDataSource.Queries.Add(mCustomSqlQuery)
                rpThongKeHoaDonXuatGroup.DataSource = mSqlDataSource
                rpThongKeHoaDonXuatGroup.DataMember = "vThongKeBanRaGroupPhieu"

                rpThongKeHoaDonXuatGroup.lblDonVi.Text = ts_tendonvi
                rpThongKeHoaDonXuatGroup.lblDiaChi.Text = ts_diachidonvi
                rpThongKeHoaDonXuatGroup.lblDienThoai.Text = ts_dienthoaidv
                rpThongKeHoaDonXuatGroup.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                rpThongKeHoaDonXuatGroup.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year

                rpThongKeHoaDonXuatGroup.CreateDocument()
                Dim frm As New frmIn()
                frm.Text = "In thống kê hóa đơn điện tử"
                frm.DocumentViewer1.DocumentSource = rpThongKeHoaDonXuatGroup
                frm.cmdCauHinh.Enabled = False
                frm.MdiParent = frmMain
                frm.Show()
                frm.Focus()
                frmFlash.Close()
                Application.DoEvents()
            ' Same steps for the per-item tab, with a goods-sold title instead of the invoice
            ' title.
            Case 2
                If GridView3.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If

                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                Application.DoEvents()

                Dim rpThongKeHoaDonXuatCT As New rpThongKeHoaDonXuatCT
                rpThongKeHoaDonXuatCT.lblTuaDe.Text = "THỐNG KÊ HÀNG HOÁ BÁN RA" & _dichvu & _xoa
                'Lấy cấu hình SQL, dữ liệu
                '===================================================================================
                Dim mMsSqlConnectionParameters As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters
                mMsSqlConnectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                Dim mSqlDataSource As DevExpress.DataAccess.Sql.SqlDataSource
                mSqlDataSource = New DevExpress.DataAccess.Sql.SqlDataSource(mMsSqlConnectionParameters)

                'Thiết lập SQL
                '===================================================================================
                Dim mCustomSqlQuery As New DevExpress.DataAccess.Sql.CustomSqlQuery
                mCustomSqlQuery.Name = "vThongKeBanRaChiTiet"
                ' Duplicates ThongKeChiTiet's query; keep both in step.
                Dim _strlenh As String = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, " & _
                                         "SUM(ct.tt) AS [Tiền chưa Vat], SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " & _
                                         "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, " & _
                                         "hd.nam AS Năm, hd.xoa " & _
                                         "FROM dbo.tbl_cthddientu AS ct INNER JOIN " & _
                                         "dbo.tbl_hoadondientu AS hd ON ct.id = hd.id INNER JOIN " & _
                                         "dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh" & dk & "GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.vat, hd.xoa"

                mCustomSqlQuery.Sql = _strlenh
                mSqlDataSource.Queries.Add(mCustomSqlQuery)
                rpThongKeHoaDonXuatCT.DataSource = mSqlDataSource
                rpThongKeHoaDonXuatCT.DataMember = "vThongKeBanRaChiTiet"

                rpThongKeHoaDonXuatCT.lblDonVi.Text = ts_tendonvi
                rpThongKeHoaDonXuatCT.lblDiaChi.Text = ts_diachidonvi
                rpThongKeHoaDonXuatCT.lblDienThoai.Text = ts_dienthoaidv
                rpThongKeHoaDonXuatCT.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                rpThongKeHoaDonXuatCT.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year

                rpThongKeHoaDonXuatCT.CreateDocument()
                Dim frm As New frmIn()
                frm.Text = "In thống kê hàng hoá bán ra"
                frm.DocumentViewer1.DocumentSource = rpThongKeHoaDonXuatCT
                frm.cmdCauHinh.Enabled = False
                frm.MdiParent = frmMain
                frm.Show()
                frm.Focus()
                frmFlash.Close()
                Application.DoEvents()

        End Select
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes one value through late binding: "A" with row 2 addresses "A2". Since tSheet is
    ''' Object, Range and Value are resolved at run time against the Excel sheet.
    ''' </summary>
    Public Sub Set_Range_Value(ByVal tSheet As Object, ByVal Column_Label As String, ByVal Row_Num As Integer, ByVal tValue As Object)
        Dim _cell As String = Column_Label & Row_Num
        tSheet.Range(_cell).Value = tValue
    End Sub

    ''' <summary>
    ''' Exports the selected tab's grid, then reopens the file in Excel to add a title row and a
    ''' period row above the data. This handler does not call XemTK, so the caption in gd describes
    ''' the last successful view or print, not the controls as they are now.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Select Case XtraTabControl1.SelectedTabPageIndex
            Case 0
                If GridView1.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                Application.DoEvents()
                ' The dialog offers only .xls, the format ExportToXls writes.
                SaveFileDialog1.Filter = "Excel|*.xls"
                SaveFileDialog1.Title = "Chọn đường dẫn lưu file"
                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim path As String = SaveFileDialog1.FileName
                    ' Export
                    GridView1.ExportToXls(path)

                    ' The thread culture is switched to en-US for the Excel automation calls and
                    ' restored right after Save; late-bound Excel calls can fail under some
                    ' non-English cultures.
                    Dim _cultureInfo As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                    System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                    'create new instances of excel
                    Dim oXL, oWB, oWS
                    'start excel and get application object
                    oXL = CreateObject("Excel.Application")
                    oWB = oXL.Workbooks.Open(path)
                    'add table headers going cell by cell
                    oWS = oWB.Worksheets(1)
                    ' Inserting a blank row at 1 pushes the export down and the title goes in A1;
                    ' inserting again at 2 pushes it down once more for the period caption in A2,
                    ' so the exported column headers end up on row 3.
                    oWS.Rows(1).Resize(1).insert()
                    Set_Range_Value(oWS, "A", 1, "THỐNG KÊ HÓA ĐƠN ĐIỆN TỬ")
                    oWS.Rows(2).Resize(1).insert()
                    Set_Range_Value(oWS, "A", 2, gd)

                    oWB.Save()
                    System.Threading.Thread.CurrentThread.CurrentCulture = _cultureInfo
                    frmFlash.Close()
                    MsgBox("Export excel thành công")
                    ' Excel is left running and made visible with the saved workbook open, for the
                    ' user to review; the code never calls Quit.
                    oWS.application.visible = True
                Else
                    frmFlash.Close()
                End If
            ' Same export for the grouped tab, with the same title text as the per-invoice tab.
            Case 1
                If GridView2.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                Application.DoEvents()
                SaveFileDialog1.Filter = "Excel|*.xls"
                SaveFileDialog1.Title = "Chọn đường dẫn lưu file"
                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim path As String = SaveFileDialog1.FileName
                    ' Export
                    GridView2.ExportToXls(path)

                    Dim _cultureInfo As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                    System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                    'create new instances of excel
                    Dim oXL, oWB, oWS
                    'start excel and get application object
                    oXL = CreateObject("Excel.Application")
                    oWB = oXL.Workbooks.Open(path)
                    'add table headers going cell by cell
                    oWS = oWB.Worksheets(1)
                    oWS.Rows(1).Resize(1).insert()
                    Set_Range_Value(oWS, "A", 1, "THỐNG KÊ HÓA ĐƠN ĐIỆN TỬ")
                    oWS.Rows(2).Resize(1).insert()
                    Set_Range_Value(oWS, "A", 2, gd)

                    oWB.Save()
                    System.Threading.Thread.CurrentThread.CurrentCulture = _cultureInfo
                    frmFlash.Close()
                    MsgBox("Export excel thành công")
                    oWS.application.visible = True
                Else
                    frmFlash.Close()
                End If
            ' Same export for the per-item tab, with a detail title in A1.
            Case 2
                If GridView3.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                Application.DoEvents()
                SaveFileDialog1.Filter = "Excel|*.xls"
                SaveFileDialog1.Title = "Chọn đường dẫn lưu file"
                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim path As String = SaveFileDialog1.FileName
                    ' Export
                    GridView3.ExportToXls(path)

                    Dim _cultureInfo As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                    System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                    'create new instances of excel
                    Dim oXL, oWB, oWS
                    'start excel and get application object
                    oXL = CreateObject("Excel.Application")
                    oWB = oXL.Workbooks.Open(path)
                    'add table headers going cell by cell
                    oWS = oWB.Worksheets(1)
                    oWS.Rows(1).Resize(1).insert()
                    Set_Range_Value(oWS, "A", 1, "THỐNG KÊ CHI TIẾT HÓA ĐƠN ĐIỆN TỬ")
                    oWS.Rows(2).Resize(1).insert()
                    Set_Range_Value(oWS, "A", 2, gd)

                    oWB.Save()
                    System.Threading.Thread.CurrentThread.CurrentCulture = _cultureInfo
                    frmFlash.Close()
                    MsgBox("Export excel thành công")
                    oWS.application.visible = True
                Else
                    frmFlash.Close()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Data rows have row handles from 0 up, shown as 1-based numbers, so handle 0 shows "1";
    ''' negative handles keep their default indicator text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim _rowhandle As Integer = e.RowHandle
        If _rowhandle >= 0 Then
            _rowhandle = _rowhandle + 1
            e.Info.DisplayText = _rowhandle.ToString
        End If
    End Sub

    ''' <summary>
    ''' In this grouped view, group rows have negative handles and get no number; item rows are
    ''' numbered by handle, not by their position inside each group.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim _rowhandle As Integer = e.RowHandle
        If _rowhandle >= 0 Then
            _rowhandle = _rowhandle + 1
            e.Info.DisplayText = _rowhandle.ToString
        End If
    End Sub

    ''' <summary>
    ''' Same numbering as the other two grids.
    ''' </summary>
    Private Sub GridView3_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView3.CustomDrawRowIndicator
        Dim _rowhandle As Integer = e.RowHandle
        If _rowhandle >= 0 Then
            _rowhandle = _rowhandle + 1
            e.Info.DisplayText = _rowhandle.ToString
        End If
    End Sub

    ''' <summary>
    ''' Builds its own dk with unprefixed thang and nam, because the header query reads one table
    ''' with no alias. This overwrites the shared dk, so after a check dk no longer holds XemTK's
    ''' filter until XemTK runs again.
    ''' </summary>
    Private Sub cmdKienTra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdKienTra.Click
        '========================================================================================================
        'Kiểm tra hoá đơn sai số giữa HĐ và giữa CT
        '========================================================================================================
        Dim ho As New ClsDuLieu
        Select Case cobLoai.Text
            Case "Tháng"
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                    Exit Sub
                End If
                ' Month mode uses only the stored month and year; the line-type filter is not used
                ' here.
                dk = " where thang=" & dThang.DateTime.Month & " and nam=" & dThang.DateTime.Year
            Case "Giai đoạn"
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
                If DateDiff(DateInterval.Month, dTuThang.DateTime.Date, dDenThang.DateTime.Date) <= 0 Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                    dTuThang.Focus()
                    Exit Sub
                End If

                ' The range is compared as month and year pairs. Tracing month 11 of year Y to
                ' month 2 of Y+1: month 12 of Y passes the first half through thang >= 11 with nam
                ' >= Y and the second through thang > 2 with nam < Y+1; month 1 of Y+1 passes the
                ' first half through thang < 11 with nam > Y and the second through thang <= 2
                ' with nam <= Y+1.
                dk = " where ((thang < " & dTuThang.DateTime.Month & " AND nam > " & dTuThang.DateTime.Year & ") or " & _
                    "(thang >= " & dTuThang.DateTime.Month & " AND nam >= " & dTuThang.DateTime.Year & ")) and " & _
                    "((thang <= " & dDenThang.DateTime.Month & " AND nam < =" & dDenThang.DateTime.Year & ") or " & _
                    "(thang > " & dDenThang.DateTime.Month & " AND nam < " & dDenThang.DateTime.Year & "))"
            Case "Quý"
                If Val(cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    cobQuy.Focus()
                    Exit Sub
                End If
                If Not Integer.TryParse(dNam.Text, Nothing) Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                End If
                Select Case Val(cobQuy.Text)
                    Case 1
                        dk = " where thang>=1 and thang<= 3 and nam=" & dNam.Text
                    Case 2
                        dk = " where thang>=4 and thang<= 6 and nam=" & dNam.Text
                    Case 3
                        dk = " where thang>=7 and thang<= 9 and nam=" & dNam.Text
                    Case 4
                        dk = " where thang>=10 and thang<= 12 and nam=" & dNam.Text
                End Select

            Case "Năm"
                If Not Integer.TryParse(dNam.Text, Nothing) Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                End If
                dk = " where nam=" & dNam.Text
        End Select

        ' The result label is cleared before the scan, so an empty label after the loop means no
        ' mismatches were found.
        lblKiemTra.Text = ""
        ' In this check the box limits headers to phathanh=1; it does not test xoa as XemTK does.
        If chkXoa.Checked = True Then
            dk = dk & " and phathanh=1"
        End If

        Dim strhd, strct As String
        'Lấy thông tin hoá đơn 
        strhd = "SELECT id, tienchuav, sohd, tiencov, tienv, thang, nam FROM dbo.tbl_hoadondientu" & dk
        Dim dt_mhd As SqlDataReader
        ' Reads id, stored pre-VAT total and the other header columns; only columns 0 and 1 are
        ' used below.
        dt_mhd = ho.ExeCuteReader(strhd)
        Dim dt_mct As SqlDataReader
        ' For each header a second query runs while the header reader is still open; HAVING
        ' returns a row only when the rounded detail sum differs from the header's total, so a
        ' successful Read means a mismatch.
        Do While dt_mhd.Read()
            ' Replace turns a decimal comma from the current culture's number formatting into a
            ' dot so the SQL literal parses: 1500,5 becomes 1500.5. Whole-number totals have no
            ' separator and pass through unchanged.
            strct = "SELECT id, ROUND(SUM(tt), 0) AS TT FROM dbo.tbl_cthddientu GROUP BY id HAVING (id = " & dt_mhd.GetValue(0) & _
                    ") AND (ROUND(SUM(tt), 0) <> " & Replace(dt_mhd.GetValue(1), ",", ".") & ")"
            dt_mct = ho.ExeCuteReader(strct)
            If dt_mct.Read() Then
                If lblKiemTra.Text = "" Then
                    ' Each mismatch is written as "id: [header total:detail total]", for example
                    ' "15: [1000:999]", with "; " between entries.
                    lblKiemTra.Text = dt_mhd.GetValue(0) & ": [" & dt_mhd.GetValue(1) & ":" & dt_mct.GetValue(1) & "]"
                Else
                    lblKiemTra.Text = lblKiemTra.Text & "; " & dt_mhd.GetValue(0) & ": [" & dt_mhd.GetValue(1) & ":" & dt_mct.GetValue(1) & "]"
                End If

            End If
            ' The detail reader is closed on every pass, before the next header's query opens a
            ' new one.
            dt_mct.Close()
        Loop
        ' The header reader is closed only after all rows have been checked.
        dt_mhd.Close()
        ' When nothing mismatched, the label states that no invoice differs from its details, so
        ' an empty label is never left after a completed check.
        If lblKiemTra.Text = "" Then
            lblKiemTra.Text = "Không tìm thấy HĐ lệch tiền so với CT"
        End If
        MsgBox("Đã kiểm tra xong")
    End Sub
End Class
