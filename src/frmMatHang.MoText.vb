' Helper routines for a record entry form: styling controls from the shared ts_ font and colour
' settings, placing the toolbar buttons, switching the inputs between editable and read-only,
' clearing them, enabling buttons, validating required fields, and pre-filling the category, maker
' and country codes from database defaults. These routines keep no state of their own. They read
' the form's controls and the shared values ts_fontName, ts_myFont, ts_fontsize, ts_colorGrid,
' ts_colorText and bienchon. In MoText, editing and the grid's auto-filter row are exclusive:
' opening the inputs hides the filter row, and locking them shows it.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports System.Data.SqlClient

Partial Class frmMatHang
    Inherits System.Windows.Forms.Form

#Region "Custom"
    ''' <summary>
    ''' Fonts are applied only when a font name is configured, but focus colours and button layout
    ''' are always applied, so the layout is correct even without a custom font.
    ''' </summary>
    Private Sub SetFont()
        ' In VB, comparing a String with Nothing treats Nothing as an empty string, so this branch
        ' runs only for a non-empty font name.
        If ts_fontName <> Nothing Then
            Me.Font = ts_myFont

            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer gets a bold font built from the configured name and size, unlike every
            ' other grid area, which shares ts_myFont.
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            lblMaMH.AppearanceItemCaption.Font = ts_myFont
            lblTenMH.AppearanceItemCaption.Font = ts_myFont
            lblHoatChat.AppearanceItemCaption.Font = ts_myFont
            lblDVT.AppearanceItemCaption.Font = ts_myFont
            lblGiaMua.AppearanceItemCaption.Font = ts_myFont
            lblGiaBanRa.AppearanceItemCaption.Font = ts_myFont
            lblBH.AppearanceItemCaption.Font = ts_myFont
            lblSLCB.AppearanceItemCaption.Font = ts_myFont
            lblSNCB.AppearanceItemCaption.Font = ts_myFont
            lblMaLoai.AppearanceItemCaption.Font = ts_myFont
            lblTenLoai.AppearanceItemCaption.Font = ts_myFont
            lblMaNSX.AppearanceItemCaption.Font = ts_myFont
            lblTenNSX.AppearanceItemCaption.Font = ts_myFont
            lblMaNuocSX.AppearanceItemCaption.Font = ts_myFont
            lblTenNuocSX.AppearanceItemCaption.Font = ts_myFont

            rdoTrongkho.Font = ts_myFont
            rdoNgoaikho.Font = ts_myFont
            rdoDichvu.Font = ts_myFont

            txtMaMH.Font = ts_myFont
            txtTenMH.Font = ts_myFont
            txtHoatChat.Font = ts_myFont
            txtDVT.Font = ts_myFont
            txtGiaMuaVao.Font = ts_myFont
            txtGiaBanRa.Font = ts_myFont
            txtBH.Font = ts_myFont
            txtSLCB.Font = ts_myFont
            txtSNCB.Font = ts_myFont
            txtMaLoai.Font = ts_myFont
            txtTenLoai.Font = ts_myFont
            txtMaNSX.Font = ts_myFont
            txtTenNSX.Font = ts_myFont
            txtMaNuocSX.Font = ts_myFont
            txtTenNuocSX.Font = ts_myFont

            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoQua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdChon.Font = ts_myFont
            cmdInDS.Font = ts_myFont
            cmdThoat.Font = ts_myFont

            cmdImport.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont
        End If
        ' These colours are set outside the font check and show only on the focused grid row and
        ' the focused text box.
        GridView1.Appearance.FocusedRow.BackColor = ts_colorGrid

        txtMaMH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenMH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtHoatChat.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDVT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtGiaMuaVao.Properties.AppearanceFocused.BackColor = ts_colorText
        txtGiaBanRa.Properties.AppearanceFocused.BackColor = ts_colorText
        txtBH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSLCB.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSNCB.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenLoai.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaNSX.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenNSX.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMaNuocSX.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenNuocSX.Properties.AppearanceFocused.BackColor = ts_colorText

        'an hien nut
        'Toa do cac nut ngang
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        ' Each button starts where the previous one ends, so they sit edge to edge with no gap;
        ' for example, cmdMoi at Left 0 with Width 75 puts cmdLuu at 75 and cmdBoQua at 150.
        cmdBoQua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoQua.Left + cmdBoQua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        ' A non-empty bienchon shows cmdChon and inserts it after cmdSua; otherwise cmdChon is
        ' hidden and cmdInDS moves into its slot, so no hole is left in the row.
        If bienchon <> "" Then
            cmdChon.Visible = True
            cmdChon.Left = cmdSua.Left + cmdSua.Width
            cmdInDS.Left = cmdChon.Left + cmdChon.Width

            cmdImport.Left = cmdInDS.Left + cmdInDS.Width
            cmdThoat.Left = cmdImport.Left + cmdImport.Width
        Else
            cmdChon.Visible = False
            cmdInDS.Left = cmdSua.Left + cmdSua.Width
            cmdImport.Left = cmdInDS.Left + cmdInDS.Width
            cmdThoat.Left = cmdImport.Left + cmdImport.Width
        End If
        ' The three radio buttons follow cmdThoat with a 5-pixel gap and then sit edge to edge, so
        ' they shift whenever cmdChon is shown or hidden.
        rdoTrongkho.Left = cmdThoat.Left + cmdThoat.Width + 5
        rdoNgoaikho.Left = rdoTrongkho.Left + rdoTrongkho.Width
        rdoDichvu.Left = rdoNgoaikho.Left + rdoNgoaikho.Width

        'Toa do cac nut doc
        cmdImport.Height = cmdLuu.Height
    End Sub

    ''' <summary>
    ''' Passing True opens the code, price, quantity and foreign-key inputs for editing and hides
    ''' the grid's auto-filter row; False reverses both. The three name boxes for category, maker
    ''' and country are not toggled.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        txtTenMH.Enabled = gt
        txtHoatChat.Enabled = gt
        txtDVT.Enabled = gt
        txtGiaMuaVao.Enabled = gt
        txtGiaBanRa.Enabled = gt
        txtBH.Enabled = gt
        txtSLCB.Enabled = gt
        txtSNCB.Enabled = gt
        txtMaLoai.Enabled = gt
        txtMaNSX.Enabled = gt
        txtMaNuocSX.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True

        End If


    End Sub
    ''' <summary>
    ''' Text inputs are emptied and the numeric ones get 0, which VB converts to the string "0". The
    ''' category, maker and country name boxes keep their text.
    ''' </summary>
    Private Sub XoaText()
        txtMaMH.Text = ""
        txtTenMH.Text = ""
        txtHoatChat.Text = ""
        txtDVT.Text = ""
        txtGiaMuaVao.Text = 0
        txtGiaBanRa.Text = 0
        txtBH.Text = 0
        txtSLCB.Text = 0
        txtSNCB.Text = 0
        txtMaLoai.Text = ""
        txtMaNSX.Text = ""
        txtMaNuocSX.Text = ""
    End Sub

    ''' <summary>
    ''' Each flag maps, in order, to one button: new, save, cancel, delete, edit, choose. cmdInDS,
    ''' cmdImport and cmdThoat are not affected.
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
    ''' Returns True when validation fails. It stops at the first problem, shows one message and
    ''' focuses that field; with both code and name empty, only the code message appears. False
    ''' means every checked field is filled.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaMH.Text = "" Then
            MsgBox("Chưa có mã mặt hàng")
            txtMaMH.Focus()
            Return True
        End If
        ' Any apostrophe in the code is rejected, even when the rest of the code is valid.
        If InStr(txtMaMH.Text, "'") > 0 Then
            MsgBox("Mã hàng hoá không hợp lệ, vui lòng bỏ ký tự nháy đơn (') trong mã hàng hoá")
            txtMaMH.Focus()
            Return True
        End If

        If txtTenMH.Text = "" Then
            MsgBox("Chưa có tên mặt hàng")
            txtTenMH.Focus()
            Return True
        End If


        ' The active-ingredient box and the price and quantity boxes are not checked here, so they
        ' may be left empty.
        If txtDVT.Text = "" Then
            MsgBox("Chưa có đơn vị tính")
            txtDVT.Focus()
            Return True
        End If

        If txtMaLoai.Text = "" Then
            MsgBox("Chưa có mã loại/nhóm")
            txtMaLoai.Focus()
            Return True
        End If

        If txtMaNSX.Text = "" Then
            MsgBox("Chưa có mã nhà sản xuất")
            txtMaNSX.Focus()
            Return True
        End If
        If txtMaNuocSX.Text = "" Then
            MsgBox("Chưa có mã nước sản xuất")
            txtMaNuocSX.Focus()
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Fills the category, maker and country code and name boxes from the rows flagged macdinh=1.
    ''' Only the first row each query returns is used, and when none exists those boxes keep their
    ''' current text.
    ''' </summary>
    Private Sub LoadMacDinh()
        Dim oKetnoi As New ClsDuLieu
        Dim sSql As String
        Dim oDataLoai As SqlDataReader
        Dim oDataNSX As SqlDataReader
        Dim oDataNuocSX As SqlDataReader

        sSql = "select maloai, tenloai from tbl_loaihang where macdinh=1"
        oDataLoai = oKetnoi.ExeCuteReader(sSql)
        ' GetString expects both columns to be non-null strings; a NULL code or name in the
        ' default row would throw here.
        If oDataLoai.Read() Then

            txtMaLoai.Text = oDataLoai.GetString(0)
            txtTenLoai.Text = oDataLoai.GetString(1)

        End If
        ' Each reader is closed after reading, before the next query is issued on the same
        ' ClsDuLieu instance.
        oDataLoai.Close()

        sSql = "select manhasx, tennhasx from tbl_nhasanxuat where macdinh=1"
        oDataNSX = oKetnoi.ExeCuteReader(sSql)
        If oDataNSX.Read() Then

            txtMaNSX.Text = oDataNSX.GetString(0)
            txtTenNSX.Text = oDataNSX.GetString(1)

        End If
        oDataNSX.Close()


        sSql = "select manuocsx, tennuocsx from tbl_nuocsanxuat where macdinh=1"
        oDataNuocSX = oKetnoi.ExeCuteReader(sSql)
        If oDataNuocSX.Read() Then

            txtMaNuocSX.Text = oDataNuocSX.GetString(0)
            txtTenNuocSX.Text = oDataNuocSX.GetString(1)

        End If
        oDataNuocSX.Close()
    End Sub

#End Region

End Class
