' Sets fonts, focus colours and positions for the invoice form's grids, labels, editors and
' buttons. It also switches the header and detail inputs and their command buttons between
' editable and locked, clears those inputs, and checks the required header fields before a save.
' MoTextP and MoTextCT change the grids' auto-filter rows as well as the inputs, so the grids lose
' their filter rows while a record or detail line is being edited. TextRongP stops at the first
' blank required field, so the caller must read its result and abort when it returns True. All of
' these methods act directly on the form's controls and on the ts_ settings, and return nothing
' except TextRongP.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Partial Public Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fonts change only when ts_fontName is not empty; otherwise the designer fonts stay. The
    ''' focus colours and the left-to-right layout below the If run in both cases.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            'Change the appearance of the FocusedRow cells
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            'Change the appearance of the FocusedCell cell
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            'Change the appearance of the FooterPanel
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            'Change the appearance of the GroupFooter
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            'Change the appearance of the GroupPanel
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            'Change the appearance of the HeaderPanel
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            'Change the appearance of the HideSelectionRow
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            'Change the appearance of the OddRow
            GridView1.Appearance.OddRow.Font = ts_myFont
            'Change the appearance of the Row
            GridView1.Appearance.Row.Font = ts_myFont
            'Change the appearance of the SelectedRow
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            '*gridview2
            gv2.Font = ts_myFont
            'Change the appearance of the FocusedRow cells
            GridView2.Appearance.FocusedRow.Font = ts_myFont
            'Change the appearance of the FocusedCell cell
            GridView2.Appearance.FocusedCell.Font = ts_myFont
            'Change the appearance of the FooterPanel
            GridView2.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            'Change the appearance of the GroupFooter
            GridView2.Appearance.GroupFooter.Font = ts_myFont
            'Change the appearance of the GroupPanel
            GridView2.Appearance.GroupPanel.Font = ts_myFont
            GridView2.Appearance.GroupRow.Font = ts_myFont
            'Change the appearance of the HeaderPanel
            GridView2.Appearance.HeaderPanel.Font = ts_myFont
            'Change the appearance of the HideSelectionRow
            GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            'Change the appearance of the OddRow
            GridView2.Appearance.OddRow.Font = ts_myFont
            'Change the appearance of the Row
            GridView2.Appearance.Row.Font = ts_myFont
            'Change the appearance of the SelectedRow
            GridView2.Appearance.SelectedRow.Font = ts_myFont
            ' For popupmenu
            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            lblSoHD.AppearanceItemCaption.Font = ts_myFont
            lblKHHD.AppearanceItemCaption.Font = ts_myFont
            lblNgayHD.AppearanceItemCaption.Font = ts_myFont
            lblNgayPH.AppearanceItemCaption.Font = ts_myFont
            lblVat.AppearanceItemCaption.Font = ts_myFont
            lblHTTT.AppearanceItemCaption.Font = ts_myFont
            lblNguoiBan.AppearanceItemCaption.Font = ts_myFont
            lblDonVi.AppearanceItemCaption.Font = ts_myFont
            lblID.AppearanceItemCaption.Font = ts_myFont
            lblGhichu.AppearanceItemCaption.Font = ts_myFont
            chkKM.Font = ts_myFont
            chkHuy.Font = ts_myFont
            chkThang.Font = ts_myFont
            lblTuThang.AppearanceItemCaption.Font = ts_myFont
            lblDenThang.AppearanceItemCaption.Font = ts_myFont
            cmdXem.Font = ts_myFont
            lblTienVat.Font = ts_myFont
            lblTongTien.Font = ts_myFont
            dTuthang.Font = ts_myFont
            dDenthang.Font = ts_myFont
            lblmaso.Font = ts_myFont
            lbltenhang.Font = ts_myFont
            lbldvt.Font = ts_myFont
            lblSL.Font = ts_myFont
            lblDG.Font = ts_myFont
            lblTT.Font = ts_myFont
            txtSoHD.Font = ts_myFont
            txtKHHD.Font = ts_myFont
            dNgayHD.Font = ts_myFont
            txtNgayPH.Font = ts_myFont
            txtVat.Font = ts_myFont
            cobHTTT.Font = ts_myFont
            cobHTTT.Font = ts_myFont
            cobHTTT.Properties.AppearanceDisabled.Font = ts_myFont
            cobHTTT.Properties.AppearanceDropDown.Font = ts_myFont
            cobHTTT.Properties.AppearanceFocused.Font = ts_myFont
            txtGhichu.Font = ts_myFont
            txtNguoiMua.Font = ts_myFont
            txtMaKH.Font = ts_myFont
            txtTenKH.Font = ts_myFont
            txtID.Font = ts_myFont
            txtTienVat.Font = ts_myFont
            txtTongTien.Font = ts_myFont
            txtMaMH.Font = ts_myFont
            txtTenMH.Font = ts_myFont
            txtDVT.Font = ts_myFont
            txtDonGia.Font = ts_myFont
            txtSL.Font = ts_myFont
            txtTT.Font = ts_myFont
            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont

            cmdAdd.Font = ts_myFont
            cmdDelete.Font = ts_myFont
            cmdUpdate.Font = ts_myFont

        End If
        'BACKGROULND COLOR OF GIRDVIEW
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid

        'BACKGROUND COLOR OF TEXT 
        txtGhichu.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoHD.Properties.AppearanceFocused.BackColor = ts_colorText
        txtKHHD.Properties.AppearanceFocused.BackColor = ts_colorText
        txtID.Properties.AppearanceFocused.BackColor = ts_colorText
        chkKM.Properties.AppearanceFocused.BackColor = ts_colorText
        chkHuy.Properties.AppearanceFocused.BackColor = ts_colorText
        dNgayHD.Properties.AppearanceFocused.BackColor = ts_colorText
        txtVat.Properties.AppearanceFocused.BackColor = ts_colorText
        cobHTTT.Properties.AppearanceFocused.BackColor = ts_colorText

        txtNguoiMua.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaKH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTienVat.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTongTien.Properties.AppearanceFocused.BackColor = ts_colorText
        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuthang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenthang.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaMH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDVT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDonGia.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSL.Properties.AppearanceFocused.BackColor = ts_colorText

        'REDESIGN
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width


        ' The detail entry row is chained the same way, starting from txtMaMH's position and
        ' ending with cmdAdd right after txtTT.
        txtTenMH.Left = txtMaMH.Left + txtMaMH.Width
        txtDVT.Left = txtTenMH.Left + txtTenMH.Width
        txtSL.Left = txtDVT.Left + txtDVT.Width
        txtDonGia.Left = txtSL.Left + txtSL.Width
        txtTT.Left = txtDonGia.Left + txtDonGia.Width
        cmdAdd.Left = txtTT.Left + txtTT.Width

        ' These labels copy the editors' new Left values, so they must come after the editors are
        ' moved. Placing them earlier would align each label with its editor's old position.
        lblmaso.Left = txtMaMH.Left
        lbltenhang.Left = txtTenMH.Left
        lbldvt.Left = txtDVT.Left
        lblDG.Left = txtDonGia.Left
        lblSL.Left = txtSL.Left
        lblTT.Left = txtTT.Left
        'Plus object for detail grid
        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width
    End Sub

    ''' <summary>
    ''' gt True unlocks the header editors for editing and False locks them. txtID, txtSoHD, txtKHHD
    ''' and txtNgayPH are not touched here and keep whatever Enabled state they already have.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        ' The date editor follows gt only when ts_chopepnhapngay equals 1. For any other value it
        ' stays disabled, even while the other editors are being edited.
        If ts_chopepnhapngay = 1 Then
            dNgayHD.Enabled = gt
        Else
            dNgayHD.Enabled = False
        End If
        txtVat.Enabled = gt
        txtNguoiMua.Enabled = gt
        txtMaKH.Enabled = gt
        cobHTTT.Enabled = gt
        txtGhichu.Enabled = gt
        'GRID
        If gt Then
            GridView1.OptionsView.ShowAutoFilterRow = False
            GridView2.OptionsView.ShowAutoFilterRow = False
            PanelControl4.Enabled = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
            GridView2.OptionsView.ShowAutoFilterRow = True
            PanelControl4.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as MoTextP, but for the detail-line inputs, and only GridView2's auto-filter
    ''' row is toggled. txtTenMH and txtDVT are never enabled here.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        ' txtDonGia can only be enabled when ts_nhapgia equals 1. In the same way, txtTT below is
        ' enabled only when ts_tinhgiatheotongtien equals 1.
        If ts_nhapgia = 1 Then
            txtDonGia.Enabled = gt
        Else
            txtDonGia.Enabled = False
        End If

        txtSL.Enabled = gt
        chkKM.Enabled = gt
        If ts_tinhgiatheotongtien = 1 Then
            txtTT.Enabled = gt
        Else
            txtTT.Enabled = False
        End If

        'grid
        If gt Then
            GridView2.OptionsView.ShowAutoFilterRow = False

        Else
            GridView2.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub

    ''' <summary>
    ''' Blanks every header input, including txtID and the computed totals txtTienVat and
    ''' txtTongTien.
    ''' </summary>
    Private Sub XoaTextP()
        txtID.Text = ""
        txtSoHD.Text = ""
        txtKHHD.Text = ""
        ' TextRongP checks this same Text property, so a header cleared here fails validation at
        ' the date check until a date is entered again.
        dNgayHD.Text = ""
        txtNgayPH.Text = ""
        txtVat.Text = ""

        txtNguoiMua.Text = ""
        txtMaKH.Text = ""
        cobHTTT.Text = ""
        txtTienVat.Text = ""
        txtTongTien.Text = ""
        txtGhichu.Text = ""
    End Sub

    ''' <summary>
    ''' Resets the detail entry row, including unchecking chkKM, so the next line starts with the
    ''' box unticked.
    ''' </summary>
    Private Sub XoaTextCT()
        txtMaMH.Text = ""
        txtTenMH.Text = ""
        txtDVT.Text = ""
        txtDVT.Text = ""
        txtDonGia.Text = ""
        txtSL.Text = ""
        txtTT.Text = ""
        chkKM.Checked = False
    End Sub

    ''' <summary>
    ''' The flags map by position to cmdMoi, cmdLuu, cmdBoQua, cmdXoa, cmdSua and cmdIn. For
    ''' example, passing (False, True, True, False, False, False) leaves only cmdLuu and cmdBoQua
    ''' enabled. cmdDong is never changed here.
    ''' </summary>
    Private Sub MoButtonP(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal i As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i
    End Sub
    ''' <summary>
    ''' t, x and s map to cmdAdd, cmdDelete and cmdUpdate respectively.
    ''' </summary>
    Private Sub MoButtonCT(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = t
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub

    ''' <summary>
    ''' Returns True, meaning a required field is empty, at the first blank field in this fixed
    ''' order: ID, number, symbol, date, payment method, customer. It shows one message and focuses
    ''' that editor, so each call reports only one problem. Only an exact empty string counts as
    ''' blank; a field containing spaces passes.
    ''' </summary>
    Private Function TextRongP() As Boolean
        ' No Focus call here, because MoTextP never enables txtID, so the user cannot fill it from
        ' this point.
        If txtID.Text = "" Then
            MsgBox("Chưa có id hoá đơn", MsgBoxStyle.OkOnly)
            Return True
        End If
        If txtSoHD.Text = "" Then
            MsgBox("Chưa có số hoá đơn", MsgBoxStyle.OkOnly)
            txtSoHD.Focus()
            Return True
        End If
        If txtKHHD.Text = "" Then
            MsgBox("Chưa có ký hiệu hoá đơn", MsgBoxStyle.OkOnly)
            txtKHHD.Focus()
            Return True
        End If
        If dNgayHD.Text = "" Then
            MsgBox("Chưa có ngày hoá đơn", MsgBoxStyle.OkOnly)
            dNgayHD.Focus()
            Return True
        End If
        If cobHTTT.Text = "" Then
            MsgBox("Chưa có hình thức TT", MsgBoxStyle.OkOnly)
            cobHTTT.Focus()
            Return True
        End If
        If txtMaKH.Text = "" Then
            MsgBox("Chưa có khách hàng", MsgBoxStyle.OkOnly)
            txtMaKH.Focus()
            Return True
        End If

        ' Reached only when all six fields hold text.
        Return False
    End Function

End Class
