' Helpers for the quote form's header and detail panels: one applies the shared ts_ font and
' colour settings and lines up buttons and detail inputs side by side, others switch inputs and
' buttons between editing and browsing, clear the input fields, and check the header before
' saving. The enable helpers take one flag, where True means editing, and MoTextP also reads the
' form's moi field to tell a new record from an existing one. SetFont must run after the controls
' exist, since its layout code reads each control's current Left and Width.
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid

Partial Public Class frmBaoGia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fonts are set only when ts_fontName is non-empty, but the focus colours and the layout below
    ''' are always applied.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then

            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer panel gets a new bold Font built from the shared name and size instead of
            ' ts_myFont, so footers stand out from the rows.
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
            lblDonVi.AppearanceItemCaption.Font = ts_myFont
            lblID.AppearanceItemCaption.Font = ts_myFont
            lblGhichu.AppearanceItemCaption.Font = ts_myFont
            lblTuThang.AppearanceItemCaption.Font = ts_myFont
            lblDenThang.AppearanceItemCaption.Font = ts_myFont
            cmdXem.Font = ts_myFont
            dTuthang.Font = ts_myFont
            dDenthang.Font = ts_myFont
            lblmaso.Font = ts_myFont
            lbltenhang.Font = ts_myFont
            lblSeriAll.Font = ts_myFont
            lblBH.Font = ts_myFont
            lbldvt.Font = ts_myFont
            lblSL.Font = ts_myFont
            lblDG.Font = ts_myFont
            lblTT.Font = ts_myFont

            chkThang.Font = ts_myFont
            txtSoPhieu.Font = ts_myFont
            dNgayLap.Font = ts_myFont
            txtGhichu.Font = ts_myFont
            txtMaKH.Font = ts_myFont
            txtTenKH.Font = ts_myFont
            txtID.Font = ts_myFont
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
            cmdDong.Font = ts_myFont
            cmdAdd.Font = ts_myFont
            cmdDelete.Font = ts_myFont
            cmdUpdate.Font = ts_myFont
        End If
        ' Focused-row and focused-input colours come from the shared settings and are set even
        ' when no custom font is configured.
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
        txtBH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSeriAll.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDonGia.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSL.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Each button's Left is the previous button's Left plus its Width, so the buttons sit edge
        ' to edge starting from cmdMoi. For example, cmdMoi at Left 10 with Width 80 puts cmdLuu
        ' at 90. Each line reads the value set by the line before, so the order matters.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdIn.Left = cmdSua.Left + cmdSua.Width
        cmdDong.Left = cmdIn.Left + cmdIn.Width

        ' The detail inputs are chained the same way from txtMaMH, with txtSL placed before
        ' txtDonGia and cmdAdd placed after txtTT.
        txtTenMH.Left = txtMaMH.Left + txtMaMH.Width
        txtDVT.Left = txtTenMH.Left + txtTenMH.Width
        txtBH.Left = txtDVT.Left + txtDVT.Width
        txtSeriAll.Left = txtBH.Left + txtBH.Width
        txtSL.Left = txtSeriAll.Left + txtSeriAll.Width
        txtDonGia.Left = txtSL.Left + txtSL.Width
        txtTT.Left = txtDonGia.Left + txtDonGia.Width
        cmdAdd.Left = txtTT.Left + txtTT.Width

        ' Labels are aligned to the inputs' new positions, so this must run after the chaining
        ' above.
        lblmaso.Left = txtMaMH.Left
        lbltenhang.Left = txtTenMH.Left
        lbldvt.Left = txtDVT.Left
        lblDG.Left = txtDonGia.Left
        lblSL.Left = txtSL.Left
        lblTT.Left = txtTT.Left
        ' cmdDelete and cmdUpdate continue the chain from cmdAdd, using the Left it was just
        ' given.
        cmdDelete.Left = cmdAdd.Left + cmdAdd.Width
        cmdUpdate.Left = cmdDelete.Left + cmdDelete.Width

    End Sub
    ''' <summary>
    ''' Passing True opens the header for editing. The quote number can be edited only while moi is
    ''' True, and the date only when ts_chopepnhapngay is 1. While editing, both grids hide their
    ''' auto-filter rows and PanelControl4 is disabled. Passing False reverses this.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        If moi = True Then            'nhap moi
            txtSoPhieu.Enabled = gt
        Else
            txtSoPhieu.Enabled = False
        End If

        If ts_chopepnhapngay = 1 Then dNgayLap.Enabled = gt Else dNgayLap.Enabled = False
        txtMaKH.Enabled = gt
        txtGhichu.Enabled = gt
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
    ''' Opens or locks the detail inputs. The unit price can be edited only when ts_nhapgia is 1.
    ''' txtTenMH, txtDVT, txtBH and txtTT are not touched here, and only GridView2's filter row is
    ''' toggled.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        If ts_nhapgia = 1 Then txtDonGia.Enabled = gt Else txtDonGia.Enabled = False
        txtSeriAll.Enabled = gt
        txtSL.Enabled = gt
        If gt Then
            GridView2.OptionsView.ShowAutoFilterRow = False
        Else
            GridView2.OptionsView.ShowAutoFilterRow = True
        End If

    End Sub
    ''' <summary>
    ''' Clears the header inputs, including txtID, so TextRongP will fail until a new id is filled
    ''' in. txtTenKH is left unchanged.
    ''' </summary>
    Private Sub XoaTextP()
        txtID.Text = ""
        txtSoPhieu.Text = ""
        dNgayLap.Text = ""
        txtMaKH.Text = ""
        txtGhichu.Text = ""
    End Sub
    ''' <summary>
    ''' Clears every detail input, including the name, unit and total fields that users do not type
    ''' into.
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
    End Sub
    ''' <summary>
    ''' Each argument enables one button, in order: m for cmdMoi, l for cmdLuu, bq for cmdBoQua, x
    ''' for cmdXoa, s for cmdSua, i for cmdIn. For example, (False, True, True, False, False, False)
    ''' leaves only cmdLuu and cmdBoQua active. cmdDong is not affected.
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
    ''' t, x and s enable cmdAdd, cmdDelete and cmdUpdate, in that order.
    ''' </summary>
    Private Sub MoButtonCT(ByVal t As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = t
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub

    ''' <summary>
    ''' Returns True when the header is not ready to save. The checks run in order and stop at the
    ''' first failure, which shows a message and usually focuses the field concerned. It returns
    ''' False only when every check passes.
    ''' </summary>
    Private Function TextRongP() As Boolean
        ' The id has no focus call, because it is not an input the user fills in here.
        If txtID.Text = "" Then
            MsgBox("Chưa có id phiếu báo giá")
            Return True
        End If
        If txtSoPhieu.Text = "" Then
            MsgBox("Chưa có số phiếu báo giá")
            txtSoPhieu.Focus()
            Return True
        End If
        ' InStr gives the 1-based position of the first single quote, or 0 when there is none. For
        ' example, "BG'01" gives 3 and is rejected.
        If InStr(txtSoPhieu.Text, "'") > 0 Then
            MsgBox("Số phiếu không hợp lệ, vui lòng bỏ ký tự nháy đơn (') trong số phiếu")
            txtSoPhieu.Focus()
            Return True
        End If
        If dNgayLap.Text = "" Then
            MsgBox("Chưa có ngày lập phiếu báo giá")
            dNgayLap.Focus()
            Return True
        End If
        If txtMaKH.Text = "" Then
            MsgBox("Chưa có mã khách hàng")
            txtMaKH.Focus()
            Return True
        End If
        Return False
    End Function


End Class
