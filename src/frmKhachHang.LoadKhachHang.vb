' Runs the customer list form: it loads customer rows from tbl_khachhang into the grid, copies the
' focused row into the edit boxes and sets which buttons and editors are usable. Load applies
' fonts, colours and button layout first, then locks the editors and calls LoadKhachHang. From
' then on the form is in one of two modes: browsing, where the editors are locked and the grid's
' auto-filter row is shown, or editing, where the editors are open and the filter row is hidden.
' The shared flags moi and sua record which mode is active. When bienchonloai is non-empty, the
' form also shows cmdChon and opens with the cursor in the filter row, ready for typing.
Imports System.Data.SqlClient

Partial Public Class frmKhachHang
    Inherits System.Windows.Forms.Form

#Region "Khai bao  va xu ly Font"
    Private Sub frmKhachHang_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears bienchonloai so the next opening of this form does not show cmdChon and does not
        ' start in the filter row unless a caller sets the flag again.
        bienchonloai = ""
    End Sub
    Private Sub frmKhachHang_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form only when Save is disabled. While an edit is open, Escape moves
        ' focus to Save instead of closing.
        If e.KeyCode = Keys.Escape Then
            If cmdLuu.Enabled Then
                cmdLuu.Focus()
            Else
                Me.Close()
            End If
        End If
    End Sub
    Private Sub SetFont()
        ' Fonts are replaced only when a font name is configured. The focus colours and button
        ' layout below are applied in every case.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont

            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont

            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            lblMaKH.AppearanceItemCaption.Font = ts_myFont
            lblTenKH.AppearanceItemCaption.Font = ts_myFont
            lblDiachi.AppearanceItemCaption.Font = ts_myFont
            lblDienthoai.AppearanceItemCaption.Font = ts_myFont
            lblFax.AppearanceItemCaption.Font = ts_myFont
            lblMail.AppearanceItemCaption.Font = ts_myFont
            lblMST.AppearanceItemCaption.Font = ts_myFont
            lblSTK.AppearanceItemCaption.Font = ts_myFont
            lblChuTK.AppearanceItemCaption.Font = ts_myFont
            lblNganHang.AppearanceItemCaption.Font = ts_myFont

            chkMacDinh.Font = ts_myFont
            txtMaKH.Font = ts_myFont
            txtTenKH.Font = ts_myFont
            txtDiaChi.Font = ts_myFont
            txtDienThoai.Font = ts_myFont
            txtFax.Font = ts_myFont
            txtMail.Font = ts_myFont
            txtMST.Font = ts_myFont
            txtSoTK.Font = ts_myFont
            txtChuTK.Font = ts_myFont
            txtNganHang.Font = ts_myFont

            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdInDS.Font = ts_myFont
            cmdDongLai.Font = ts_myFont
            cmdImport.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

        End If
        ' Sets the focused grid row colour and the background each editor shows while it has
        ' focus.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        txtMaKH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenKH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDiaChi.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDienThoai.Properties.AppearanceFocused.BackColor = ts_colorText
        txtFax.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMail.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMST.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoTK.Properties.AppearanceFocused.BackColor = ts_colorText
        txtChuTK.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNganHang.Properties.AppearanceFocused.BackColor = ts_colorText
        chkMacDinh.Properties.AppearanceFocused.BackColor = ts_colorText
        'sap xep lai
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        ' Places the buttons left to right, each starting at the previous button's right edge. For
        ' example, if cmdMoi.Left is 10 and its width is 80, cmdLuu.Left becomes 90. cmdChon takes
        ' a slot only when bienchonloai is non-empty; otherwise cmdInDS moves up to follow cmdSua.
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        If bienchonloai <> "" Then
            cmdChon.Visible = True
            cmdChon.Left = cmdSua.Left + cmdSua.Width
            cmdInDS.Left = cmdChon.Left + cmdChon.Width
        Else
            cmdChon.Visible = False
            cmdInDS.Left = cmdSua.Left + cmdSua.Width
        End If
        cmdImport.Left = cmdInDS.Left + cmdInDS.Width
        cmdDongLai.Left = cmdImport.Left + cmdImport.Width
        cmdImport.Height = cmdLuu.Height
    End Sub
#End Region
#Region "Cac thu tuc xu ly"
    ''' <summary>
    ''' Switches the whole edit panel on or off together. Open editors hide the grid's auto-filter
    ''' row and locked editors show it, so filtering and editing are never offered at the same time.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtMaKH.Enabled = gt
        txtTenKH.Enabled = gt
        txtDiaChi.Enabled = gt
        txtDienThoai.Enabled = gt
        txtFax.Enabled = gt
        txtMail.Enabled = gt
        txtMST.Enabled = gt
        txtSoTK.Enabled = gt
        txtChuTK.Enabled = gt
        txtNganHang.Enabled = gt
        chkMacDinh.Enabled = gt
        If gt Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    Private Sub XoaText()

        txtMaKH.Text = ""
        txtTenKH.Text = ""
        txtDiaChi.Text = ""
        txtDienThoai.Text = ""
        txtFax.Text = ""
        txtMail.Text = ""
        txtMST.Text = ""
        txtSoTK.Text = ""
        txtChuTK.Text = ""
        txtNganHang.Text = ""
        chkMacDinh.Checked = False
    End Sub
    ''' <summary>
    ''' Parameters map in order to New, Save, Cancel, Delete, Edit and Choose. cmdImport and cmdInDS
    ''' are set separately by the callers.
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal c As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdChon.Enabled = c
    End Sub
    ''' <summary>
    ''' Returns True when a required field is empty. Fields are checked in order: code, name,
    ''' address. Only the first missing field is reported, and the name and address cases move focus
    ''' to that box. Text that is only spaces counts as filled.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaKH.Text = "" Then
            MsgBox("Chưa có mã khách hàng")
            Return True
        ElseIf txtTenKH.Text = "" Then
            MsgBox("Chưa có họ tên khách hàng")
            txtTenKH.Focus()
            Return True
        ElseIf txtDiaChi.Text = "" Then
            MsgBox("Chưa có địa chỉ khách hàng")
            txtDiaChi.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub LoadKhachHang()
        ' Shows the splash form and pumps messages so it paints before the blocking database fill
        ' below.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim strsort As String
        ' Maps the configured sort setting to an SQL direction. Any other value leaves it empty,
        ' so "order by stt" uses the database's default ascending order.
        Select Case ts_kieusort
            Case "Tăng dần"
                strsort = "ASC"
            Case "Giảm dần"
                strsort = "DESC"
            Case Else
                strsort = ""
        End Select
        Dim strSQLa As String = "select makh as [Mã số], tenkh as [Tên khách hàng], diachi as [Địa chỉ], dienthoai as [Điện thoại], fax as [Fax], email as [Mail], mst as [Mã số thuế], stk as [Số tài khoản],chutk as [Chủ tài khoản], nganhang as [Ngân hàng], macdinh as [Mặc định] from tbl_khachhang order by stt " + strsort
        ' Each call replaces dt_adapter, dt_table and dt_view and rebinds the grid to the new
        ' view, discarding any previous data.
        dt_adapter = New SqlClient.SqlDataAdapter(strSQLa, connectstring)
        dt_table = New DataTable("tbl_khachhang")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Columns are hidden by position in the select list (0 to 10). Here 4, 5, 8 and 9 are Fax,
        ' Mail, Chủ tài khoản and Ngân hàng, so reordering the SELECT changes which columns are
        ' hidden.
        GridView1.Columns(4).Visible = False
        GridView1.Columns(5).Visible = False
        GridView1.Columns(8).Visible = False
        GridView1.Columns(9).Visible = False
        ' Covers all 11 selected columns, so filter-row text matches anywhere in a cell rather
        ' than only at its start.
        For i As Integer = 0 To 10
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        'xu ly su kien
        If GridView1.RowCount > 0 Then
            ' indext keeps the previously focused row across reloads. If it falls outside the new
            ' row range, focus falls back to row 0. For example, with 5 rows and indext = 7, row 0
            ' is focused and indext becomes 0.
            If (indext >= 0) And (indext <= GridView1.RowCount - 1) Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            ' Fills the editors from the row at indext, read by column caption, so these names
            ' must match the aliases in strSQLa.
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã số")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
            txtDiaChi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienThoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtFax.Text = GridView1.GetRowCellValue(indext, "Fax")
            txtMail.Text = GridView1.GetRowCellValue(indext, "Mail")
            txtMST.Text = GridView1.GetRowCellValue(indext, "Mã số thuế")
            txtSoTK.Text = GridView1.GetRowCellValue(indext, "Số tài khoản")
            txtChuTK.Text = GridView1.GetRowCellValue(indext, "Chủ tài khoản")
            txtNganHang.Text = GridView1.GetRowCellValue(indext, "Ngân hàng")
            chkMacDinh.Checked = GridView1.GetRowCellValue(indext, "Mặc định")
            ' Snapshot of the loaded record's values as one text line, held in strcapnhatcu.
            strcapnhatcu = "Mã KH: " + txtMaKH.Text + "; Tên KH: " + txtTenKH.Text + "; Địa chỉ: " + txtDiaChi.Text + "; Điện thoại: " + txtDienThoai.Text + "; Fax: " + txtFax.Text + "; Mail: " + txtMail.Text _
                            + "; Mã số thuế: " + txtMST.Text + "; Số TK: " + txtSoTK.Text + "; Chủ TK: " + txtChuTK.Text + "; Ngân hàng: " + txtNganHang.Text + "; Mặc định: " & chkMacDinh.CheckState
            ' A record is showing, so New, Delete, Edit and Choose are available. With no rows,
            ' only New remains enabled.
            MoButton(True, False, False, True, True, True)
        Else
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If
        GridView1.BestFitColumns()
        ' Printing the list is allowed only when the grid has rows.
        If GridView1.RowCount <= 0 Then
            cmdInDS.Enabled = False
        Else
            cmdInDS.Enabled = True
        End If

        frmFlash.Close()
        Application.DoEvents()
    End Sub
#End Region
#Region "Load va cac nut"
    Private Sub frmKhachHang_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Order matters: SetFont fixes the layout, the form starts in browse mode with only New
        ' enabled, and then LoadKhachHang may enable more buttons depending on how many rows
        ' exist.
        SetFont()
        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)
        LoadKhachHang()
        ' When bienchonloai is non-empty and rows exist, focus goes to the name cell of the
        ' auto-filter row with its editor open, so the user can type to narrow the list at once.
        ' Otherwise focus goes to New.
        If bienchonloai <> "" Then
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
                GridView1.FocusedColumn = GridView1.Columns("Tên khách hàng")
                GridView1.ShowEditor()
            Else
                cmdMoi.Select()
            End If
        Else
            cmdMoi.Select()
        End If
        cochon = False
    End Sub
    Private Sub cmdMoi_Click(sender As System.Object, e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        ' The editors are opened before being cleared. Only Save and Cancel stay active, and
        ' import is blocked while a new record is being entered.
        XoaText()
        MoButton(False, True, True, False, False, False)
        cmdImport.Enabled = False
        Dim clsDL As New ClsDuLieu
        ' The value from ClsDuLieu.NextId, called with the table, the code column and 5, is put
        ' into txtMaKH as the proposed code.
        txtMaKH.Text = clsDL.NextId("tbl_khachhang", "makh", 5)
        txtMaKH.Focus()
        ' moi = True with sua = False marks the open edit as a new record rather than a change to
        ' an existing one.
        moi = True
        sua = False
    End Sub
    ''' <summary>
    ''' Builds the current local time as month/day/year followed by 24-hour hour:minute:second,
    ''' padding every part except the year to two digits. For example, month 3, day 5, hour 9,
    ''' minute 7 and second 3 give "03/05/" plus the year plus " 09:07:03".
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim ketqua, ngay, thang As String
        Dim hientai As DateTime = DateTime.Now
        If hientai.Day < 10 Then
            ngay = "0" & CStr(hientai.Day)
        Else
            ngay = CStr(hientai.Day)
        End If
        If hientai.Month < 10 Then
            thang = "0" & CStr(hientai.Month)
        Else
            thang = CStr(hientai.Month)
        End If
        ketqua = thang & "/" & ngay & "/" & CStr(hientai.Year)
        If hientai.Hour < 10 Then
            ketqua = ketqua & " 0" & CStr(hientai.Hour)
        Else
            ketqua = ketqua & " " & CStr(hientai.Hour)
        End If
        If hientai.Minute < 10 Then
            ketqua = ketqua & ":0" & CStr(hientai.Minute)
        Else
            ketqua = ketqua & ":" & CStr(hientai.Minute)
        End If
        If hientai.Second < 10 Then
            ketqua = ketqua & ":0" & CStr(hientai.Second)
        Else
            ketqua = ketqua & ":" & CStr(hientai.Second)
        End If
        Return ketqua
    End Function

#End Region
End Class
