Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

''' <summary>
''' Shows stock summaries for a chosen period from two database views, one per tab page, and lets
''' the user print them, tidy the matching stock tables, enter actual counts, and open a correction
''' dialog for rows with a negative closing balance. The period comes from cobLoai ("Tháng", "Quý"
''' or "Năm") together with dThang, cobQuy or dNam, and cmdXem, cmdIn, cmdDonSoLieu and cmdLuu each
''' rebuild that period from the controls and branch on the selected tab index. LoadNXT and
''' LoadNXTHD fill a fresh DataTable, bind it to gv1 or gv2, set up the columns by position, and
''' refocus the row remembered in indexttk or indexthd. Focus, key and click events keep those
''' indexes and the idchinham/idchinhamhd groups of values in step with the focused row, and
''' mnChinhAm passes the tab to frmChinhAmKho through loaichinham. cmdCapNhatTonTT opens an editing
''' mode that only cmdLuu or cmdBoQua close again, by re-enabling the other buttons.
''' </summary>
Public Class frmNhapXuatTon
    ''' <summary>
    ''' Replaced by a new DataTable on every call to LoadNXT or LoadNXTHD, so it holds whichever tab
    ''' was loaded last.
    ''' </summary>
    Dim dt_table As New DataTable
    ''' <summary>
    ''' View over dt_table that is bound to gv1 or gv2. Both grids share this one field, so it
    ''' points only at the result of the most recent load.
    ''' </summary>
    Dim dt_view As New DataView
    ''' <summary>
    ''' Recreated for each query from the SQL text and connectstring and used only to fill. Saves in
    ''' this form go through ClsDuLieu statements, not through this adapter.
    ''' </summary>
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' Caption for the chosen period, such as "Quý 2 năm " followed by the year text. cmdIn and
    ''' cmdLuu build it, and it is used as the report's period label and in log entries.
    ''' </summary>
    Dim gd As String
    Dim coct As Integer
    ''' <summary>
    ''' WHERE fragment appended after the period condition of every query. It holds " and [Tồn
    ''' cuối]&lt;0" while chkAmKho is checked and empty text otherwise. Until the box is first
    ''' clicked it is unset, and concatenating it adds nothing.
    ''' </summary>
    Dim amkho As String
    ''' <summary>
    ''' Row handle of the focused row in GridView1. The focus, key and click handlers keep it
    ''' current, and LoadNXT uses it to restore the same position after a reload. It starts at 0.
    ''' </summary>
    Dim indexttk As Integer
    ''' <summary>
    ''' Same role as indexttk for GridView2 and LoadNXTHD.
    ''' </summary>
    Dim indexthd As Integer

    ''' <summary>
    ''' Row handles are zero based, and data rows (handle &gt;= 0) get a one-based number in the
    ''' indicator column, so handle 0 shows 1 and handle 9 shows 10. Negative handles, used by the
    ''' grid for group and special rows, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim num As Integer
        num = e.RowHandle
        If num >= 0 Then
            num = num + 1
            e.Info.DisplayText = num.ToString
        End If
    End Sub
    ''' <summary>
    ''' Same one-based row numbering for the second tab's grid.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim num As Integer
        num = e.RowHandle
        If num >= 0 Then
            num = num + 1
            e.Info.DisplayText = num.ToString
        End If
    End Sub
    ''' <summary>
    ''' Applies the configured font to the form, the tabs, both grids and the filter controls, but
    ''' only when a font name is set. The color and layout steps after the If run on every call.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            XtraTabControl1.Appearance.Font = ts_myFont
            XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            ' Active and hot-tracked tab headers use a bold font one point larger than the base
            ' size, so a base size of 9 gives bold 10.
            XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font(ts_fontName, ts_fontsize + 1, FontStyle.Bold)
            XtraTabControl1.AppearancePage.HeaderDisabled.Font = ts_myFont
            XtraTabControl1.AppearancePage.HeaderHotTracked.Font = New System.Drawing.Font(ts_fontName, ts_fontsize + 1, FontStyle.Bold)
            XtraTabControl1.AppearancePage.PageClient.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' Footers, where the column sums appear, use a bold font at the base size rather than
            ' the plain shared font.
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
            chkAmKho.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDonSoLieu.Font = ts_myFont
            cmdCapNhatTonTT.Font = ts_myFont
            cmdThoat.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
        End If
        ' Only GridView1's focused row and the two period editors take the theme colors here.
        ' GridView2 keeps its default focus color.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        dNam.Properties.AppearanceFocused.BackColor = ts_colorText
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        ' Lays the buttons out from left to right, each starting where the previous one ends,
        ' beginning at the right edge of chkAmKho. The order of these assignments is the order on
        ' screen, and changing a button's width shifts every button after it.
        cmdXem.Left = chkAmKho.Left + chkAmKho.Width
        cmdIn.Left = cmdXem.Left + cmdXem.Width
        cmdDonSoLieu.Left = cmdIn.Left + cmdIn.Width
        cmdCapNhatTonTT.Left = cmdDonSoLieu.Left + cmdDonSoLieu.Width
        cmdLuu.Left = cmdCapNhatTonTT.Left + cmdCapNhatTonTT.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdThoat.Left = cmdBoQua.Left + cmdBoQua.Width
    End Sub
    ''' <summary>
    ''' Fills the period-type list. Its three captions are compared as literal text by the Select
    ''' Case blocks throughout the form, so a caption changed here must also be changed there. The
    ''' first item, month mode, is selected by default.
    ''' </summary>
    Private Sub LoadLoai()
        cobLoai.Properties.Items.Clear()
        cobLoai.Properties.Items.Add("Tháng")
        cobLoai.Properties.Items.Add("Quý")
        cobLoai.Properties.Items.Add("Năm")
        cobLoai.Text = cobLoai.Properties.Items(0)
    End Sub
    ''' <summary>
    ''' Offers 21 years, from ten before to ten after the current year, so a current year Y gives
    ''' Y-10 through Y+10. It then selects Y.
    ''' </summary>
    Private Sub LoadNam()
        dNam.Properties.Items.Clear()
        Dim num As Integer
        Dim nam As Integer
        nam = Now.Date.Year
        Dim namDau As Integer = (nam - 10)
        Dim namCuoi As Integer = (nam + 10)
        num = namDau
        Do While (num <= namCuoi)
            dNam.Properties.Items.Add(num)
            num += 1
        Loop
        dNam.Text = nam
    End Sub
    ''' <summary>
    ''' Quarter numbers 1 to 4. Nothing is selected here; cobLoai_SelectedIndexChanged picks the
    ''' current quarter when quarter mode is chosen.
    ''' </summary>
    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)
    End Sub
    ''' <summary>
    ''' Builds "MM/yyyy" entries for the year before dNam's year, dNam's year and the year after, 36
    ''' items in all, then preselects the current month within dNam's year. dNam.Text must hold an
    ''' integer year because it is converted to Integer below.
    ''' </summary>
    Private Sub LoadThang()
        dThang.Properties.Items.Clear()
        Dim year As Integer
        Dim month As Integer
        Dim text As String
        Dim homNay As Date = Now
        ' Months below 10 get a leading zero so that every entry is two digits, a slash and four
        ' digits. Queries elsewhere take Left 2 as the month and Right 4 as the year, so "03/"
        ' plus a year yields month 3.
        If (homNay.Month < 10) Then
            text = "0" & homNay.Month & "/" & dNam.Text
        Else
            text = homNay.Month & "/" & dNam.Text
        End If
        Dim nam As Integer
        ' Implicit conversion from string to Integer; text that is not numeric raises an exception
        ' here. dNam_SelectedIndexChanged checks with TryParse before it calls this method.
        nam = dNam.Text
        Dim namDau As Integer = (nam - 1)
        Dim namCuoi As Integer = (nam + 1)
        year = namDau
        Do While (year <= namCuoi)
            month = 1
            Do
                If (month < 10) Then
                    dThang.Properties.Items.Add("0" & month & "/" & year)
                Else
                    dThang.Properties.Items.Add(month & "/" & year)
                End If
                month += 1
            Loop While (month <= 12)
            year += 1
        Loop
        ' The preselected text pairs the current month with dNam's year rather than with the
        ' current year. After the user picks another year, the same month of that year is shown.
        dThang.Text = text
    End Sub
    Private Sub frmNhapXuatTon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Sets up the lists in dependency order and shows the current month's data before the user
    ''' does anything.
    ''' </summary>
    Private Sub frmNhapXuatTon_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        coct = 1
        SetFont()
        LoadQuy()
        LoadLoai()
        LoadNam()
        ' LoadThang reads dNam.Text, so LoadNam must run before it.
        LoadThang()
        ' The first load always uses month mode on the first tab and leaves out amkho, which is
        ' still unset. dThang.Text is "MM/yyyy", so Left 2 and Right 4 give the month and the
        ' year; "07/" followed by a four-digit year queries month 7 of that year.
        LoadNXT("select * from vNhapXuatTon where [Tháng]=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & " order by [Tên hàng],id")
        ' Save and cancel stay disabled until cmdCapNhatTonTT opens editing mode.
        cmdLuu.Enabled = False
        cmdBoQua.Enabled = False
        cmdXem.Select()
    End Sub
    ''' <summary>
    ''' Pressing Enter moves focus to the editor that the current mode reads, giving a keyboard path
    ''' from the type list into the period fields.
    ''' </summary>
    Private Sub cobLoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobLoai.KeyDown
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
    ''' Enables only the editors each mode reads. Month mode uses dThang alone, quarter mode uses
    ''' cobQuy with dNam, and year mode uses dNam alone.
    ''' </summary>
    Private Sub cobLoai_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobLoai.SelectedIndexChanged
        Select Case cobLoai.Text
            Case "Tháng"
                dThang.Enabled = True
                cobQuy.Enabled = False
                dNam.Enabled = False
            Case "Quý"
                dThang.Enabled = False
                cobQuy.Enabled = True
                dNam.Enabled = True
                Dim homNay As Date = Now
                ' Maps the current month to its quarter: 1–3 gives 1, 4–6 gives 2, 7–9 gives 3,
                ' and anything else gives 4. Month 8, for example, gives quarter 3.
                If homNay.Month >= 1 And homNay.Month <= 3 Then
                    cobQuy.Text = 1
                Else
                    If homNay.Month >= 4 And homNay.Month <= 6 Then
                        cobQuy.Text = 2
                    Else
                        If homNay.Month >= 7 And homNay.Month <= 9 Then
                            cobQuy.Text = 3
                        Else
                            cobQuy.Text = 4
                        End If
                    End If

                End If
            Case "Năm"
                dThang.Enabled = False
                cobQuy.Enabled = False
                dNam.Enabled = True
                ' Year mode resets dNam to the current year and discards any year chosen earlier.
                dNam.Text = Now.Date.Year
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves from the quarter to the year editor; from the year or month editor, Enter moves
    ''' on to cmdXem.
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
    Private Sub dNam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdXem.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs the given query, binds the result to gv1 through a new DataView, and configures
    ''' GridView1 columns by position. The result must have at least 23 columns, because indexes 0
    ''' to 22 are accessed, and a shorter result raises an error. The splash form is shown for the
    ''' duration of the load.
    ''' </summary>
    Private Sub LoadNXT(ByVal sql As String)
        nhanflash = "Đang nạp dữ liệu..."
        ' DoEvents lets the splash form paint before Fill blocks the UI thread.
        frmFlash.Show()
        Application.DoEvents()
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_vNhapXuatTon")
        ' Fill opens the closed connection and closes it again itself. A failing query raises an
        ' exception out of this method.
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Hides the trailing columns 18 to 22. Hidden columns keep their data, so column 20 still
        ' gets a footer sum below, and fields read by name such as CBSL and CBHD remain readable
        ' if they are among them.
        GridView1.Columns.Item(18).Visible = False
        GridView1.Columns.Item(19).Visible = False
        GridView1.Columns.Item(20).Visible = False
        GridView1.Columns.Item(21).Visible = False
        GridView1.Columns.Item(22).Visible = False
        Dim i As Integer
        ' Sets the auto-filter row to match by substring on every column.
        For i = 0 To 22
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next i
        ' Columns 5 to 16 display as grouped whole numbers with the "n0" format. For example,
        ' 1234.6 shows as 1,235 under a culture that uses commas for grouping.
        For i = 5 To 16
            GridView1.Columns(i).DisplayFormat.FormatString = "n0"
            GridView1.Columns(i).DisplayFormat.FormatType = FormatType.Custom
        Next i
        ' Footer sums on columns 7, 9, 11 and 13, plus the hidden column 20 below, all shown in
        ' the same "n0" style.
        GridView1.Columns(7).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(9).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView1.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(11).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView1.Columns(11).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(13).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView1.Columns(13).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(20).DisplayFormat.FormatString = "n0"
        GridView1.Columns(20).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(20).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView1.Columns(20).SummaryItem.DisplayFormat = "{0:n0}"
        ' Makes every column read-only. cmdCapNhatTonTT later unlocks only column 14.
        For i = 0 To 22
            GridView1.Columns(i).OptionsColumn.AllowEdit = False
        Next i
        ' Best fit runs after formatting so that the widths reflect the formatted text.
        GridView1.BestFitColumns()
        ' Refocuses the remembered row handle if it still exists after the reload; otherwise it
        ' falls back to the first row and resets indexttk. For example, indexttk 40 with only 25
        ' rows refocuses row 0.
        If GridView1.RowCount > 0 Then
            If indexttk >= 0 And indexttk <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indexttk
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indexttk = 0
            End If
            ' Copies the focused row's id, item code, month, year and closing balance into the
            ' shared values; slchinham is the one that gates the right-click menu. When the grid
            ' is empty, these values keep whatever they held before.
            idchinham = GridView1.GetRowCellValue(indexttk, "id")
            mamhchinham = GridView1.GetRowCellValue(indexttk, "Mã hàng")
            thangchinham = GridView1.GetRowCellValue(indexttk, "Tháng")
            namchinham = GridView1.GetRowCellValue(indexttk, "Năm")
            slchinham = GridView1.GetRowCellValue(indexttk, "Tồn cuối")
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Second-tab counterpart of LoadNXT, running the same steps against GridView2. It expects 20
    ''' columns (0 to 19), formats columns 3–14 and 18 as "n0", sums 5, 7, 9, 11 and 18, and reads
    ''' the key from the field "ID" instead of "id".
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
        ' Hides the trailing columns 16 to 19, while column 18 still gets a format and footer sum
        ' below.
        GridView2.Columns.Item(16).Visible = False
        GridView2.Columns.Item(17).Visible = False
        GridView2.Columns.Item(18).Visible = False
        GridView2.Columns.Item(19).Visible = False
        Dim i As Integer
        For i = 0 To 19
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next i
        For i = 3 To 14
            GridView2.Columns(i).DisplayFormat.FormatString = "n0"
            GridView2.Columns(i).DisplayFormat.FormatType = FormatType.Custom
        Next i
        GridView2.Columns(18).DisplayFormat.FormatString = "n0"
        GridView2.Columns(18).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(18).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView2.Columns(18).SummaryItem.DisplayFormat = "{0:n0}"

        GridView2.Columns(5).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"

        GridView2.Columns(7).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(9).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView2.Columns(9).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(11).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView2.Columns(11).SummaryItem.DisplayFormat = "{0:n0}"

        For i = 0 To 19
            GridView2.Columns(i).OptionsColumn.AllowEdit = False
        Next i
        GridView2.BestFitColumns()
        ' Same restore rule as LoadNXT, using indexthd, which falls back to row 0 when the
        ' remembered handle is out of range.
        If GridView2.RowCount > 0 Then
            If indexthd >= 0 And indexthd <= GridView2.RowCount - 1 Then
                GridView2.Focus()
                GridView2.FocusedRowHandle = indexthd
            Else
                GridView2.Focus()
                GridView2.FocusedRowHandle = 0
                indexthd = 0
            End If
            idchinhamhd = GridView2.GetRowCellValue(indexthd, "ID")
            mamhchinhamhd = GridView2.GetRowCellValue(indexthd, "Mã hàng")
            thangchinhamhd = GridView2.GetRowCellValue(indexthd, "Tháng")
            namchinhamhd = GridView2.GetRowCellValue(indexthd, "Năm")
            slchinhamhd = GridView2.GetRowCellValue(indexthd, "Tồn cuối")
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Colors two kinds of cell red. A closing-balance cell turns red when it is at or below CBSL,
    ''' and a "Hạn dùng" cell turns red when today plus CBHD days has reached its month and year.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        If e.Column.FieldName = "Tồn cuối" And e.RowHandle >= 0 Then
            ' Both cells must hold numbers for this comparison. With CBSL 5, a closing balance of
            ' 5 turns red and 6 does not.
            If GridView1.GetRowCellValue(e.RowHandle, "Tồn cuối") <= GridView1.GetRowCellValue(e.RowHandle, "CBSL") Then
                e.Appearance.BackColor = System.Drawing.Color.Red
            End If
        End If
        ' "Hạn dùng" is read as text, with its first two characters taken as the month and its
        ' last four as the year. Only rows with a positive CBHD are checked.
        If e.Column.FieldName = "Hạn dùng" And e.RowHandle >= 0 And GridView1.GetRowCellValue(e.RowHandle, "CBHD") > 0 Then
            Dim sl As Double = GridView1.GetRowCellValue(e.RowHandle, "CBHD")
            ' The warning horizon is today plus CBHD days. For example, CBHD 60 counted from
            ' mid-November lands in January of the next year, so any expiry in the current year
            ' turns red by the year test.
            Dim d As DateTime = DateAdd(DateInterval.Day, sl, Now.Date)
            ' Compares years first and, only when they are equal, compares months, so the day
            ' within the month is ignored. An expiry month at or before the horizon month turns
            ' red; in the example above, an expiry in January of the next year is red because 1 >=
            ' 1.
            If d.Year > Val(Microsoft.VisualBasic.Right(GridView1.GetRowCellValue(e.RowHandle, "Hạn dùng"), 4)) Then
                e.Appearance.BackColor = System.Drawing.Color.Red
            Else
                If d.Year = Val(Microsoft.VisualBasic.Right(GridView1.GetRowCellValue(e.RowHandle, "Hạn dùng"), 4)) Then
                    If d.Month >= Val(Microsoft.VisualBasic.Left(GridView1.GetRowCellValue(e.RowHandle, "Hạn dùng"), 2)) Then
                        e.Appearance.BackColor = System.Drawing.Color.Red
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The second tab only flags a closing balance at or below CBSL; it has no expiry check.
    ''' </summary>
    Private Sub GridView2_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        If e.Column.FieldName = "Tồn cuối" And e.RowHandle >= 0 Then
            If GridView2.GetRowCellValue(e.RowHandle, "Tồn cuối") <= GridView2.GetRowCellValue(e.RowHandle, "CBSL") Then
                e.Appearance.BackColor = System.Drawing.Color.Red
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only updates the filter fragment. The grid changes at the next cmdXem, cmdIn or reload, not
    ''' on the click itself.
    ''' </summary>
    Private Sub chkAmKho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAmKho.Click
        If chkAmKho.Checked = True Then
            amkho = " and [Tồn cuối]<0"
        Else
            amkho = ""
        End If
    End Sub
    ''' <summary>
    ''' Public, and also called directly by cmdDonSoLieu and cmdBoQua to reload. Builds a period
    ''' query for the view that matches the active tab: index 0 loads vNhapXuatTon into GridView1,
    ''' and any other index loads vNhapXuatTonhd into GridView2. If cobLoai.Text matches none of the
    ''' three captions, sql stays empty.
    ''' </summary>
    Public Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        Dim sql As String
        sql = ""
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            Select Case cobLoai.Text
                Case "Tháng"
                    ' Month mode only checks for empty text. Val turns malformed pieces into 0
                    ' rather than failing, so text such as "ab/cdef" queries month 0 of year 0.
                    If dThang.Text = "" Then
                        MsgBox("Chưa chọn tháng")
                        dThang.Focus()
                        Exit Sub
                    Else
                        sql = "select * from vNhapXuatTon where [Tháng]=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & amkho & " order by [Tên hàng],id"
                    End If
                Case "Quý"
                    ' The quarter must be positive. A value above 4 passes this check but matches
                    ' no Case below, so sql stays empty.
                    If Val(cobQuy.Text) <= 0 Then
                        MsgBox("Quý không hợp lệ")
                        cobQuy.Focus()
                        Exit Sub
                    End If
                    ' The year must parse as an Integer, because its text is then placed into the
                    ' query unchanged.
                    If Not Integer.TryParse(dNam.Text, Nothing) Then
                        MsgBox("Năm không hợp lệ")
                        dNam.Focus()
                        Exit Sub
                    End If
                    ' Each quarter maps to a three-month range; quarter 3, for example, selects
                    ' [Tháng] 7 to 9 of the given year.
                    Select Case Val(cobQuy.Text)
                        Case 1
                            sql = "select * from vNhapXuatTon where [Tháng]>=1 and [Tháng]<= 3 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                        Case 2
                            sql = "select * from vNhapXuatTon where [Tháng]>=4 and [Tháng]<= 6 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                        Case 3
                            sql = "select * from vNhapXuatTon where[Tháng]>=7 and [Tháng]<= 9 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                        Case 4
                            sql = "select * from vNhapXuatTon where [Tháng]>=10 and [Tháng]<= 12 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                    End Select
                Case "Năm"
                    If Not Integer.TryParse(dNam.Text, Nothing) Then
                        MsgBox("Năm không hợp lệ")
                        dNam.Focus()
                        Exit Sub
                    Else
                        sql = "select * from vNhapXuatTon where [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                    End If
            End Select
            LoadNXT(sql)
        Else
            ' Second tab: the same checks and ranges, run against vNhapXuatTonhd.
            Select Case cobLoai.Text
                Case "Tháng"
                    If dThang.Text = "" Then
                        MsgBox("Chưa chọn tháng")
                        dThang.Focus()
                        Exit Sub
                    Else
                        sql = "select * from vNhapXuatTonhd where [Tháng]=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & amkho & " order by [Tên hàng],id"
                    End If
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
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=1 and [Tháng]<= 3 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                        Case 2
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=4 and [Tháng]<= 6 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                        Case 3
                            sql = "select * from vNhapXuatTonhd where[Tháng]>=7 and [Tháng]<= 9 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                        Case 4
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=10 and [Tháng]<= 12 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                    End Select
                Case "Năm"
                    If Not Integer.TryParse(dNam.Text, Nothing) Then
                        MsgBox("Năm không hợp lệ")
                        dNam.Focus()
                        Exit Sub
                    Else
                        sql = "select * from vNhapXuatTonhd where [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                    End If
            End Select
            LoadNXTHD(sql)
        End If

    End Sub
    ''' <summary>
    ''' Printing rebuilds the query from the controls instead of reusing the grid's rows. It reloads
    ''' the grid with that query and then gives the same SQL to a report data source, so the report
    ''' runs its own query. The emptiness check uses the grid as it was before the reload, so a new
    ''' period that returns no rows still gets printed.
    ''' </summary>
    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        Dim sql As String
        sql = ""
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            If GridView1.RowCount <= 0 Then
                MsgBox("Không có dữ liệu in")
                Exit Sub
            End If
            Select Case cobLoai.Text
                Case "Tháng"
                    If dThang.Text = "" Then
                        MsgBox("Chưa chọn tháng")
                        dThang.Focus()
                        Exit Sub
                    Else
                        sql = "select * from vNhapXuatTon where [Tháng]=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & amkho & " order by [Tên hàng],id"
                        ' gd becomes the report's period label, for example "Tháng " followed by
                        ' the "MM/yyyy" text.
                        gd = "Tháng " & dThang.Text
                    End If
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
                            sql = "select * from vNhapXuatTon where [Tháng]>=1 and [Tháng]<= 3 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                            gd = "Quý 1 năm " & dNam.Text
                        Case 2
                            sql = "select * from vNhapXuatTon where [Tháng]>=4 and [Tháng]<= 6 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                            gd = "Quý 2 năm " & dNam.Text
                        Case 3
                            sql = "select * from vNhapXuatTon where [Tháng]>=7 and [Tháng]<= 9 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                            gd = "Quý 3 năm " & dNam.Text
                        Case 4
                            sql = "select * from vNhapXuatTon where [Tháng]>=10 and [Tháng]<= 12 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                            gd = "Quý 4 năm " & dNam.Text
                    End Select
                Case "Năm"
                    If Not Integer.TryParse(dNam.Text, Nothing) Then
                        MsgBox("Năm không hợp lệ")
                        dNam.Focus()
                        Exit Sub
                    Else
                        sql = "select * from vNhapXuatTon where [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                        gd = "Năm " & dNam.Text
                    End If
            End Select
            ' The reload shows and closes its own splash, and a second splash then covers building
            ' the report.
            LoadNXT(sql)
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim xtNhapXuatTon As New rpNhapXuatTon()
            Dim ngayIn As Date = Now
            ' Print-date caption built from the current day, month and year.
            xtNhapXuatTon.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
            xtNhapXuatTon.lblGiaiDoan.Text = gd
            xtNhapXuatTon.lblDonVi.Text = ts_tendonvi
            xtNhapXuatTon.lblDiaChi.Text = ts_diachidonvi
            xtNhapXuatTon.lblDienThoai.Text = ts_dienthoaidv
            xtNhapXuatTon.lblTuaDe.Text = "BÁO CÁO NHẬP XUẤT TỒN HÀNG HOÁ"
            ' The report connects with SQL Server authentication from servername, databasename,
            ' taikhoankn and matkhaukn, separately from the connectstring that the grid uses.
            Dim mssqlconnect As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
            Dim sqlDatasource As New DevExpress.DataAccess.Sql.SqlDataSource(mssqlconnect)
            ' The query's name must equal the DataMember set below, which binds the report to this
            ' query's result set.
            Dim Sqlquary As New DevExpress.DataAccess.Sql.CustomSqlQuery
            Sqlquary.Name = "CustomSqlQuery"
            Sqlquary.Sql = sql
            sqlDatasource.Queries.Add(Sqlquary)
            ' Applies the grid's active filter to the report, so the printed rows match those
            ' filtered on screen. The second-tab report does not copy this filter.
            xtNhapXuatTon.FilterString = GridView1.ActiveFilterString
            xtNhapXuatTon.DataSource = sqlDatasource
            xtNhapXuatTon.DataMember = "CustomSqlQuery"
            ' Builds the pages before the viewer receives the report.
            xtNhapXuatTon.CreateDocument()
            Dim f As New frmIn
            f.Text = "Xem nhập xuất tồn hàng hoá"
            f.DocumentViewer1.DocumentSource = xtNhapXuatTon
            ' For this report the viewer's HoaDon option is enabled, and UyNhiemChi and
            ' GiayNopTien are disabled.
            f.HoaDon.Enabled = True
            f.UyNhiemChi.Enabled = False
            f.GiayNopTien.Enabled = False

            ' The viewer opens as a non-modal MDI child of frmMain, so this method carries on at
            ' once and closes the splash.
            f.MdiParent = frmMain
            f.Show()
            f.Focus()
            frmFlash.Close()
            Application.DoEvents()
        Else
            ' Second tab: the same flow using vNhapXuatTonhd and a different title. The grid
            ' filter is not carried over, and cmdCauHinh is disabled in the viewer instead.
            If GridView2.RowCount <= 0 Then
                MsgBox("Không có dữ liệu in")
                Exit Sub
            End If
            Select Case cobLoai.Text
                Case "Tháng"
                    If dThang.Text = "" Then
                        MsgBox("Chưa chọn tháng")
                        dThang.Focus()
                        Exit Sub
                    Else
                        sql = "select * from vNhapXuatTonhd where [Tháng]=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and [Năm]=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & amkho & " order by [Tên hàng],id"
                        gd = "Tháng " & dThang.Text
                    End If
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
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=1 and [Tháng]<= 3 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                            gd = "Quý 1 năm " & dNam.Text
                        Case 2
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=4 and [Tháng]<= 6 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                            gd = "Quý 2 năm " & dNam.Text
                        Case 3
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=7 and [Tháng]<= 9 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                            gd = "Quý 3 năm " & dNam.Text
                        Case 4
                            sql = "select * from vNhapXuatTonhd where [Tháng]>=10 and [Tháng]<= 12 and [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                            gd = "Quý 4 năm " & dNam.Text
                    End Select
                Case "Năm"
                    If Not Integer.TryParse(dNam.Text, Nothing) Then
                        MsgBox("Năm không hợp lệ")
                        dNam.Focus()
                        Exit Sub
                    Else
                        sql = "select * from vNhapXuatTonhd where [Năm]=" & dNam.Text & amkho & " order by [Tên hàng],id"
                        gd = "Năm " & dNam.Text
                    End If
            End Select
            LoadNXTHD(sql)
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim xtNhapXuatTon As New rpNhapXuatTon()
            Dim ngayIn As Date = Now
            xtNhapXuatTon.lblNgay.Text = "Ngày " & ngayIn.Day & " tháng " & ngayIn.Month & " năm " & ngayIn.Year
            xtNhapXuatTon.lblGiaiDoan.Text = gd
            xtNhapXuatTon.lblDonVi.Text = ts_tendonvi
            xtNhapXuatTon.lblDiaChi.Text = ts_diachidonvi
            xtNhapXuatTon.lblDienThoai.Text = ts_dienthoaidv
            xtNhapXuatTon.lblTuaDe.Text = "BÁO CÁO NHẬP XUẤT TỒN HOÁ ĐƠN"
            Dim mssqlconnect As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
            Dim sqlDatasource As New DevExpress.DataAccess.Sql.SqlDataSource(mssqlconnect)
            Dim Sqlquary As New DevExpress.DataAccess.Sql.CustomSqlQuery
            Sqlquary.Name = "CustomSqlQuery"
            Sqlquary.Sql = sql
            sqlDatasource.Queries.Add(Sqlquary)
            xtNhapXuatTon.DataSource = sqlDatasource
            xtNhapXuatTon.DataMember = "CustomSqlQuery"
            xtNhapXuatTon.CreateDocument()
            Dim f As New frmIn
            f.Text = "Xem nhập xuất tồn hoá đơn"
            f.DocumentViewer1.DocumentSource = xtNhapXuatTon
            f.cmdCauHinh.Enabled = False
            f.MdiParent = frmMain
            f.Show()
            f.Focus()
            frmFlash.Close()
            Application.DoEvents()
        End If

    End Sub
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Tidies the active tab's stock table for the chosen period. It deletes rows whose tondau,
    ''' nhap, xuat, toncuoi and tonthucte are all zero, clears choxuat and xuattam, recomputes the
    ''' closing quantity and value, writes a log entry, and then reloads. Each statement runs as a
    ''' separate ExeCuteNonquery call.
    ''' </summary>
    Private Sub cmdDonSoLieu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDonSoLieu.Click
        ' Nothing happens unless the user answers Yes to the warning.
        If MsgBoxResult.Yes = MsgBox("Cảnh báo huy hiểm dữ liệu!" & Chr(13) & "Để thực hiện chức năng này bạn phải đảm bảo không có bất cứ thao tác nào ngoài thao tác này trên hệ thống" & Chr(13) & "Ví dụ: Trên hệ thống nếu đang thực hiện xuất kho (lập hoá đơn xuất) hoặc sửa phiếu xuất kho (sửa hoá đơn xuất) thì phải hoàn thành trước khi thực hiện thao tác này", MsgBoxStyle.YesNo, "Cảnh báo!") Then
            ' Refuses while frmPhieuXuat or frmHoaDonXuat is visible with its cmdBoQua enabled,
            ' which this form treats as an edit in progress on those forms.
            If frmPhieuXuat.Visible Then
                If frmPhieuXuat.cmdBoQua.Enabled Then
                    MsgBox("Bạn phải thực hiện xong việc xuất kho trước khi thao tác chức năng dọn dẹp số liệu")
                    Exit Sub
                End If
            End If
            If frmHoaDonXuat.Visible Then
                If frmHoaDonXuat.cmdBoQua.Enabled Then
                    MsgBox("Bạn phải thực hiện xong việc xuất hóa đơn trước khi thao tác chức năng dọn dẹp số liệu")
                    Exit Sub
                End If
            End If
            ' The year is checked only outside month mode. Quarter mode does not check cobQuy
            ' here, so a quarter outside 1–4 runs none of the statements but still reaches the
            ' completion message.
            If cobLoai.Text <> "Tháng" And Not Integer.TryParse(dNam.Text, Nothing) Then
                MsgBox("Năm không hợp lệ")
                dNam.Focus()
                Exit Sub
            End If
            Dim data As New ClsDuLieu
            Dim sql As String
            If XtraTabControl1.SelectedTabPageIndex = 0 Then
                Select Case cobLoai.Text
                    Case "Tháng"
                        ' Deleting the all-zero rows first means the updates that follow only
                        ' touch rows that have some movement or balance.
                        sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
                        data.ExeCuteNonquery(sql)
                        sql = "update tbl_tonkho set choxuat=0, xuattam=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
                        data.ExeCuteNonquery(sql)
                        ' Closing quantity is tondau + nhap − xuat, giatoncuoi is set to dongia,
                        ' and the closing value is that quantity times dongia. For example, 10 + 5
                        ' − 3 = 12 at a dongia of 2000 gives a tientoncuoi of 24000.
                        sql = "update tbl_tonkho set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia,tientoncuoi=(tondau+nhap-xuat)*dongia where thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
                        data.ExeCuteNonquery(sql)
                        ' The log row holds a timestamp in MM/dd/yyyy HH:mm:ss form, the account
                        ' with single quotes doubled for the SQL literal, a Unicode description,
                        ' and two empty Unicode values. The insert names no columns, so it depends
                        ' on tbl_nhatky having exactly these five columns in this order.
                        sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hàng hoá tháng " & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & "/" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & "',N'',N'')"
                        data.ExeCuteNonquery(sql)
                    Case "Quý"
                        Select Case Val(cobQuy.Text)
                            Case 1
                                ' Quarter ranges match the ones cmdXem uses, here applied to the
                                ' thang and nam columns of tbl_tonkho.
                                sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang>=1 and thang<= 3 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkho set choxuat=0, xuattam=0 where thang>=1 and thang<= 3 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkho set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia, tientoncuoi=(tondau+nhap-xuat)*dongia where thang>=1 and thang<= 3 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hàng hoá quý 1 năm " & dNam.Text & "',N'',N'')"
                                data.ExeCuteNonquery(sql)
                            Case 2
                                sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang>=4 and thang<= 6 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkho set choxuat=0, xuattam=0 where thang>=4 and thang<= 6 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkho set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia, tientoncuoi=(tondau+nhap-xuat)*dongia where thang>=4 and thang<= 6 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hàng hoá quý 2 năm " & dNam.Text & "',N'',N'')"
                                data.ExeCuteNonquery(sql)
                            Case 3
                                sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang>=7 and thang<= 9 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkho set choxuat=0, xuattam=0 where thang>=7 and thang<= 9 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkho set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia, tientoncuoi=(tondau+nhap-xuat)*dongia where thang>=7 and thang<= 9 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hàng hoá quý 3 năm " & dNam.Text & "',N'',N'')"
                                data.ExeCuteNonquery(sql)
                            Case 4
                                sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang>=10 and thang<= 12 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkho set choxuat=0, xuattam=0 where thang>=10 and thang<= 12 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkho set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia, tientoncuoi=(tondau+nhap-xuat)*dongia where thang>=10 and thang<= 12 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hàng hoá quý 4 năm " & dNam.Text & "',N'',N'')"
                                data.ExeCuteNonquery(sql)
                        End Select
                    Case "Năm"
                        ' Year mode applies the same four steps to every month of the year in
                        ' dNam.
                        sql = "delete tbl_tonkho where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and nam=" & dNam.Text
                        data.ExeCuteNonquery(sql)
                        sql = "update tbl_tonkho set choxuat=0, xuattam=0 where nam=" & dNam.Text
                        data.ExeCuteNonquery(sql)
                        sql = "update tbl_tonkho set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia,tientoncuoi=(tondau+nhap-xuat)*dongia where nam=" & dNam.Text
                        data.ExeCuteNonquery(sql)
                        sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hàng hoá năm " & dNam.Text & "',N'',N'')"
                        data.ExeCuteNonquery(sql)
                End Select
                ' This message appears only for the first tab, before the reload. The message
                ' after the reload appears for both tabs.
                MsgBox("Số liệu tồn kho hàng đã dọn dẹp xong")
            Else
                ' Second tab: the same four steps run against tbl_tonkhohd, with log text naming
                ' that store.
                Select Case cobLoai.Text
                    Case "Tháng"
                        sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
                        data.ExeCuteNonquery(sql)
                        sql = "update tbl_tonkhohd set choxuat=0, xuattam=0 where thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
                        data.ExeCuteNonquery(sql)
                        sql = "update tbl_tonkhohd set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia,tientoncuoi=(tondau+nhap-xuat)*dongia where thang=" & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & " and nam=" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4))
                        data.ExeCuteNonquery(sql)
                        sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hoá đơn tháng " & Val(Microsoft.VisualBasic.Left(dThang.Text, 2)) & "/" & Val(Microsoft.VisualBasic.Right(dThang.Text, 4)) & "',N'',N'')"
                        data.ExeCuteNonquery(sql)
                    Case "Quý"
                        Select Case Val(cobQuy.Text)
                            Case 1
                                sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang>=1 and thang<= 3 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkhohd set choxuat=0, xuattam=0 where thang>=1 and thang<= 3 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkhohd set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia, tientoncuoi=(tondau+nhap-xuat)*dongia where thang>=1 and thang<= 3 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hoá đơn quý 1 năm " & dNam.Text & "',N'',N'')"
                                data.ExeCuteNonquery(sql)
                            Case 2
                                sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang>=4 and thang<= 6 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkhohd set choxuat=0, xuattam=0 where thang>=4 and thang<= 6 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkhohd set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia, tientoncuoi=(tondau+nhap-xuat)*dongia where thang>=4 and thang<= 6 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hoá đơn quý 2 năm " & dNam.Text & "',N'',N'')"
                                data.ExeCuteNonquery(sql)
                            Case 3
                                sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang>=7 and thang<= 9 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkhohd set choxuat=0, xuattam=0 where thang>=7 and thang<= 9 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkhohd set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia, tientoncuoi=(tondau+nhap-xuat)*dongia where thang>=7 and thang<= 9 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hoá đơn quý 3 năm " & dNam.Text & "',N'',N'')"
                                data.ExeCuteNonquery(sql)
                            Case 4
                                sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and thang>=10 and thang<= 12 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkhohd set choxuat=0, xuattam=0 where thang>=10 and thang<= 12 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "update tbl_tonkhohd set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia, tientoncuoi=(tondau+nhap-xuat)*dongia where thang>=10 and thang<= 12 and nam=" & dNam.Text
                                data.ExeCuteNonquery(sql)
                                sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hoá đơn quý 4 năm " & dNam.Text & "',N'',N'')"
                                data.ExeCuteNonquery(sql)
                        End Select
                    Case "Năm"
                        sql = "delete tbl_tonkhohd where tondau=0 and nhap=0 and xuat=0 and toncuoi=0 and tonthucte=0 and nam=" & dNam.Text
                        data.ExeCuteNonquery(sql)
                        sql = "update tbl_tonkhohd set choxuat=0, xuattam=0 where nam=" & dNam.Text
                        data.ExeCuteNonquery(sql)
                        sql = "update tbl_tonkhohd set toncuoi=tondau+nhap-xuat,giatoncuoi=dongia,tientoncuoi=(tondau+nhap-xuat)*dongia where nam=" & dNam.Text
                        data.ExeCuteNonquery(sql)
                        sql = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Dọn dẹp số liệu kho hoá đơn năm " & dNam.Text & "',N'',N'')"
                        data.ExeCuteNonquery(sql)
                End Select
            End If
            ' Reloads through cmdXem so the grid shows the tidied rows, using the same period
            ' controls.
            cmdXem_Click(sender, e)
            MsgBox("Số liệu tồn kho hoá đơn đã dọn dẹp xong")
        End If
    End Sub
    ''' <summary>
    ''' Opens editing of the "Tồn TT" column. It can first copy each row's "Tồn cuối" into that
    ''' column, then unlocks only that column, disables the other actions until cmdLuu or cmdBoQua,
    ''' and opens the editor on the first row.
    ''' </summary>
    Private Sub cmdCapNhatTonTT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCapNhatTonTT.Click
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            If MsgBoxResult.Yes = MsgBox("Bạn có muốn lấy SL cột tồn cuối làm tồn TT không?", MsgBoxStyle.YesNo) Then
                Dim i As Integer
                ' Copying only changes the bound DataTable; nothing reaches the database until
                ' cmdLuu. The loop covers visible row handles, so rows hidden by the grid filter
                ' are not copied.
                For i = 0 To GridView1.RowCount - 1
                    GridView1.SetRowCellValue(i, GridView1.Columns(14), GridView1.GetRowCellValue(i, "Tồn cuối"))
                Next i
            End If
            ' Column 14 is unlocked, while focus goes to the field named "Tồn TT" and cmdLuu reads
            ' that same field. Index 14 and that field name must refer to the same column for
            ' edits to be saved.
            GridView1.Columns(14).OptionsColumn.AllowEdit = True
            cmdCapNhatTonTT.Enabled = False
            cmdXem.Enabled = False
            cmdIn.Enabled = False
            cmdDonSoLieu.Enabled = False
            cmdLuu.Enabled = True
            cmdBoQua.Enabled = True
            chkAmKho.Enabled = False
            ' Focuses row 0 in the "Tồn TT" column and opens its editor so typing can start at
            ' once. Enter then moves down the column through gv1_ProcessGridKey.
            GridView1.FocusedRowHandle = 0
            GridView1.FocusedColumn = GridView1.Columns("Tồn TT")
            GridView1.ShowEditor()
        Else
            If MsgBoxResult.Yes = MsgBox("Bạn có muốn lấy SL cột tồn cuối làm tồn TT không?", MsgBoxStyle.YesNo) Then
                Dim i As Integer
                For i = 0 To GridView2.RowCount - 1
                    ' The second tab's editable column is index 12, which must likewise be its
                    ' "Tồn TT" field.
                    GridView2.SetRowCellValue(i, GridView2.Columns(12), GridView2.GetRowCellValue(i, "Tồn cuối"))
                Next i
            End If
            GridView2.Columns(12).OptionsColumn.AllowEdit = True
            cmdCapNhatTonTT.Enabled = False
            cmdXem.Enabled = False
            cmdIn.Enabled = False
            cmdDonSoLieu.Enabled = False
            cmdLuu.Enabled = True
            cmdBoQua.Enabled = True
            chkAmKho.Enabled = False
            GridView2.FocusedRowHandle = 0
            GridView2.FocusedColumn = GridView2.Columns("Tồn TT")
            GridView2.ShowEditor()
        End If
    End Sub
    ''' <summary>
    ''' Leaves editing mode by restoring the buttons and relocking the column, then reloads through
    ''' cmdXem. The reload builds a new DataTable, which discards unsaved edits.
    ''' </summary>
    Private Sub cmdBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoQua.Click
        cmdCapNhatTonTT.Enabled = True
        cmdXem.Enabled = True
        cmdIn.Enabled = True
        cmdDonSoLieu.Enabled = True
        cmdLuu.Enabled = False
        cmdBoQua.Enabled = False
        chkAmKho.Enabled = True
        ' Relocks the edited column on whichever tab is selected at this moment.
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            GridView1.Columns(14).OptionsColumn.AllowEdit = False
        Else
            GridView2.Columns(12).OptionsColumn.AllowEdit = False
        End If
        cmdXem_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Saves the "Tồn TT" values one row at a time into tonthucte, in tbl_tonkho for the first tab
    ''' or tbl_tonkhohd for the second, matching each row by its "id" or "ID" value. A log entry
    ''' naming the period in gd is written first.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        Dim data As New ClsDuLieu
        Dim i As Integer
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            ' The period checks here only build gd for the log text. The rows saved are whatever
            ' the grid holds, whatever period they were loaded for.
            Select Case cobLoai.Text
                Case "Tháng"
                    If dThang.Text = "" Then
                        MsgBox("Chưa chọn tháng")
                        dThang.Focus()
                        Exit Sub
                    Else
                        gd = "Tháng " & dThang.Text
                    End If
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
                            gd = "Quý 1 năm " & dNam.Text
                        Case 2
                            gd = "Quý 2 năm " & dNam.Text
                        Case 3
                            gd = "Quý 3 năm " & dNam.Text
                        Case 4
                            gd = "Quý 4 năm " & dNam.Text
                    End Select
                Case "Năm"
                    If Not Integer.TryParse(dNam.Text, Nothing) Then
                        MsgBox("Năm không hợp lệ")
                        dNam.Focus()
                        Exit Sub
                    Else
                        gd = "Năm " & dNam.Text
                    End If
            End Select
            ' The log entry is inserted before the updates, so it exists even if an update later
            ' fails.
            Dim sql As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Cập nhật Tồn thực tế kho hàng hoá " & gd & "',N'',N'')"
            data.ExeCuteNonquery(sql)

            ' Iterates visible row handles, so rows filtered out of the grid are not written.
            For i = 0 To GridView1.RowCount - 1
                ' The cell value is converted to text and any comma is turned into a point so the
                ' SQL sees a decimal number; under a culture that prints 12.5 as "12,5", this
                ' yields 12.5.
                sql = "update tbl_tonkho set tonthucte=" & Replace(GridView1.GetRowCellValue(i, "Tồn TT"), ",", ".") & " where id=" & GridView1.GetRowCellValue(i, "id")
                data.ExeCuteNonquery(sql)
            Next i
            MsgBox("Cập nhật tồn thực tế kho hàng thành công")
            cmdCapNhatTonTT.Enabled = True
            cmdXem.Enabled = True
            cmdIn.Enabled = True
            cmdDonSoLieu.Enabled = True
            cmdLuu.Enabled = False
            cmdBoQua.Enabled = False
            chkAmKho.Enabled = True
            ' Relocks the column without reloading, so the grid keeps showing the saved values.
            GridView1.Columns(14).OptionsColumn.AllowEdit = False
        Else
            Select Case cobLoai.Text
                Case "Tháng"
                    If dThang.Text = "" Then
                        MsgBox("Chưa chọn tháng")
                        dThang.Focus()
                        Exit Sub
                    Else
                        gd = "Tháng " & dThang.Text
                    End If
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
                            gd = "Quý 1 năm " & dNam.Text
                        Case 2
                            gd = "Quý 2 năm " & dNam.Text
                        Case 3
                            gd = "Quý 3 năm " & dNam.Text
                        Case 4
                            gd = "Quý 4 năm " & dNam.Text
                    End Select
                Case "Năm"
                    If Not Integer.TryParse(dNam.Text, Nothing) Then
                        MsgBox("Năm không hợp lệ")
                        dNam.Focus()
                        Exit Sub
                    Else
                        gd = "Năm " & dNam.Text
                    End If
            End Select
            Dim sql As String = "insert into tbl_nhatky values('" & Now.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Replace(taikhoan, "'", "''") & "',N'" & "Cập nhật Tồn thực tế kho hoá đơn " & gd & "',N'',N'')"
            data.ExeCuteNonquery(sql)
            ' Second tab: the same per-row update against tbl_tonkhohd, keyed by the "ID" field.
            For i = 0 To GridView2.RowCount - 1
                sql = "update tbl_tonkhohd set tonthucte=" & Replace(GridView2.GetRowCellValue(i, "Tồn TT"), ",", ".") & " where id=" & GridView2.GetRowCellValue(i, "ID")
                data.ExeCuteNonquery(sql)
            Next i
            MsgBox("Cập nhật tồn thực tế khoa hoá đơn thành công")
            cmdCapNhatTonTT.Enabled = True
            cmdXem.Enabled = True
            cmdIn.Enabled = True
            cmdDonSoLieu.Enabled = True
            cmdLuu.Enabled = False
            cmdBoQua.Enabled = False
            chkAmKho.Enabled = True
            GridView2.Columns(12).OptionsColumn.AllowEdit = False
        End If
    End Sub
    ''' <summary>
    ''' Keeps indexttk and the shared row values in step with the focused data row. Negative handles
    ''' leave them unchanged. The KeyUp and RowClick handlers below repeat the same copy.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If GridView1.FocusedRowHandle >= 0 Then
            indexttk = GridView1.FocusedRowHandle
            idchinham = GridView1.GetRowCellValue(indexttk, "id")
            mamhchinham = GridView1.GetRowCellValue(indexttk, "Mã hàng")
            thangchinham = GridView1.GetRowCellValue(indexttk, "Tháng")
            namchinham = GridView1.GetRowCellValue(indexttk, "Năm")
            slchinham = GridView1.GetRowCellValue(indexttk, "Tồn cuối")
        End If
    End Sub
    ''' <summary>
    ''' GridView2 counterpart, which records indexthd and reads the key from "ID".
    ''' </summary>
    Private Sub GridView2_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        If GridView2.FocusedRowHandle >= 0 Then
            indexthd = GridView2.FocusedRowHandle
            idchinhamhd = GridView2.GetRowCellValue(indexthd, "ID")
            mamhchinhamhd = GridView2.GetRowCellValue(indexthd, "Mã hàng")
            thangchinhamhd = GridView2.GetRowCellValue(indexthd, "Tháng")
            namchinhamhd = GridView2.GetRowCellValue(indexthd, "Năm")
            slchinhamhd = GridView2.GetRowCellValue(indexthd, "Tồn cuối")
        End If
    End Sub
    ''' <summary>
    ''' Repeats the focused-row copy after a key is released in GridView1.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.FocusedRowHandle >= 0 Then
            indexttk = GridView1.FocusedRowHandle
            idchinham = GridView1.GetRowCellValue(indexttk, "id")
            mamhchinham = GridView1.GetRowCellValue(indexttk, "Mã hàng")
            thangchinham = GridView1.GetRowCellValue(indexttk, "Tháng")
            namchinham = GridView1.GetRowCellValue(indexttk, "Năm")
            slchinham = GridView1.GetRowCellValue(indexttk, "Tồn cuối")
        End If
    End Sub
    ''' <summary>
    ''' Repeats the focused-row copy after a key is released in GridView2.
    ''' </summary>
    Private Sub GridView2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyUp
        If GridView2.FocusedRowHandle >= 0 Then
            indexthd = GridView2.FocusedRowHandle
            idchinhamhd = GridView2.GetRowCellValue(indexthd, "ID")
            mamhchinhamhd = GridView2.GetRowCellValue(indexthd, "Mã hàng")
            thangchinhamhd = GridView2.GetRowCellValue(indexthd, "Tháng")
            namchinhamhd = GridView2.GetRowCellValue(indexthd, "Năm")
            slchinhamhd = GridView2.GetRowCellValue(indexthd, "Tồn cuối")
        End If
    End Sub
    ''' <summary>
    ''' Shows the correction menu on a right-click only when some row is selected and slchinham, as
    ''' last recorded by the focus, key and click handlers, is negative.
    ''' </summary>
    Private Sub GridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridView1.MouseDown
        If e.Button = MouseButtons.Right And GridView1.SelectedRowsCount > 0 And slchinham < 0 Then
            ContextMenuChinhAm.Show(gv1, e.X, e.Y)
        End If
    End Sub
    ''' <summary>
    ''' Same rule for the second tab, using slchinhamhd.
    ''' </summary>
    Private Sub GridView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridView2.MouseDown
        If e.Button = MouseButtons.Right And GridView2.SelectedRowsCount > 0 And slchinhamhd < 0 Then
            ContextMenuChinhAm.Show(gv2, e.X, e.Y)
        End If
    End Sub
    ''' <summary>
    ''' Sets loaichinham to 1 for the first tab or 2 for the second, then opens frmChinhAmKho
    ''' modally. This handler does not reload the grid afterwards.
    ''' </summary>
    Private Sub mnChinhAm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnChinhAm.Click
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            loaichinham = 1
        Else
            loaichinham = 2
        End If
        frmChinhAmKho.ShowDialog()
    End Sub
    ''' <summary>
    ''' Repeats the focused-row copy when a GridView1 row is clicked.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 Then
            indexttk = GridView1.FocusedRowHandle
            idchinham = GridView1.GetRowCellValue(indexttk, "id")
            mamhchinham = GridView1.GetRowCellValue(indexttk, "Mã hàng")
            thangchinham = GridView1.GetRowCellValue(indexttk, "Tháng")
            namchinham = GridView1.GetRowCellValue(indexttk, "Năm")
            slchinham = GridView1.GetRowCellValue(indexttk, "Tồn cuối")
        End If
    End Sub
    ''' <summary>
    ''' Repeats the focused-row copy when a GridView2 row is clicked.
    ''' </summary>
    Private Sub GridView2_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        If GridView2.FocusedRowHandle >= 0 Then
            indexthd = GridView2.FocusedRowHandle
            idchinhamhd = GridView2.GetRowCellValue(indexthd, "ID")
            mamhchinhamhd = GridView2.GetRowCellValue(indexthd, "Mã hàng")
            thangchinhamhd = GridView2.GetRowCellValue(indexthd, "Tháng")
            namchinhamhd = GridView2.GetRowCellValue(indexthd, "Năm")
            slchinhamhd = GridView2.GetRowCellValue(indexthd, "Tồn cuối")
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the next row and reopens its editor, so values can be typed down the column;
    ''' on the last row focus stays put. The key is marked handled in both cases, which stops the
    ''' grid's own Enter handling.
    ''' </summary>
    Private Sub gv1_ProcessGridKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.ProcessGridKey
        If e.KeyCode = Keys.Enter Then
            If GridView1.FocusedRowHandle < GridView1.RowCount - 1 Then
                GridView1.FocusedRowHandle += 1
                GridView1.ShowEditor()
            End If
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same Enter-to-next-row behavior for the second tab's grid.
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
    ''' <summary>
    ''' Rebuilds the month list around the newly chosen year, but only when the text parses as an
    ''' integer, which LoadThang requires.
    ''' </summary>
    Private Sub dNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNam.SelectedIndexChanged
        If Integer.TryParse(dNam.Text, Nothing) Then LoadThang()
    End Sub
End Class
