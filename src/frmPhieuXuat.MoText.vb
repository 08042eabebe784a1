' Styles, lays out and drives the entry state of a two-level form: header fields (the P routines)
' and detail line fields (the CT routines), with a grid view for each level. SetFont applies the
' shared ts_ font and colour settings, then places buttons and entry fields edge to edge. The
' MoText and MoButton routines switch fields and buttons between edit and browse state, and
' XoaText clears them. The form-level flag moi and the ts_ settings are read on every call, so
' they must be set before these routines run; TextRongP checks the header before it is used.
Imports DevExpress.XtraEditors
Partial Public Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fonts change only when ts_fontName is non-empty. Focus colours and layout further down are
    ''' applied on every call.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            Me.GridView1.Appearance.FocusedRow.Font = ts_myFont
            Me.GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' Footer panels get a bold font built from ts_fontName and ts_fontsize. All other
            ' appearances share the single ts_myFont object.
            Me.GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            Me.GridView1.Appearance.GroupFooter.Font = ts_myFont
            Me.GridView1.Appearance.GroupPanel.Font = ts_myFont
            Me.GridView1.Appearance.GroupRow.Font = ts_myFont
            Me.GridView1.Appearance.HeaderPanel.Font = ts_myFont
            Me.GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            Me.GridView1.Appearance.OddRow.Font = ts_myFont
            Me.GridView1.Appearance.Row.Font = ts_myFont
            Me.GridView1.Appearance.SelectedRow.Font = ts_myFont
            gv2.Font = ts_myFont
            Me.GridView2.Appearance.FocusedRow.Font = ts_myFont
            Me.GridView2.Appearance.FocusedCell.Font = ts_myFont
            Me.GridView2.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            Me.GridView2.Appearance.GroupFooter.Font = ts_myFont
            Me.GridView2.Appearance.GroupPanel.Font = ts_myFont
            Me.GridView2.Appearance.GroupRow.Font = ts_myFont
            Me.GridView2.Appearance.HeaderPanel.Font = ts_myFont
            Me.GridView2.Appearance.HideSelectionRow.Font = ts_myFont
            Me.GridView2.Appearance.OddRow.Font = ts_myFont
            Me.GridView2.Appearance.Row.Font = ts_myFont
            Me.GridView2.Appearance.SelectedRow.Font = ts_myFont

            Me.PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            Me.PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            Me.PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            'Tab1
            lblSoPhieu.AppearanceItemCaption.Font = ts_myFont
            lblNgayLap.AppearanceItemCaption.Font = ts_myFont
            lblHTTT.AppearanceItemCaption.Font = ts_myFont
            lblNguoiBan.AppearanceItemCaption.Font = ts_myFont
            lblDonVi.AppearanceItemCaption.Font = ts_myFont
            lblID.AppearanceItemCaption.Font = ts_myFont
            lblGhichu.AppearanceItemCaption.Font = ts_myFont

            lblVat.AppearanceItemCaption.Font = ts_myFont
            lblTienVat.Font = ts_myFont
            lblTongtien.Font = ts_myFont
            lblTuThang.AppearanceItemCaption.Font = ts_myFont
            lblDenThang.AppearanceItemCaption.Font = ts_myFont
            cmdXem.Font = ts_myFont
            Me.chkXuatHuy.Font = ts_myFont
            Me.dTuthang.Font = ts_myFont
            Me.dDenthang.Font = ts_myFont

            lblmaso.Font = ts_myFont
            lbltenhang.Font = ts_myFont
            Me.lblSeriAll.Font = ts_myFont
            Me.lblBH.Font = ts_myFont
            lbldvt.Font = ts_myFont
            lblSL.Font = ts_myFont
            lblDG.Font = ts_myFont
            lblTT.Font = ts_myFont
            Me.chkKM.Font = ts_myFont
            Me.chkHuy.Font = ts_myFont
            Me.chkThang.Font = ts_myFont
            Me.cobVat.Properties.AppearanceDisabled.Font = ts_myFont
            Me.cobVat.Properties.AppearanceDropDown.Font = ts_myFont
            Me.cobVat.Properties.AppearanceFocused.Font = ts_myFont
            Me.txtTienVat.Font = ts_myFont
            Me.txtTongtien.Font = ts_myFont
            Me.txtSoPhieu.Font = ts_myFont
            dNgayLap.Font = ts_myFont
            cobHTTT.Font = ts_myFont
            cobHTTT.Font = ts_myFont
            cobHTTT.Properties.AppearanceDisabled.Font = ts_myFont
            cobHTTT.Properties.AppearanceDropDown.Font = ts_myFont
            cobHTTT.Properties.AppearanceFocused.Font = ts_myFont
            txtNguoiMua.Font = ts_myFont

            txtMaKH.Font = ts_myFont
            txtTenKH.Font = ts_myFont

            txtID.Font = ts_myFont
            txtGhichu.Font = ts_myFont

            txtMaNV.Font = ts_myFont
            txtMaMH.Font = ts_myFont
            txtTenMH.Font = ts_myFont
            txtDVT.Font = ts_myFont
            txtBH.Font = ts_myFont
            txtSeriAll.Font = ts_myFont
            txtDonGia.Font = ts_myFont
            txtSL.Font = ts_myFont
            txtTT.Font = ts_myFont
            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdIn.Font = ts_myFont

            cmdGiaohang.Font = ts_myFont
            cmdImport.Font = ts_myFont
            cmdDong.Font = ts_myFont


            cmdAdd.Font = ts_myFont
            cmdDelete.Font = ts_myFont
            cmdUpdate.Font = ts_myFont
        End If
        ' Outside the font check, so grid and editor focus colours are set even when no custom
        ' font is configured.
        Me.GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        Me.GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        txtSoPhieu.Properties.AppearanceFocused.BackColor = ts_colorText
        txtID.Properties.AppearanceFocused.BackColor = ts_colorText
        chkHuy.Properties.AppearanceFocused.BackColor = ts_colorText
        chkKM.Properties.AppearanceFocused.BackColor = ts_colorText
        chkXuatHuy.Properties.AppearanceFocused.BackColor = ts_colorText
        dNgayLap.Properties.AppearanceFocused.BackColor = ts_colorText
        cobHTTT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNguoiMua.Properties.AppearanceFocused.BackColor = ts_colorText
        txtGhichu.Properties.AppearanceFocused.BackColor = ts_colorText

        txtMaKH.Properties.AppearanceFocused.BackColor = ts_colorText
        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuthang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenthang.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaMH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDVT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtBH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSeriAll.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDonGia.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSL.Properties.AppearanceFocused.BackColor = ts_colorText
        cobVat.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Each button's Left is the previous button's Left plus its Width, so the toolbar reads as
        ' one row with no gaps. For example, cmdMoi at Left 10 and Width 80 puts cmdLuu at 90.
        ' Each line reads the position set on the line before it, so the order of these lines
        ' matters.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdGiaohang.Left = cmdIn.Left + cmdIn.Width
        cmdImport.Left = cmdGiaohang.Left + cmdGiaohang.Width
        cmdDong.Left = cmdImport.Left + cmdImport.Width

        ' The detail entry row is chained the same way, starting from wherever txtMaMH sits.
        txtTenMH.Left = txtMaMH.Left + txtMaMH.Width
        txtDVT.Left = txtTenMH.Left + txtTenMH.Width
        txtBH.Left = txtDVT.Left + txtDVT.Width
        txtSeriAll.Left = txtBH.Left + txtBH.Width
        txtSL.Left = txtSeriAll.Left + txtSeriAll.Width
        txtDonGia.Left = txtSL.Left + txtSL.Width
        txtTT.Left = txtDonGia.Left + txtDonGia.Width
        ' cmdAdd and chkKM both take the same Left, directly after txtTT.
        cmdAdd.Left = txtTT.Left + txtTT.Width
        chkKM.Left = txtTT.Left + txtTT.Width

        ' Column captions are aligned only after the fields above have been moved, so these lines
        ' must stay after that chain.
        lblmaso.Left = txtMaMH.Left
        lbltenhang.Left = txtTenMH.Left
        lbldvt.Left = txtDVT.Left
        lblDG.Left = txtDonGia.Left
        lblSL.Left = txtSL.Left
        lblTT.Left = txtTT.Left
        ' The detail buttons continue the chain from cmdAdd.
        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width


        cmdIn.Height = cmdSua.Height



        txtTenMH.Properties.AppearanceReadOnly.BackColor = Color.FromKnownColor(KnownColor.Window)

    End Sub
    ''' <summary>
    ''' gt True opens header fields for editing. txtSoPhieu can be enabled only while moi is set.
    ''' dNgayLap can be enabled only when ts_chopepnhapngay is 1. In every other case both stay
    ''' disabled, even in edit mode.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        If moi Then txtSoPhieu.Enabled = gt Else txtSoPhieu.Enabled = False
        If ts_chopepnhapngay = 1 Then dNgayLap.Enabled = gt Else dNgayLap.Enabled = False
        txtNguoiMua.Enabled = gt
        txtMaNV.Enabled = gt
        txtGhichu.Enabled = gt
        txtMaKH.Enabled = gt
        cobHTTT.Enabled = gt
        chkHuy.Enabled = gt
        cobVat.Enabled = gt
        ' Editing and browsing are exclusive. In edit mode the grid filter rows are hidden and
        ' PanelControl4 is locked, and leaving edit mode restores both.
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
    ''' With ts_tinhgiatheotongtien = 1 the line total is entered and the unit price is derived from
    ''' it. For example, 150000 / 3 gives 50000. Val yields 0 for non-numeric text, so a quantity of
    ''' 0, a negative quantity or text sets the price to 0 instead of dividing.
    ''' </summary>
    Private Sub txtTT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTT.LostFocus

        If ts_tinhgiatheotongtien = 1 Then
            If Val(txtSL.EditValue) > 0 Then
                txtDonGia.EditValue = Val(txtTT.EditValue) / Val(txtSL.EditValue)
            Else
                txtDonGia.EditValue = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter hands focus to cmdAdd, or to cmdDelete when adding is disabled. Which one is enabled
    ''' comes from the last MoButtonCT call.
    ''' </summary>
    Private Sub txtTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmdAdd.Enabled Then
                cmdAdd.Focus()
            Else
                If cmdDelete.Enabled Then cmdDelete.Focus()
            End If
        Else
            ' Left arrow moves back to txtDonGia only when the caret is already at the start of
            ' txtTT.
            If e.KeyCode = Keys.Left And txtTT.SelectionStart <= 0 Then txtDonGia.Select()
        End If
    End Sub
    ''' <summary>
    ''' Mirrors MoTextP for one detail line. txtDonGia is editable only with ts_nhapgia = 1, and
    ''' txtTT only with ts_tinhgiatheotongtien = 1. Together these decide whether the price or the
    ''' total is the typed value.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        If ts_nhapgia = 1 Then txtDonGia.Enabled = gt Else txtDonGia.Enabled = False
        txtSeriAll.Enabled = gt
        txtSL.Enabled = gt
        chkKM.Enabled = gt
        If ts_tinhgiatheotongtien = 1 Then txtTT.Enabled = gt Else txtTT.Enabled = False
        ' Only GridView2's filter row follows the detail edit state; GridView1 is left as MoTextP
        ' set it.
        If gt Then
            GridView2.OptionsView.ShowAutoFilterRow = False
        Else
            GridView2.OptionsView.ShowAutoFilterRow = True
        End If

    End Sub
    ''' <summary>
    ''' Clears the header, including the computed VAT and total boxes. After this, TextRongP reports
    ''' the first required field, txtID, as missing until it is filled again.
    ''' </summary>
    Private Sub XoaTextP()
        txtID.Text = ""
        txtSoPhieu.Text = ""
        dNgayLap.Text = ""
        txtNguoiMua.Text = ""
        txtMaKH.Text = ""
        cobHTTT.Text = ""
        chkHuy.Checked = False
        txtMaNV.Text = ""
        txtGhichu.Text = ""
        txtTienVat.Text = ""
        txtTongtien.Text = ""
        cobVat.Text = ""


    End Sub
    ''' <summary>
    ''' Clears one detail entry line and unchecks chkKM, leaving the header untouched.
    ''' </summary>
    Private Sub XoaTextCT()
        txtMaMH.Text = ""
        txtTenMH.Text = ""
        txtDVT.Text = ""
        txtBH.Text = ""
        txtSeriAll.Text = ""
        txtDonGia.Text = ""
        txtSL.Text = ""
        txtTT.Text = ""
        chkKM.Checked = False
    End Sub
    ''' <summary>
    ''' Takes one flag per header button. The flag i drives both cmdIn and cmdGiaohang, and im takes
    ''' effect only while moi is set, so import is available only for a new record.
    ''' </summary>
    Private Sub MoButtonP(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal i As Boolean, ByVal im As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i
        cmdGiaohang.Enabled = i
        If moi Then cmdImport.Enabled = im Else cmdImport.Enabled = False
    End Sub
    ''' <summary>
    ''' Sets the add, delete and update buttons for detail lines. Their state also decides where
    ''' Enter in txtTT sends focus.
    ''' </summary>
    Private Sub MoButtonCT(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = t
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub
    ''' <summary>
    ''' Returns True when a required header value is empty, and checks fields in a fixed order. It
    ''' stops at the first gap, shows a message and focuses that field, except txtID, which gets no
    ''' focus. False means all six are non-empty. Text is compared with "" only, so blank spaces
    ''' pass the check.
    ''' </summary>
    Private Function TextRongP() As Boolean
        If txtID.Text = "" Then
            MsgBox("Chưa có id phiếu xuất")
            Return True
        ElseIf txtSoPhieu.Text = "" Then
            MsgBox("Chưa có số phiếu xuất")
            txtSoPhieu.Focus()
            Return True
        ElseIf dNgayLap.Text = "" Then
            MsgBox("Chưa có ngày lập phiếu xuất")
            dNgayLap.Focus()
            Return True
        ElseIf cobHTTT.Text = "" Then
            MsgBox("Chưa có hình thức TT")
            cobHTTT.Focus()
            Return True
        ElseIf txtMaKH.Text = "" Then
            MsgBox("Chưa có mã khách hàng")
            txtMaKH.Focus()
            Return True
        ElseIf txtMaNV.Text = "" Then
            MsgBox("Chưa có nhân viên")
            txtMaNV.Focus()
            Return True

        End If
        Return False
    End Function

End Class
