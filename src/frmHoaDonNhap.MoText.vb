' Applies display settings to a form with header inputs, detail-line inputs and two grids, and
' switches which of those inputs and buttons can be used. SetFont reads the shared ts_ font and
' colour values, then lines up the toolbar buttons and the detail-entry row edge to edge. MoTextP
' and MoTextCT turn editing on or off for the header and detail inputs, and hide the grid
' auto-filter rows while editing. XoaTextP and XoaTextCT blank those same inputs, and MoButtonP
' sets the toolbar buttons' enabled state. Several of these results depend on shared settings
' (ts_chopepnhapngay, ts_nhapgia, ts_tinhgiatheotongtien) and on the form's moi field, not only on
' the arguments passed in.
Imports System.Data.SqlClient

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fonts change only when ts_fontName is non-empty, and the rest of the form keeps its designer
    ''' fonts otherwise; the focus colours and the layout further down run in every case.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' Footer panels get a bold font built fresh from ts_fontName and ts_fontsize rather
            ' than the shared ts_myFont, so they differ in style but match in face and size.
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
            lblSoHD.AppearanceItemCaption.Font = ts_myFont
            lblKHHD.AppearanceItemCaption.Font = ts_myFont
            lblNgayHD.AppearanceItemCaption.Font = ts_myFont
            lblVat.AppearanceItemCaption.Font = ts_myFont
            lblHTTT.AppearanceItemCaption.Font = ts_myFont
            lblNguoiBan.AppearanceItemCaption.Font = ts_myFont
            lblDonVi.AppearanceItemCaption.Font = ts_myFont
            lblID.AppearanceItemCaption.Font = ts_myFont
            lblGhichu.AppearanceItemCaption.Font = ts_myFont
            lblTienVat.Font = ts_myFont
            lblTongTien.Font = ts_myFont

            chkThang.Font = ts_myFont

            lblTuThang.AppearanceItemCaption.Font = ts_myFont
            lblDenThang.AppearanceItemCaption.Font = ts_myFont
            cmdXem.Font = ts_myFont

            chkKM.Font = ts_myFont
            dTuthang.Font = ts_myFont
            dDenthang.Font = ts_myFont
            chkTheoNgayNhap.Font = ts_myFont

            lblmaso.Font = ts_myFont
            lbltenhang.Font = ts_myFont
            lbldvt.Font = ts_myFont
            lblSL.Font = ts_myFont
            lblDG.Font = ts_myFont
            lblTT.Font = ts_myFont
            txtSoHD.Font = ts_myFont
            txtKyHieuHD.Font = ts_myFont
            dNgayHD.Font = ts_myFont
            dNgayNhap.Font = ts_myFont
            cobHTTT.Font = ts_myFont
            cobHTTT.Font = ts_myFont
            cobHTTT.Properties.AppearanceDisabled.Font = ts_myFont
            cobHTTT.Properties.AppearanceDropDown.Font = ts_myFont
            cobHTTT.Properties.AppearanceFocused.Font = ts_myFont
            txtVat.Font = ts_myFont
            txtNguoiBan.Font = ts_myFont
            txtMaNCC.Font = ts_myFont
            txtTenNCC.Font = ts_myFont
            txtID.Font = ts_myFont
            txtGhichu.Font = ts_myFont
            txtTienVat.Font = ts_myFont
            txtTongTienP.Font = ts_myFont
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
        ' These run even when no font is configured, so focus colours always follow ts_colorGrid
        ' and ts_colorText.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid

        txtSoHD.Properties.AppearanceFocused.BackColor = ts_colorText
        txtID.Properties.AppearanceFocused.BackColor = ts_colorText
        txtGhichu.Properties.AppearanceFocused.BackColor = ts_colorText
        txtKyHieuHD.Properties.AppearanceFocused.BackColor = ts_colorText
        dNgayHD.Properties.AppearanceFocused.BackColor = ts_colorText
        dNgayNhap.Properties.AppearanceFocused.BackColor = ts_colorText
        txtVat.Properties.AppearanceFocused.BackColor = ts_colorText
        cobHTTT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtNguoiBan.Properties.AppearanceFocused.BackColor = ts_colorText

        txtMaNCC.Properties.AppearanceFocused.BackColor = ts_colorText

        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        chkKM.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuthang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenthang.Properties.AppearanceFocused.BackColor = ts_colorText

        txtMaMH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDVT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDonGia.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSL.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Each button's Left is the previous button's Left plus its Width, so the row sits edge to
        ' edge with no gap. For example, cmdMoi at Left 10 with Width 75 puts cmdLuu at 85. The
        ' statements must stay in this order because each reads the position just assigned.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdImportPhieu.Left = cmdIn.Left + cmdIn.Width
        cmdDong.Left = cmdImportPhieu.Left + cmdImportPhieu.Width

        ' The detail-entry inputs are chained the same way, ending with cmdAdd right after txtTT.
        ' cmdDelete and cmdUpdate continue this chain below.
        txtTenMH.Left = txtMaMH.Left + txtMaMH.Width
        txtDVT.Left = txtTenMH.Left + txtTenMH.Width
        txtSL.Left = txtDVT.Left + txtDVT.Width
        txtDonGia.Left = txtSL.Left + txtSL.Width
        txtTT.Left = txtDonGia.Left + txtDonGia.Width
        cmdAdd.Left = txtTT.Left + txtTT.Width

        ' Each label takes the Left of its input, which has just been set above, so the captions
        ' stay over their columns. This block has to follow the input chain.
        lblmaso.Left = txtMaMH.Left
        lbltenhang.Left = txtTenMH.Left
        lbldvt.Left = txtDVT.Left
        lblDG.Left = txtDonGia.Left
        lblSL.Left = txtSL.Left
        lblTT.Left = txtTT.Left

        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width

    End Sub
    ''' <summary>
    ''' A gt of True opens the header inputs for editing. The two date pickers follow gt only when
    ''' ts_chopepnhapngay equals 1; any other value keeps them disabled even while editing. txtID
    ''' and the total boxes are not touched here.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        txtSoHD.Enabled = gt
        txtKyHieuHD.Enabled = gt
        If ts_chopepnhapngay = 1 Then
            dNgayHD.Enabled = gt
            dNgayNhap.Enabled = gt
        Else
            dNgayHD.Enabled = False
            dNgayNhap.Enabled = False
        End If

        txtNguoiBan.Enabled = gt
        txtMaNCC.Enabled = gt
        cobHTTT.Enabled = gt
        txtVat.Enabled = gt
        txtGhichu.Enabled = gt
        ' While editing, both grids lose their auto-filter rows and PanelControl4 is disabled.
        ' Leaving edit mode restores both.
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
    ''' <summary>
    ''' Same pattern for the detail-entry inputs. txtDonGia follows gt only when ts_nhapgia is 1,
    ''' and txtTT only when ts_tinhgiatheotongtien is 1; otherwise each stays disabled. txtTenMH is
    ''' never enabled here.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        txtDVT.Enabled = gt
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

        ' Only GridView2's filter row is switched here. GridView1 keeps whatever state MoTextP
        ' last gave it.
        If gt = True Then
            GridView2.OptionsView.ShowAutoFilterRow = False
        Else
            GridView2.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    ''' <summary>
    ''' Blanks every header input, including txtID and the computed txtTienVat and txtTongTienP.
    ''' txtTenNCC is left as it is.
    ''' </summary>
    Private Sub XoaTextP()
        txtID.Text = ""
        txtSoHD.Text = ""
        txtKyHieuHD.Text = ""
        dNgayHD.Text = ""
        dNgayNhap.Text = ""
        txtNguoiBan.Text = ""
        txtMaNCC.Text = ""
        cobHTTT.Text = ""
        txtVat.Text = ""
        txtTienVat.Text = ""
        txtTongTienP.Text = ""
        txtGhichu.Text = ""
    End Sub
    ''' <summary>
    ''' Blanks the detail-entry inputs and unchecks chkKM so the next line starts without that flag
    ''' set.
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
    ''' The seven flags map in order to cmdMoi, cmdLuu, cmdBoQua, cmdXoa, cmdSua, cmdIn and
    ''' cmdImportPhieu, so callers must pass them in that positional order.
    ''' </summary>
    Private Sub MoButtonP(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal i As Boolean, ByVal im As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoQua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i
        ' im takes effect only while the form field moi is True. For example, calling with im =
        ' True while moi is False still leaves cmdImportPhieu disabled, so moi has to be set
        ' before this call.
        If moi = True Then
            cmdImportPhieu.Enabled = im
        Else
            cmdImportPhieu.Enabled = False
        End If

    End Sub

End Class
