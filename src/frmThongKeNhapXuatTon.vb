' Lets the user pick a month, quarter or year and queries one of two database views for that
' period: vNhapXuatTon on the first tab and vNhapXuatTonhd on the other. It shows the rows in a
' read-only grid with totals and red highlights, and can print the same selection as an
' rpNhapXuatTon report. On load the period pickers are filled, the year picker before the month
' list because LoadThang reads its text, and the current month is then loaded. cmdXem_Click and
' cmdIn_Click build the same SQL from cobLoai, dThang, cobQuy and dNam. cmdIn_Click also reloads
' the grid and gives that SQL to a separate report data source.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql

Public Class frmThongKeNhapXuatTon
    ''' <summary>
    ''' Both tabs share the table, view and adapter fields, and LoadNXT and LoadNXTHD replace them
    ''' with new objects on every load, so they always hold whichever tab was loaded last.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' Holds the period caption built in cmdIn_Click, such as the quarter text with the year, which
    ''' is then copied into the report's lblGiaiDoan label.
    ''' </summary>
    Dim gd As String
    Dim coct As Integer
    Dim amkho As String
    '==============================================
    '============================================== hàm nhập xuat tồn kho hàng
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Numbers each data row in the indicator column. The grid's row handles start at 0, so
        ' handle 0 is shown as "1".
        Dim i As Integer
        i = e.RowHandle
        ' Negative handles are skipped so they keep their default indicator instead of receiving a
        ' number.
        If i >= 0 Then
            i += 1
            e.Info.DisplayText = i.ToString
        End If
    End Sub
    '==============================================
    '============================================== hàm nhập xuat tồn kho hoá đơn
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        ' Same 1-based numbering as GridView1: handle 4 is drawn as "5", and negative handles are
        ' left alone.
        Dim i As Integer
        i = e.RowHandle
        If i >= 0 Then
            i += 1
            e.Info.DisplayText = i.ToString
        End If
    End Sub
    ''' <summary>
    ''' Applies the shared font and colour settings to the tab control, both grids, the period
    ''' pickers and the buttons, then lays the buttons out side by side.
    ''' </summary>
    Private Sub SetFont()
        ' Fonts are only replaced when a font name has been configured; the colour and
        ' button-position steps below run either way.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            XtraTabControl1.Appearance.Font = ts_myFont
            XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            ' Active and hot-tracked tab headers use the same font name one point larger and bold,
            ' so the current tab stands out. For a size of 9 they are drawn at 10 bold.
            XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font(ts_fontName, ts_fontsize + 1, FontStyle.Bold)
            XtraTabControl1.AppearancePage.HeaderDisabled.Font = ts_myFont
            XtraTabControl1.AppearancePage.HeaderHotTracked.Font = New System.Drawing.Font(ts_fontName, ts_fontsize + 1, FontStyle.Bold)
            XtraTabControl1.AppearancePage.PageClient.Font = ts_myFont

            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer panel holds the column sums set up in LoadNXT, and is drawn bold at the
            ' normal size.
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            gv2.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            ' The footer for the second grid is bold as well, to match the sums added in
            ' LoadNXTHD.
            GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            lblLoai.AppearanceItemCaption.Font = ts_myFont
            lblThang.AppearanceItemCaption.Font = ts_myFont
            lblQuy.AppearanceItemCaption.Font = ts_myFont
            lblNam.AppearanceItemCaption.Font = ts_myFont

            cobLoai.Font = ts_myFont
            cobLoai.Properties.AppearanceDisabled.Font = ts_myFont
            cobLoai.Properties.AppearanceDropDown.Font = ts_myFont
            cobLoai.Properties.AppearanceFocused.Font = ts_myFont

            dThang.Font = ts_myFont

            cobQuy.Font = ts_myFont
            cobQuy.Properties.AppearanceDisabled.Font = ts_myFont
            cobQuy.Properties.AppearanceDropDown.Font = ts_myFont
            cobQuy.Properties.AppearanceFocused.Font = ts_myFont

            dNam.Font = ts_myFont

            cmdXem.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        '-----------
        ' gán màu
        '-----------
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        dNam.Properties.AppearanceFocused.BackColor = ts_colorText
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Places cmdIn directly after the right edge of cmdXem, and cmdThoat after cmdIn, so the
        ' three buttons stay edge to edge whatever widths the new font gives them.
        cmdIn.Left = cmdXem.Left + cmdXem.Width
        cmdThoat.Left = cmdIn.Left + cmdIn.Width
    End Sub
    ''' <summary>
    ''' Fills the period-type picker with three choices: month, quarter and year.
    ''' cobLoai_SelectedIndexChanged, cmdXem_Click and cmdIn_Click compare cobLoai.Text against
    ''' exactly these strings.
    ''' </summary>
    Private Sub LoadLoai()
        cobLoai.Properties.Items.Clear()
        cobLoai.Properties.Items.Add("Tháng")
        cobLoai.Properties.Items.Add("Quý")
        cobLoai.Properties.Items.Add("Năm")
        ' Starts the form on the first choice, the month option.
        cobLoai.Text = cobLoai.Properties.Items(0)
    End Sub
    ''' <summary>
    ''' The quarters are added as the integers 1 to 4. cobLoai_SelectedIndexChanged sets the text to
    ''' the matching number, and cmdXem_Click reads it back with Val.
    ''' </summary>
    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)
    End Sub
    ''' <summary>
    ''' Fills the year picker with 21 years centred on today. If the current year is Y, the items
    ''' run from Y-10 to Y+10 and the text is set to Y.
    ''' </summary>
    Private Sub LoadNam()
        Dim i, yearhientai, namdau, namcuoi As Integer
        dNam.Properties.Items.Clear()
        yearhientai = Now.Date.Year
        namdau = yearhientai - 10
        namcuoi = yearhientai + 10
        For i = namdau To namcuoi
            dNam.Properties.Items.Add(i)
        Next
        dNam.Text = yearhientai
    End Sub
    ''' <summary>
    ''' Rebuilds the month list for the year in dNam, and for the year on either side of it, then
    ''' selects the current month within dNam's year.
    ''' </summary>
    Private Sub LoadThang()
        Dim i, k, yeartaget As Integer
        Dim thangtest As String

        dThang.Properties.Items.Clear()
        Dim homNay As Date = Now
        ' Pads one-digit months with a leading zero so each entry starts with a two-digit month.
        ' Month 7 becomes "07/" followed by the year text. The queries read the month back with
        ' Strings.Left(..., 2).
        If homNay.Month < 10 Then
            thangtest = "0" & homNay.Month & "/" & dNam.Text
        Else
            thangtest = homNay.Month & "/" & dNam.Text
        End If
        ' CInt throws if dNam.Text is not a number. dNam_SelectedIndexChanged only calls this
        ' method after Integer.TryParse succeeds, and Load calls it after LoadNam has put a year
        ' in the text.
        yeartaget = CInt(dNam.Text)
        ' Produces 36 entries, 12 months for each of the three years, in "MM/yyyy" form. Each item
        ' has a four-digit year at the end, which the queries take with Strings.Right(..., 4).
        For i = yeartaget - 1 To yeartaget + 1
            For k = 1 To 12
                If k < 10 Then
                    dThang.Properties.Items.Add("0" & k & "/" & i)
                Else
                    dThang.Properties.Items.Add(k & "/" & i)
                End If
            Next
        Next
        ' Because the list always covers dNam's own year, the current month in that year is always
        ' one of the listed items.
        dThang.Text = thangtest
    End Sub
    '-----------
    ' khai báo sự kiện
    '-----------
    Private Sub frmThongKeNhapXuatTon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, like cmdThoat.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Initial set-up order matters. The fonts must be set before LoadNXT calls BestFitColumns, and
    ''' LoadNam must run before LoadThang because LoadThang parses dNam.Text.
    ''' </summary>
    Private Sub frmThongKeNhapXuatTon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        coct = 1
        '---------------
        SetFont()
        '-------------
        LoadQuy()
        LoadLoai()
        LoadNam()
        LoadThang()
        ' Loads the first tab for the default month taken from dThang. For "07/Y", Left 2 gives
        ' "07", Val makes it 7, and Right 4 gives Y.
        LoadNXT("select * from vNhapXuatTon where [Tháng]=" & Val(Strings.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Strings.Right(dThang.Text, 4)) & " order by [Tên hàng],id")
        ' Leaves the focus on the view button so pressing Enter reloads at once.
        cmdXem.Select()

    End Sub

    Private Sub cobLoai_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobLoai.KeyDown
        ' Enter moves the focus to the picker that the chosen period type uses: the month list,
        ' the quarter list or the year list.
        If e.KeyCode = Keys.Enter Then
            Select Case cobLoai.Text
                Case "Tháng"
                    dThang.Focus()
                Case "Quý"
                    cobQuy.Focus()
                Case "Năm"
                    dNam.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Enables only the pickers that the chosen period needs and gives them a default value. Month
    ''' mode uses dThang alone, because its entries already carry the year. Quarter mode needs
    ''' cobQuy and dNam, and year mode needs dNam.
    ''' </summary>
    Private Sub cobLoai_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobLoai.SelectedIndexChanged
        Dim vanbanhientai As String
        vanbanhientai = cobLoai.Text
        Select Case vanbanhientai
            Case "Tháng"
                dThang.Enabled = True
                cobQuy.Enabled = False
                dNam.Enabled = False
            Case "Quý"
                dThang.Enabled = False
                cobQuy.Enabled = True
                dNam.Enabled = True
                Dim homNay As Date = Now
                ' Picks the quarter holding today's month, in blocks of three months. Month 5
                ' falls in the second block, so cobQuy shows "2"; months 10 to 12 fall through to
                ' 4.
                If homNay.Month >= 1 And homNay.Month <= 3 Then
                    cobQuy.Text = CStr(1)
                ElseIf homNay.Month >= 4 And homNay.Month <= 6 Then
                    cobQuy.Text = CStr(2)
                ElseIf homNay.Month >= 7 And homNay.Month <= 9 Then
                    cobQuy.Text = CStr(3)
                Else
                    cobQuy.Text = CStr(4)
                End If
            Case "Năm"
                dThang.Enabled = False
                cobQuy.Enabled = False
                dNam.Enabled = True
                ' Year mode resets the picker to the current year.
                dNam.Text = CStr(Now().Date.Year)
        End Select
    End Sub

    Private Sub cobQuy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobQuy.KeyDown
        If e.KeyCode = Keys.Enter Then
            dNam.Focus()
        End If
    End Sub

    ''' <summary>
    ''' In month mode, Enter on the month list moves the focus to cmdXem so a second Enter runs the
    ''' query.
    ''' </summary>
    Private Sub dThang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The year picker is the last field in quarter and year mode, so Enter here also jumps to
    ''' cmdXem.
    ''' </summary>
    Private Sub dNam_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub
    '-----------
    ' khai báo các hàm
    '-----------
    Private Sub LoadNXT(ByVal sql As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets frmFlash paint before the blocking Fill call holds up the UI thread.
        Application.DoEvents()

        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_vNhapXuatTon")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' Columns 16 to 22 stay in the data for the highlight rules and the report, but are hidden
        ' from the grid. GridView1_RowCellStyle reads values such as CBSL and CBHD through
        ' GetRowCellValue, which does not need the column to be visible.
        GridView1.Columns(16).Visible = False
        GridView1.Columns(17).Visible = False
        GridView1.Columns(18).Visible = False
        GridView1.Columns(19).Visible = False
        GridView1.Columns(20).Visible = False
        GridView1.Columns(21).Visible = False
        GridView1.Columns(22).Visible = False
        '------------------------
        For i = 0 To 22
            ' Makes the auto-filter row match any part of a cell's text rather than only its
            ' start.
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        '--------------------
        For i = 5 To 17
            ' Columns 5 to 17 use the "n0" format: group separators and no decimals. For example,
            ' 1234567.8 is shown as 1,234,568, with the separator set by the current culture.
            GridView1.Columns(i).DisplayFormat.FormatString = "n0"
            GridView1.Columns(i).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Next
        '------------------
        GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(11).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(11).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(13).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(13).SummaryItem.DisplayFormat = "{0:n0}"
        '------------------
        GridView1.Columns(20).DisplayFormat.FormatString = "n0"
        GridView1.Columns(20).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        '------------------
        GridView1.Columns(20).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(20).SummaryItem.DisplayFormat = "{0:n0}"
        '--------------
        For i = 0 To 22
            ' Every column is made read-only; this form only displays and prints data.
            GridView1.Columns(i).OptionsColumn.AllowEdit = False
        Next
        ' Sizes the columns to their content after formatting, so the widths match the formatted
        ' numbers and the current font.
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Same loading steps as LoadNXT for the second tab and vNhapXuatTonhd, but with a 20-column
    ''' layout. Columns 13 to 19 are hidden and columns 3 to 14 are formatted.
    ''' </summary>
    Private Sub LoadNXTHD(ByVal sql As String)
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_vNhapXuatTonhd")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        ' This view has fewer leading columns, so the hidden block and the formatted block start
        ' lower than in LoadNXT; the indexes must follow the view's column order.
        GridView2.Columns(13).Visible = False
        GridView2.Columns(14).Visible = False
        GridView2.Columns(15).Visible = False
        GridView2.Columns(16).Visible = False
        GridView2.Columns(17).Visible = False
        GridView2.Columns(18).Visible = False
        GridView2.Columns(19).Visible = False
        '------------------------
        For i = 0 To 19
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        '--------------------
        For i = 3 To 14
            GridView2.Columns(i).DisplayFormat.FormatString = "n0"
            GridView2.Columns(i).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Next
        '------------------
        GridView2.Columns(18).DisplayFormat.FormatString = "n0"
        GridView2.Columns(18).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        ' Column 18 gets both its number format and a sum here, because it lies outside the 3 to
        ' 14 range. Columns 5, 7, 9 and 11 are also summed.
        GridView2.Columns(18).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(18).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(9).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(11).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(11).SummaryItem.DisplayFormat = "{0:n0}"
        '--------------
        For i = 0 To 19
            GridView2.Columns(i).OptionsColumn.AllowEdit = False
        Next
        GridView2.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Colours cells red to flag low stock and near expiry. It reads other columns of the same row
    ''' by field name, so those fields must be in the data, even if hidden.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Dim newdate As Date
        ' Tô màu tồn
        If e.Column.FieldName = "Tồn cuối" And e.RowHandle >= 0 Then
            ' Red when the closing balance is at or below the CBSL value of that row. A balance of
            ' 5 with a CBSL of 10 is red, while 11 against 10 is not.
            If GridView1.GetRowCellValue(e.RowHandle, "Tồn cuối") <= GridView1.GetRowCellValue(e.RowHandle, "CBSL") Then
                e.Appearance.BackColor = Color.Red
            End If
        End If
        ' tô màu hạn dùng
        If e.Column.FieldName = "Hạn dùng" And e.RowHandle >= 0 And GridView1.GetRowCellValue(e.RowHandle, "CBHD") > 0 Then
            ' Adds CBHD days to today's date. With CBHD 30, the result is the date 30 days from
            ' now, and only its month and year are used below.
            newdate = DateAdd(DateInterval.Day, GridView1.GetRowCellValue(e.RowHandle, "CBHD"), Now().Date)
            ' So sánh nam
            If newdate.Year > Val(Strings.Right(GridView1.GetRowCellValue(e.RowHandle, "Hạn dùng"), 4)) Then
                e.Appearance.BackColor = Color.Red
            ElseIf newdate.Year = Val(Strings.Right(GridView1.GetRowCellValue(e.RowHandle, "Hạn dùng"), 4)) Then
                ' so sánh thang
                If newdate.Month >= Val(Strings.Left(GridView1.GetRowCellValue(e.RowHandle, "Hạn dùng"), 2)) Then
                    e.Appearance.BackColor = Color.Red
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The second tab only has the stock rule: "Tồn cuối" at or below CBSL turns red. There is no
    ''' expiry rule here.
    ''' </summary>
    Private Sub GridView2_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        ' Tô màu tồn
        If e.Column.FieldName = "Tồn cuối" And e.RowHandle >= 0 Then
            If GridView2.GetRowCellValue(e.RowHandle, "Tồn cuối") <= GridView2.GetRowCellValue(e.RowHandle, "CBSL") Then
                e.Appearance.BackColor = Color.Red
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the period query for the active tab and reloads it. Tab index 0 reads vNhapXuatTon
    ''' through LoadNXT, and any other tab reads vNhapXuatTonhd through LoadNXTHD.
    ''' </summary>
    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        Dim sql As String = ""
        Dim quy As Double
        Dim luachon As String
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            luachon = cobLoai.Text
            If luachon = "Tháng" Then
                ' In month mode only an empty month is rejected. The month and year are cut out of
                ' the "MM/yyyy" text by position and passed through Val.
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                    Exit Sub
                Else
                    sql = "select * from vNhapXuatTon where [Tháng]=" & Val(Strings.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Strings.Right(dThang.Text, 4)) & " order by [Tên hàng],id"
                End If
            ElseIf luachon = "Quý" Then
                ' Val turns empty or non-numeric quarter text into 0, so this check catches both
                ' as well as negative values.
                If Val(cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    cobQuy.Focus()
                    Exit Sub
                ElseIf dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                Else
                    quy = Val(cobQuy.Text)
                    ' Each quarter becomes a range of three months within the chosen year. Quarter
                    ' 3 becomes months 7 to 9.
                    Select Case quy
                        Case 1
                            sql = "select * from vNhapXuatTon where [Tháng]>=1 and [Tháng]<= 3 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                        Case 2
                            sql = "select * from vNhapXuatTon where [Tháng]>=4 and [Tháng]<= 6 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                        Case 3
                            sql = "select * from vNhapXuatTon where[Tháng]>=7 and [Tháng]<= 9 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                        Case 4
                            sql = "select * from vNhapXuatTon where [Tháng]>=10 and [Tháng]<= 12 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                    End Select
                End If
            ElseIf luachon = "Năm" Then
                If dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                Else
                    ' Year mode filters on the year alone and returns every month of that year.
                    sql = "select * from vNhapXuatTon where [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                End If
            End If
            ' Every query sorts by [Tên hàng] and then id, so the row order is the same whichever
            ' period type is used.
            LoadNXT(sql)
        Else
            ' The second tab repeats the same checks and period-to-filter rules, but against
            ' vNhapXuatTonhd.
            luachon = cobLoai.Text
            If luachon = "Tháng" Then
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                    Exit Sub
                Else
                    sql = "select * from vNhapXuatTonhd where [Tháng]=" & Val(Strings.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Strings.Right(dThang.Text, 4)) & " order by [Tên hàng],id"
                End If
            ElseIf luachon = "Quý" Then
                If Val(cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    cobQuy.Focus()
                    Exit Sub
                ElseIf dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                Else
                    quy = Val(cobQuy.Text)
                    Select Case quy
                        Case 1
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=1 and [Tháng]<= 3 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                        Case 2
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=4 and [Tháng]<= 6 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                        Case 3
                            sql = "select * from vNhapXuatTonhd where[Tháng]>=7 and [Tháng]<= 9 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                        Case 4
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=10 and [Tháng]<= 12 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                    End Select
                End If
            ElseIf luachon = "Năm" Then
                If dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                Else
                    sql = "select * from vNhapXuatTonhd where [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                End If
            End If
            LoadNXTHD(sql)
        End If
    End Sub

    ''' <summary>
    ''' Prints the active tab. It rebuilds the same period query as cmdXem_Click, reloads the grid
    ''' with it, and also hands the SQL text to an rpNhapXuatTon report shown in a new frmIn window.
    ''' </summary>
    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        Dim sql, luachon As String
        Dim quy As Double
        Dim connectionParameters As MsSqlConnectionParameters
        Dim dataSource As SqlDataSource
        Dim viewer As frmIn
        Dim customQuery As CustomSqlQuery
        Dim report As rpNhapXuatTon
        sql = ""
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            ' Checks the rows already in the grid before any reload. If nothing has been loaded
            ' for the current settings, printing stops here.
            If GridView1.RowCount <= 0 Then
                MsgBox("Không có dữ liệu in")
                Exit Sub
            End If
            luachon = cobLoai.Text
            If luachon = "Tháng" Then
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                    Exit Sub
                Else
                    sql = "select * from vNhapXuatTon where [Tháng]=" & Val(Strings.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Strings.Right(dThang.Text, 4)) & " order by [Tên hàng],id"
                    ' Besides the SQL, each branch fills gd with the period caption printed on the
                    ' report: the month text, the quarter with its year, or the year.
                    gd = "Tháng " & dThang.Text
                End If
            ElseIf luachon = "Quý" Then
                If Val(cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    cobQuy.Focus()
                    Exit Sub
                ElseIf dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                Else
                    quy = Val(cobQuy.Text)
                    Select Case quy
                        Case 1
                            sql = "select * from vNhapXuatTon where [Tháng]>=1 and [Tháng]<= 3 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                            gd = "Quý 1 năm " & dNam.Text
                        Case 2
                            sql = "select * from vNhapXuatTon where [Tháng]>=4 and [Tháng]<= 6 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                            gd = "Quý 2 năm " & dNam.Text
                        Case 3
                            sql = "select * from vNhapXuatTon where [Tháng]>=7 and [Tháng]<= 9 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                            gd = "Quý 3 năm " & dNam.Text
                        Case 4
                            sql = "select * from vNhapXuatTon where [Tháng]>=10 and [Tháng]<= 12 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                            gd = "Quý 4 năm " & dNam.Text
                    End Select
                End If
            ElseIf luachon = "Năm" Then
                If dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                Else
                    sql = "select * from vNhapXuatTon where [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                    gd = "Năm " & dNam.Text
                End If
            End If
            ' Reloads the grid so it matches what will be printed. LoadNXT closes frmFlash when it
            ' finishes, which is why the flash is shown again below.
            LoadNXT(sql)
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            report = New rpNhapXuatTon
            Dim ngayIn As Date = Now
            ' The print date comes from the clock at print time, written out as separate day,
            ' month and year numbers.
            report.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
            report.lblGiaiDoan.Text = gd
            report.lblDonVi.Text = ts_tendonvi
            report.lblDiaChi.Text = ts_diachidonvi
            report.lblDienThoai.Text = ts_dienthoaidv

            report.lblTuaDe.Text = "BÁO CÁO NHẬP XUẤT TỒN HÀNG HOÁ"

            ' The report does not use the grid's DataTable. It opens its own SQL Server connection
            ' from the server, database and login globals, and runs the same SQL text again.
            connectionParameters = New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
            dataSource = New SqlDataSource(connectionParameters)
            customQuery = New CustomSqlQuery()
            ' The report's DataMember must match this query name, or the report cannot find its
            ' data.
            customQuery.Name = "CustomSqlQuery"
            customQuery.Sql = sql
            dataSource.Queries.Add(customQuery)
            report.DataSource = dataSource
            report.DataMember = "CustomSqlQuery"
            ' CreateDocument builds the pages before the viewer is given the report.
            report.CreateDocument()
            viewer = New frmIn
            viewer.Text = "Báo cáo nhập xuất tồn hàng hoá"
            viewer.DocumentViewer1.DocumentSource = report
            viewer.cmdCauHinh.Enabled = False
            ' The viewer opens as an MDI child of frmMain. cmdCauHinh is disabled in it, and this
            ' form stays open behind it.
            viewer.MdiParent = frmMain
            viewer.Show()
            viewer.Focus()
            frmFlash.Close()
            Application.DoEvents()
        Else
            ' The second tab prints from vNhapXuatTonhd with the same flow but its own title and
            ' caption text.
            If GridView2.RowCount <= 0 Then
                MsgBox("Không có dữ liệu in")
                Exit Sub
            End If
            luachon = cobLoai.Text
            If luachon = "Tháng" Then
                If dThang.Text = "" Then
                    MsgBox("Chưa chọn tháng")
                    dThang.Focus()
                    Exit Sub
                Else
                    sql = "select * from vNhapXuatTonhd where [Tháng]=" & Val(Strings.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Strings.Right(dThang.Text, 4)) & " order by [Tên hàng],id"
                    gd = "Tháng " & dThang.Text
                End If
            ElseIf luachon = "Quý" Then
                If Val(cobQuy.Text) <= 0 Then
                    MsgBox("Quý không hợp lệ")
                    cobQuy.Focus()
                    Exit Sub
                ElseIf dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                Else
                    quy = Val(cobQuy.Text)
                    Select Case quy
                        Case 1
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=1 and [Tháng]<= 3 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                            gd = "Quý 1 năm " & dNam.Text
                        Case 2
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=4 and [Tháng]<= 6 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                            gd = "Quý 2 năm " & dNam.Text
                        Case 3
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=7 and [Tháng]<= 9 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                            gd = "Quý 3 năm " & dNam.Text
                        Case 4
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=10 and [Tháng]<= 12 and [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                            gd = "Quý 4 năm " & dNam.Text
                    End Select
                End If
            ElseIf luachon = "Năm" Then
                If dNam.Text = "" Then
                    MsgBox("Năm không hợp lệ")
                    dNam.Focus()
                    Exit Sub
                Else
                    sql = "select * from vNhapXuatTonhd where [Năm]=" & Val(dNam.Text) & " order by [Tên hàng],id"
                    gd = "Năm " & dNam.Text
                End If
            End If
            ' As on the first tab, the grid is reloaded and frmFlash shown again, because
            ' LoadNXTHD closes it.
            LoadNXTHD(sql)
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            report = New rpNhapXuatTon
            Dim ngayIn As Date = Now
            report.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
            report.lblGiaiDoan.Text = gd
            report.lblDonVi.Text = ts_tendonvi
            report.lblDiaChi.Text = ts_diachidonvi
            report.lblDienThoai.Text = ts_dienthoaidv

            report.lblTuaDe.Text = "BÁO CÁO NHẬP XUẤT TỒN HOÁ ĐƠN"

            connectionParameters = New MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, MsSqlAuthorizationType.SqlServer)
            dataSource = New SqlDataSource(connectionParameters)
            customQuery = New CustomSqlQuery()
            customQuery.Name = "CustomSqlQuery"
            customQuery.Sql = sql
            dataSource.Queries.Add(customQuery)
            report.DataSource = dataSource
            report.DataMember = "CustomSqlQuery"
            report.CreateDocument()
            viewer = New frmIn
            viewer.Text = "Báo cáo nhập xuất tồn hoá đơn"
            viewer.DocumentViewer1.DocumentSource = report
            viewer.cmdCauHinh.Enabled = False
            viewer.MdiParent = frmMain
            viewer.Show()
            viewer.Focus()
            frmFlash.Close()
            Application.DoEvents()
        End If

    End Sub
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves the focus one row down and stops at the last row. e.Handled is set even on the
    ''' last row, so the grid's own Enter handling never runs.
    ''' </summary>
    Private Sub gv1_ProcessGridKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.ProcessGridKey
        If e.KeyCode = Keys.Enter Then
            ' The bound is RowCount - 1 because row handles start at 0. With 10 rows, the focus
            ' can move down to handle 9 but no further.
            If GridView1.FocusedRowHandle < GridView1.RowCount - 1 Then
                GridView1.FocusedRowHandle += 1
                GridView1.ShowEditor()
            End If
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same Enter behaviour for the second grid.
    ''' </summary>
    Private Sub gv2_ProcessGridKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv2.ProcessGridKey
        If e.KeyCode = Keys.Enter Then
            If GridView2.FocusedRowHandle < GridView2.RowCount - 1 Then
                GridView2.FocusedRowHandle += 1
                GridView2.ShowEditor()
            End If
            e.Handled = True
        End If
    End Sub
    Private Sub dNam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNam.SelectedIndexChanged
        ' LoadThang uses CInt on dNam.Text, so the month list is only rebuilt when the year text
        ' parses as an integer. The new list then covers the chosen year and the year on each
        ' side.
        If Integer.TryParse(dNam.Text, Nothing) Then LoadThang()
    End Sub
End Class
