' Applies the shared font and colour settings to this form's grids, menu, layout captions, editors
' and buttons, then lines up two rows of controls edge to edge. Fonts change only when the shared
' font name is not empty, but the focus colours and the positions are applied on every call. Each
' position is the previous control's Left plus its Width, so widths must be final before this
' runs. The caption labels copy their Left from the text boxes in the entry row, so they are
' placed only after that row is laid out.
Partial Public Class frmHoaDonXuat
    Inherits System.Windows.Forms.Form

#Region "Set ngon ngu"
    Private Sub SetFont()
        ' An empty font name skips every font assignment, and the controls keep their designer
        ' fonts. The colour and layout code below the End If still runs.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer panel gets a new bold Font built from the shared name and size. The other
            ' grid parts all share the single ts_myFont instance.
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
            ' The normal, hovered and pressed states each have their own appearance, so all three
            ' are set to keep the menu text in one font.
            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
            ' These layout items take their font through AppearanceItemCaption, which is separate
            ' from the font of the editor they hold.
            lblSoHD.AppearanceItemCaption.Font = ts_myFont
            lblKHHD.AppearanceItemCaption.Font = ts_myFont
            lblNgayHD.AppearanceItemCaption.Font = ts_myFont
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
            txtVat.Font = ts_myFont
            cobHTTT.Font = ts_myFont

            cobHTTT.Font = ts_myFont
            ' The disabled, drop-down and focused states of the combo carry their own appearance
            ' objects, so each is assigned as well.
            cobHTTT.Properties.AppearanceDisabled.Font = ts_myFont
            cobHTTT.Properties.AppearanceDropDown.Font = ts_myFont
            cobHTTT.Properties.AppearanceFocused.Font = ts_myFont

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
            txtGhichu.Font = ts_myFont
            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdIn.Font = ts_myFont
            cmdImport.Font = ts_myFont

            cmdDong.Font = ts_myFont
            cmdAdd.Font = ts_myFont
            cmdDelete.Font = ts_myFont
            cmdUpdate.Font = ts_myFont
        End If

        ' The focused-row colour is set outside the font guard, so it applies even when no font
        ' name is configured.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid

        ' Only the editors listed here get the shared focus background. Any control not listed
        ' keeps its own focused appearance.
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

        ' cmdMoi stays where the designer placed it, and each later button starts at the right
        ' edge of the one before it, with no gap. For example, if cmdMoi has Left 10 and Width 75,
        ' cmdLuu gets Left 85. If cmdLuu is also 75 wide, cmdBoQua gets Left 160.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdImport.Left = cmdIn.Left + cmdIn.Width
        cmdDong.Left = cmdImport.Left + cmdImport.Width

        ' The entry row chains from txtMaMH in the order name, unit, quantity, price, total.
        ' cmdAdd then follows txtTT. If txtMaMH has Left 0 and Width 80, txtTenMH starts at 80.
        txtTenMH.Left = txtMaMH.Left + txtMaMH.Width
        txtDVT.Left = txtTenMH.Left + txtTenMH.Width
        txtSL.Left = txtDVT.Left + txtDVT.Width
        txtDonGia.Left = txtSL.Left + txtSL.Width
        txtTT.Left = txtDonGia.Left + txtDonGia.Width
        cmdAdd.Left = txtTT.Left + txtTT.Width
        '========tieu de

        lblmaso.Left = txtMaMH.Left

        ' Each caption reads the Left of its own text box, so these lines must stay after the
        ' chain above. Their order among themselves does not matter.
        lbltenhang.Left = txtTenMH.Left

        lbldvt.Left = txtDVT.Left

        ' lblDG follows txtDonGia, which sits after txtSL in the chain. It is set before lblSL
        ' here, but each label reads only its own text box.
        lblDG.Left = txtDonGia.Left
        lblSL.Left = txtSL.Left

        lblTT.Left = txtTT.Left

        ' cmdDelete and cmdUpdate extend the chain from cmdAdd, so they depend on the Left that
        ' cmdAdd received from txtTT.
        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width

    End Sub
#End Region
End Class
