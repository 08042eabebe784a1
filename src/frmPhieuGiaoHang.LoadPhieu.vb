' Implements the browse, new and cancel flow of a delivery-receipt form that pairs a header grid
' (gv1/GridView1) with a detail grid (gv2/GridView2) and one set of header edit boxes. LoadPhieu
' queries receipt headers, focuses the row at the shared index indext, copies that row into the
' edit boxes and then calls LoadCTP to load the lines whose sophieugiaohang matches that receipt
' number. The flags moi and sua record whether a new receipt or an edit is in progress, and they
' decide which path cmdBoQua_Click takes to restore the display. MoTextP and MoButtonP switch the
' inputs and buttons between browsing and editing. The adapter, table and view fields are shared,
' so each LoadCTP call replaces what LoadPhieu stored in them.
Imports System
Imports System.Data
Imports System.Linq
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports DevExpress.Data.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Card.ViewInfo
Imports DevExpress.XtraGrid
Imports DevExpress.Data
Imports System.Drawing
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmPhieuGiaoHang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the user's font to the form, both grids, the popup menu and every label, box and
    ''' button, but only when ts_fontName is set. Footer panels get a separately built bold font of
    ''' the same name and size so column totals stand out. Focus colours are applied in every case.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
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

            gv2.Font = ts_myFont
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            GridView2.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            GridView2.Appearance.OddRow.Font = ts_myFont
            GridView2.Appearance.Row.Font = ts_myFont
            GridView2.Appearance.SelectedRow.Font = ts_myFont

            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            lblSoPhieu.Font = ts_myFont
            lblNgayLap.Font = ts_myFont
            lblXeTai.Font = ts_myFont
            lblTaixe.Font = ts_myFont
            lblNhanVien1.Font = ts_myFont
            lblNhanVien2.Font = ts_myFont
            chkThang.Font = ts_myFont
            lblTuThang.AppearanceItemCaption.Font = ts_myFont
            lblDenThang.AppearanceItemCaption.Font = ts_myFont
            cmdXem.Font = ts_myFont
            dTuthang.Font = ts_myFont
            dDenthang.Font = ts_myFont
            txtSoPhieu.Font = ts_myFont
            dNgayLap.Font = ts_myFont
            txtMaXe.Font = ts_myFont
            txtTenXe.Font = ts_myFont
            txtTaixe.Font = ts_myFont
            txtNhanVien1.Font = ts_myFont
            txtNhanVien2.Font = ts_myFont
            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont
        End If
        ' The focused-row and focused-editor colours are set outside the font check, so they apply
        ' even when no custom font is configured.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        txtSoPhieu.Properties.AppearanceFocused.BackColor = ts_colorText
        dNgayLap.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaXe.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenXe.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTaixe.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNhanVien1.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNhanVien2.Properties.AppearanceFocused.BackColor = ts_colorText
        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuthang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenthang.Properties.AppearanceFocused.BackColor = ts_colorText

        ' A font change can alter button widths, so each button is placed at the right edge of the
        ' one before it. This chains Mới, Lưu, Bỏ qua, Xóa, Sửa, In and Đóng into a single gapless
        ' row that starts wherever cmdMoi sits.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width
    End Sub

    ''' <summary>
    ''' Switches the header inputs between editing (gt True) and browsing (gt False). The grids'
    ''' auto-filter rows and PanelControl4 take the opposite state, so filtering and the range
    ''' controls are unavailable while a receipt is being edited.
    ''' </summary>
    Private Sub MoTextP(gt As Boolean)
        txtSoPhieu.Enabled = gt
        ' The date box becomes editable only when ts_chopepnhapngay is 1. With any other value it
        ' stays disabled, even in edit mode.
        If (ts_chopepnhapngay = 1) Then
            dNgayLap.Enabled = gt
        Else
            dNgayLap.Enabled = False
        End If
        txtMaXe.Enabled = gt
        txtTenXe.Enabled = gt
        txtTaixe.Enabled = gt
        txtNhanVien1.Enabled = gt
        txtNhanVien2.Enabled = gt

        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
            GridView2.OptionsView.ShowAutoFilterRow = False
            PanelControl4.Enabled = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
            GridView2.OptionsView.ShowAutoFilterRow = True
            PanelControl4.Enabled = True
        End If
    End Sub

    Private Sub XoaTextP()
        txtSoPhieu.Text = ""
        dNgayLap.Text = ""
        txtMaXe.Text = ""
        txtTaixe.Text = ""
        txtNhanVien1.Text = ""
        txtNhanVien2.Text = ""
    End Sub

    ''' <summary>
    ''' Parameter order matches the button row: m Mới, l Lưu, bq Bỏ qua, x Xóa, s Sửa, i In. cmdDong
    ''' is never touched, so Đóng stays available in every state.
    ''' </summary>
    Private Sub MoButtonP(m As Boolean, l As Boolean, bq As Boolean, x As Boolean, s As Boolean, i As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i
    End Sub

    ''' <summary>
    ''' Returns True when a required header field is empty. Fields are checked in order (số phiếu,
    ''' ngày lập, mã xe, tài xế); only the first gap is reported, and the cursor is moved to that
    ''' field. Both nhân viên boxes are optional.
    ''' </summary>
    Private Function TextRongP() As Boolean
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa có số phiếu")
            txtSoPhieu.Focus()
            Return True
        ElseIf dNgayLap.Text = "" Then
            MsgBox("Chưa có ngày lập")
            dNgayLap.Focus()
            Return True
        ElseIf txtMaXe.Text = "" Then
            MsgBox("Chưa có mã xe")
            txtMaXe.Focus()
            Return True
        ElseIf txtTaixe.Text = "" Then
            MsgBox("Chưa có tài xế")
            txtTaixe.Focus()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reloads the header grid, restores focus to row indext, and fills the edit boxes and detail
    ''' grid from that row. The splash form is shown first, and DoEvents lets it paint before the
    ''' query blocks the UI thread.
    ''' </summary>
    Private Sub LoadPhieu()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim i, ss As Integer
        Dim sql, sapxep As String
        ' Dates are built as text in month/day/year order for the SQL BETWEEN. The From bound is
        ' always day 01 of its month. The To bound uses the last day of its month; for an April To
        ' date, songay is 30, so thangden reads 4/30/ followed by the year.
        Dim songay As Integer = DateTime.DaysInMonth(dDenthang.DateTime.Year, dDenthang.DateTime.Month)
        Dim thangtu As String = CStr(dTuthang.DateTime.Month) + "/01/" + CStr(dTuthang.DateTime.Year)
        Dim thangden As String = CStr(dDenthang.DateTime.Month) + "/" + CStr(songay) + "/" + CStr(dDenthang.DateTime.Year)

        ' An ts_kieusort value other than the two known captions leaves sapxep empty, which makes
        ' the ORDER BY fall back to SQL Server's ascending default.
        Select Case ts_kieusort
            Case "Tăng dần"
                sapxep = "ASC"
            Case "Giảm dần"
                sapxep = "DESC"
            Case Else
                sapxep = ""
        End Select
        ' When the current-month box is ticked, the query uses today's month and year from Now and
        ' ignores both date pickers. If either picker is blank, every receipt is loaded. Otherwise
        ' the rows fall within the range built above.
        If chkThang.Checked Then
            Dim homNay As Date = Now
            sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], p.maxe as [Mã xe], p.taixe AS [Tài xế], p.nhanvien1 AS [Nhân viên 1], p.nhanvien2 AS [Nhân viên 2], " & _
                                              "p.tongtien AS [Tổng tiền] " & _
                                        "FROM dbo.tbl_phieugiaohang AS p " & _
                                        "where month(p.ngaylap)=" & homNay.Month & " and year(p.ngaylap)=" & homNay.Year & _
                                        " order by p.sophieu " & sapxep
        ElseIf dTuthang.Text = "" Or dDenthang.Text = "" Then
            sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], p.maxe as [Mã xe], p.taixe AS [Tài xế], p.nhanvien1 AS [Nhân viên 1], p.nhanvien2 AS [Nhân viên 2], " & _
                                              "p.tongtien AS [Tổng tiền] " & _
                                        "FROM dbo.tbl_phieugiaohang AS p " & _
                                        "order by p.sophieu " & sapxep
        Else
            sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], p.maxe as [Mã xe], p.taixe AS [Tài xế], p.nhanvien1 AS [Nhân viên 1], p.nhanvien2 AS [Nhân viên 2], " & _
                                              "p.tongtien AS [Tổng tiền] " & _
                                        "FROM dbo.tbl_phieugiaohang AS p " & _
                                        "where p.ngaylap BETWEEN '" & thangtu & "' and '" & thangden & "' " & _
                                        "order by p.sophieu " & sapxep
        End If

        Try
        ' dt_adapter, dt_table and dt_view are form-level fields that LoadCTP reassigns further
        ' down. Once this method finishes, they refer to the detail data, not the header data.
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_phieugiaohang")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ss = 0
        ' ss advances in step with i, so the loop gives columns 0 through 6, which are all seven
        ' columns of the SELECT, a contains-style auto filter.
        For i = 0 To 6
            GridView1.Columns(ss).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
            ss = ss + 1
        Next
        ' Column positions follow the SELECT list: index 1 is Ngày lập and index 6 is Tổng tiền,
        ' which also gets a footer sum in thousands-separated format.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.BestFitColumns()

        ' indext keeps the previously focused row across reloads. It is kept only while it still
        ' falls inside 0 to RowCount - 1; otherwise it resets to 0. For example, if indext was 7
        ' and only 5 rows come back, focus goes to row 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If

            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
            txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
            txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
            txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
            ' With a receipt shown, Mới, Xóa, Sửa and In are enabled. Lưu and Bỏ qua stay off
            ' until a new receipt or an edit begins.
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(txtSoPhieu.Text)
        Else
            ' When there are no header rows, the edit boxes are cleared, only Mới stays enabled,
            ' and the detail grid is reloaded with an empty receipt number.
            XoaTextP()
            MoButtonP(True, False, False, False, False, False)
            LoadCTP("")
        End If
        GridView1.BestFitColumns()
        Finally
        ' The splash closes after both grids are filled, or when loading throws.
        frmFlash.Close()
        Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the lines of one receipt into the detail grid, in stt order. The receipt number is
    ''' sent as a parameter, not joined into the SQL, and a Nothing argument is replaced by an empty
    ''' string so the parameter always has a value.
    ''' </summary>
    Private Sub LoadCTP(spgiaohang As String)
        Dim i, ss As Integer
        Dim sql As String

        sql = "SELECT ct.idphieuxuat AS [ID phiếu], ct.sophieu AS [Số phiếu], ct.ngaylap AS [Ngày lập], " & _
                                           "ct.khachhang AS [Khách hàng], ct.diachi AS [Địa chỉ], ct.dienthoai AS [Điện thoại], " & _
                                           "ct.tongtien AS [Tổng tiền], ct.tl AS TL " & _
                                           "from dbo.tbl_ctpgiaohang AS ct " & _
                                           "WHERE ct.sophieugiaohang = @sophieu " & _
                                           "order BY ct.stt"

        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_adapter.SelectCommand.Parameters.AddWithValue("@sophieu", If(spgiaohang, ""))
        dt_table = New DataTable("tbl_ctpgiaohang")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view

        ss = 0
        ' Applies the contains filter to columns 0 through 6. Column 7 (TL) is outside the loop
        ' and keeps its default filter condition.
        For i = 0 To 6
            GridView2.Columns(ss).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
            ss = ss + 1
        Next
        ' Here index 2 is Ngày lập, because ID phiếu and Số phiếu come first. Both Tổng tiền (6)
        ' and TL (7) get footer sums.
        GridView2.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView2.Columns(2).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(6).DisplayFormat.FormatString = "n0"
        GridView2.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(7).DisplayFormat.FormatString = "n0"
        GridView2.Columns(7).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        GridView2.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Escape first runs the cancel logic when Bỏ qua is enabled, so an unsaved new or edited
    ''' receipt is rolled back in the display, and then closes the form.
    ''' </summary>
    Private Sub frmPhieugiaohang_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If cmdBoQua.Enabled Then cmdBoQua_Click(sender, e)
            Me.Close()
        End If
    End Sub

    Private Sub frmPhieugiaohang_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The current-month box is ticked before LoadPhieu runs, so the first load uses the
        ' current-month query, not the pickers.
        chkThang.Checked = True

        ' Start-up order: the font is applied, both mode flags are cleared, inputs are locked and
        ' emptied, and only Mới is enabled. LoadPhieu then fills the grids and may enable more
        ' buttons. The chooser buttons are disabled after loading because they are used only in
        ' new or edit mode.
        SetFont()
        moi = False
        sua = False
        MoTextP(False)
        XoaTextP()
        MoButtonP(True, False, False, False, False, False)
        LoadPhieu()
        cmdChonTX.Enabled = False
        cmdChonNV1.Enabled = False
        cmdChonNV2.Enabled = False

        cmdChonPhieu.Enabled = False

        cmdMoi.Select()
        cochon = False
    End Sub

    ''' <summary>
    ''' Fills the truck code and name from the first tbl_xetai row whose macdinh flag is 1. If no
    ''' row matches, both boxes are emptied. The Finally block closes the reader whether or not
    ''' reading the two columns succeeds.
    ''' </summary>
    Private Sub LoadMacDinh()
        Dim build As New ClsDuLieu
        Dim reader As SqlDataReader
        Dim sql As String
        sql = "select maxe,tenxe from tbl_xetai where macdinh=1"
        reader = build.ExeCuteReader(sql)
        Try
        If reader.Read Then
            txtMaXe.Text = reader.GetString(0)
            txtTenXe.Text = reader.GetString(1)
        Else
            txtMaXe.Text = ""
            txtTenXe.Text = ""
        End If
        Finally
        reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new receipt. It sets the flags, unlocks the inputs, clears them, stamps today's
    ''' date, and leaves only Lưu and Bỏ qua enabled. The detail grid is emptied before any lines
    ''' are chosen.
    ''' </summary>
    Private Sub cmdMoi_Click(sender As System.Object, e As System.EventArgs) Handles cmdMoi.Click
        moi = True
        sua = False
        MoTextP(True)
        XoaTextP()
        ' The date is set after XoaTextP, because clearing would otherwise blank it again.
        dNgayLap.EditValue = Date.Now.Date
        MoButtonP(False, True, True, False, False, False)
        LoadCTP("")

        Dim build As New ClsDuLieu
        ' The proposed receipt number comes from ClsDuLieu.NextId, based on the sophieu column of
        ' tbl_phieugiaohang and the argument 5. After that, the default truck is filled in.
        txtSoPhieu.Text = build.NextId("tbl_phieugiaohang", "sophieu", 5)
        LoadMacDinh()

        cmdChonTX.Enabled = True
        cmdChonNV1.Enabled = True
        cmdChonNV2.Enabled = True

        cmdChonPhieu.Enabled = True

        txtSoPhieu.Focus()
    End Sub

    ''' <summary>
    ''' Leaves new or edit mode and shows the receipt at indext again. On the new path, a negative
    ''' indext falls back to row 0, and an empty grid clears the form instead. On the edit path, the
    ''' row at indext is reloaded directly, without a row-count check.
    ''' </summary>
    Private Sub cmdBoQua_Click(sender As Object, e As System.EventArgs) Handles cmdBoQua.Click
        If moi = True Then
            moi = False
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                    txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
                    txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
                    txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(txtSoPhieu.Text)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
                    txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
                    txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
                    txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
                    MoButtonP(True, False, False, True, True, True)
                    LoadCTP(txtSoPhieu.Text)
                End If
            Else
                XoaTextP()
                MoButtonP(True, False, False, False, False, False)
                LoadCTP("")
            End If
        Else
            sua = False
            txtSoPhieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgayLap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtMaXe.Text = GridView1.GetRowCellValue(indext, "Mã xe")
            txtTaixe.Text = GridView1.GetRowCellValue(indext, "Tài xế")
            txtNhanVien1.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 1")
            txtNhanVien2.EditValue = GridView1.GetRowCellValue(indext, "Nhân viên 2")
            MoButtonP(True, False, False, True, True, True)
            LoadCTP(txtSoPhieu.Text)
        End If
        ' Both paths end the same way: suact is cleared, the inputs are locked (which also brings
        ' back the auto-filter rows and PanelControl4), and the chooser buttons are disabled.
        suact = False
        MoTextP(False)
        cmdChonTX.Enabled = False
        cmdChonNV1.Enabled = False
        cmdChonNV2.Enabled = False
        cmdChonPhieu.Enabled = False
    End Sub
End Class
