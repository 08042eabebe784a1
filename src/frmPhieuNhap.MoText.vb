' Styles and lays out the form's controls, and switches its header and detail-line inputs and
' command buttons between editable and locked states. SetFont reads shared settings (ts_myFont,
' ts_fontName, ts_fontsize, ts_colorGrid, ts_colorText) and sets each control's Left from the
' control before it. The enable helpers take one Boolean and apply it to a group of controls; some
' fields also depend on the moi flag or on ts_ settings flags. The clear helpers blank the same
' groups. TextRongP checks the required header fields in a fixed order and stops at the first
' empty one.
Imports DevExpress.XtraEditors
Partial Public Class frmPhieuNhap
    Inherits System.Windows.Forms.Form

    Private Sub SetFont()
        ' Fonts are replaced only when a font name is configured; with an empty ts_fontName the
        ' designer fonts stay, but the colour and layout steps after End If still run.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer gets a bold font built from ts_fontName and ts_fontsize rather than
            ' ts_myFont, so footer text stands out; a new Font object is created on every call.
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

            lblSoPhieu.AppearanceItemCaption.Font = ts_myFont
            lblNgayLap.AppearanceItemCaption.Font = ts_myFont
            lblGhichu.AppearanceItemCaption.Font = ts_myFont
            lblHTTT.AppearanceItemCaption.Font = ts_myFont
            lblNguoiBan.AppearanceItemCaption.Font = ts_myFont
            lblDonVi.AppearanceItemCaption.Font = ts_myFont
            lblID.AppearanceItemCaption.Font = ts_myFont
            chkKM.Font = ts_myFont
            chkThang.Font = ts_myFont
            lblTuThang.AppearanceItemCaption.Font = ts_myFont
            lblDenThang.AppearanceItemCaption.Font = ts_myFont
            cmdXem.Font = ts_myFont
            lblVat.AppearanceItemCaption.Font = ts_myFont
            lblTienVat.Font = ts_myFont
            lblTongtien.Font = ts_myFont
            lblMaNV.AppearanceItemCaption.Font = ts_myFont

            dTuthang.Font = ts_myFont
            dDenthang.Font = ts_myFont

            lblmaso.Font = ts_myFont
            lbltenhang.Font = ts_myFont
            lbldvt.Font = ts_myFont
            lblSoLo.Font = ts_myFont
            lblHanDung.Font = ts_myFont
            lblSL.Font = ts_myFont
            lblDG.Font = ts_myFont
            lblTT.Font = ts_myFont

            txtSoPhieu.Font = ts_myFont
            dNgayLap.Font = ts_myFont
            txtGhichu.Font = ts_myFont
            cobHTTT.Font = ts_myFont
            cobHTTT.Properties.AppearanceDisabled.Font = ts_myFont
            cobHTTT.Properties.AppearanceDropDown.Font = ts_myFont
            cobHTTT.Properties.AppearanceFocused.Font = ts_myFont

            txtNguoiBan.Font = ts_myFont
            txtMaNCC.Font = ts_myFont
            txtTenNCC.Font = ts_myFont 'là txtTên
            txtID.Font = ts_myFont

            txtMaMH.Font = ts_myFont
            txtTenMH.Font = ts_myFont
            txtDVT.Font = ts_myFont
            txtSoLo.Font = ts_myFont
            dHanDung.Font = ts_myFont
            txtDonGia.Font = ts_myFont
            txtSL.Font = ts_myFont
            txtTT.Font = ts_myFont

            cobVat.Font = ts_myFont
            cobVat.Properties.AppearanceDisabled.Font = ts_myFont
            cobVat.Properties.AppearanceDropDown.Font = ts_myFont
            cobVat.Properties.AppearanceFocused.Font = ts_myFont

            txtTienVat.Font = ts_myFont
            txtTongtien.Font = ts_myFont

            txtMaNV.Font = ts_myFont
            txtTenNV.Font = ts_myFont

            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdDong.Font = ts_myFont
            'ct
            cmdAdd.Font = ts_myFont
            cmdDelete.Font = ts_myFont
            cmdUpdate.Font = ts_myFont

        End If
        'màu nền
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid 'chọn 1 ct ở grid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid 'chọn 1 ct ở grid

        txtSoPhieu.Properties.AppearanceFocused.BackColor = ts_colorText
        txtID.Properties.AppearanceFocused.BackColor = ts_colorText
        chkKM.Properties.AppearanceFocused.BackColor = ts_colorText
        dNgayLap.Properties.AppearanceFocused.BackColor = ts_colorText
        txtGhichu.Properties.AppearanceFocused.BackColor = ts_colorText
        cobHTTT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNguoiBan.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaNCC.Properties.AppearanceFocused.BackColor = ts_colorText
        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuthang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenthang.Properties.AppearanceFocused.BackColor = ts_colorText

        txtMaMH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDVT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoLo.Properties.AppearanceFocused.BackColor = ts_colorText
        dHanDung.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDonGia.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSL.Properties.AppearanceFocused.BackColor = ts_colorText
        cobVat.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Each button's Left is the previous button's Left plus its Width, so the buttons sit edge
        ' to edge starting from cmdMoi. The order matters because each line reads the Left set
        ' just before it. For example, cmdMoi.Left 10 and Width 75 gives cmdLuu.Left 85; a cmdLuu
        ' width of 75 then puts cmdBoQua at 160.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width
        'ct
        txtTenMH.Left = txtMaMH.Left + txtMaMH.Width
        txtDVT.Left = txtTenMH.Left + txtTenMH.Width
        txtSoLo.Left = txtDVT.Left + txtDVT.Width
        dHanDung.Left = txtSoLo.Left + txtSoLo.Width
        txtSL.Left = dHanDung.Left + dHanDung.Width
        txtDonGia.Left = txtSL.Left + txtSL.Width
        txtTT.Left = txtDonGia.Left + txtDonGia.Width
        cmdAdd.Left = txtTT.Left + txtTT.Width

        ' The labels are aligned to their inputs only after the chain above has moved the inputs,
        ' so these lines must stay after it.
        lblmaso.Left = txtMaMH.Left
        lbltenhang.Left = txtTenMH.Left
        lbldvt.Left = txtDVT.Left
        lblSoLo.Left = txtSoLo.Left
        lblHanDung.Left = dHanDung.Left
        lblDG.Left = txtDonGia.Left
        lblSL.Left = txtSL.Left
        lblTT.Left = txtTT.Left
        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width

        ' Only cmdIn's height is forced to match cmdSua.
        cmdIn.Height = cmdSua.Height

    End Sub
    ''' <summary>
    ''' With gt True the header fields open for editing. txtSoPhieu opens only while moi is set and
    ''' otherwise stays disabled even when gt is True. dNgayLap opens only when ts_chopepnhapngay is
    ''' 1.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        If moi Then
            txtSoPhieu.Enabled = gt
        Else
            txtSoPhieu.Enabled = False
        End If
        If ts_chopepnhapngay = 1 Then
            dNgayLap.Enabled = gt
        Else
            dNgayLap.Enabled = False
        End If

        txtGhichu.Enabled = gt
        txtNguoiBan.Enabled = gt
        txtMaNCC.Enabled = gt
        cobHTTT.Enabled = gt
        txtMaNV.Enabled = gt
        cobVat.Enabled = gt

        ' While editing, both grids hide their auto-filter rows and PanelControl4 is disabled;
        ' passing False restores both.
        If gt = True Then
            'sửa, ko cho tìm kiếm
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
    ''' Derives the unit price from the line total: price = total / quantity. For example, a total
    ''' of 150000 with quantity 3 gives 50000. A quantity of zero, a negative quantity or a
    ''' non-numeric one (Val returns 0) sets the price to 0 instead of dividing.
    ''' </summary>
    Private Sub txtTT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTT.LostFocus
        If Val(txtSL.EditValue) > 0 Then
            txtDonGia.EditValue = Val(txtTT.EditValue) / Val(txtSL.EditValue)
        Else
            txtDonGia.EditValue = 0
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus to cmdAdd when it is enabled, otherwise to cmdDelete, and otherwise stays
    ''' put. Left arrow jumps back to txtDonGia only when the caret is at the start of the text.
    ''' </summary>
    Private Sub txtTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTT.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            If cmdAdd.Enabled Then
                cmdAdd.Focus()
            ElseIf cmdDelete.Enabled Then
                cmdDelete.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left And txtTT.SelectionStart <= 0 Then
            txtDonGia.Select()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the detail-line inputs. txtDonGia opens only when ts_nhapgia is 1 and txtTT only
    ''' when ts_tinhgiatheotongtien is 1, so normally one of price and total is typed and the other
    ''' is derived. txtTenMH is not toggled here.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        txtDVT.Enabled = gt
        txtSoLo.Enabled = gt
        dHanDung.Enabled = gt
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

        ' Unlike MoTextP, only GridView2's filter row is switched here, and PanelControl4 is left
        ' as it is.
        If gt = True Then
            GridView2.OptionsView.ShowAutoFilterRow = False
        Else
            GridView2.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    ''' <summary>
    ''' Blanks the header fields, including the computed totals txtTienVat and txtTongtien; enabled
    ''' states are not changed.
    ''' </summary>
    Private Sub XoaTextP()
        txtID.Text = ""
        txtSoPhieu.Text = ""
        dNgayLap.Text = ""
        txtGhichu.Text = ""
        txtNguoiBan.Text = ""
        txtMaNCC.Text = ""
        cobHTTT.Text = ""
        cobVat.Text = ""
        txtMaNV.Text = ""
        txtTienVat.Text = ""
        txtTongtien.Text = ""
    End Sub
    ''' <summary>
    ''' Blanks the detail-line inputs and unchecks chkKM; enabled states are not changed.
    ''' </summary>
    Private Sub XoaTextCT()
        txtMaMH.Text = ""
        txtTenMH.Text = ""
        txtDVT.Text = ""
        txtSoLo.Text = ""
        dHanDung.Text = ""
        txtDVT.Text = ""
        txtDonGia.Text = ""
        txtSL.Text = ""
        txtTT.Text = ""
        chkKM.Checked = False
    End Sub
    ''' <summary>
    ''' Each argument sets Enabled on one header button, in the order cmdMoi, cmdLuu, cmdBoQua,
    ''' cmdXoa, cmdSua, cmdIn; cmdDong is not touched here.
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
    ''' Arguments map in order to cmdAdd, cmdDelete and cmdUpdate.
    ''' </summary>
    Private Sub MoButtonCT(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = t
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub
    ''' <summary>
    ''' Returns True at the first required header field that is empty, after showing a message and,
    ''' except for txtID, focusing that field. False means all six fields had text. Only an empty
    ''' Text fails the check, so a value of only spaces passes.
    ''' </summary>
    Private Function TextRongP() As Boolean
        If txtID.Text = "" Then
            MsgBox("Chưa có id phiếu nhập")
            Return True
        End If
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa có số phiếu nhập")
            txtSoPhieu.Focus()
            Return True
        End If
        If dNgayLap.Text = "" Then
            MsgBox("Chưa có ngày lập phiếu nhập")
            dNgayLap.Focus()
            Return True
        End If
        If cobHTTT.Text = "" Then
            MsgBox("Chưa có hình thức TT")
            cobHTTT.Focus()
            Return True
        End If
        If txtMaNCC.Text = "" Then
            MsgBox("Chưa có mã nhà cung cấp")
            txtMaNCC.Focus()
            Return True
        End If
        If txtMaNV.Text = "" Then
            MsgBox("Chưa có nhân viên")
            txtMaNV.Focus()
            Return True
        End If
        Return False
    End Function
End Class
