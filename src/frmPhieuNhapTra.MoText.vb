' Presentation helpers for the form's header-and-detail entry screen. One routine applies the
' shared font and color settings and lays out the button and input rows edge to edge. The others
' enable or clear the header inputs and the detail-line inputs, switch the header and detail
' button sets, and check the header fields. They rely on shared ts_-prefixed settings and on the
' form field moi, which decides whether txtSoPhieu may be edited. While inputs are open for
' editing, the grids' auto-filter rows are hidden; PanelControl4 is usable only while the header
' is locked.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars
Partial Public Class frmPhieuNhapTra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the font assignments depend on ts_fontName being non-empty. The focus back colors and
    ''' the Left positions below are applied on every call, even when no font is configured.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            With GridView1.Appearance
                .FocusedRow.Font = ts_myFont
                .FocusedCell.Font = ts_myFont
                ' Footer panels get a new bold font built from ts_fontName and ts_fontsize rather
                ' than ts_myFont, so they differ from the other parts of the grid. GridView2 gets
                ' the same treatment below.
                .FooterPanel.Font = New System.Drawing.Font(ts_fontName, CSng(ts_fontsize), Drawing.FontStyle.Bold)
                .GroupFooter.Font = ts_myFont
                .GroupPanel.Font = ts_myFont
                .GroupRow.Font = ts_myFont
                .HeaderPanel.Font = ts_myFont
                .HideSelectionRow.Font = ts_myFont
                .OddRow.Font = ts_myFont
                .Row.Font = ts_myFont
                .SelectedRow.Font = ts_myFont

            End With
            gv2.Font = ts_myFont
            With GridView2.Appearance
                .FocusedRow.Font = ts_myFont
                .FocusedCell.Font = ts_myFont
                .FooterPanel.Font = New System.Drawing.Font(ts_fontName, CSng(ts_fontsize), Drawing.FontStyle.Bold)
                .GroupFooter.Font = ts_myFont
                .GroupPanel.Font = ts_myFont
                .GroupRow.Font = ts_myFont
                .HeaderPanel.Font = ts_myFont
                .HideSelectionRow.Font = ts_myFont
                .OddRow.Font = ts_myFont
                .Row.Font = ts_myFont
                .SelectedRow.Font = ts_myFont

            End With
            With PopupMenu1.MenuAppearance
                .AppearanceMenu.Normal.Font = ts_myFont
                .AppearanceMenu.Hovered.Font = ts_myFont
                .AppearanceMenu.Pressed.Font = ts_myFont

            End With

            With lblSoPhieu
                .AppearanceItemCaption.Font = ts_myFont
            End With
            With lblNgayLap
                .AppearanceItemCaption.Font = ts_myFont
            End With
            With lblDonVi
                .AppearanceItemCaption.Font = ts_myFont
            End With
            With lblID
                .AppearanceItemCaption.Font = ts_myFont
            End With
            With chkThang
                .Font = ts_myFont
            End With
            With lblTuThang
                .AppearanceItemCaption.Font = ts_myFont
            End With
            With lblDenThang
                .AppearanceItemCaption.Font = ts_myFont
            End With

            cmdXem.Font = ts_myFont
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
            txtMaKH.Font = ts_myFont
            txtTenKH.Font = ts_myFont
            txtID.Font = ts_myFont
            txtMaMH.Font = ts_myFont
            txtTenMH.Font = ts_myFont
            txtDVT.Font = ts_myFont
            txtSoLo.Font = ts_myFont
            dHanDung.Font = ts_myFont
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
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid
        GridView2.Appearance.FocusedRow.BackColor = ts_colorGrid
        txtSoPhieu.Properties.AppearanceFocused.BackColor = ts_colorText
        txtID.Properties.AppearanceFocused.BackColor = ts_colorText
        dNgayLap.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaKH.Properties.AppearanceFocused.BackColor = ts_colorText
        chkThang.Properties.AppearanceFocused.BackColor = ts_colorText
        dTuthang.Properties.AppearanceFocused.BackColor = ts_colorText
        dDenthang.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaMH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDVT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoLo.Properties.AppearanceFocused.BackColor = ts_colorText
        dHanDung.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDonGia.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSL.Properties.AppearanceFocused.BackColor = ts_colorText
        '--- Menu phieu ---
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        ' Each button's Left is set to the right edge of the one before it, starting from cmdMoi's
        ' position, so the row packs with no gaps. The order of these assignments matters because
        ' each reads the value just set. For example, cmdMoi at Left 10 with Width 75 puts cmdLuu
        ' at 85.
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width
        '--- Menu chi tiet ---
        txtTenMH.Left = txtMaMH.Left + txtMaMH.Width
        ' The detail inputs chain the same way from txtMaMH, and cmdAdd lands just right of txtTT.
        ' Changing a control's Width in the designer therefore shifts everything after it.
        txtDVT.Left = txtTenMH.Left + txtTenMH.Width
        txtSoLo.Left = txtDVT.Left + txtDVT.Width
        dHanDung.Left = txtSoLo.Left + txtSoLo.Width
        txtDonGia.Left = dHanDung.Left + dHanDung.Width
        txtSL.Left = txtDonGia.Left + txtDonGia.Width
        txtTT.Left = txtSL.Left + txtSL.Width
        cmdAdd.Left = txtTT.Left + txtTT.Width

        ' Each caption label is aligned with the input below it. This must run after the inputs
        ' have been positioned, or the labels would take stale Left values.
        lblmaso.Left = txtMaMH.Left
        lbltenhang.Left = txtTenMH.Left
        lbldvt.Left = txtDVT.Left
        lblSoLo.Left = txtSoLo.Left
        lblHanDung.Left = dHanDung.Left
        lblDG.Left = txtDonGia.Left
        lblSL.Left = txtSL.Left
        lblTT.Left = txtTT.Left

        ' cmdDelete and cmdUpdate follow cmdAdd, which itself depends on the whole input chain
        ' above.
        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width
    End Sub
    ''' <summary>
    ''' gt True opens the header inputs for editing and False locks them. txtSoPhieu follows gt only
    ''' when moi is True. dNgayLap follows gt only when ts_chopepnhapngay equals 1. Otherwise both
    ''' stay disabled whatever gt is.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        If moi = True Then
            txtSoPhieu.Enabled = gt
        Else
            txtSoPhieu.Enabled = False
        End If

        If ts_chopepnhapngay = 1 Then
            dNgayLap.Enabled = gt
        Else
            dNgayLap.Enabled = False
        End If

        txtMaKH.Enabled = gt
        ' Opening the header hides both grids' auto-filter rows and disables PanelControl4;
        ' locking restores both.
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
    ''' Opens or locks the detail-line inputs. txtDonGia follows gt only when ts_nhapgia is 1.
    ''' txtTenMH and txtTT are never enabled here. Only GridView2's filter row is toggled, and
    ''' PanelControl4 is left alone.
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
        If gt = True Then
            GridView2.OptionsView.ShowAutoFilterRow = False
        Else
            GridView2.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    ''' <summary>
    ''' Also clears txtID, which TextRongP rejects when empty, so it must be filled again before
    ''' validating the header.
    ''' </summary>
    Private Sub XoaTextP()
        txtID.Text = ""
        txtSoPhieu.Text = ""
        dNgayLap.Text = ""
        txtMaKH.Text = ""
    End Sub
    ''' <summary>
    ''' Includes txtTenMH and txtTT, which MoTextCT never enables, so stale values from a previous
    ''' line do not remain.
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
    End Sub
    ''' <summary>
    ''' Arguments map in order to cmdMoi, cmdLuu, cmdBoQua, cmdXoa, cmdSua and cmdIn. cmdDong is not
    ''' changed here.
    ''' </summary>
    Private Sub MoButtonP(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, _
                            ByVal s As Boolean, ByVal i As Boolean)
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
    ''' Returns True as soon as a header field is empty, after showing a message. Checks run txtID,
    ''' txtSoPhieu, dNgayLap, then txtMaKH, so only the first gap is reported. Each empty field
    ''' except txtID also receives focus. False means all four hold text.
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
        If txtMaKH.Text = "" Then
            MsgBox("Chưa có mã nhà cung cấp")
            txtMaKH.Focus()
            Return True
        End If
        Return False
    End Function
End Class
