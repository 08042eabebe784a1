' Sets up the form when it loads: it styles the controls, fills the combo boxes, and then keeps
' the period editors in step with the choice made in cobLoai. frmThongkeXuat_Load runs the steps
' in order. SetFont applies the shared ts_* font and colours. Fixed lists go into cobQuy and
' cobLoai. Three code/name combo pairs are filled from database tables through ClsDuLieu readers,
' each one shown behind the frmFlash splash. dNam and dThang get year and month lists. After
' loading, the cobLoai selection decides which date editors are enabled, and Enter keys pass focus
' from those editors to cmdXem.
Imports System.Data.SqlClient

Partial Public Class frmThongKeXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fonts are applied only when ts_fontName is non-empty, so otherwise every control keeps its
    ''' designer font. The focus colours and the button and year-box layout after the If block
    ''' always run.
    ''' </summary>
    Private Sub SetFont()
        '-Chữ lớn nút design-'
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            '----grid view1--'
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
            '----grid view2--'
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont
            '------------------------gridview3-----------------------------------'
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
            '=====================================================================
            '-----------------------Label------------------------------
            lblLoai.Font = ts_myFont
            lblThang.Font = ts_myFont
            lblQuy.Font = ts_myFont
            lblTuThang.Font = ts_myFont
            lblDenThang.Font = ts_myFont
            '---------------------------------------------------------------
            '-----------------------------Combo--------------------------------
            cobLoai.Font = ts_myFont
            cobLoai.Properties.AppearanceDisabled.Font = ts_myFont
            cobLoai.Properties.AppearanceDropDown.Font = ts_myFont
            cobLoai.Properties.AppearanceFocused.Font = ts_myFont

            cobQuy.Font = ts_myFont
            cobQuy.Properties.AppearanceDisabled.Font = ts_myFont
            cobQuy.Properties.AppearanceDropDown.Font = ts_myFont
            cobQuy.Properties.AppearanceFocused.Font = ts_myFont

            dThang.Font = ts_myFont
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

            '--------------------------------------------------------------------
            lblBoPhan.Font = ts_myFont
            lblNhanvien.Font = ts_myFont
            lblNhanVienSell.Font = ts_myFont
            lblKhachHang.Font = ts_myFont
            cobKhachHang.Font = ts_myFont
            cobMaBP.Font = ts_myFont
            cobMaloai.Font = ts_myFont
            cobMaNV.Font = ts_myFont
            cobMaNVSell.Font = ts_myFont
            cobTenNV.Font = ts_myFont
            cobTenNV.Properties.AppearanceDisabled.Font = ts_myFont
            cobTenNV.Properties.AppearanceDropDown.Font = ts_myFont
            cobTenNV.Properties.AppearanceFocused.Font = ts_myFont

            cobNhanVienSel.Font = ts_myFont
            cobNhanVienSel.Properties.AppearanceDisabled.Font = ts_myFont
            cobNhanVienSel.Properties.AppearanceDropDown.Font = ts_myFont
            cobNhanVienSel.Properties.AppearanceFocused.Font = ts_myFont

            cobTenBP.Font = ts_myFont
            cobTenBP.Properties.AppearanceDisabled.Font = ts_myFont
            cobTenBP.Properties.AppearanceDropDown.Font = ts_myFont
            cobTenBP.Properties.AppearanceFocused.Font = ts_myFont

            '----------------------------Xtratabcontrol---------------------------------'
            XtraTabControl1.Font = ts_myFont
            XtraTabControl1.AppearancePage.Header.Font = ts_myFont
            XtraTabControl1.AppearancePage.HeaderHotTracked.Font = ts_myFont
            ' The active tab header gets a separate bold Font built from ts_fontNamerp and
            ' ts_fontsize instead of ts_myFont, so the selected page stands out from the other
            ' headers.
            XtraTabControl1.AppearancePage.HeaderActive.Font = New Font(ts_fontNamerp, CSng(ts_fontsize), System.Drawing.FontStyle.Bold)
            XtraTabControl1.AppearancePage.HeaderDisabled.Font = ts_myFont
            XtraTabControl1.AppearancePage.PageClient.Font = ts_myFont

            tabTheoHoaDon.Font = ts_myFont
            tabGrupPhieu.Font = ts_myFont
            tabTheoHang.Font = ts_myFont
            '----------------------------Button---------------------------------'
            cmdXem.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdThoat.Font = ts_myFont
            lblThanhToan.Font = ts_myFont

            cobThanhToan.Font = ts_myFont
            cobThanhToan.Properties.AppearanceDropDown.Font = ts_myFont

            lblLoaiHang.Font = ts_myFont

            cobTenLoai.Font = ts_myFont
            cobTenLoai.Properties.AppearanceDropDown.Font = ts_myFont

            grLoai.Font = ts_myFont
            chkHuy.Font = ts_myFont
        End If

        '------------------------Color focused cua grid
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView3.Appearance.FocusedRow.BackColor = ts_colorGrid


        chkHuy.Properties.AppearanceFocused.BackColor = ts_colorText
        '----colo0r cho combo
        cobLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        cobQuy.Properties.AppearanceFocused.BackColor = ts_colorText
        cobTenBP.Properties.AppearanceFocused.BackColor = ts_colorText
        cobTenNV.Properties.AppearanceFocused.BackColor = ts_colorText
        cobThanhToan.Properties.AppearanceFocused.BackColor = ts_colorText
        cobTenLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        cobNhanVienSel.Properties.AppearanceFocused.BackColor = ts_colorText

        dNam.Properties.AppearanceFocused.BackColor = ts_colorText
        dThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenThang.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Places the buttons edge to edge from cmdXem's position. For example, cmdXem at Left 10
        ' with Width 80 puts cmdIn at Left 90, and cmdThoat follows cmdIn's right edge in the same
        ' way.
        cmdIn.Left = cmdXem.Left + cmdXem.Width
        cmdThoat.Left = cmdIn.Left + cmdIn.Width

        ' Puts dNam directly right of cobQuy and sizes it so the two boxes together are as wide as
        ' cobLoai. For example, cobLoai Width 200 and cobQuy Width 60 give dNam Width 140.
        dNam.Left = cobQuy.Left + cobQuy.Width
        dNam.Width = cobLoai.Width - cobQuy.Width

    End Sub

    ''' <summary>
    ''' Reads every department row and fills cobMaBP with codes and cobTenBP with names in the same
    ''' loop. Item i in one list therefore matches item i in the other. nhanflash is set before
    ''' frmFlash.Show so the splash shows the loading message, and DoEvents lets it paint before the
    ''' blocking query.
    ''' </summary>
    Private Sub LoadBophan()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim Duly As New ClsDuLieu
        Dim sDong As SqlClient.SqlDataReader
        Dim sSQL As String
        Dim KieuSort As String

        ' Turns the ts_kieusort setting into an ORDER BY direction. Any value other than the two
        ' known strings leaves an empty suffix, and SQL Server then sorts ascending by stt.
        Select Case ts_kieusort
            Case "Tăng dần"
                KieuSort = "ASC"
            Case "Giảm dần"
                KieuSort = "DESC"
            Case Else
                KieuSort = ""
        End Select

        sSQL = "SELECT mabp, tenbp FROM dbo.tbl_bophan order by stt " & KieuSort
        sDong = Duly.ExeCuteReader(sSQL)
        ' Both lists are cleared before filling so a repeated load does not duplicate entries or
        ' break the index pairing.
        cobMaBP.Properties.Items.Clear()
        cobTenBP.Properties.Items.Clear()
        ' GetString expects both columns to hold non-null text, and a NULL value raises an
        ' exception while the lists are being filled.
        Do While sDong.Read()
            cobMaBP.Properties.Items.Add(sDong.GetString(0))
            cobTenBP.Properties.Items.Add(sDong.GetString(1))
        Loop
        ' The reader is closed before the splash is hidden, so the query is fully finished when
        ' frmFlash closes.
        sDong.Close()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Follows the same query, sort and splash pattern as LoadBophan. Each tbl_nhanvien row feeds
    ''' two code/name pairs, cobMaNV/cobTenNV and cobMaNVSell/cobNhanVienSel.
    ''' </summary>
    Private Sub LoadNhanVien()

        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim Duly As New ClsDuLieu
        Dim sDong As SqlClient.SqlDataReader
        Dim sSQL As String
        Dim KieuSort As String

        Select Case ts_kieusort
            Case "Tăng dần"
                KieuSort = "ASC"
            Case "Giảm dần"
                KieuSort = "DESC"
            Case Else
                KieuSort = ""
        End Select
        sSQL = "SELECT manv, hoten FROM dbo.tbl_nhanvien order by stt " & KieuSort
        sDong = Duly.ExeCuteReader(sSQL)
        cobMaNV.Properties.Items.Clear()
        cobTenNV.Properties.Items.Clear()

        ' The second pair is cleared along with the first so all four lists start empty and stay
        ' the same length.
        cobMaNVSell.Properties.Items.Clear()
        cobNhanVienSel.Properties.Items.Clear()

        Do While sDong.Read()
            cobMaNV.Properties.Items.Add(sDong.GetString(0))
            cobTenNV.Properties.Items.Add(sDong.GetString(1))
            ' The second pair receives the same code and name as the first for each row, so an
            ' index is valid across all four lists.
            cobMaNVSell.Properties.Items.Add(sDong.GetString(0))
            cobNhanVienSel.Properties.Items.Add(sDong.GetString(1))
        Loop
        sDong.Close()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Uses the same pattern for tbl_loaihang, keeping cobMaloai codes index-aligned with
    ''' cobTenLoai names.
    ''' </summary>
    Private Sub LoadLoaiHang()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim Duly As New ClsDuLieu
        Dim sDong As SqlClient.SqlDataReader
        Dim sSQL As String
        Dim KieuSort As String

        Select Case ts_kieusort
            Case "Tăng dần"
                KieuSort = "ASC"
            Case "Giảm dần"
                KieuSort = "DESC"
            Case Else
                KieuSort = ""
        End Select

        sSQL = "SELECT maloai, tenloai FROM dbo.tbl_loaihang order by stt " & KieuSort
        sDong = Duly.ExeCuteReader(sSQL)
        cobMaloai.Properties.Items.Clear()
        cobTenLoai.Properties.Items.Clear()
        Do While sDong.Read()
            cobMaloai.Properties.Items.Add(sDong.GetString(0))
            cobTenLoai.Properties.Items.Add(sDong.GetString(1))
        Loop
        sDong.Close()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Offers four fixed period choices, and cobLoai_SelectedIndexChanged and cobLoai_KeyDown match
    ''' them by exact text. Renaming an item here means changing the Case labels in both handlers
    ''' too.
    ''' </summary>
    Private Sub LoadLoai()
        cobLoai.Properties.Items.Clear()
        cobLoai.Properties.Items.Add("Tháng")
        cobLoai.Properties.Items.Add("Giai đoạn")
        cobLoai.Properties.Items.Add("Quý")
        cobLoai.Properties.Items.Add("Năm")

        ' The first choice is shown by default.
        cobLoai.Text = CStr(cobLoai.Properties.Items(0))
    End Sub

    ''' <summary>
    ''' Items are added as integers. The "Quý" branch of cobLoai_SelectedIndexChanged later sets
    ''' cobQuy.Text to the matching string "1" to "4".
    ''' </summary>
    Private Sub LoadQuy()
        cobQuy.Properties.Items.Clear()
        cobQuy.Properties.Items.Add(1)
        cobQuy.Properties.Items.Add(2)
        cobQuy.Properties.Items.Add(3)
        cobQuy.Properties.Items.Add(4)

    End Sub

    ''' <summary>
    ''' Lists the 21 years from ten before to ten after the current year. For a current year Y the
    ''' items run Y-10 through Y+10.
    ''' </summary>
    Private Sub LoadNam()
        dNam.Properties.Items.Clear()
        Dim i As Integer
        Dim Nam As Integer

        Nam = Now.Date.Year
        For i = Nam - 10 To Nam + 10
            dNam.Properties.Items.Add(i)
        Next

        ' dNam must hold a numeric year here, because LoadThang reads dNam.Text right after this
        ' in the load sequence.
        dNam.Text = CStr(Nam)

    End Sub

    ''' <summary>
    ''' Builds 36 "MM/yyyy" entries, covering every month of the year before, the year in dNam and
    ''' the year after. It then selects the current month in dNam's year.
    ''' </summary>
    Private Sub LoadThang()
        dThang.Properties.Items.Clear()

        Dim lb_thang As String
        Dim i As Integer
        Dim j As Integer
        Dim nam As Integer
        Dim homNay As Date = Now
        ' Months below 10 get a leading zero so the default text has the same form as the list
        ' items. Month 3, for example, gives "03/" followed by the year, which matches an item
        ' added below.
        If homNay.Month < 10 Then
            lb_thang = "0" & homNay.Month & "/" & dNam.Text
        Else
            lb_thang = homNay.Month & "/" & dNam.Text
        End If

        ' CInt needs dNam.Text to be a number, which holds only because LoadNam runs first.
        nam = CInt(dNam.Text)

        ' The outer loop runs once per year and the inner loop once per month, so months are added
        ' in date order within each year.
        For i = nam - 1 To nam + 1
            For j = 1 To 12
                If j < 10 Then
                    dThang.Properties.Items.Add("0" & j & "/" & i)
                Else
                    dThang.Properties.Items.Add(j & "/" & i)
                End If
            Next
        Next

        dThang.Text = lb_thang

    End Sub

    ''' <summary>
    ''' Escape closes the form.
    ''' </summary>
    Private Sub frmThongKeXuat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters. SetFont runs before the lists are filled, and LoadNam must run before
    ''' LoadThang because LoadThang reads the year from dNam.Text. The first tab is then shown and
    ''' cmdXem gets focus so Enter can run the query straight away.
    ''' </summary>
    Private Sub frmThongkeXuat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadQuy()
        LoadLoai()

        LoadBophan()
        LoadNhanVien()
        LoadLoaiHang()

        LoadNam()
        LoadThang()

        XtraTabControl1.SelectedTabPageIndex = 0
        cmdXem.Select()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the editor for the current period choice. If the text matches none of
    ''' the four items, nothing happens.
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
    ''' For each choice, only the editors that choice uses are enabled, and the rest are disabled.
    ''' Text that matches none of the four items leaves the Enabled states unchanged.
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
                ' The range defaults to today through one month later. DateAdd clamps to the end
                ' of a shorter month, so the 31st of a month followed by a 30-day month gives the
                ' 30th.
                dTuThang.EditValue = Now.Date
                dDenThang.EditValue = DateAdd(DateInterval.Month, 1, CDate(dTuThang.EditValue))
            Case "Quý"
                dThang.Enabled = False
                cobQuy.Enabled = True
                dNam.Enabled = True
                dTuThang.Enabled = False
                dDenThang.Enabled = False
                Dim homNay As Date = Now
                ' Picks the quarter that contains today's month. Months 1–3 give 1, 4–6 give 2,
                ' 7–9 give 3, and 10–12 fall to 4; month 8, for example, selects 3. dNam is then
                ' set to the current year.
                If homNay.Month >= 1 And homNay.Month <= 3 Then
                    cobQuy.Text = CStr(1)
                ElseIf homNay.Month >= 4 And homNay.Month <= 6 Then
                    cobQuy.Text = CStr(2)
                ElseIf homNay.Month >= 7 And homNay.Month <= 9 Then
                    cobQuy.Text = CStr(3)
                Else
                    cobQuy.Text = CStr(4)
                End If
                dNam.Text = CStr(homNay.Year)
            Case "Năm"
                dThang.Enabled = False
                cobQuy.Enabled = False
                dNam.Enabled = True
                dTuThang.Enabled = False
                dDenThang.Enabled = False
                ' Choosing "Năm" resets dNam to the current year, replacing any year picked
                ' earlier.
                dNam.Text = CStr(Now.Date.Year)
        End Select
    End Sub

    ''' <summary>
    ''' Together with the handlers below, Enter moves focus along each period's path. The quarter
    ''' path goes cobQuy, dNam, cmdXem; the range path goes dTuThang, dDenThang, cmdXem; the month
    ''' path goes dThang, cmdXem.
    ''' </summary>
    Private Sub cobQuy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cobQuy.KeyDown
        If e.KeyCode = Keys.Enter Then dNam.Focus()
    End Sub

    Private Sub dThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dThang.KeyDown
        If e.KeyCode = Keys.Enter Then cmdXem.Focus()
    End Sub

    Private Sub dTuThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dTuThang.KeyDown
        ' Pressing Enter in the start-month editor moves to the end-month editor, so the range is
        ' filled in order.
        If e.KeyCode = Keys.Enter Then dDenThang.Focus()
    End Sub

    Private Sub dDenThang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDenThang.KeyDown
        If e.KeyCode = Keys.Enter Then cmdXem.Focus()
    End Sub

    Private Sub dNam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNam.KeyDown
        ' dNam is the last editor for both the quarter and year choices, so Enter here goes
        ' straight to cmdXem.
        If e.KeyCode = Keys.Enter Then cmdXem.Focus()
    End Sub

End Class
