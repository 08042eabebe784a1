' Fills a settings form with the program's stored values and styles its controls. SetFont applies
' the shared font ts_myFont to labels, editors, checkboxes and buttons, but only when a font name
' is set. It then places the exit button beside the update button and gives every editor the same
' focused background colour. LoadDulieu copies shared setting values into the editors, decrypting
' the two stored passwords through ClsDuLieu. It turns integer flags into checkbox states, where
' any nonzero value means checked, and sets two checkbox pairs so that exactly one box in each
' pair is on.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmCaiDatThamSo
    Inherits XtraForm

    ''' <summary>
    ''' Restyles every settings control in place from shared values; it reads nothing from the
    ''' controls, so calling it again just reapplies the same font and colour.
    ''' </summary>
    Private Sub SetFont()

        ' VB compares a String with Nothing as if it were a zero-length string, so both an unset
        ' and an empty font name skip this whole block and leave every control on its designer
        ' font.
        If ts_fontName <> Nothing Then
            Me.Font = ts_myFont ' Bi?n form theo font
            lblTenDV.Font = ts_myFont
            lblDiachiDV.Font = ts_myFont
            lblTenViettat.Font = ts_myFont
            lblDienthoaiDV.Font = ts_myFont
            lblDiadanh.Font = ts_myFont
            lblMST.Font = ts_myFont
            lblSoTK.Font = ts_myFont
            lblDiachiMail.Font = ts_myFont
            lblWebsite.Font = ts_myFont
            lblTenBH.Font = ts_myFont
            lblTenTT.Font = ts_myFont
            lblTKHD.Font = ts_myFont
            lblMKHD.Font = ts_myFont
            lblTKPH.Font = ts_myFont
            lblMKPH.Font = ts_myFont
            lblServicePublish.Font = ts_myFont
            lblServiceProtalcal.Font = ts_myFont
            lblServiceBusiness.Font = ts_myFont
            lblChuKS.Font = ts_myFont
            lblMauHD.Font = ts_myFont
            lblKHHD.Font = ts_myFont

            ' Labels for the display, report and backup settings get the same font as the company
            ' and invoice labels above.
            lblHinhnen.Font = ts_myFont
            lblFontHT.Font = ts_myFont
            lblChuHT.Font = ts_myFont
            lblFontRP.Font = ts_myFont
            lblChuRP.Font = ts_myFont
            lblHinhLogo.Font = ts_myFont
            lblMaugrid.Font = ts_myFont
            lblMauText.Font = ts_myFont
            lblTPrp.Font = ts_myFont
            lblSole.Font = ts_myFont
            lblLenMaMH.Font = ts_myFont
            lblDinhdang.Font = ts_myFont
            lblKieusort.Font = ts_myFont
            lblSaoluu.Font = ts_myFont

            lblThangDau.Font = ts_myFont
            lblTuadePN.Font = ts_myFont
            lblTuadePX.Font = ts_myFont


            ' The editors themselves, not only their labels, take the font so typed text matches
            ' the captions.
            txtTenDV.Font = ts_myFont
            txtTenViettat.Font = ts_myFont
            txtDiachi.Font = ts_myFont
            txtDienthoai.Font = ts_myFont
            txtDiadanh.Font = ts_myFont
            txtMST.Font = ts_myFont
            txtSoTK.Font = ts_myFont
            txtDiachiMail.Font = ts_myFont
            txtWebsite.Font = ts_myFont
            txtTenBH.Font = ts_myFont
            txtTenTT.Font = ts_myFont
            txtTKHD.Font = ts_myFont
            txtMKHD.Font = ts_myFont
            txtTKPH.Font = ts_myFont
            txtMKPH.Font = ts_myFont
            txtServicepublish.Font = ts_myFont
            txtServiceProtalcal.Font = ts_myFont
            txtServiceBusiness.Font = ts_myFont
            txtChuKS.Font = ts_myFont
            txtMauHD.Font = ts_myFont
            txtKHHD.Font = ts_myFont

            ' Font buttons, path pickers and colour pickers are included here, so the font choice
            ' also affects how the current font name and colours are shown.
            pathHinhnen.Font = ts_myFont
            btFontHT.Font = ts_myFont
            txtCochuHT.Font = ts_myFont
            btFontRP.Font = ts_myFont
            txtCochuRP.Font = ts_myFont
            pathHinhlogo.Font = ts_myFont
            pMauGrid.Font = ts_myFont
            pMauText.Font = ts_myFont
            txtPTrp.Font = ts_myFont
            txtSole.Font = ts_myFont
            txtLenMaMH.Font = ts_myFont
            cobDinhdang.Font = ts_myFont
            cobKieusort.Font = ts_myFont
            pathSaoluu.Font = ts_myFont

            ' Checkbox captions are their own text, so each checkbox needs the font set directly
            ' rather than through a label.
            chkHienMST.Font = ts_myFont
            chkHienSTK.Font = ts_myFont
            chkHTBH.Font = ts_myFont
            chkHTTT.Font = ts_myFont
            chkTrukhohang.Font = ts_myFont
            chkTrukhoHD.Font = ts_myFont
            chkNhapSoLo.Font = ts_myFont
            chkNhapHanDung.Font = ts_myFont
            chkChonNgayNX.Font = ts_myFont
            chkNhapgia.Font = ts_myFont
            chkDangnhap.Font = ts_myFont
            chkTinhtruoc.Font = ts_myFont
            chkTinhsau.Font = ts_myFont
            chkXuatChuavat.Font = ts_myFont
            chkXuatCoVat.Font = ts_myFont
            chkRangBuotTienMat.Font = ts_myFont
            chkHDDT.Font = ts_myFont

            ' The default VAT and default payment-method pair is styled like the other label and
            ' editor pairs.
            lblVatMD.Font = ts_myFont
            txtVatMD.Font = ts_myFont
            lblTTMD.Font = ts_myFont
            cobHTTTMD.Font = ts_myFont

            chkTrunoTheophieu.Font = ts_myFont
            chkAmkho.Font = ts_myFont
            chkTinhGiaBQ.Font = ts_myFont
            chkTinhgiaTheoTongTien.Font = ts_myFont
            chkDuyetPhieu.Font = ts_myFont

            txtThangDau.Font = ts_myFont
            txtTuadePN.Font = ts_myFont
            txtTuadePX.Font = ts_myFont

            ' The two command buttons are set last, just before their positions are worked out
            ' below.
            cmdCapnhat.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        ' Runs even when the font block was skipped, and uses the width cmdCapnhat has at that
        ' moment. For example, a button at Left 100 with Width 80 puts cmdThoat at 180, with no
        ' gap.
        cmdThoat.Left = cmdCapnhat.Left + cmdCapnhat.Width

        ' The focus highlight uses ts_colorText on every call, with no font-name check. LoadDulieu
        ' puts the same colour into pMauText, so the picker shows the colour now used for focused
        ' editors.
        txtTenDV.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenViettat.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDiachi.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDienthoai.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDiadanh.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMST.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSoTK.Properties.AppearanceFocused.BackColor = ts_colorText
        txtDiachiMail.Properties.AppearanceFocused.BackColor = ts_colorText
        txtWebsite.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenBH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTenTT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTKHD.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMKHD.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTKPH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMKPH.Properties.AppearanceFocused.BackColor = ts_colorText
        txtServicepublish.Properties.AppearanceFocused.BackColor = ts_colorText
        txtServiceProtalcal.Properties.AppearanceFocused.BackColor = ts_colorText
        txtServiceBusiness.Properties.AppearanceFocused.BackColor = ts_colorText
        txtChuKS.Properties.AppearanceFocused.BackColor = ts_colorText
        txtMauHD.Properties.AppearanceFocused.BackColor = ts_colorText
        txtKHHD.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Path, font and colour editors are DevExpress editors with Properties too, so they get
        ' the same focused background as the plain text boxes.
        pathHinhnen.Properties.AppearanceFocused.BackColor = ts_colorText
        btFontHT.Properties.AppearanceFocused.BackColor = ts_colorText
        txtCochuHT.Properties.AppearanceFocused.BackColor = ts_colorText
        btFontRP.Properties.AppearanceFocused.BackColor = ts_colorText
        txtCochuRP.Properties.AppearanceFocused.BackColor = ts_colorText
        pathHinhlogo.Properties.AppearanceFocused.BackColor = ts_colorText
        pMauGrid.Properties.AppearanceFocused.BackColor = ts_colorText
        pMauText.Properties.AppearanceFocused.BackColor = ts_colorText
        txtPTrp.Properties.AppearanceFocused.BackColor = ts_colorText
        txtSole.Properties.AppearanceFocused.BackColor = ts_colorText
        txtLenMaMH.Properties.AppearanceFocused.BackColor = ts_colorText
        cobDinhdang.Properties.AppearanceFocused.BackColor = ts_colorText
        cobKieusort.Properties.AppearanceFocused.BackColor = ts_colorText
        pathSaoluu.Properties.AppearanceFocused.BackColor = ts_colorText

        ' Checkboxes highlight in the same colour when focused, keeping keyboard navigation
        ' consistent across the whole form.
        chkHienMST.Properties.AppearanceFocused.BackColor = ts_colorText
        chkHienSTK.Properties.AppearanceFocused.BackColor = ts_colorText
        chkHTBH.Properties.AppearanceFocused.BackColor = ts_colorText
        chkHTTT.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTrukhohang.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTrukhoHD.Properties.AppearanceFocused.BackColor = ts_colorText
        chkNhapSoLo.Properties.AppearanceFocused.BackColor = ts_colorText
        chkNhapHanDung.Properties.AppearanceFocused.BackColor = ts_colorText
        chkChonNgayNX.Properties.AppearanceFocused.BackColor = ts_colorText
        chkNhapgia.Properties.AppearanceFocused.BackColor = ts_colorText
        chkDangnhap.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTinhtruoc.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTinhsau.Properties.AppearanceFocused.BackColor = ts_colorText
        chkXuatChuavat.Properties.AppearanceFocused.BackColor = ts_colorText
        chkXuatCoVat.Properties.AppearanceFocused.BackColor = ts_colorText
        chkRangBuotTienMat.Properties.AppearanceFocused.BackColor = ts_colorText
        chkHDDT.Properties.AppearanceFocused.BackColor = ts_colorText

        ' These two editors follow the same rule as the rest, so tabbing through the form shows
        ' the focus highlight on every editable control.
        txtVatMD.Properties.AppearanceFocused.BackColor = ts_colorText
        cobHTTTMD.Properties.AppearanceFocused.BackColor = ts_colorText

        chkTrunoTheophieu.Properties.AppearanceFocused.BackColor = ts_colorText
        chkAmkho.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTinhGiaBQ.Properties.AppearanceFocused.BackColor = ts_colorText
        chkTinhgiaTheoTongTien.Properties.AppearanceFocused.BackColor = ts_colorText
        chkDuyetPhieu.Properties.AppearanceFocused.BackColor = ts_colorText

        txtThangDau.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTuadePN.Properties.AppearanceFocused.BackColor = ts_colorText
        txtTuadePX.Properties.AppearanceFocused.BackColor = ts_colorText

    End Sub

    ''' <summary>
    ''' Copies shared setting values into the form. It must run before the user edits anything,
    ''' since each assignment overwrites what the control currently shows.
    ''' </summary>
    Private Sub LoadDulieu()
        ' One ClsDuLieu instance serves both password decryptions below.
        Dim dl As New ClsDuLieu

        txtTenDV.Text = ts_tendonvi
        txtTenViettat.Text = tenviettat
        txtDiachi.Text = ts_diachidonvi
        txtDienthoai.Text = ts_dienthoaidv
        txtDiadanh.Text = ts_diadanh
        txtMST.Text = ts_mstdv
        txtSoTK.Text = ts_stkdv
        txtDiachiMail.Text = diachimail
        txtWebsite.Text = website
        txtTenBH.Text = ts_tenbanhang
        txtTenTT.Text = ts_tenthutruong

        txtTKHD.Text = ts_taikhoanhd
        ' Decrypt is called only for a non-empty stored value, so an unset password shows as an
        ' empty box and Decrypt never receives empty input.
        If ts_matkhauhd <> "" Then
            txtMKHD.Text = dl.Decrypt(ts_matkhauhd)
        Else
            txtMKHD.Text = ""
        End If

        ' The second account and password pair follows the same rule: the account goes in as
        ' stored, and the password is decrypted only when one is stored.
        txtTKPH.Text = ts_taikhoanph
        If ts_matkhauph <> "" Then
            txtMKPH.Text = dl.Decrypt(ts_matkhauph)
        Else
            txtMKPH.Text = ""
        End If

        txtServicepublish.Text = ts_servicepublish
        txtServiceProtalcal.Text = ts_serviceprotalcal
        txtServiceBusiness.Text = ts_servicebusiness
        txtChuKS.Text = ts_chukyso
        txtMauHD.Text = ts_mauhd
        txtKHHD.Text = ts_khhd

        pathHinhnen.Text = ts_pathbackground
        ' The font buttons show the stored font names as text. The HT one shows ts_fontName, the
        ' same value SetFont checks before applying ts_myFont.
        btFontHT.Text = ts_fontName
        txtCochuHT.Text = ts_fontsize
        btFontRP.Text = ts_fontNamerp
        txtCochuRP.Text = ts_fontsizerp
        pathHinhlogo.Text = ts_pathlogo
        ' Colour pickers take the stored Color values directly rather than text.
        pMauGrid.Color = ts_colorGrid
        pMauText.Color = ts_colorText
        txtPTrp.Text = ts_phantramviewrp
        txtSole.Text = ts_sole
        txtLenMaMH.Text = ts_lenmamh
        cobDinhdang.Text = ts_dinhdangvb
        cobKieusort.Text = ts_kieusort
        pathSaoluu.Text = ts_pathsaoluu

        ' In VB, comparison binds tighter than Not, so this reads as Not (ts_hienmasothue = 0). A
        ' stored 1, -1 or 2 checks the box, and only 0 clears it.
        chkHienMST.Checked = Not ts_hienmasothue = 0
        chkHienSTK.Checked = Not ts_hienstk = 0
        chkHTBH.Checked = Not ts_hientenbanhang = 0
        chkHTTT.Checked = Not ts_hiententhutruong = 0
        chkTrukhohang.Checked = Not ts_trukhohang = 0
        chkTrukhoHD.Checked = Not ts_trukhohd = 0

        ' The lot-number, expiry-date and entry-date flags use the same nonzero-means-checked
        ' rule.
        chkNhapSoLo.Checked = Not ts_bbnhapsolo = 0
        chkNhapHanDung.Checked = Not ts_bbnhaphandung = 0
        chkChonNgayNX.Checked = Not ts_chopepnhapngay = 0

        chkNhapgia.Checked = Not ts_nhapgia = 0
        chkDangnhap.Checked = Not ts_dangnhap = 0
        ' One integer drives two checkboxes, so exactly one is ever on. A stored 0 selects
        ' chkTinhtruoc, and any other value, such as 1 or 2, selects chkTinhsau.
        If ts_tinhsolamtron = 0 Then
            chkTinhtruoc.Checked = True
            chkTinhsau.Checked = False
        Else
            chkTinhtruoc.Checked = False
            chkTinhsau.Checked = True
        End If

        ' Same pairing for the export-price setting: 0 selects chkXuatChuavat, and any nonzero
        ' value selects chkXuatCoVat.
        If ts_tinhgiaxuat = 0 Then
            chkXuatChuavat.Checked = True
            chkXuatCoVat.Checked = False
        Else
            chkXuatChuavat.Checked = False
            chkXuatCoVat.Checked = True
        End If

        chkRangBuotTienMat.Checked = Not ts_rangbuottienmat = 0
        chkHDDT.Checked = Not ts_sdhddt = 0

        ' The default VAT and default payment method are written as text, so they show exactly as
        ' stored.
        txtVatMD.Text = ts_vatmd
        cobHTTTMD.Text = ts_thanhtoanmd

        ' The remaining inventory and approval flags again treat any nonzero value as checked.
        chkTrunoTheophieu.Checked = Not ts_trunotheophieu = 0
        chkAmkho.Checked = Not ts_amkho = 0
        chkTinhGiaBQ.Checked = Not ts_tinhgiabinhquan = 0
        chkTinhgiaTheoTongTien.Checked = Not ts_tinhgiatheotongtien = 0
        chkDuyetPhieu.Checked = Not ts_duyetphieu = 0

        ' The start month and the two receipt-title texts are loaded last, with no conversion.
        txtThangDau.Text = ts_thangdausd
        txtTuadePN.Text = ts_tuadephieunhap
        txtTuadePX.Text = ts_tuadephieuxuat
    End Sub


End Class
