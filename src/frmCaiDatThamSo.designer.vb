Partial Class frmCaiDatThamSo
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCaiDatThamSo))
        Me.lblTenDV = New DevExpress.XtraEditors.LabelControl
        Me.txtTenDV = New DevExpress.XtraEditors.TextEdit
        Me.lblDiachiDV = New DevExpress.XtraEditors.LabelControl
        Me.txtDiachi = New DevExpress.XtraEditors.TextEdit
        Me.lblDienthoaiDV = New DevExpress.XtraEditors.LabelControl
        Me.txtDienthoai = New DevExpress.XtraEditors.TextEdit
        Me.lblDiadanh = New DevExpress.XtraEditors.LabelControl
        Me.txtDiadanh = New DevExpress.XtraEditors.TextEdit
        Me.pathHinhnen = New DevExpress.XtraEditors.ButtonEdit
        Me.lblHinhnen = New DevExpress.XtraEditors.LabelControl
        Me.lblHinhLogo = New DevExpress.XtraEditors.LabelControl
        Me.pathHinhlogo = New DevExpress.XtraEditors.ButtonEdit
        Me.pMauGrid = New DevExpress.XtraEditors.ColorPickEdit
        Me.lblMaugrid = New DevExpress.XtraEditors.LabelControl
        Me.lblMauText = New DevExpress.XtraEditors.LabelControl
        Me.pMauText = New DevExpress.XtraEditors.ColorPickEdit
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.lblFontHT = New DevExpress.XtraEditors.LabelControl
        Me.btFontHT = New DevExpress.XtraEditors.ButtonEdit
        Me.lblChuHT = New DevExpress.XtraEditors.LabelControl
        Me.txtCochuHT = New DevExpress.XtraEditors.TextEdit
        Me.lblChuRP = New DevExpress.XtraEditors.LabelControl
        Me.txtCochuRP = New DevExpress.XtraEditors.TextEdit
        Me.lblFontRP = New DevExpress.XtraEditors.LabelControl
        Me.btFontRP = New DevExpress.XtraEditors.ButtonEdit
        Me.lblTPrp = New DevExpress.XtraEditors.LabelControl
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.lblSole = New DevExpress.XtraEditors.LabelControl
        Me.txtSole = New DevExpress.XtraEditors.TextEdit
        Me.txtPTrp = New DevExpress.XtraEditors.TextEdit
        Me.lblDinhdang = New DevExpress.XtraEditors.LabelControl
        Me.cobDinhdang = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblKieusort = New DevExpress.XtraEditors.LabelControl
        Me.cobKieusort = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblLenMaMH = New DevExpress.XtraEditors.LabelControl
        Me.txtLenMaMH = New DevExpress.XtraEditors.TextEdit
        Me.lblSaoluu = New DevExpress.XtraEditors.LabelControl
        Me.pathSaoluu = New DevExpress.XtraEditors.ButtonEdit
        Me.lblMST = New DevExpress.XtraEditors.LabelControl
        Me.txtMST = New DevExpress.XtraEditors.TextEdit
        Me.lblSoTK = New DevExpress.XtraEditors.LabelControl
        Me.txtSoTK = New DevExpress.XtraEditors.TextEdit
        Me.chkHienSTK = New DevExpress.XtraEditors.CheckEdit
        Me.chkHienMST = New DevExpress.XtraEditors.CheckEdit
        Me.lblTenBH = New DevExpress.XtraEditors.LabelControl
        Me.txtTenBH = New DevExpress.XtraEditors.TextEdit
        Me.lblTenTT = New DevExpress.XtraEditors.LabelControl
        Me.txtTenTT = New DevExpress.XtraEditors.TextEdit
        Me.chkHTTT = New DevExpress.XtraEditors.CheckEdit
        Me.chkHTBH = New DevExpress.XtraEditors.CheckEdit
        Me.chkTinhtruoc = New DevExpress.XtraEditors.CheckEdit
        Me.lblTKHD = New DevExpress.XtraEditors.LabelControl
        Me.txtTKHD = New DevExpress.XtraEditors.TextEdit
        Me.lblTKPH = New DevExpress.XtraEditors.LabelControl
        Me.txtTKPH = New DevExpress.XtraEditors.TextEdit
        Me.lblMKHD = New DevExpress.XtraEditors.LabelControl
        Me.txtMKHD = New DevExpress.XtraEditors.TextEdit
        Me.lblMKPH = New DevExpress.XtraEditors.LabelControl
        Me.txtMKPH = New DevExpress.XtraEditors.TextEdit
        Me.lblServicePublish = New DevExpress.XtraEditors.LabelControl
        Me.txtServicepublish = New DevExpress.XtraEditors.TextEdit
        Me.lblChuKS = New DevExpress.XtraEditors.LabelControl
        Me.txtChuKS = New DevExpress.XtraEditors.TextEdit
        Me.lblMauHD = New DevExpress.XtraEditors.LabelControl
        Me.txtMauHD = New DevExpress.XtraEditors.TextEdit
        Me.lblKHHD = New DevExpress.XtraEditors.LabelControl
        Me.txtKHHD = New DevExpress.XtraEditors.TextEdit
        Me.chkTinhsau = New DevExpress.XtraEditors.CheckEdit
        Me.chkDangnhap = New DevExpress.XtraEditors.CheckEdit
        Me.chkNhapgia = New DevExpress.XtraEditors.CheckEdit
        Me.chkChonNgayNX = New DevExpress.XtraEditors.CheckEdit
        Me.chkNhapHanDung = New DevExpress.XtraEditors.CheckEdit
        Me.chkNhapSoLo = New DevExpress.XtraEditors.CheckEdit
        Me.chkTrukhoHD = New DevExpress.XtraEditors.CheckEdit
        Me.chkTrukhohang = New DevExpress.XtraEditors.CheckEdit
        Me.chkXuatChuavat = New DevExpress.XtraEditors.CheckEdit
        Me.chkXuatCoVat = New DevExpress.XtraEditors.CheckEdit
        Me.lblServiceProtalcal = New DevExpress.XtraEditors.LabelControl
        Me.txtServiceProtalcal = New DevExpress.XtraEditors.TextEdit
        Me.lblServiceBusiness = New DevExpress.XtraEditors.LabelControl
        Me.txtServiceBusiness = New DevExpress.XtraEditors.TextEdit
        Me.chkRangBuotTienMat = New DevExpress.XtraEditors.CheckEdit
        Me.chkHDDT = New DevExpress.XtraEditors.CheckEdit
        Me.lblVatMD = New DevExpress.XtraEditors.LabelControl
        Me.cobHTTTMD = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblTTMD = New DevExpress.XtraEditors.LabelControl
        Me.txtVatMD = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmdThoat = New System.Windows.Forms.Button
        Me.cmdCapnhat = New System.Windows.Forms.Button
        Me.chkTrunoTheophieu = New DevExpress.XtraEditors.CheckEdit
        Me.chkAmkho = New DevExpress.XtraEditors.CheckEdit
        Me.chkTinhGiaBQ = New DevExpress.XtraEditors.CheckEdit
        Me.chkTinhgiaTheoTongTien = New DevExpress.XtraEditors.CheckEdit
        Me.chkDuyetPhieu = New DevExpress.XtraEditors.CheckEdit
        Me.lblDiachiMail = New DevExpress.XtraEditors.LabelControl
        Me.txtDiachiMail = New DevExpress.XtraEditors.TextEdit
        Me.lblWebsite = New DevExpress.XtraEditors.LabelControl
        Me.txtWebsite = New DevExpress.XtraEditors.TextEdit
        Me.lblTenViettat = New DevExpress.XtraEditors.LabelControl
        Me.txtTenViettat = New DevExpress.XtraEditors.TextEdit
        Me.lblThangDau = New DevExpress.XtraEditors.LabelControl
        Me.txtThangDau = New DevExpress.XtraEditors.TextEdit
        Me.lblTuadePN = New DevExpress.XtraEditors.LabelControl
        Me.txtTuadePN = New DevExpress.XtraEditors.TextEdit
        Me.lblTuadePX = New DevExpress.XtraEditors.LabelControl
        Me.txtTuadePX = New DevExpress.XtraEditors.TextEdit
        CType(Me.txtTenDV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiachi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDienthoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiadanh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pathHinhnen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pathHinhlogo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pMauGrid.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pMauText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btFontHT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCochuHT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCochuRP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btFontRP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPTrp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobDinhdang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobKieusort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLenMaMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pathSaoluu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoTK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHienSTK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHienMST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHTTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHTBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTinhtruoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTKHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTKPH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMKHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMKPH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServicepublish.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChuKS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMauHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKHHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTinhsau.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDangnhap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNhapgia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChonNgayNX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNhapHanDung.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNhapSoLo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTrukhoHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTrukhohang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkXuatChuavat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkXuatCoVat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceProtalcal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceBusiness.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRangBuotTienMat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHDDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobHTTTMD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVatMD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTrunoTheophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAmkho.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTinhGiaBQ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTinhgiaTheoTongTien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDuyetPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiachiMail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebsite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenViettat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThangDau.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTuadePN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTuadePX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTenDV
        '
        Me.lblTenDV.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenDV.Location = New System.Drawing.Point(23, 18)
        Me.lblTenDV.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTenDV.Name = "lblTenDV"
        Me.lblTenDV.Size = New System.Drawing.Size(63, 14)
        Me.lblTenDV.TabIndex = 0
        Me.lblTenDV.Text = "Tên đơn vị:"
        '
        'txtTenDV
        '
        Me.txtTenDV.Location = New System.Drawing.Point(146, 15)
        Me.txtTenDV.Name = "txtTenDV"
        Me.txtTenDV.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenDV.Properties.Appearance.Options.UseFont = True
        Me.txtTenDV.Size = New System.Drawing.Size(408, 20)
        Me.txtTenDV.TabIndex = 0
        '
        'lblDiachiDV
        '
        Me.lblDiachiDV.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiachiDV.Location = New System.Drawing.Point(23, 71)
        Me.lblDiachiDV.Name = "lblDiachiDV"
        Me.lblDiachiDV.Size = New System.Drawing.Size(39, 14)
        Me.lblDiachiDV.TabIndex = 2
        Me.lblDiachiDV.Text = "Địa chỉ:"
        '
        'txtDiachi
        '
        Me.txtDiachi.Location = New System.Drawing.Point(146, 68)
        Me.txtDiachi.Name = "txtDiachi"
        Me.txtDiachi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiachi.Properties.Appearance.Options.UseFont = True
        Me.txtDiachi.Size = New System.Drawing.Size(408, 20)
        Me.txtDiachi.TabIndex = 2
        '
        'lblDienthoaiDV
        '
        Me.lblDienthoaiDV.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDienthoaiDV.Location = New System.Drawing.Point(23, 97)
        Me.lblDienthoaiDV.Name = "lblDienthoaiDV"
        Me.lblDienthoaiDV.Size = New System.Drawing.Size(59, 14)
        Me.lblDienthoaiDV.TabIndex = 2
        Me.lblDienthoaiDV.Text = "Điện thoại:"
        '
        'txtDienthoai
        '
        Me.txtDienthoai.Location = New System.Drawing.Point(146, 94)
        Me.txtDienthoai.Name = "txtDienthoai"
        Me.txtDienthoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienthoai.Properties.Appearance.Options.UseFont = True
        Me.txtDienthoai.Properties.MaxLength = 50
        Me.txtDienthoai.Size = New System.Drawing.Size(156, 20)
        Me.txtDienthoai.TabIndex = 3
        '
        'lblDiadanh
        '
        Me.lblDiadanh.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiadanh.Location = New System.Drawing.Point(308, 97)
        Me.lblDiadanh.Name = "lblDiadanh"
        Me.lblDiadanh.Size = New System.Drawing.Size(51, 14)
        Me.lblDiadanh.TabIndex = 2
        Me.lblDiadanh.Text = "Địa danh:"
        '
        'txtDiadanh
        '
        Me.txtDiadanh.Location = New System.Drawing.Point(380, 94)
        Me.txtDiadanh.Name = "txtDiadanh"
        Me.txtDiadanh.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiadanh.Properties.Appearance.Options.UseFont = True
        Me.txtDiadanh.Properties.MaxLength = 50
        Me.txtDiadanh.Size = New System.Drawing.Size(174, 20)
        Me.txtDiadanh.TabIndex = 4
        '
        'pathHinhnen
        '
        Me.pathHinhnen.Location = New System.Drawing.Point(146, 382)
        Me.pathHinhnen.Name = "pathHinhnen"
        Me.pathHinhnen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pathHinhnen.Properties.Appearance.Options.UseFont = True
        Me.pathHinhnen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.pathHinhnen.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.pathHinhnen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.pathHinhnen.Size = New System.Drawing.Size(408, 20)
        Me.pathHinhnen.TabIndex = 21
        '
        'lblHinhnen
        '
        Me.lblHinhnen.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinhnen.Location = New System.Drawing.Point(23, 385)
        Me.lblHinhnen.Name = "lblHinhnen"
        Me.lblHinhnen.Size = New System.Drawing.Size(53, 14)
        Me.lblHinhnen.TabIndex = 2
        Me.lblHinhnen.Text = "Hình nền:"
        '
        'lblHinhLogo
        '
        Me.lblHinhLogo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinhLogo.Location = New System.Drawing.Point(23, 465)
        Me.lblHinhLogo.Name = "lblHinhLogo"
        Me.lblHinhLogo.Size = New System.Drawing.Size(59, 14)
        Me.lblHinhLogo.TabIndex = 2
        Me.lblHinhLogo.Text = "Hình Logo:"
        '
        'pathHinhlogo
        '
        Me.pathHinhlogo.Location = New System.Drawing.Point(146, 462)
        Me.pathHinhlogo.Name = "pathHinhlogo"
        Me.pathHinhlogo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pathHinhlogo.Properties.Appearance.Options.UseFont = True
        Me.pathHinhlogo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.pathHinhlogo.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.pathHinhlogo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.pathHinhlogo.Size = New System.Drawing.Size(408, 20)
        Me.pathHinhlogo.TabIndex = 26
        '
        'pMauGrid
        '
        Me.pMauGrid.EditValue = System.Drawing.Color.Empty
        Me.pMauGrid.Location = New System.Drawing.Point(380, 489)
        Me.pMauGrid.Name = "pMauGrid"
        Me.pMauGrid.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMauGrid.Properties.Appearance.Options.UseFont = True
        Me.pMauGrid.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.pMauGrid.Size = New System.Drawing.Size(174, 20)
        Me.pMauGrid.TabIndex = 28
        '
        'lblMaugrid
        '
        Me.lblMaugrid.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaugrid.Location = New System.Drawing.Point(308, 492)
        Me.lblMaugrid.Name = "lblMaugrid"
        Me.lblMaugrid.Size = New System.Drawing.Size(49, 14)
        Me.lblMaugrid.TabIndex = 2
        Me.lblMaugrid.Text = "Màu lưới:"
        '
        'lblMauText
        '
        Me.lblMauText.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMauText.Location = New System.Drawing.Point(23, 492)
        Me.lblMauText.Name = "lblMauText"
        Me.lblMauText.Size = New System.Drawing.Size(80, 14)
        Me.lblMauText.TabIndex = 2
        Me.lblMauText.Text = "Màu trên text:"
        '
        'pMauText
        '
        Me.pMauText.EditValue = System.Drawing.Color.Empty
        Me.pMauText.Location = New System.Drawing.Point(146, 489)
        Me.pMauText.Name = "pMauText"
        Me.pMauText.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMauText.Properties.Appearance.Options.UseFont = True
        Me.pMauText.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.pMauText.Size = New System.Drawing.Size(156, 20)
        Me.pMauText.TabIndex = 27
        '
        'lblFontHT
        '
        Me.lblFontHT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontHT.Location = New System.Drawing.Point(23, 413)
        Me.lblFontHT.Name = "lblFontHT"
        Me.lblFontHT.Size = New System.Drawing.Size(84, 14)
        Me.lblFontHT.TabIndex = 2
        Me.lblFontHT.Text = "Font hệ thống:"
        '
        'btFontHT
        '
        Me.btFontHT.Location = New System.Drawing.Point(146, 410)
        Me.btFontHT.Name = "btFontHT"
        Me.btFontHT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFontHT.Properties.Appearance.Options.UseFont = True
        Me.btFontHT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.btFontHT.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btFontHT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.btFontHT.Size = New System.Drawing.Size(156, 20)
        Me.btFontHT.TabIndex = 22
        '
        'lblChuHT
        '
        Me.lblChuHT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChuHT.Location = New System.Drawing.Point(357, 413)
        Me.lblChuHT.Name = "lblChuHT"
        Me.lblChuHT.Size = New System.Drawing.Size(98, 14)
        Me.lblChuHT.TabIndex = 2
        Me.lblChuHT.Text = "Cở chữ hệ thống:"
        '
        'txtCochuHT
        '
        Me.txtCochuHT.Enabled = False
        Me.txtCochuHT.Location = New System.Drawing.Point(471, 410)
        Me.txtCochuHT.Name = "txtCochuHT"
        Me.txtCochuHT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCochuHT.Properties.Appearance.Options.UseFont = True
        Me.txtCochuHT.Size = New System.Drawing.Size(83, 20)
        Me.txtCochuHT.TabIndex = 23
        '
        'lblChuRP
        '
        Me.lblChuRP.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChuRP.Location = New System.Drawing.Point(357, 439)
        Me.lblChuRP.Name = "lblChuRP"
        Me.lblChuRP.Size = New System.Drawing.Size(81, 14)
        Me.lblChuRP.TabIndex = 2
        Me.lblChuRP.Text = "Cở chữ report:"
        '
        'txtCochuRP
        '
        Me.txtCochuRP.Enabled = False
        Me.txtCochuRP.Location = New System.Drawing.Point(471, 436)
        Me.txtCochuRP.Name = "txtCochuRP"
        Me.txtCochuRP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCochuRP.Properties.Appearance.Options.UseFont = True
        Me.txtCochuRP.Size = New System.Drawing.Size(83, 20)
        Me.txtCochuRP.TabIndex = 25
        '
        'lblFontRP
        '
        Me.lblFontRP.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontRP.Location = New System.Drawing.Point(23, 439)
        Me.lblFontRP.Name = "lblFontRP"
        Me.lblFontRP.Size = New System.Drawing.Size(85, 14)
        Me.lblFontRP.TabIndex = 2
        Me.lblFontRP.Text = "Font hệ report:"
        '
        'btFontRP
        '
        Me.btFontRP.Location = New System.Drawing.Point(146, 436)
        Me.btFontRP.Name = "btFontRP"
        Me.btFontRP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFontRP.Properties.Appearance.Options.UseFont = True
        Me.btFontRP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.btFontRP.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btFontRP.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.btFontRP.Size = New System.Drawing.Size(156, 20)
        Me.btFontRP.TabIndex = 24
        '
        'lblTPrp
        '
        Me.lblTPrp.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPrp.Location = New System.Drawing.Point(23, 520)
        Me.lblTPrp.Name = "lblTPrp"
        Me.lblTPrp.Size = New System.Drawing.Size(85, 14)
        Me.lblTPrp.TabIndex = 2
        Me.lblTPrp.Text = "Tỷ lệ % report:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblSole
        '
        Me.lblSole.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSole.Location = New System.Drawing.Point(204, 520)
        Me.lblSole.Name = "lblSole"
        Me.lblSole.Size = New System.Drawing.Size(31, 14)
        Me.lblSole.TabIndex = 2
        Me.lblSole.Text = "Số lẽ:"
        '
        'txtSole
        '
        Me.txtSole.Location = New System.Drawing.Point(253, 517)
        Me.txtSole.Name = "txtSole"
        Me.txtSole.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSole.Properties.Appearance.Options.UseFont = True
        Me.txtSole.Properties.Mask.EditMask = "n0"
        Me.txtSole.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSole.Properties.MaxLength = 2
        Me.txtSole.Size = New System.Drawing.Size(49, 20)
        Me.txtSole.TabIndex = 30
        '
        'txtPTrp
        '
        Me.txtPTrp.Location = New System.Drawing.Point(146, 517)
        Me.txtPTrp.Name = "txtPTrp"
        Me.txtPTrp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPTrp.Properties.Appearance.Options.UseFont = True
        Me.txtPTrp.Properties.Mask.EditMask = "n0"
        Me.txtPTrp.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtPTrp.Properties.MaxLength = 3
        Me.txtPTrp.Size = New System.Drawing.Size(44, 20)
        Me.txtPTrp.TabIndex = 29
        '
        'lblDinhdang
        '
        Me.lblDinhdang.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDinhdang.Location = New System.Drawing.Point(23, 548)
        Me.lblDinhdang.Name = "lblDinhdang"
        Me.lblDinhdang.Size = New System.Drawing.Size(86, 14)
        Me.lblDinhdang.TabIndex = 2
        Me.lblDinhdang.Text = "Định dạng text:"
        '
        'cobDinhdang
        '
        Me.cobDinhdang.Location = New System.Drawing.Point(146, 545)
        Me.cobDinhdang.Name = "cobDinhdang"
        Me.cobDinhdang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cobDinhdang.Properties.Appearance.Options.UseFont = True
        Me.cobDinhdang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobDinhdang.Properties.Items.AddRange(New Object() {"Chữ hoa", "Chữ thường", "Hoa đầu từ", "Bình thường"})
        Me.cobDinhdang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cobDinhdang.Size = New System.Drawing.Size(156, 20)
        Me.cobDinhdang.TabIndex = 32
        '
        'lblKieusort
        '
        Me.lblKieusort.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKieusort.Location = New System.Drawing.Point(308, 551)
        Me.lblKieusort.Name = "lblKieusort"
        Me.lblKieusort.Size = New System.Drawing.Size(52, 14)
        Me.lblKieusort.TabIndex = 2
        Me.lblKieusort.Text = "Kiểu sort:"
        '
        'cobKieusort
        '
        Me.cobKieusort.Location = New System.Drawing.Point(380, 545)
        Me.cobKieusort.Name = "cobKieusort"
        Me.cobKieusort.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cobKieusort.Properties.Appearance.Options.UseFont = True
        Me.cobKieusort.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobKieusort.Properties.Items.AddRange(New Object() {"Tăng dần", "Giảm dần"})
        Me.cobKieusort.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cobKieusort.Size = New System.Drawing.Size(174, 20)
        Me.cobKieusort.TabIndex = 33
        '
        'lblLenMaMH
        '
        Me.lblLenMaMH.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLenMaMH.Location = New System.Drawing.Point(308, 520)
        Me.lblLenMaMH.Name = "lblLenMaMH"
        Me.lblLenMaMH.Size = New System.Drawing.Size(130, 14)
        Me.lblLenMaMH.TabIndex = 2
        Me.lblLenMaMH.Text = "Độ dài mã số mặt hàng:"
        '
        'txtLenMaMH
        '
        Me.txtLenMaMH.Location = New System.Drawing.Point(469, 517)
        Me.txtLenMaMH.Name = "txtLenMaMH"
        Me.txtLenMaMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLenMaMH.Properties.Appearance.Options.UseFont = True
        Me.txtLenMaMH.Properties.Mask.EditMask = "n0"
        Me.txtLenMaMH.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtLenMaMH.Properties.MaxLength = 2
        Me.txtLenMaMH.Size = New System.Drawing.Size(83, 20)
        Me.txtLenMaMH.TabIndex = 31
        '
        'lblSaoluu
        '
        Me.lblSaoluu.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaoluu.Location = New System.Drawing.Point(23, 575)
        Me.lblSaoluu.Name = "lblSaoluu"
        Me.lblSaoluu.Size = New System.Drawing.Size(108, 14)
        Me.lblSaoluu.TabIndex = 2
        Me.lblSaoluu.Text = "Đường dẫn backup:"
        '
        'pathSaoluu
        '
        Me.pathSaoluu.Location = New System.Drawing.Point(146, 572)
        Me.pathSaoluu.Name = "pathSaoluu"
        Me.pathSaoluu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pathSaoluu.Properties.Appearance.Options.UseFont = True
        Me.pathSaoluu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.pathSaoluu.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.pathSaoluu.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.pathSaoluu.Size = New System.Drawing.Size(408, 20)
        Me.pathSaoluu.TabIndex = 34
        '
        'lblMST
        '
        Me.lblMST.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMST.Location = New System.Drawing.Point(23, 123)
        Me.lblMST.Name = "lblMST"
        Me.lblMST.Size = New System.Drawing.Size(65, 14)
        Me.lblMST.TabIndex = 2
        Me.lblMST.Text = "Mã số thuế:"
        '
        'txtMST
        '
        Me.txtMST.EditValue = ""
        Me.txtMST.Location = New System.Drawing.Point(146, 120)
        Me.txtMST.Name = "txtMST"
        Me.txtMST.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMST.Properties.Appearance.Options.UseFont = True
        Me.txtMST.Properties.MaxLength = 50
        Me.txtMST.Size = New System.Drawing.Size(156, 20)
        Me.txtMST.TabIndex = 5
        '
        'lblSoTK
        '
        Me.lblSoTK.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoTK.Location = New System.Drawing.Point(308, 123)
        Me.lblSoTK.Name = "lblSoTK"
        Me.lblSoTK.Size = New System.Drawing.Size(37, 14)
        Me.lblSoTK.TabIndex = 2
        Me.lblSoTK.Text = "Số TK:"
        '
        'txtSoTK
        '
        Me.txtSoTK.EditValue = ""
        Me.txtSoTK.Location = New System.Drawing.Point(380, 120)
        Me.txtSoTK.Name = "txtSoTK"
        Me.txtSoTK.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoTK.Properties.Appearance.Options.UseFont = True
        Me.txtSoTK.Size = New System.Drawing.Size(174, 20)
        Me.txtSoTK.TabIndex = 6
        '
        'chkHienSTK
        '
        Me.chkHienSTK.Location = New System.Drawing.Point(568, 42)
        Me.chkHienSTK.Name = "chkHienSTK"
        Me.chkHienSTK.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkHienSTK.Properties.Appearance.Options.UseFont = True
        Me.chkHienSTK.Properties.Caption = "Hiện số TK khách hàng trên hóa đơn"
        Me.chkHienSTK.Size = New System.Drawing.Size(319, 19)
        Me.chkHienSTK.TabIndex = 36
        '
        'chkHienMST
        '
        Me.chkHienMST.Location = New System.Drawing.Point(568, 16)
        Me.chkHienMST.Name = "chkHienMST"
        Me.chkHienMST.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkHienMST.Properties.Appearance.Options.UseFont = True
        Me.chkHienMST.Properties.Caption = "Hiện MST khách hàng trên hóa đơn"
        Me.chkHienMST.Size = New System.Drawing.Size(319, 19)
        Me.chkHienMST.TabIndex = 35
        '
        'lblTenBH
        '
        Me.lblTenBH.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenBH.Location = New System.Drawing.Point(23, 176)
        Me.lblTenBH.Name = "lblTenBH"
        Me.lblTenBH.Size = New System.Drawing.Size(81, 14)
        Me.lblTenBH.TabIndex = 2
        Me.lblTenBH.Text = "Tên bán hàng:"
        '
        'txtTenBH
        '
        Me.txtTenBH.EditValue = ""
        Me.txtTenBH.Location = New System.Drawing.Point(146, 173)
        Me.txtTenBH.Name = "txtTenBH"
        Me.txtTenBH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenBH.Properties.Appearance.Options.UseFont = True
        Me.txtTenBH.Properties.MaxLength = 50
        Me.txtTenBH.Size = New System.Drawing.Size(156, 20)
        Me.txtTenBH.TabIndex = 9
        '
        'lblTenTT
        '
        Me.lblTenTT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenTT.Location = New System.Drawing.Point(308, 176)
        Me.lblTenTT.Name = "lblTenTT"
        Me.lblTenTT.Size = New System.Drawing.Size(46, 14)
        Me.lblTenTT.TabIndex = 2
        Me.lblTenTT.Text = "Tên TT:"
        '
        'txtTenTT
        '
        Me.txtTenTT.EditValue = ""
        Me.txtTenTT.Location = New System.Drawing.Point(380, 173)
        Me.txtTenTT.Name = "txtTenTT"
        Me.txtTenTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenTT.Properties.Appearance.Options.UseFont = True
        Me.txtTenTT.Properties.MaxLength = 50
        Me.txtTenTT.Size = New System.Drawing.Size(174, 20)
        Me.txtTenTT.TabIndex = 10
        '
        'chkHTTT
        '
        Me.chkHTTT.Location = New System.Drawing.Point(568, 94)
        Me.chkHTTT.Name = "chkHTTT"
        Me.chkHTTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkHTTT.Properties.Appearance.Options.UseFont = True
        Me.chkHTTT.Properties.Caption = "Hiện tên thủ trưởng trên hóa đơn"
        Me.chkHTTT.Size = New System.Drawing.Size(319, 19)
        Me.chkHTTT.TabIndex = 38
        '
        'chkHTBH
        '
        Me.chkHTBH.Location = New System.Drawing.Point(568, 68)
        Me.chkHTBH.Name = "chkHTBH"
        Me.chkHTBH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkHTBH.Properties.Appearance.Options.UseFont = True
        Me.chkHTBH.Properties.Caption = "Hiện tên người bán hàng trên hóa đơn"
        Me.chkHTBH.Size = New System.Drawing.Size(319, 19)
        Me.chkHTBH.TabIndex = 37
        '
        'chkTinhtruoc
        '
        Me.chkTinhtruoc.Location = New System.Drawing.Point(568, 305)
        Me.chkTinhtruoc.Name = "chkTinhtruoc"
        Me.chkTinhtruoc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTinhtruoc.Properties.Appearance.Options.UseFont = True
        Me.chkTinhtruoc.Properties.Caption = "Làm tròn sau khi tính toán trên hóa đơn"
        Me.chkTinhtruoc.Size = New System.Drawing.Size(319, 19)
        Me.chkTinhtruoc.TabIndex = 46
        '
        'lblTKHD
        '
        Me.lblTKHD.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTKHD.Location = New System.Drawing.Point(23, 202)
        Me.lblTKHD.Name = "lblTKHD"
        Me.lblTKHD.Size = New System.Drawing.Size(77, 14)
        Me.lblTKHD.TabIndex = 2
        Me.lblTKHD.Text = "Tài khoản HĐ:"
        '
        'txtTKHD
        '
        Me.txtTKHD.EditValue = ""
        Me.txtTKHD.Location = New System.Drawing.Point(146, 199)
        Me.txtTKHD.Name = "txtTKHD"
        Me.txtTKHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTKHD.Properties.Appearance.Options.UseFont = True
        Me.txtTKHD.Size = New System.Drawing.Size(156, 20)
        Me.txtTKHD.TabIndex = 11
        '
        'lblTKPH
        '
        Me.lblTKPH.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTKPH.Location = New System.Drawing.Point(23, 228)
        Me.lblTKPH.Name = "lblTKPH"
        Me.lblTKPH.Size = New System.Drawing.Size(92, 14)
        Me.lblTKPH.TabIndex = 2
        Me.lblTKPH.Text = "Tài khoản PHHĐ:"
        '
        'txtTKPH
        '
        Me.txtTKPH.EditValue = ""
        Me.txtTKPH.Location = New System.Drawing.Point(146, 225)
        Me.txtTKPH.Name = "txtTKPH"
        Me.txtTKPH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTKPH.Properties.Appearance.Options.UseFont = True
        Me.txtTKPH.Size = New System.Drawing.Size(156, 20)
        Me.txtTKPH.TabIndex = 13
        '
        'lblMKHD
        '
        Me.lblMKHD.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMKHD.Location = New System.Drawing.Point(308, 202)
        Me.lblMKHD.Name = "lblMKHD"
        Me.lblMKHD.Size = New System.Drawing.Size(54, 14)
        Me.lblMKHD.TabIndex = 2
        Me.lblMKHD.Text = "Mật khẩu:"
        '
        'txtMKHD
        '
        Me.txtMKHD.EditValue = ""
        Me.txtMKHD.Location = New System.Drawing.Point(380, 199)
        Me.txtMKHD.Name = "txtMKHD"
        Me.txtMKHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMKHD.Properties.Appearance.Options.UseFont = True
        Me.txtMKHD.Properties.UseSystemPasswordChar = True
        Me.txtMKHD.Size = New System.Drawing.Size(174, 20)
        Me.txtMKHD.TabIndex = 12
        '
        'lblMKPH
        '
        Me.lblMKPH.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMKPH.Location = New System.Drawing.Point(308, 228)
        Me.lblMKPH.Name = "lblMKPH"
        Me.lblMKPH.Size = New System.Drawing.Size(54, 14)
        Me.lblMKPH.TabIndex = 2
        Me.lblMKPH.Text = "Mật khẩu:"
        '
        'txtMKPH
        '
        Me.txtMKPH.EditValue = ""
        Me.txtMKPH.Location = New System.Drawing.Point(380, 225)
        Me.txtMKPH.Name = "txtMKPH"
        Me.txtMKPH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMKPH.Properties.Appearance.Options.UseFont = True
        Me.txtMKPH.Properties.UseSystemPasswordChar = True
        Me.txtMKPH.Size = New System.Drawing.Size(174, 20)
        Me.txtMKPH.TabIndex = 14
        '
        'lblServicePublish
        '
        Me.lblServicePublish.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicePublish.Location = New System.Drawing.Point(23, 254)
        Me.lblServicePublish.Name = "lblServicePublish"
        Me.lblServicePublish.Size = New System.Drawing.Size(84, 14)
        Me.lblServicePublish.TabIndex = 2
        Me.lblServicePublish.Text = "Service publish:"
        '
        'txtServicepublish
        '
        Me.txtServicepublish.EditValue = ""
        Me.txtServicepublish.Location = New System.Drawing.Point(146, 251)
        Me.txtServicepublish.Name = "txtServicepublish"
        Me.txtServicepublish.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServicepublish.Properties.Appearance.Options.UseFont = True
        Me.txtServicepublish.Size = New System.Drawing.Size(408, 20)
        Me.txtServicepublish.TabIndex = 15
        '
        'lblChuKS
        '
        Me.lblChuKS.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChuKS.Location = New System.Drawing.Point(23, 332)
        Me.lblChuKS.Name = "lblChuKS"
        Me.lblChuKS.Size = New System.Drawing.Size(58, 14)
        Me.lblChuKS.TabIndex = 2
        Me.lblChuKS.Text = "Chữ ký số:"
        '
        'txtChuKS
        '
        Me.txtChuKS.EditValue = ""
        Me.txtChuKS.Location = New System.Drawing.Point(146, 329)
        Me.txtChuKS.Name = "txtChuKS"
        Me.txtChuKS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChuKS.Properties.Appearance.Options.UseFont = True
        Me.txtChuKS.Size = New System.Drawing.Size(408, 20)
        Me.txtChuKS.TabIndex = 18
        '
        'lblMauHD
        '
        Me.lblMauHD.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMauHD.Location = New System.Drawing.Point(23, 358)
        Me.lblMauHD.Name = "lblMauHD"
        Me.lblMauHD.Size = New System.Drawing.Size(75, 14)
        Me.lblMauHD.TabIndex = 2
        Me.lblMauHD.Text = "Mẫu hoá đơn:"
        '
        'txtMauHD
        '
        Me.txtMauHD.EditValue = ""
        Me.txtMauHD.Location = New System.Drawing.Point(146, 355)
        Me.txtMauHD.Name = "txtMauHD"
        Me.txtMauHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMauHD.Properties.Appearance.Options.UseFont = True
        Me.txtMauHD.Properties.MaxLength = 15
        Me.txtMauHD.Size = New System.Drawing.Size(156, 20)
        Me.txtMauHD.TabIndex = 19
        '
        'lblKHHD
        '
        Me.lblKHHD.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKHHD.Location = New System.Drawing.Point(308, 358)
        Me.lblKHHD.Name = "lblKHHD"
        Me.lblKHHD.Size = New System.Drawing.Size(35, 14)
        Me.lblKHHD.TabIndex = 2
        Me.lblKHHD.Text = "KHHĐ:"
        '
        'txtKHHD
        '
        Me.txtKHHD.EditValue = ""
        Me.txtKHHD.Location = New System.Drawing.Point(380, 355)
        Me.txtKHHD.Name = "txtKHHD"
        Me.txtKHHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKHHD.Properties.Appearance.Options.UseFont = True
        Me.txtKHHD.Properties.MaxLength = 10
        Me.txtKHHD.Size = New System.Drawing.Size(174, 20)
        Me.txtKHHD.TabIndex = 20
        '
        'chkTinhsau
        '
        Me.chkTinhsau.Location = New System.Drawing.Point(568, 334)
        Me.chkTinhsau.Name = "chkTinhsau"
        Me.chkTinhsau.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTinhsau.Properties.Appearance.Options.UseFont = True
        Me.chkTinhsau.Properties.Caption = "Làm tròn trước khi tính toán trên hóa đơn"
        Me.chkTinhsau.Size = New System.Drawing.Size(319, 19)
        Me.chkTinhsau.TabIndex = 47
        '
        'chkDangnhap
        '
        Me.chkDangnhap.Location = New System.Drawing.Point(568, 281)
        Me.chkDangnhap.Name = "chkDangnhap"
        Me.chkDangnhap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkDangnhap.Properties.Appearance.Options.UseFont = True
        Me.chkDangnhap.Properties.Caption = "Sử dụng đăng nhập"
        Me.chkDangnhap.Size = New System.Drawing.Size(319, 19)
        Me.chkDangnhap.TabIndex = 45
        '
        'chkNhapgia
        '
        Me.chkNhapgia.Location = New System.Drawing.Point(568, 254)
        Me.chkNhapgia.Name = "chkNhapgia"
        Me.chkNhapgia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkNhapgia.Properties.Appearance.Options.UseFont = True
        Me.chkNhapgia.Properties.Caption = "Cho phép nhập giá"
        Me.chkNhapgia.Size = New System.Drawing.Size(319, 19)
        Me.chkNhapgia.TabIndex = 44
        '
        'chkChonNgayNX
        '
        Me.chkChonNgayNX.Location = New System.Drawing.Point(568, 227)
        Me.chkChonNgayNX.Name = "chkChonNgayNX"
        Me.chkChonNgayNX.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkChonNgayNX.Properties.Appearance.Options.UseFont = True
        Me.chkChonNgayNX.Properties.Caption = "Chọn ngày nhập, xuất"
        Me.chkChonNgayNX.Size = New System.Drawing.Size(319, 19)
        Me.chkChonNgayNX.TabIndex = 43
        '
        'chkNhapHanDung
        '
        Me.chkNhapHanDung.Location = New System.Drawing.Point(568, 201)
        Me.chkNhapHanDung.Name = "chkNhapHanDung"
        Me.chkNhapHanDung.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkNhapHanDung.Properties.Appearance.Options.UseFont = True
        Me.chkNhapHanDung.Properties.Caption = "Buột nhập hạn dùng"
        Me.chkNhapHanDung.Size = New System.Drawing.Size(319, 19)
        Me.chkNhapHanDung.TabIndex = 42
        '
        'chkNhapSoLo
        '
        Me.chkNhapSoLo.Location = New System.Drawing.Point(568, 175)
        Me.chkNhapSoLo.Name = "chkNhapSoLo"
        Me.chkNhapSoLo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkNhapSoLo.Properties.Appearance.Options.UseFont = True
        Me.chkNhapSoLo.Properties.Caption = "Buột nhập số lô"
        Me.chkNhapSoLo.Size = New System.Drawing.Size(319, 19)
        Me.chkNhapSoLo.TabIndex = 41
        '
        'chkTrukhoHD
        '
        Me.chkTrukhoHD.Location = New System.Drawing.Point(568, 149)
        Me.chkTrukhoHD.Name = "chkTrukhoHD"
        Me.chkTrukhoHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTrukhoHD.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkTrukhoHD.Properties.Appearance.Options.UseFont = True
        Me.chkTrukhoHD.Properties.Appearance.Options.UseForeColor = True
        Me.chkTrukhoHD.Properties.Caption = "Sử dụng kho hoá đơn"
        Me.chkTrukhoHD.Size = New System.Drawing.Size(319, 19)
        Me.chkTrukhoHD.TabIndex = 40
        Me.chkTrukhoHD.ToolTip = "Sử dụng kho hoá đơn để lưu hàng hoá có hoá đơn đầu vào. Chỉ cập nhật 1 lần không đ" & _
            "ược thay đổi trong quá trình sử dụng"
        '
        'chkTrukhohang
        '
        Me.chkTrukhohang.Location = New System.Drawing.Point(568, 123)
        Me.chkTrukhohang.Name = "chkTrukhohang"
        Me.chkTrukhohang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTrukhohang.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkTrukhohang.Properties.Appearance.Options.UseFont = True
        Me.chkTrukhohang.Properties.Appearance.Options.UseForeColor = True
        Me.chkTrukhohang.Properties.Caption = "Sử dụng kho hàng"
        Me.chkTrukhohang.Size = New System.Drawing.Size(319, 19)
        Me.chkTrukhohang.TabIndex = 39
        Me.chkTrukhohang.ToolTip = "Sử dụng kho hàng để lưu hàng hoá nhập kho. Chỉ cập nhật 1 lần không được thay đổi " & _
            "trong quá trình sử dụng"
        '
        'chkXuatChuavat
        '
        Me.chkXuatChuavat.Location = New System.Drawing.Point(568, 360)
        Me.chkXuatChuavat.Name = "chkXuatChuavat"
        Me.chkXuatChuavat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkXuatChuavat.Properties.Appearance.Options.UseFont = True
        Me.chkXuatChuavat.Properties.Caption = "Nhập giá xuất chưa Vat"
        Me.chkXuatChuavat.Size = New System.Drawing.Size(319, 19)
        Me.chkXuatChuavat.TabIndex = 48
        '
        'chkXuatCoVat
        '
        Me.chkXuatCoVat.Location = New System.Drawing.Point(568, 387)
        Me.chkXuatCoVat.Name = "chkXuatCoVat"
        Me.chkXuatCoVat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkXuatCoVat.Properties.Appearance.Options.UseFont = True
        Me.chkXuatCoVat.Properties.Caption = "Nhập giá xuất có Vat"
        Me.chkXuatCoVat.Size = New System.Drawing.Size(319, 19)
        Me.chkXuatCoVat.TabIndex = 49
        '
        'lblServiceProtalcal
        '
        Me.lblServiceProtalcal.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceProtalcal.Location = New System.Drawing.Point(23, 280)
        Me.lblServiceProtalcal.Name = "lblServiceProtalcal"
        Me.lblServiceProtalcal.Size = New System.Drawing.Size(92, 14)
        Me.lblServiceProtalcal.TabIndex = 2
        Me.lblServiceProtalcal.Text = "Service protalcal:"
        '
        'txtServiceProtalcal
        '
        Me.txtServiceProtalcal.EditValue = ""
        Me.txtServiceProtalcal.Location = New System.Drawing.Point(146, 277)
        Me.txtServiceProtalcal.Name = "txtServiceProtalcal"
        Me.txtServiceProtalcal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceProtalcal.Properties.Appearance.Options.UseFont = True
        Me.txtServiceProtalcal.Size = New System.Drawing.Size(408, 20)
        Me.txtServiceProtalcal.TabIndex = 16
        '
        'lblServiceBusiness
        '
        Me.lblServiceBusiness.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceBusiness.Location = New System.Drawing.Point(23, 306)
        Me.lblServiceBusiness.Name = "lblServiceBusiness"
        Me.lblServiceBusiness.Size = New System.Drawing.Size(92, 14)
        Me.lblServiceBusiness.TabIndex = 2
        Me.lblServiceBusiness.Text = "Service business:"
        '
        'txtServiceBusiness
        '
        Me.txtServiceBusiness.EditValue = ""
        Me.txtServiceBusiness.Location = New System.Drawing.Point(146, 303)
        Me.txtServiceBusiness.Name = "txtServiceBusiness"
        Me.txtServiceBusiness.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceBusiness.Properties.Appearance.Options.UseFont = True
        Me.txtServiceBusiness.Size = New System.Drawing.Size(408, 20)
        Me.txtServiceBusiness.TabIndex = 17
        '
        'chkRangBuotTienMat
        '
        Me.chkRangBuotTienMat.Location = New System.Drawing.Point(568, 412)
        Me.chkRangBuotTienMat.Name = "chkRangBuotTienMat"
        Me.chkRangBuotTienMat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkRangBuotTienMat.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkRangBuotTienMat.Properties.Appearance.Options.UseFont = True
        Me.chkRangBuotTienMat.Properties.Appearance.Options.UseForeColor = True
        Me.chkRangBuotTienMat.Properties.Caption = "Ràng buột tiền mặt khi thu chi"
        Me.chkRangBuotTienMat.Size = New System.Drawing.Size(319, 19)
        Me.chkRangBuotTienMat.TabIndex = 50
        Me.chkRangBuotTienMat.ToolTip = "Ràng buột khi chi tiền, tiền phải còn số dư mới được chi. Chỉ cập nhật 1 lần khôn" & _
            "g được thay đổi trong quá trình sử dụng"
        '
        'chkHDDT
        '
        Me.chkHDDT.Location = New System.Drawing.Point(568, 439)
        Me.chkHDDT.Name = "chkHDDT"
        Me.chkHDDT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkHDDT.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkHDDT.Properties.Appearance.Options.UseFont = True
        Me.chkHDDT.Properties.Appearance.Options.UseForeColor = True
        Me.chkHDDT.Properties.Caption = "Sử dụng hoá đơn ĐT"
        Me.chkHDDT.Size = New System.Drawing.Size(319, 19)
        Me.chkHDDT.TabIndex = 51
        Me.chkHDDT.ToolTip = "Sử dụng hoá đơn xuất là hoá đơn điện tử. Chỉ cập nhật 1 lần không được thay đổi tr" & _
            "ong quá trình sử dụng"
        '
        'lblVatMD
        '
        Me.lblVatMD.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVatMD.Location = New System.Drawing.Point(568, 469)
        Me.lblVatMD.Name = "lblVatMD"
        Me.lblVatMD.Size = New System.Drawing.Size(76, 14)
        Me.lblVatMD.TabIndex = 2
        Me.lblVatMD.Text = "Vat mặc định:"
        '
        'cobHTTTMD
        '
        Me.cobHTTTMD.Location = New System.Drawing.Point(743, 494)
        Me.cobHTTTMD.Name = "cobHTTTMD"
        Me.cobHTTTMD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.cobHTTTMD.Properties.Appearance.Options.UseFont = True
        Me.cobHTTTMD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobHTTTMD.Properties.Items.AddRange(New Object() {"Tiền mặt", "Chuyển khoản", "TM/CK", "Công nợ"})
        Me.cobHTTTMD.Size = New System.Drawing.Size(163, 20)
        Me.cobHTTTMD.TabIndex = 53
        '
        'lblTTMD
        '
        Me.lblTTMD.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTTMD.Location = New System.Drawing.Point(568, 497)
        Me.lblTTMD.Name = "lblTTMD"
        Me.lblTTMD.Size = New System.Drawing.Size(131, 14)
        Me.lblTTMD.TabIndex = 2
        Me.lblTTMD.Text = "Hình thức TT mặc định:"
        '
        'txtVatMD
        '
        Me.txtVatMD.Location = New System.Drawing.Point(680, 466)
        Me.txtVatMD.Name = "txtVatMD"
        Me.txtVatMD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtVatMD.Properties.Appearance.Options.UseFont = True
        Me.txtVatMD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtVatMD.Properties.Items.AddRange(New Object() {"", "5", "10"})
        Me.txtVatMD.Size = New System.Drawing.Size(51, 20)
        Me.txtVatMD.TabIndex = 52
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdThoat.Location = New System.Drawing.Point(721, 613)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(85, 28)
        Me.cmdThoat.TabIndex = 61
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdCapnhat
        '
        Me.cmdCapnhat.AutoSize = True
        Me.cmdCapnhat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapnhat.Image = CType(resources.GetObject("cmdCapnhat.Image"), System.Drawing.Image)
        Me.cmdCapnhat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCapnhat.Location = New System.Drawing.Point(609, 613)
        Me.cmdCapnhat.Name = "cmdCapnhat"
        Me.cmdCapnhat.Size = New System.Drawing.Size(99, 28)
        Me.cmdCapnhat.TabIndex = 60
        Me.cmdCapnhat.Text = "Cập nhật"
        Me.cmdCapnhat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCapnhat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCapnhat.UseVisualStyleBackColor = True
        '
        'chkTrunoTheophieu
        '
        Me.chkTrunoTheophieu.Location = New System.Drawing.Point(569, 520)
        Me.chkTrunoTheophieu.Name = "chkTrunoTheophieu"
        Me.chkTrunoTheophieu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTrunoTheophieu.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkTrunoTheophieu.Properties.Appearance.Options.UseFont = True
        Me.chkTrunoTheophieu.Properties.Appearance.Options.UseForeColor = True
        Me.chkTrunoTheophieu.Properties.Caption = "Trừ nợ theo phiếu"
        Me.chkTrunoTheophieu.Size = New System.Drawing.Size(149, 19)
        Me.chkTrunoTheophieu.TabIndex = 54
        Me.chkTrunoTheophieu.ToolTip = "Công nợ tính theo phiếu nhập và xuất, thu tiền trừ công nợ cũng được trừ nợ theo " & _
            "từng phiếu nợ. Chỉ cập nhật 1 lần không được thay đổi trong quá trình sử dụng"
        '
        'chkAmkho
        '
        Me.chkAmkho.Location = New System.Drawing.Point(743, 520)
        Me.chkAmkho.Name = "chkAmkho"
        Me.chkAmkho.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkAmkho.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkAmkho.Properties.Appearance.Options.UseFont = True
        Me.chkAmkho.Properties.Appearance.Options.UseForeColor = True
        Me.chkAmkho.Properties.Caption = "Cho phép âm kho"
        Me.chkAmkho.Size = New System.Drawing.Size(163, 19)
        Me.chkAmkho.TabIndex = 55
        Me.chkAmkho.ToolTip = "Cho phép xuất âm kho hàng. Chỉ cập nhật 1 lần không được thay đổi trong quá trình " & _
            "sử dụng"
        '
        'chkTinhGiaBQ
        '
        Me.chkTinhGiaBQ.Location = New System.Drawing.Point(569, 549)
        Me.chkTinhGiaBQ.Name = "chkTinhGiaBQ"
        Me.chkTinhGiaBQ.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTinhGiaBQ.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkTinhGiaBQ.Properties.Appearance.Options.UseFont = True
        Me.chkTinhGiaBQ.Properties.Appearance.Options.UseForeColor = True
        Me.chkTinhGiaBQ.Properties.Caption = "Tính giá bình quân"
        Me.chkTinhGiaBQ.Size = New System.Drawing.Size(149, 19)
        Me.chkTinhGiaBQ.TabIndex = 56
        Me.chkTinhGiaBQ.ToolTip = "Cách tính giá lưu kho theo cách giá bình quân của mặt hàng tồn kho và mặt hàng mới" & _
            " nhập. Chỉ cập nhật 1 lần không được thay đổi trong quá trình sử dụng"
        '
        'chkTinhgiaTheoTongTien
        '
        Me.chkTinhgiaTheoTongTien.Location = New System.Drawing.Point(743, 549)
        Me.chkTinhgiaTheoTongTien.Name = "chkTinhgiaTheoTongTien"
        Me.chkTinhgiaTheoTongTien.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTinhgiaTheoTongTien.Properties.Appearance.Options.UseFont = True
        Me.chkTinhgiaTheoTongTien.Properties.Caption = "Tính giá theo tổng tiền"
        Me.chkTinhgiaTheoTongTien.Size = New System.Drawing.Size(163, 19)
        Me.chkTinhgiaTheoTongTien.TabIndex = 57
        '
        'chkDuyetPhieu
        '
        Me.chkDuyetPhieu.Location = New System.Drawing.Point(569, 574)
        Me.chkDuyetPhieu.Name = "chkDuyetPhieu"
        Me.chkDuyetPhieu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkDuyetPhieu.Properties.Appearance.Options.UseFont = True
        Me.chkDuyetPhieu.Properties.Caption = "Duyệt xóa/sửa"
        Me.chkDuyetPhieu.Size = New System.Drawing.Size(163, 19)
        Me.chkDuyetPhieu.TabIndex = 58
        '
        'lblDiachiMail
        '
        Me.lblDiachiMail.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiachiMail.Location = New System.Drawing.Point(23, 149)
        Me.lblDiachiMail.Name = "lblDiachiMail"
        Me.lblDiachiMail.Size = New System.Drawing.Size(63, 14)
        Me.lblDiachiMail.TabIndex = 2
        Me.lblDiachiMail.Text = "Địa chỉ mail:"
        '
        'txtDiachiMail
        '
        Me.txtDiachiMail.EditValue = ""
        Me.txtDiachiMail.Location = New System.Drawing.Point(146, 146)
        Me.txtDiachiMail.Name = "txtDiachiMail"
        Me.txtDiachiMail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiachiMail.Properties.Appearance.Options.UseFont = True
        Me.txtDiachiMail.Properties.MaxLength = 50
        Me.txtDiachiMail.Size = New System.Drawing.Size(156, 20)
        Me.txtDiachiMail.TabIndex = 7
        '
        'lblWebsite
        '
        Me.lblWebsite.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(308, 149)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(49, 14)
        Me.lblWebsite.TabIndex = 2
        Me.lblWebsite.Text = "Website:"
        '
        'txtWebsite
        '
        Me.txtWebsite.EditValue = ""
        Me.txtWebsite.Location = New System.Drawing.Point(380, 146)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebsite.Properties.Appearance.Options.UseFont = True
        Me.txtWebsite.Size = New System.Drawing.Size(174, 20)
        Me.txtWebsite.TabIndex = 8
        '
        'lblTenViettat
        '
        Me.lblTenViettat.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenViettat.Location = New System.Drawing.Point(23, 44)
        Me.lblTenViettat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTenViettat.Name = "lblTenViettat"
        Me.lblTenViettat.Size = New System.Drawing.Size(70, 14)
        Me.lblTenViettat.TabIndex = 0
        Me.lblTenViettat.Text = "Tên viết tắt:"
        '
        'txtTenViettat
        '
        Me.txtTenViettat.Location = New System.Drawing.Point(146, 41)
        Me.txtTenViettat.Name = "txtTenViettat"
        Me.txtTenViettat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenViettat.Properties.Appearance.Options.UseFont = True
        Me.txtTenViettat.Size = New System.Drawing.Size(408, 20)
        Me.txtTenViettat.TabIndex = 1
        '
        'lblThangDau
        '
        Me.lblThangDau.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThangDau.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblThangDau.Location = New System.Drawing.Point(743, 576)
        Me.lblThangDau.Name = "lblThangDau"
        Me.lblThangDau.Size = New System.Drawing.Size(63, 14)
        Me.lblThangDau.TabIndex = 2
        Me.lblThangDau.Text = "Tháng đầu:"
        '
        'txtThangDau
        '
        Me.txtThangDau.Location = New System.Drawing.Point(826, 574)
        Me.txtThangDau.Name = "txtThangDau"
        Me.txtThangDau.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtThangDau.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtThangDau.Properties.Appearance.Options.UseFont = True
        Me.txtThangDau.Properties.Appearance.Options.UseForeColor = True
        Me.txtThangDau.Properties.Mask.EditMask = "MM/yyyy"
        Me.txtThangDau.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        Me.txtThangDau.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtThangDau.Size = New System.Drawing.Size(80, 20)
        Me.txtThangDau.TabIndex = 59
        Me.txtThangDau.ToolTip = "Tháng đầu tiền chính thức sử dụng phần mềm, kết chuyển dữ liệu sẽ tính từ tháng n" & _
            "ày trở về sau. Chỉ cập nhật 1 lần không được thay đổi trong quá trình sử dụng"
        '
        'lblTuadePN
        '
        Me.lblTuadePN.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuadePN.Location = New System.Drawing.Point(23, 601)
        Me.lblTuadePN.Name = "lblTuadePN"
        Me.lblTuadePN.Size = New System.Drawing.Size(109, 14)
        Me.lblTuadePN.TabIndex = 2
        Me.lblTuadePN.Text = "Tựa đề phiếu nhập:"
        '
        'txtTuadePN
        '
        Me.txtTuadePN.EditValue = ""
        Me.txtTuadePN.Location = New System.Drawing.Point(146, 598)
        Me.txtTuadePN.Name = "txtTuadePN"
        Me.txtTuadePN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTuadePN.Properties.Appearance.Options.UseFont = True
        Me.txtTuadePN.Properties.MaxLength = 100
        Me.txtTuadePN.Size = New System.Drawing.Size(406, 20)
        Me.txtTuadePN.TabIndex = 19
        '
        'lblTuadePX
        '
        Me.lblTuadePX.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuadePX.Location = New System.Drawing.Point(23, 627)
        Me.lblTuadePX.Name = "lblTuadePX"
        Me.lblTuadePX.Size = New System.Drawing.Size(106, 14)
        Me.lblTuadePX.TabIndex = 2
        Me.lblTuadePX.Text = "Tựa đề phiếu xuất:"
        '
        'txtTuadePX
        '
        Me.txtTuadePX.EditValue = ""
        Me.txtTuadePX.Location = New System.Drawing.Point(146, 624)
        Me.txtTuadePX.Name = "txtTuadePX"
        Me.txtTuadePX.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTuadePX.Properties.Appearance.Options.UseFont = True
        Me.txtTuadePX.Properties.MaxLength = 100
        Me.txtTuadePX.Size = New System.Drawing.Size(406, 20)
        Me.txtTuadePX.TabIndex = 19
        '
        'frmCaiDatThamSo
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(917, 662)
        Me.Controls.Add(Me.chkDuyetPhieu)
        Me.Controls.Add(Me.chkTinhgiaTheoTongTien)
        Me.Controls.Add(Me.chkTinhGiaBQ)
        Me.Controls.Add(Me.chkAmkho)
        Me.Controls.Add(Me.chkTrunoTheophieu)
        Me.Controls.Add(Me.cobHTTTMD)
        Me.Controls.Add(Me.chkHTBH)
        Me.Controls.Add(Me.chkHienMST)
        Me.Controls.Add(Me.chkHDDT)
        Me.Controls.Add(Me.chkRangBuotTienMat)
        Me.Controls.Add(Me.chkXuatCoVat)
        Me.Controls.Add(Me.chkXuatChuavat)
        Me.Controls.Add(Me.chkTinhsau)
        Me.Controls.Add(Me.chkTrukhohang)
        Me.Controls.Add(Me.chkTrukhoHD)
        Me.Controls.Add(Me.chkNhapSoLo)
        Me.Controls.Add(Me.chkNhapHanDung)
        Me.Controls.Add(Me.chkChonNgayNX)
        Me.Controls.Add(Me.chkNhapgia)
        Me.Controls.Add(Me.chkDangnhap)
        Me.Controls.Add(Me.chkTinhtruoc)
        Me.Controls.Add(Me.chkHTTT)
        Me.Controls.Add(Me.chkHienSTK)
        Me.Controls.Add(Me.cobKieusort)
        Me.Controls.Add(Me.cobDinhdang)
        Me.Controls.Add(Me.cmdThoat)
        Me.Controls.Add(Me.cmdCapnhat)
        Me.Controls.Add(Me.pMauText)
        Me.Controls.Add(Me.pMauGrid)
        Me.Controls.Add(Me.btFontRP)
        Me.Controls.Add(Me.btFontHT)
        Me.Controls.Add(Me.pathSaoluu)
        Me.Controls.Add(Me.pathHinhlogo)
        Me.Controls.Add(Me.txtKHHD)
        Me.Controls.Add(Me.txtMKPH)
        Me.Controls.Add(Me.txtMKHD)
        Me.Controls.Add(Me.txtTenTT)
        Me.Controls.Add(Me.pathHinhnen)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.txtSoTK)
        Me.Controls.Add(Me.lblKHHD)
        Me.Controls.Add(Me.txtDiadanh)
        Me.Controls.Add(Me.lblMKPH)
        Me.Controls.Add(Me.lblMKHD)
        Me.Controls.Add(Me.lblSaoluu)
        Me.Controls.Add(Me.lblTenTT)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.lblTPrp)
        Me.Controls.Add(Me.lblSoTK)
        Me.Controls.Add(Me.lblMauText)
        Me.Controls.Add(Me.lblDiadanh)
        Me.Controls.Add(Me.lblFontRP)
        Me.Controls.Add(Me.lblFontHT)
        Me.Controls.Add(Me.lblMaugrid)
        Me.Controls.Add(Me.txtCochuRP)
        Me.Controls.Add(Me.txtCochuHT)
        Me.Controls.Add(Me.txtLenMaMH)
        Me.Controls.Add(Me.txtSole)
        Me.Controls.Add(Me.txtChuKS)
        Me.Controls.Add(Me.txtTuadePX)
        Me.Controls.Add(Me.txtTuadePN)
        Me.Controls.Add(Me.txtMauHD)
        Me.Controls.Add(Me.txtServiceBusiness)
        Me.Controls.Add(Me.txtServiceProtalcal)
        Me.Controls.Add(Me.txtServicepublish)
        Me.Controls.Add(Me.txtTKPH)
        Me.Controls.Add(Me.txtTKHD)
        Me.Controls.Add(Me.txtTenBH)
        Me.Controls.Add(Me.txtPTrp)
        Me.Controls.Add(Me.txtDiachiMail)
        Me.Controls.Add(Me.txtMST)
        Me.Controls.Add(Me.txtDienthoai)
        Me.Controls.Add(Me.lblHinhLogo)
        Me.Controls.Add(Me.lblChuRP)
        Me.Controls.Add(Me.lblHinhnen)
        Me.Controls.Add(Me.lblServiceBusiness)
        Me.Controls.Add(Me.lblKieusort)
        Me.Controls.Add(Me.lblServiceProtalcal)
        Me.Controls.Add(Me.lblTuadePX)
        Me.Controls.Add(Me.lblChuKS)
        Me.Controls.Add(Me.lblTuadePN)
        Me.Controls.Add(Me.lblServicePublish)
        Me.Controls.Add(Me.lblMauHD)
        Me.Controls.Add(Me.lblThangDau)
        Me.Controls.Add(Me.lblTTMD)
        Me.Controls.Add(Me.lblVatMD)
        Me.Controls.Add(Me.lblDinhdang)
        Me.Controls.Add(Me.lblTKPH)
        Me.Controls.Add(Me.lblTKHD)
        Me.Controls.Add(Me.lblLenMaMH)
        Me.Controls.Add(Me.lblTenBH)
        Me.Controls.Add(Me.lblDiachiMail)
        Me.Controls.Add(Me.lblSole)
        Me.Controls.Add(Me.lblMST)
        Me.Controls.Add(Me.lblChuHT)
        Me.Controls.Add(Me.lblDienthoaiDV)
        Me.Controls.Add(Me.txtDiachi)
        Me.Controls.Add(Me.lblDiachiDV)
        Me.Controls.Add(Me.txtTenViettat)
        Me.Controls.Add(Me.lblTenViettat)
        Me.Controls.Add(Me.txtTenDV)
        Me.Controls.Add(Me.lblTenDV)
        Me.Controls.Add(Me.txtVatMD)
        Me.Controls.Add(Me.txtThangDau)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCaiDatThamSo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cấu hình tham số"
        CType(Me.txtTenDV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiachi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDienthoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiadanh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pathHinhnen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pathHinhlogo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pMauGrid.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pMauText.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btFontHT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCochuHT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCochuRP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btFontRP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPTrp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobDinhdang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobKieusort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLenMaMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pathSaoluu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoTK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHienSTK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHienMST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHTTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHTBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTinhtruoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTKHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTKPH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMKHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMKPH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServicepublish.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChuKS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMauHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKHHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTinhsau.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDangnhap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNhapgia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChonNgayNX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNhapHanDung.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNhapSoLo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTrukhoHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTrukhohang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXuatChuavat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXuatCoVat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceProtalcal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceBusiness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRangBuotTienMat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHDDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobHTTTMD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVatMD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTrunoTheophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAmkho.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTinhGiaBQ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTinhgiaTheoTongTien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDuyetPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiachiMail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebsite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenViettat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThangDau.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTuadePN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTuadePX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
