' Builds period statistics from header rows in tbl_hoadonxuat and detail rows in tbl_cthdxuat, and
' shows them in three grids: one row per header, detail lines grouped by header, and totals per
' item. The Xem button runs XemTK, which turns the period, chkXoa and radio choices into the
' shared WHERE fragment dk and the captions gd and strboloc. It then calls the three ThongKe
' methods, and each splices dk into its SELECT and binds a new DataView. Printing and Excel export
' act on the selected tab, and the check button compares each header's tienchuav with its detail
' total. XemTK must run first, because every query reads dk.
Imports System.Data.SqlClient

Public Class frmThongKeHDBan
    ''' <summary>
    ''' Each ThongKe method replaces all three with new instances. After a Xem run they therefore
    ''' refer to the last query run, the per-item one, while each grid keeps its own DataView
    ''' through its DataSource.
    ''' </summary>
    Dim dt_table As New DataTable    'Duoc chon dua tren tablename
    Dim dt_view As New DataView      'Duoc chon boi RowFilter
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' dk is the WHERE fragment shared by every query. It starts with a space so it can follow a
    ''' table name directly, and an empty dk after XemTK means the input was rejected. gd is the
    ''' period caption for report and Excel headings, and strboloc is the filter caption for
    ''' reports. strhuy and strdv are the xoa and dv/km conditions that XemTK appends to dk.
    ''' </summary>
    Dim gd, dk, strdv, strxoa, strhuy, strnhanvien, strthanhtoan, strloaihang, strboloc As String

    ''' <summary>
    ''' The user's font is applied to the three grids' appearance states, the labels, pickers, tab
    ''' control and buttons only when ts_fontName is set. The focus colours and the button layout
    ''' below are applied every time.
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
            dNam.Font = ts_myFont
            dNam.Properties.AppearanceDisabled.Font = ts_myFont
            dNam.Properties.AppearanceDropDown.Font = ts_myFont
            dNam.Properties.AppearanceFocused.Font = ts_myFont

            XtraTabControl1.Font = ts_myFont
            XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            ' The active tab header gets a bold font built from ts_fontNamerp and ts_fontsizerp
            ' rather than from ts_myFont, so its face and size can differ from the other headers.
            XtraTabControl1.AppearancePage.HeaderActive.Font = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Bold)
            tabTheoHoaDon.Font = ts_myFont
            tabGrupPhieu.Font = ts_myFont
            tabTheoHang.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdExcel.Font = ts_myFont
            cmdKienTra.Font = ts_myFont
            cmdThoat.Font = ts_myFont
            rdoDichVu.Font = ts_myFont
            rdoHangHoa.Font = ts_myFont
            rdoKhuyenMai.Font = ts_myFont
            rdoTatCa.Font = ts_myFont
            chkXoa.Font = ts_myFont
        End If
        ' These lines sit outside the If, so the focused-row and focused-editor colours apply even
        ' when no custom font is configured.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView3.Appearance.FocusedRow.BackColor = ts_colorGrid
        cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText
        dNam.Properties.AppearanceFocused.BackColor = ts_colorText
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenThang.Properties.AppearanceFocused.BackColor = ts_colorText
        chkXoa.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Chains the buttons edge to edge from cmdXem's position: each Left is the previous
        ' button's Left plus its Width. For example, cmdXem at 10 with width 80 puts cmdIn at 90.
        ' lblKiemTra follows cmdThoat.
        cmdIn.Left = cmdXem.Left + cmdXem.Width
        cmdExcel.Left = cmdIn.Left + cmdIn.Width
        cmdKienTra.Left = cmdExcel.Left + cmdExcel.Width
        cmdThoat.Left = cmdKienTra.Left + cmdKienTra.Width
        lblKiemTra.Left = cmdThoat.Left + cmdThoat.Width
        ' Places dNam just right of cobQuy and sizes it so the pair spans cobLoai's width; with
        ' cobLoai 200 wide and cobQuy 60 wide, dNam gets 140.
        dNam.Left = cobQuy.Left + cobQuy.Width
        dNam.Width = cobLoai.Width - cobQuy.Width
    End Sub
    ''' <summary>
    ''' cobLoai_KeyDown, cobLoai_SelectedIndexChanged, XemTK and cmdKienTra all match these four
    ''' captions as literal strings, so renaming one means changing it in all four places. The first
    ''' item is preselected as the default period type.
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
    ''' Adds the quarters as the integers 1 to 4 without selecting one. The value is chosen in
    ''' cobLoai_SelectedIndexChanged and read back with Val, and XemTK builds a condition only for
    ''' these four values.
    ''' </summary>
    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)
    End Sub
    ''' <summary>
    ''' Fills dNam with the 21 years from ten before to ten after the current year, so current year
    ''' Y gives Y-10 through Y+10. It preselects the current year, which LoadThang then reads.
    ''' </summary>
    Private Sub LoadNam()
        dNam.Properties.Items.Clear()
        Dim i, d, luu As Integer
        d = Now.Date.Year
        luu = d - 10
        For i = luu To d + 10
            dNam.Properties.Items.Add(i)
        Next
        dNam.Text = d
    End Sub
    ''' <summary>
    ''' namA holds the year read from dNam. The list runs from the year before to the year after,
    ''' 36 entries, so 2024 gives 01/2023 through 12/2025. The current month is preselected in
    ''' dNam's year.
    ''' </summary>
    Private Sub LoadThang()
        dThang.Properties.Items.Clear()
        Dim i, d, e, namA As Integer
        Dim t As String
        Dim homNay As Date = Now
        ' Pads the month to two digits so every entry has the fixed MM/yyyy shape that XemTK and
        ' cmdKienTra cut apart with Left(2) and Right(4); month 3 gives "03/" followed by dNam's
        ' year.
        If homNay.Month < 10 Then
            t = "0" & homNay.Month & "/" & dNam.Text
        Else
            t = homNay.Month & "/" & dNam.Text
        End If

        ' Relies on dNam.Text converting to an Integer. Load calls this after LoadNam has set the
        ' current year, and dNam_SelectedIndexChanged only calls it after Integer.TryParse
        ' succeeds.
        namA = dNam.Text

        d = namA - 1
        e = namA + 1

        For i = d To e
            For j = 1 To 12
                If j < 10 Then
                    dThang.Properties.Items.Add("0" & j & "/" & i)
                Else
                    dThang.Properties.Items.Add(j & "/" & i)
                End If
            Next
        Next
        ' When dNam.Text is a plain year, the preselected value matches one of the added items,
        ' because namA is the middle of the three years listed.
        dThang.Text = t
    End Sub

    Private Sub frmThongKeHDBan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' LoadNam must run before LoadThang, because LoadThang reads dNam.Text to build the month
    ''' list. The first tab is shown and focus ends on cmdXem.
    ''' </summary>
    Private Sub frmThongKeHDBan_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadQuy()
        LoadLoai()
        LoadNam()
        LoadThang()
        XtraTabControl1.SelectedTabPageIndex = 0
        cmdXem.Select()
    End Sub

    ''' <summary>
    ''' Enter jumps to the first input that the chosen period type uses, matching the same literal
    ''' captions as LoadLoai; any other text leaves focus where it is.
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
    ''' Enables only the inputs that XemTK reads for the chosen period type. For "Giai đoạn", "Quý"
    ''' and "Năm" it also resets those inputs to defaults based on today, while "Tháng" keeps
    ''' dThang's current value.
    ''' </summary>
    Private Sub cobLoai_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cobLoai.SelectedIndexChanged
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
                ' The range defaults to today through the same day next month. DateAdd clamps to
                ' the last valid day, so a start on day 31 of a month followed by a 30-day month
                ' ends on day 30.
                dTuThang.EditValue = Now.Date
                dDenThang.EditValue = DateAdd(DateInterval.Month, 1, dTuThang.EditValue)
            Case "Quý"
                dThang.Enabled = False
                cobQuy.Enabled = True
                dNam.Enabled = True
                dTuThang.Enabled = False
                dDenThang.Enabled = False
                ' Picks the current quarter from today's month: months 1-3 give 1, 4-6 give 2, 7-9
                ' give 3 and 10-12 give 4, so month 8 selects quarter 3. dNam is then reset to the
                ' current year.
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

    ''' <summary>
    ''' Enter walks forward through the inputs: cobQuy goes to dNam, dTuThang goes to dDenThang, and
    ''' dNam, dThang and dDenThang go to cmdXem.
    ''' </summary>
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
    ''' Fills GridView1 with one row per header; the joined detail rows are grouped by all header
    ''' and customer columns, so the three money columns are per-header totals. With rdoKhuyenMai
    ''' checked, the query also joins tbl_tonkhohd through ct.idtk. Lines with km = 1 are then
    ''' valued at k.dongia * ct.sl with no VAT, and only lines with a matching tbl_tonkhohd row are
    ''' counted. Otherwise VAT is ct.tt * hd.vat / 100, so tt 1,000,000 at vat 10 gives 100,000 VAT
    ''' and 1,100,000 with VAT.
    ''' </summary>
    Private Sub ThongKeTheoPhieu()
        Dim SQL As String
        If rdoKhuyenMai.Checked = True Then
            SQL = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], ncc.tenkh AS [Khách hàng], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.httt AS [Thanh toán], hd.vat, " _
    & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa Vat], " _
    & "SUM(CASE WHEN ct.km = 1 THEN 0 ELSE ct.tt * (hd.vat / 100) END) AS [Tiền Vat], " _
    & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt + ct.tt * (hd.vat / 100) END) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xoa " _
    & "FROM dbo.tbl_hoadonxuat AS hd INNER JOIN dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN dbo.tbl_cthdxuat AS ct ON hd.id = ct.id INNER JOIN dbo.tbl_tonkhohd AS k ON ct.idtk = k.id " & dk & " GROUP BY hd.sohd, hd.khhd, hd.ngayhd, ncc.tenkh, ncc.diachi, ncc.dienthoai, hd.httt, hd.vat, hd.thang, hd.nam, hd.id, hd.xoa"
        Else
            ' dk is glued straight onto ct.id with no separator, which works only because every dk
            ' that XemTK builds begins with " WHERE". GROUP BY must list every non-aggregated
            ' SELECT column.
            SQL = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], ncc.tenkh AS [Khách hàng], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.httt AS [Thanh toán], hd.vat, " _
   & "SUM(ct.tt) AS [Tiền chưa Vat], " _
   & "SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " _
   & "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xoa " _
   & "FROM dbo.tbl_hoadonxuat AS hd INNER JOIN dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN dbo.tbl_cthdxuat AS ct ON hd.id = ct.id" & dk & " GROUP BY hd.sohd, hd.khhd, hd.ngayhd, ncc.tenkh, ncc.diachi, ncc.dienthoai, hd.httt, hd.vat, hd.thang, hd.nam, hd.id, hd.xoa"

        End If
        ' Fill opens and closes the connection on its own, and any SQL error propagates out of
        ' this method to cmdXem_Click.
        dt_adapter = New SqlDataAdapter(SQL, connectstring)
        ' Fill trong table dua tren select command. Neu khong chi dinh table name luc contrusctor thi no se duoc dat ten la "Table" mac dinh
        dt_table = New DataTable("vThongKeBanRaPhieu")
        dt_adapter.Fill(dt_table)

        ' The grid's columns are addressed by position below, so they must follow the SELECT list
        ' order: 0 Số HĐ through 10 Tiền có Vat, then 11 Tháng, 12 Năm, 13 id and 14 xoa, which
        ' are hidden. Adding or reordering a SELECT column shifts every index here and the For
        ' loop bound.
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        GridView1.Columns(11).Visible = False
        GridView1.Columns(12).Visible = False
        GridView1.Columns(13).Visible = False
        GridView1.Columns(14).Visible = False

        ' Sets substring matching for the auto-filter row on all 15 columns; the upper bound 14
        ' must equal the last column index of the SELECT.
        For item = 0 To 14
            GridView1.Columns(item).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' Ngày HĐ shows as day/month/year. The money columns 8 to 10 use n0, which rounds to whole
        ' units and uses group separators from the current culture, so 1234567.6 shows as
        ' 1,234,568 under en-US.
        GridView1.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(9).DisplayFormat.FormatString = "n0"
        GridView1.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(10).DisplayFormat.FormatString = "n0"
        GridView1.Columns(10).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Footer sums for the three money columns, formatted like the cells. They total the rows
        ' the view currently shows, so the auto-filter narrows them too.
        GridView1.Columns(8).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(8).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(10).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(10).SummaryItem.DisplayFormat = "{0:n0}"

        ' Widths are set only for the visible columns 0 to 10; the hidden columns keep their
        ' defaults.
        GridView1.Columns(0).Width = 100
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 120
        GridView1.Columns(3).Width = 250
        GridView1.Columns(4).Width = 250
        GridView1.Columns(5).Width = 100
        GridView1.Columns(6).Width = 100
        GridView1.Columns(7).Width = 50
        GridView1.Columns(8).Width = 100
        GridView1.Columns(9).Width = 100
        GridView1.Columns(10).Width = 100

        'Gan Repository item cho cot
        Me.GridView1.Columns(3).ColumnEdit = Me.RepositoryItemMemoEdit1
        ' Like column 3 above, column 4 (Địa chỉ) uses RepositoryItemMemoEdit1, so long addresses
        ' are shown in a memo editor.
        Me.GridView1.Columns(4).ColumnEdit = Me.RepositoryItemMemoEdit1
    End Sub
    ''' <summary>
    ''' Fills GridView2 with one row per header, item, unit and unit price, so the same item at two
    ''' prices on one header gives two rows. The Số HĐ column is a composed label: sohd, then "ngày
    ''' hoá đơn", then ngayhd in dd/mm/yyyy (CONVERT style 103), then the customer name. That label
    ''' is the grouping key set below. In the rdoKhuyenMai variant the price for km = 1 lines is
    ''' k.dongia, and the same CASE is repeated in GROUP BY because SQL Server requires every
    ''' non-aggregated SELECT expression to be grouped.
    ''' </summary>
    Private Sub ThongKeGroupPhieu()
        Dim SQL As String
        If rdoKhuyenMai.Checked = True Then
            SQL = "SELECT hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh AS [Số HĐ], mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, " _
      & "SUM(ct.sl) AS SL, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END AS ĐG, hd.vat,  " _
      & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa Vat],  " _
      & " SUM(CASE WHEN ct.km = 1 THEN 0 ELSE ct.tt * (hd.vat / 100) END) AS [Tiền Vat], " _
      & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt + ct.tt * (hd.vat / 100) END) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xoa " _
      & "FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_khachhang AS KH ON hd.makh = KH.makh INNER JOIN dbo.tbl_tonkhohd AS k ON ct.idtk = k.id " & dk & " GROUP BY mh.mamh, mh.tenmh, ct.dvt, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END, hd.thang, hd.nam, hd.id, hd.vat, hd.xoa, hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh"
        Else
            ' The column order here fixes the indexes used below: 0 Số HĐ, 1 Mã hàng, 2 Tên hàng,
            ' 3 ĐVT, 4 SL, 5 ĐG, 6 vat and 7-9 the money columns. Columns 10-13 are Tháng, Năm, id
            ' and xoa, which are hidden.
            SQL = "SELECT hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh AS [Số HĐ], mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, " _
   & "SUM(ct.tt) AS [Tiền chưa Vat], " _
   & "SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " _
   & "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xoa " _
   & "FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_khachhang AS KH ON hd.makh = KH.makh " & dk & " GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.id, hd.vat, hd.xoa, hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh"

        End If
        dt_adapter = New SqlDataAdapter(SQL, connectstring)
        ' Fill trong table dua tren select command. Neu khong chi dinh table name luc contrusctor thi no se duoc dat ten la "Table" mac dinh
        dt_table = New DataTable("vThongKeBanRaGroupPhieu")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        GridView2.Columns(10).Visible = False
        GridView2.Columns(11).Visible = False
        GridView2.Columns(12).Visible = False
        GridView2.Columns(13).Visible = False

        ' The bound 13 is the last column index of this SELECT, which has 14 columns.
        For item = 0 To 13
            GridView2.Columns(item).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' SL and ĐG (4 and 5) and the money columns 7 to 9 get n0, while vat (6) keeps its raw
        ' display.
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

        ' Grouping by the composed Số HĐ text puts each header's lines under one group row. Two
        ' headers with the same number, date and customer would merge into one group.
        GridView2.Columns("Số HĐ").GroupIndex = 0
        ' Three group sums, one per money column, give each header's totals next to its lines.
        Dim grupitem1 As New DevExpress.XtraGrid.GridGroupSummaryItem
        Dim grupitem2 As New DevExpress.XtraGrid.GridGroupSummaryItem
        Dim grupitem3 As New DevExpress.XtraGrid.GridGroupSummaryItem
        grupitem1.FieldName = "Tiền chưa Vat"
        grupitem2.FieldName = "Tiền Vat"
        grupitem3.FieldName = "Tiền có Vat"
        grupitem1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        grupitem2.SummaryType = DevExpress.Data.SummaryItemType.Sum
        grupitem3.SummaryType = DevExpress.Data.SummaryItemType.Sum
        grupitem1.DisplayFormat = "{0:n0}"
        grupitem2.DisplayFormat = "{0:n0}"
        grupitem3.DisplayFormat = "{0:n0}"
        ' ShowInGroupColumnFooter ties each sum to its own column, so the value is drawn under
        ' that column in the group footer.
        grupitem1.ShowInGroupColumnFooter = GridView2.Columns("Tiền chưa Vat")
        grupitem2.ShowInGroupColumnFooter = GridView2.Columns("Tiền Vat")
        grupitem3.ShowInGroupColumnFooter = GridView2.Columns("Tiền có Vat")
        ' Clearing first matters because cmdXem can run this method many times; without it, each
        ' run would add three more group summaries to the same view.
        GridView2.GroupSummary.Clear()
        GridView2.GroupSummary.Add(grupitem1) 'Đưa vào Grouprow
        GridView2.GroupSummary.Add(grupitem2) 'Đưa vào Grouprow
        GridView2.GroupSummary.Add(grupitem3) 'Đưa vào Grouprow
        ' Groups start collapsed after grouping, so they are expanded to show the detail lines at
        ' once.
        GridView2.ExpandAllGroups()

        ' Column 2 (Tên hàng) is the widest at 500 and is given RepositoryItemMemoEdit2 after the
        ' widths are set.
        GridView2.Columns(0).Width = 100
        GridView2.Columns(1).Width = 100
        GridView2.Columns(2).Width = 500
        GridView2.Columns(3).Width = 100
        GridView2.Columns(4).Width = 80
        GridView2.Columns(5).Width = 80
        GridView2.Columns(6).Width = 50
        GridView2.Columns(7).Width = 120
        GridView2.Columns(8).Width = 100
        GridView2.Columns(9).Width = 120

        'Gan Repository item cho cot
        Me.GridView2.Columns(2).ColumnEdit = Me.RepositoryItemMemoEdit2
    End Sub
    ''' <summary>
    ''' Fills GridView3 with totals per item, unit, unit price, month, year, vat rate and xoa, with
    ''' no header key. Sales of one item at one price within a month therefore merge: quantities 2
    ''' and 3 on two headers give one row with SL 5. A period covering several months yields one row
    ''' per item per month, and a different price or VAT rate starts a new row. The rdoKhuyenMai
    ''' variant values km = 1 lines from tbl_tonkhohd, as the other two methods do.
    ''' </summary>
    Private Sub ThongKeChiTiet()
        Dim SQL As String
        If rdoKhuyenMai.Checked = True Then
            SQL = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END AS ĐG, hd.vat, " _
     & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa Vat], " _
     & "SUM(CASE WHEN ct.km = 1 THEN 0 ELSE ct.tt * (hd.vat / 100) END) AS [Tiền Vat], " _
     & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt + ct.tt * (hd.vat / 100) END) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.xoa " _
     & "FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_tonkhohd AS k ON ct.idtk = k.id " & dk & " GROUP BY mh.mamh, mh.tenmh, ct.dvt, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END, hd.thang, hd.nam, hd.vat, hd.xoa"
        Else
            ' Here too dk is appended right after mh.mamh and relies on its leading space. The
            ' column order gives 0 Mã hàng to 8 Tiền có Vat, then the hidden 9 Tháng, 10 Năm and
            ' 11 xoa.
            SQL = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, " _
   & "SUM(ct.tt) AS [Tiền chưa Vat], " _
   & "SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " _
   & "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.xoa " _
   & "FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh" & dk & " GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.vat, hd.xoa"
        End If
        dt_adapter = New SqlDataAdapter(SQL, connectstring)
        ' Fill trong table dua tren select command. Neu khong chi dinh table name luc contrusctor thi no se duoc dat ten la "Table" mac dinh
        dt_table = New DataTable("vThongKeBanRaChiTiet")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv3.DataSource = dt_view

        GridView3.Columns(9).Visible = False
        GridView3.Columns(10).Visible = False
        GridView3.Columns(11).Visible = False

        ' The bound 11 matches the 12 columns of this SELECT, which, unlike the other two, has no
        ' id column.
        For item = 0 To 11
            GridView3.Columns(item).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' SL and ĐG (3 and 4) and the money columns 6 to 8 are formatted n0, and the money columns
        ' get footer sums.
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

        ' Column 1 (Tên hàng) is the widest at 500 and is later given RepositoryItemMemoEdit3.
        GridView3.Columns(0).Width = 100
        GridView3.Columns(1).Width = 500
        GridView3.Columns(2).Width = 100
        GridView3.Columns(3).Width = 80
        GridView3.Columns(4).Width = 100
        GridView3.Columns(5).Width = 50
        GridView3.Columns(6).Width = 120
        GridView3.Columns(7).Width = 100
        GridView3.Columns(8).Width = 120


        'Gan Repository item cho cot
        Me.GridView3.Columns(1).ColumnEdit = Me.RepositoryItemMemoEdit3
    End Sub
    ''' <summary>
    ''' Builds the shared WHERE clause dk, the period caption gd and the filter caption strboloc
    ''' from the controls. On a failed check it exits with dk empty, and the callers stop.
    ''' </summary>
    Private Sub XemTK()
        ' ngaydau and ngaychuan become month-first MM/dd/yyyy strings for the range start and end,
        ' so day 5 of month 3 becomes "03/05/" plus the year. They are computed on every call but
        ' used only by the "Giai đoạn" case.
        Dim ngay, thang, ngaychuan, ngaydau As String
        ' dk is cleared first so that any early Exit Sub, or a cobLoai text that matches no case,
        ' leaves dk empty. That is how cmdXem_Click and cmdIn_Click know to stop.
        dk = ""
        If dTuThang.DateTime.Day < 10 Then
            ngaydau = "0" & dTuThang.DateTime.Day
        Else
            ngaydau = dTuThang.DateTime.Day
        End If
        If dTuThang.DateTime.Month < 10 Then
            thang = "0" & dTuThang.DateTime.Month
        Else
            thang = dTuThang.DateTime.Month
        End If

        ' ngaydau held the padded day until here; it is now overwritten with the full start date,
        ' reusing thang for the month.
        ngaydau = thang & "/" & ngaydau & "/" & dTuThang.DateTime.Year

        If dDenThang.DateTime.Day < 10 Then
            ngay = "0" & dDenThang.DateTime.Day
        Else
            ngay = dDenThang.DateTime.Day
        End If
        If dDenThang.DateTime.Month < 10 Then
            thang = "0" & dDenThang.DateTime.Month
        Else
            thang = dDenThang.DateTime.Month
        End If
        ngaychuan = thang & "/" & ngay & "/" & dDenThang.DateTime.Year

        ' chkXoa picks which rows are counted: hd.xoa = 1 when checked and hd.xoa = 0 otherwise,
        ' so a run shows one set or the other. strboloc starts as HOÁ ĐƠN XOÁ or empty.
        If chkXoa.Checked Then
            strhuy = " and hd.xoa=1"
            strboloc = "HOÁ ĐƠN XOÁ"
        Else
            strhuy = " and hd.xoa=0"
            strboloc = ""
        End If
        ' The radios map to detail filters: rdoDichVu gives dv = 1 and km = 0, rdoHangHoa gives dv
        ' = 0 and km = 0, rdoKhuyenMai gives km = 1, and anything else gives km = 0 with any dv.
        ' strdv is never empty. The ThongKe queries check the same radio to switch to their
        ' tbl_tonkhohd variant for the km = 1 case.
        If rdoDichVu.Checked = True Then
            strdv = " and ct.dv=1 and ct.km=0"
            ' With chkXoa checked the caption is extended instead of replaced, so HOÁ ĐƠN XOÁ plus
            ' rdoHangHoa gives "HOÁ ĐƠN XOÁ - HÀNG HOÁ". The DỊCH VỤ branch joins with "; "
            ' instead.
            If strboloc = "" Then
                strboloc = "HOÁ ĐƠN XUẤT DỊCH VỤ"
            Else
                strboloc = strboloc & "; DỊCH VỤ"
            End If
        Else
            If rdoHangHoa.Checked = True Then
                strdv = " and ct.dv=0 and ct.km=0"
                If strboloc = "" Then
                    strboloc = "HOÁ ĐƠN XUẤT HÀNG HOÁ"
                Else
                    strboloc = strboloc & " - HÀNG HOÁ"
                End If
            Else
                If rdoKhuyenMai.Checked = True Then
                    strdv = " and ct.km=1"
                    If strboloc = "" Then
                        strboloc = "HOÁ ĐƠN XUẤT KHUYẾN MÃI"
                    Else
                        strboloc = strboloc & " - KHUYẾN MÃI"
                    End If
                Else
                    strdv = " and ct.km=0"
                    If strboloc = "" Then
                        strboloc = "HÓ ĐƠN XUẤT HÀNG HOÁ DỊCH VỤ"
                    Else
                        strboloc = strboloc & " - HÀNG HOÁ DỊCH VỤ"
                    End If
                End If
            End If
        End If
        ' Only the four literal captions from LoadLoai build a condition. Any other text leaves dk
        ' empty and gd unchanged, so the callers stop without a message.
        Select Case cobLoai.Text
            Case "Tháng"
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                    Exit Sub
                End If
                ' dThang.Text is MM/yyyy, so Left 2 is the month and Right 4 the year: "07/" plus
                ' year Y gives hd.thang=7 and hd.nam=Y. Val yields 0 for non-numeric text, and
                ' that 0 is used as is.
                dk = " WHERE hd.thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and hd.nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & strhuy & strdv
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
                ' DateDiff in days rejects an end before the start but allows a one-day range
                ' where both are the same date.
                If DateDiff(DateInterval.Day, dTuThang.DateTime.Date, dDenThang.DateTime.Date) < 0 Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                    dTuThang.Focus()
                    Exit Sub
                End If
                ' BETWEEN includes both ends. The literals are month-first, which SQL Server reads
                ' as month/day under the mdy date format.
                dk = " WHERE hd.ngayhd BETWEEN '" & ngaydau & "' and '" & ngaychuan & "'" & strhuy & strdv
                gd = "Từ ngày " & dTuThang.Text & " đến ngày " & dDenThang.Text
            Case "Quý"
                ' Only the values 1 to 4 get a condition below; a larger value passes this check
                ' but matches no Case, which leaves dk empty.
                If Val(cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    cobQuy.Focus()
                    Exit Sub
                End If
                ' TryParse serves only as a check; the text itself, not a parsed number, is
                ' spliced into dk.
                If Not Integer.TryParse(dNam.Text, Nothing) Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                End If
                ' Maps the quarter to a month range within one year, so quarter 3 gives hd.thang 7
                ' to 9.
                Select Case Val(cobQuy.Text)
                    Case 1
                        dk = " WHERE (hd.thang>=1 and hd.thang<= 3) and hd.nam=" & dNam.Text & strhuy & strdv
                        gd = "Quý 1 năm " & dNam.Text
                    Case 2
                        dk = " WHERE (hd.thang>=4 and hd.thang<= 6) and hd.nam=" & dNam.Text & strhuy & strdv
                        gd = "Quý 2 năm " & dNam.Text
                    Case 3
                        dk = " WHERE (hd.thang>=7 and hd.thang<= 9) and hd.nam=" & dNam.Text & strhuy & strdv
                        gd = "Quý 3 năm " & dNam.Text
                    Case 4
                        dk = " WHERE (hd.thang>=10 and hd.thang<= 12) and hd.nam=" & dNam.Text & strhuy & strdv
                        gd = "Quý 4 năm " & dNam.Text
                End Select
            Case "Năm"
                If Not Integer.TryParse(dNam.Text, Nothing) Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                End If
                ' The whole year is selected by hd.nam alone, and gd becomes "Năm " plus the year.
                dk = " WHERE hd.nam=" & dNam.Text & strhuy & strdv
                gd = "Năm " & dNam.Text
        End Select
    End Sub
    ''' <summary>
    ''' Shows the splash with its caption set through nhanflash, and DoEvents lets the splash paint
    ''' before the queries block the UI thread. The splash is closed on the rejected-input path and
    ''' again after the three queries.
    ''' </summary>
    Private Sub cmdXem_Click(sender As System.Object, e As System.EventArgs) Handles cmdXem.Click
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        System.Windows.Forms.Application.DoEvents()
        XemTK()
        If dk = "" Then
            frmFlash.Close()
            Exit Sub
        End If
        ' The three queries run one after another with the same dk, so all tabs show the same
        ' period and filters.
        ThongKeTheoPhieu()
        ThongKeGroupPhieu()
        ThongKeChiTiet()
        frmFlash.Close()
    End Sub

    ''' <summary>
    ''' Calls XemTK again, so the report uses the controls' current values. If the controls were
    ''' changed after the last Xem, the printed period can differ from what the grid shows, while
    ''' the RowCount check below still looks at the grid.
    ''' </summary>
    Private Sub cmdIn_Click(sender As System.Object, e As System.EventArgs) Handles cmdIn.Click
        XemTK()
        If dk = "" Then Exit Sub
        Dim sqlstring, strdichvu, strxoa As String
        If chkXoa.Checked = True Then
            strxoa = " ĐÃ XÓA"
        Else
            strxoa = ""
        End If
        If rdoDichVu.Checked = True Then
            strdichvu = " DỊCH VỤ"
        Else
            If rdoKhuyenMai.Checked = True Then
                strdichvu = " KHUYẾN MÃI"
            Else
                strdichvu = ""
            End If
        End If

        ' Tabs 0, 1 and 2 pair GridView1, GridView2 and GridView3 with rpThongKeHoaDonXuat,
        ' rpThongKeHoaDonXuatGroup and rpThongKeHoaDonXuatCT. An empty grid stops printing with a
        ' message.
        Select Case XtraTabControl1.SelectedTabPageIndex
            Case 0
                If GridView1.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang nạp dữ liệu..."
                frmFlash.Show()
                System.Windows.Forms.Application.DoEvents()
                Dim rp As New rpThongKeHoaDonXuat
                rp.lblTuaDe.Text = "THỐNG KÊ"
                rp.lblBoloc.Text = strboloc
                'Kết nối dữ liệu
                Dim connectionParameters1 As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                ' The report runs its own copy of the ThongKeTheoPhieu SQL through a new
                ' SqlDataSource rather than reusing dt_table. Any change to a ThongKe query must
                ' therefore be copied here to keep the grid and the printout consistent.
                Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters1)
                Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery
                ' This is the name that rp.DataMember refers to below, so the two must stay equal.
                customSqlQuery1.Name = "vThongKeBanRaPhieu"
                If rdoKhuyenMai.Checked = True Then
                    sqlstring = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], ncc.tenkh AS [Khách hàng], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.httt AS [Thanh toán], hd.vat, " _
                 & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa Vat], " _
                 & "SUM(CASE WHEN ct.km = 1 THEN 0 ELSE ct.tt * (hd.vat / 100) END) AS [Tiền Vat], " _
                 & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt + ct.tt * (hd.vat / 100) END) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xoa " _
                 & "FROM dbo.tbl_hoadonxuat AS hd INNER JOIN dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN dbo.tbl_cthdxuat AS ct ON hd.id = ct.id INNER JOIN dbo.tbl_tonkhohd AS k ON ct.idtk = k.id " & dk & " GROUP BY hd.sohd, hd.khhd, hd.ngayhd, ncc.tenkh, ncc.diachi, ncc.dienthoai, hd.httt, hd.vat, hd.thang, hd.nam, hd.id, hd.xoa"
                Else
                    sqlstring = "SELECT hd.sohd AS [Số HĐ], hd.khhd AS KHHĐ, hd.ngayhd AS [Ngày HĐ], ncc.tenkh AS [Khách hàng], ncc.diachi AS [Địa chỉ], ncc.dienthoai AS [Điện thoại], hd.httt AS [Thanh toán], hd.vat, " _
                & "SUM(ct.tt) AS [Tiền chưa Vat], " _
                & "SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " _
                & "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xoa " _
                & "FROM dbo.tbl_hoadonxuat AS hd INNER JOIN dbo.tbl_khachhang AS ncc ON hd.makh = ncc.makh INNER JOIN dbo.tbl_cthdxuat AS ct ON hd.id = ct.id" & dk & " GROUP BY hd.sohd, hd.khhd, hd.ngayhd, ncc.tenkh, ncc.diachi, ncc.dienthoai, hd.httt, hd.vat, hd.thang, hd.nam, hd.id, hd.xoa"

                End If
                customSqlQuery1.Sql = sqlstring
                sqlDataSource1.Queries.Add(customSqlQuery1)
                ' The report is given the grid's active filter as its FilterString.
                rp.FilterString = GridView1.ActiveFilterString
                rp.DataSource = sqlDataSource1
                rp.DataMember = "vThongKeBanRaPhieu"
                rp.lblDonVi.Text = ts_tendonvi
                rp.lblDiaChi.Text = ts_diachidonvi
                rp.lblDienThoai.Text = ts_dienthoaidv
                rp.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                ' Builds the place-and-date line from ts_diadanh and today's day, month and year
                ' without padding, so day 5 of month 3 gives "ngày 5 tháng 3".
                rp.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
                ' CreateDocument builds the pages before the report is handed to the viewer.
                rp.CreateDocument()
                Dim f As New frmIn
                f.Text = "in thống kê hóa đơn bán ra"
                f.DocumentViewer1.DocumentSource = rp
                f.cmdCauHinh.Enabled = False
                ' The viewer opens as an MDI child of frmMain with cmdCauHinh disabled, and the
                ' splash closes only after the viewer is shown.
                f.MdiParent = frmMain
                f.Show()
                f.Focus()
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
                ' Same flow as tab 0, using the grouped report and a copy of the ThongKeGroupPhieu
                ' SQL under the name vThongKeBanRaGroupPhieu.
                Dim rp As New rpThongKeHoaDonXuatGroup
                rp.lblTuaDe.Text = "THỐNG KÊ"
                rp.lblBoloc.Text = strboloc
                'Kết nối dữ liệu
                Dim connectionParameters1 As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters1)
                Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery
                customSqlQuery1.Name = "vThongKeBanRaGroupPhieu"
                If rdoKhuyenMai.Checked = True Then
                    sqlstring = "SELECT hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh AS [Số HĐ], mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, " _
          & "SUM(ct.sl) AS SL, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END AS ĐG, hd.vat,  " _
          & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa Vat],  " _
          & " SUM(CASE WHEN ct.km = 1 THEN 0 ELSE ct.tt * (hd.vat / 100) END) AS [Tiền Vat], " _
          & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt + ct.tt * (hd.vat / 100) END) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xoa " _
          & "FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_khachhang AS KH ON hd.makh = KH.makh INNER JOIN dbo.tbl_tonkhohd AS k ON ct.idtk = k.id " & dk & " GROUP BY mh.mamh, mh.tenmh, ct.dvt, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END, hd.thang, hd.nam, hd.id, hd.vat, hd.xoa, hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh"
                Else
                    sqlstring = "SELECT hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh AS [Số HĐ], mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, " _
               & "SUM(ct.tt) AS [Tiền chưa Vat], " _
               & "SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " _
               & "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.id, hd.xoa " _
               & "FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_khachhang AS KH ON hd.makh = KH.makh " & dk & " GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.id, hd.vat, hd.xoa, hd.sohd + N' ngày hoá đơn ' + CONVERT(VARCHAR(10), hd.ngayhd, 103) + N' - Khách hàng: ' + kh.tenkh"

                End If
                customSqlQuery1.Sql = sqlstring
                sqlDataSource1.Queries.Add(customSqlQuery1)
                rp.FilterString = GridView2.ActiveFilterString
                rp.DataSource = sqlDataSource1
                rp.DataMember = "vThongKeBanRaGroupPhieu"
                rp.lblDonVi.Text = ts_tendonvi
                rp.lblDiaChi.Text = ts_diachidonvi
                rp.lblDienThoai.Text = ts_dienthoaidv
                rp.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                rp.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
                rp.CreateDocument()
                Dim f As New frmIn
                f.Text = "In thống kê HĐ hóa đơn bán ra"
                f.DocumentViewer1.DocumentSource = rp
                f.cmdCauHinh.Enabled = False
                f.MdiParent = frmMain
                f.Show()
                f.Focus()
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
                ' Same flow again for the per-item tab, with a copy of the ThongKeChiTiet SQL and
                ' the data member vThongKeBanRaChiTiet.
                Dim rp As New rpThongKeHoaDonXuatCT
                rp.lblTuaDe.Text = "THỐNG KÊ"
                rp.lblBoloc.Text = strboloc
                'Kết nối dữ liệu
                Dim connectionParameters1 As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
                Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters1)
                Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery
                customSqlQuery1.Name = "vThongKeBanRaChiTiet"
                If rdoKhuyenMai.Checked = True Then
                    sqlstring = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END AS ĐG, hd.vat, " _
          & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt END) AS [Tiền chưa Vat], " _
          & "SUM(CASE WHEN ct.km = 1 THEN 0 ELSE ct.tt * (hd.vat / 100) END) AS [Tiền Vat], " _
          & "SUM(CASE WHEN ct.km = 1 THEN k.dongia * ct.sl ELSE ct.tt + ct.tt * (hd.vat / 100) END) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.xoa " _
          & "FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh INNER JOIN dbo.tbl_tonkhohd AS k ON ct.idtk = k.id " & dk & " GROUP BY mh.mamh, mh.tenmh, ct.dvt, CASE WHEN ct.km = 1 THEN k.dongia ELSE ct.dg END, hd.thang, hd.nam, hd.vat, hd.xoa"
                Else
                    sqlstring = "SELECT mh.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], ct.dvt AS ĐVT, SUM(ct.sl) AS SL, ct.dg AS ĐG, hd.vat, " _
                 & "SUM(ct.tt) AS [Tiền chưa Vat], " _
                 & "SUM(ct.tt * (hd.vat / 100)) AS [Tiền Vat], " _
                 & "SUM(ct.tt + ct.tt * (hd.vat / 100)) AS [Tiền có Vat], hd.thang AS Tháng, hd.nam AS Năm, hd.xoa " _
                 & "FROM dbo.tbl_cthdxuat AS ct INNER JOIN dbo.tbl_hoadonxuat AS hd ON ct.id = hd.id INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh" & dk & " GROUP BY mh.mamh, mh.tenmh, ct.dvt, ct.dg, hd.thang, hd.nam, hd.vat, hd.xoa"
                End If
                customSqlQuery1.Sql = sqlstring
                sqlDataSource1.Queries.Add(customSqlQuery1)
                rp.FilterString = GridView3.ActiveFilterString
                rp.DataSource = sqlDataSource1
                rp.DataMember = "vThongKeBanRaChiTiet"
                rp.lblDonVi.Text = ts_tendonvi
                rp.lblDiaChi.Text = ts_diachidonvi
                rp.lblDienThoai.Text = ts_dienthoaidv
                rp.lblGiaiDoan.Text = gd
                Dim ngayIn As Date = Now
                rp.lblNgay.Text = ts_diadanh & ", ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
                rp.CreateDocument()
                Dim f As New frmIn
                f.Text = "In thống kê HĐ hàng hoá bán ra"
                f.DocumentViewer1.DocumentSource = rp
                f.cmdCauHinh.Enabled = False
                f.MdiParent = frmMain
                f.Show()
                f.Focus()
                frmFlash.Close()
                System.Windows.Forms.Application.DoEvents()
        End Select
    End Sub

    Private Sub cmdThoat_Click(sender As System.Object, e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes a value into one cell of a late-bound worksheet, building an A1-style address from a
    ''' column letter and a row number; "A" and 2 give "A2". tSheet is typed Object, so Range is
    ''' resolved at run time.
    ''' </summary>
    Public Sub Set_Range_Value(ByVal tSheet As Object, _
                               ByVal Column_Label As String, _
                               ByVal Row_Num As Integer, _
                               ByVal tValue As Object)
        Dim tRange As String = Column_Label & Row_Num
        tSheet.Range(tRange).Value = tValue
    End Sub
    ''' <summary>
    ''' Exports the grid on the selected tab to .xls, then reopens the file in Excel through late
    ''' binding to add a title in A1 and the period caption gd in A2 before saving. gd comes from
    ''' the last XemTK run through Xem or In, because this handler does not call XemTK. The splash
    ''' is shown before the save dialog and closed on both the saved and the cancelled paths.
    ''' </summary>
    Private Sub cmdExcel_Click(sender As System.Object, e As System.EventArgs) Handles cmdExcel.Click
        Select Case XtraTabControl1.SelectedTabPageIndex
            Case 0
                If GridView1.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                System.Windows.Forms.Application.DoEvents()
                SaveFileDialog1.Filter = "Excel|*.xls"
                SaveFileDialog1.Title = "Chọn đường dẫn lưu file"
                If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim Path As String
                    Path = SaveFileDialog1.FileName
                    ' ExportToXls writes what the view shows, so the file follows the grid's
                    ' visible columns, filtered rows and grouping.
                    GridView1.ExportToXls(Path)
                    'Open file excel 
                    Dim currentCulture As System.Globalization.CultureInfo
                    currentCulture = System.Threading.Thread.CurrentThread.CurrentCulture
                    ' The thread culture is set to en-US before the late-bound Excel calls below
                    ' and set back once the workbook is saved.
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    Dim ExcelApp, MyWorkbook, MyWorksheet As Object
                    ' CreateObject starts a separate Excel instance, which needs Excel installed.
                    ' The instance stays hidden until the last step makes it visible.
                    ExcelApp = CreateObject("Excel.Application")
                    MyWorkbook = ExcelApp.Workbooks.Open(Path)
                    MyWorksheet = MyWorkbook.Worksheets(1)
                    ' Two single-row inserts push the exported sheet down. After the first, the
                    ' export starts at row 2 and A1 gets the title; after the second, it starts at
                    ' row 3 and A2 gets gd.
                    MyWorksheet.Rows(1).Resize(1).insert

                    Set_Range_Value(MyWorksheet, "A", 1, "THỐNG KÊ HÓA ĐƠN BÁN RA")
                    MyWorksheet.Rows(2).Resize(1).insert
                    Set_Range_Value(MyWorksheet, "A", 2, gd)
                    ' The workbook is saved over the exported file before the culture is restored.
                    MyWorkbook.Save()
                    System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture

                    frmFlash.Close()
                    MsgBox("Export excel thành công")
                    ' The workbook is left open in the now visible Excel window for the user.
                    MyWorksheet.application.visible = True
                Else
                    frmFlash.Close()
                End If
            Case 1
                If GridView2.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                System.Windows.Forms.Application.DoEvents()
                SaveFileDialog1.Filter = "Excel|*.xls"
                SaveFileDialog1.Title = "Chọn đường dẫn lưu file"
                If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim Path As String
                    Path = SaveFileDialog1.FileName
                    GridView2.ExportToXls(Path)
                    'Open file excel 
                    Dim currentCulture As System.Globalization.CultureInfo
                    currentCulture = System.Threading.Thread.CurrentThread.CurrentCulture
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    Dim ExcelApp, MyWorkbook, MyWorksheet As Object
                    ExcelApp = CreateObject("Excel.Application")
                    MyWorkbook = ExcelApp.Workbooks.Open(Path)
                    MyWorksheet = MyWorkbook.Worksheets(1)
                    MyWorksheet.Rows(1).Resize(1).insert

                    Set_Range_Value(MyWorksheet, "A", 1, "THỐNG KÊ HÓA ĐƠN BÁN RA")
                    MyWorksheet.Rows(2).Resize(1).insert
                    Set_Range_Value(MyWorksheet, "A", 2, gd)
                    MyWorkbook.Save()
                    System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture

                    frmFlash.Close()
                    MsgBox("Export excel thành công")
                    MyWorksheet.application.visible = True
                Else
                    frmFlash.Close()
                End If
            Case 2
                If GridView3.RowCount <= 0 Then
                    MsgBox("Không có dữ liệu in")
                    Exit Sub
                End If
                nhanflash = "Đang thực hiện..."
                frmFlash.Show()
                System.Windows.Forms.Application.DoEvents()
                SaveFileDialog1.Filter = "Excel|*.xls"
                SaveFileDialog1.Title = "Chọn đường dẫn lưu file"
                If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim Path As String
                    Path = SaveFileDialog1.FileName
                    GridView3.ExportToXls(Path)
                    'Open file excel 
                    Dim currentCulture As System.Globalization.CultureInfo
                    currentCulture = System.Threading.Thread.CurrentThread.CurrentCulture
                    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    Dim ExcelApp, MyWorkbook, MyWorksheet As Object
                    ExcelApp = CreateObject("Excel.Application")
                    MyWorkbook = ExcelApp.Workbooks.Open(Path)
                    MyWorksheet = MyWorkbook.Worksheets(1)
                    MyWorksheet.Rows(1).Resize(1).insert

                    ' Only the per-item tab gets a different title in A1.
                    Set_Range_Value(MyWorksheet, "A", 1, "THỐNG KÊ CHI TIẾT HÓA ĐƠN BÁN RA")
                    MyWorksheet.Rows(2).Resize(1).insert
                    Set_Range_Value(MyWorksheet, "A", 2, gd)
                    MyWorkbook.Save()
                    System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture

                    frmFlash.Close()
                    MsgBox("Export excel thành công")
                    MyWorksheet.application.visible = True
                Else
                    frmFlash.Close()
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Numbers the rows in the indicator column as handle + 1, so handle 0 shows 1. Negative
    ''' handles, used by group rows and other special rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim rowIndex As Integer = e.RowHandle
        If rowIndex < 0 Then Exit Sub
        rowIndex = rowIndex + 1
        e.Info.DisplayText = rowIndex.ToString()
    End Sub

    ''' <summary>
    ''' Same numbering for GridView2, whose group rows have negative handles and stay unnumbered.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim rowIndex As Integer = e.RowHandle
        If rowIndex < 0 Then Exit Sub
        rowIndex = rowIndex + 1
        e.Info.DisplayText = rowIndex.ToString()
    End Sub

    Private Sub GridView3_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView3.CustomDrawRowIndicator
        Dim rowIndex As Integer = e.RowHandle
        If rowIndex < 0 Then Exit Sub
        rowIndex = rowIndex + 1
        e.Info.DisplayText = rowIndex.ToString()
    End Sub

    ''' <summary>
    ''' Checks each header in the chosen period by comparing its stored tienchuav with the rounded
    ''' sum of its detail tt, and lists every mismatch in lblKiemTra as sohd:id entries separated by
    ''' ";". It builds its own period condition with unqualified column names and none of the xoa,
    ''' dv or km filters. It stores that condition in the shared dk field, so dk no longer holds
    ''' XemTK's fragment after this runs.
    ''' </summary>
    Private Sub cmdKienTra_Click(sender As System.Object, e As System.EventArgs) Handles cmdKienTra.Click
        Dim nm As New ClsDuLieu
        Dim strngaybatdau, strngaykethuc, sql, sqlA As String
        Dim ngay, thang, ngaychuan, ngaydau As String
        If dTuThang.DateTime.Day < 10 Then
            ngaydau = "0" & dTuThang.DateTime.Day
        Else
            ngaydau = dTuThang.DateTime.Day
        End If
        If dTuThang.DateTime.Month < 10 Then
            thang = "0" & dTuThang.DateTime.Month
        Else
            thang = dTuThang.DateTime.Month
        End If

        ' The same month-first MM/dd/yyyy strings as in XemTK, used only for the "Giai đoạn" case.
        strngaybatdau = thang & "/" & ngaydau & "/" & dTuThang.DateTime.Year

        If dDenThang.DateTime.Day < 10 Then
            ngay = "0" & dDenThang.DateTime.Day
        Else
            ngay = dDenThang.DateTime.Day
        End If
        If dDenThang.DateTime.Month < 10 Then
            thang = "0" & dDenThang.DateTime.Month
        Else
            thang = dDenThang.DateTime.Month
        End If
        strngaykethuc = thang & "/" & ngay & "/" & dDenThang.DateTime.Year

        Dim loai As String = cobLoai.Text()

        Select Case loai
            Case "Tháng"
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                    Exit Sub
                End If
                dk = " where thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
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
                ' Unlike XemTK, this counts months. DateDiff with DateInterval.Month counts month
                ' boundaries crossed, so a start and end in the same calendar month give 0 and are
                ' rejected even when days apart. The last day of one month to the first day of the
                ' next gives 1 and passes.
                If DateDiff(DateInterval.Month, dTuThang.DateTime.Date, dDenThang.DateTime.Date) <= 0 Then
                    MsgBox("Ngày bắt đầu và ngày kết thúc không hợp lệ")
                    dTuThang.Focus()
                    Exit Sub
                End If

                dk = " WHERE ngayhd BETWEEN '" & strngaybatdau & "' and '" & strngaykethuc & "'"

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
        lblKiemTra.Text = ""
        ' dk begins with a space, so it can follow the table name directly.
        sql = "SELECT id, tienchuav, sohd, tiencov, tienv, thang, nam FROM dbo.tbl_hoadonxuat" & dk
        ' ClsDuLieu.ExeCuteReader returns a reader over the headers. That reader stays open while
        ' a second reader is opened for each header inside the loop.
        Dim rdA As SqlClient.SqlDataReader = nm.ExeCuteReader(sql)
        While rdA.Read
            ' Returns a row only when the header's detail total, rounded to 0 decimals, differs
            ' from its tienchuav. Lines summing to 999,999.6 round to 1,000,000 and match a header
            ' of 1,000,000, while 999,998 is reported. A header with no detail rows yields no
            ' group and is not reported. The Replace turns a comma decimal separator from the
            ' culture's number formatting into the dot that SQL Server expects.
            sqlA = "SELECT id, ROUND(SUM(tt), 0) AS TT FROM dbo.tbl_ctHDXuat GROUP BY id HAVING (id = " & rdA.GetValue(0) & ") AND (ROUND(SUM(tt), 0) <> " & Replace(rdA.GetValue(1), ",", ".") & ")"
            Dim rds As SqlClient.SqlDataReader = nm.ExeCuteReader(sqlA)
            If rds.Read Then
                If lblKiemTra.Text = "" Then
                    ' GetString requires sohd to be a non-null string column. The first match
                    ' starts the list and later ones are appended after ";", giving for example
                    ' "A:5;B:9".
                    lblKiemTra.Text = rdA.GetString(2) & ":" & rdA.GetValue(0)
                Else
                    lblKiemTra.Text = lblKiemTra.Text & ";" & rdA.GetString(2) & ":" & rdA.GetValue(0)
                End If
            End If
            ' Each inner reader is closed before the next header is read.
            rds.Close()
        End While
        rdA.Close()
        ' An empty label after the loop means no header differed.
        If lblKiemTra.Text = "" Then lblKiemTra.Text = "Không tìm thấy HĐ lệch tiền so với CT"
        MsgBox("Đã kiểm tra xong")
    End Sub

    ''' <summary>
    ''' Rebuilds dThang's list whenever another year is picked, so it offers the twelve months of
    ''' that year and of the years on either side. Non-numeric text is skipped because LoadThang
    ''' converts dNam.Text to an Integer.
    ''' </summary>
    Private Sub dNam_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles dNam.SelectedIndexChanged
        If Integer.TryParse(dNam.Text, Nothing) Then LoadThang()
    End Sub


End Class
