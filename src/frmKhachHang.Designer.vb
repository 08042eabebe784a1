Partial Class frmKhachHang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKhachHang))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkMacDinh = New DevExpress.XtraEditors.CheckEdit()
        Me.txtNganHang = New DevExpress.XtraEditors.TextEdit()
        Me.txtChuTK = New DevExpress.XtraEditors.TextEdit()
        Me.txtSoTK = New DevExpress.XtraEditors.TextEdit()
        Me.txtMST = New DevExpress.XtraEditors.TextEdit()
        Me.txtMail = New DevExpress.XtraEditors.TextEdit()
        Me.txtDiaChi = New DevExpress.XtraEditors.TextEdit()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtDienThoai = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenKH = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblMaKH = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTenKH = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDienthoai = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblFax = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDiachi = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblMail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblMST = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSTK = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblChuTK = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNganHang = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdImport = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnImport = New DevExpress.XtraBars.BarButtonItem()
        Me.mnMauchuan = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmdInDS = New System.Windows.Forms.Button()
        Me.cmdChon = New System.Windows.Forms.Button()
        Me.cmdDongLai = New System.Windows.Forms.Button()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoQua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkMacDinh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNganHang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChuTK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoTK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiaChi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDienThoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMaKH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTenKH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDienthoai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiachi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSTK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChuTK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNganHang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.chkMacDinh)
        Me.LayoutControl1.Controls.Add(Me.txtNganHang)
        Me.LayoutControl1.Controls.Add(Me.txtChuTK)
        Me.LayoutControl1.Controls.Add(Me.txtSoTK)
        Me.LayoutControl1.Controls.Add(Me.txtMST)
        Me.LayoutControl1.Controls.Add(Me.txtMail)
        Me.LayoutControl1.Controls.Add(Me.txtDiaChi)
        Me.LayoutControl1.Controls.Add(Me.txtFax)
        Me.LayoutControl1.Controls.Add(Me.txtDienThoai)
        Me.LayoutControl1.Controls.Add(Me.txtTenKH)
        Me.LayoutControl1.Controls.Add(Me.txtMaKH)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.BackColor = System.Drawing.Color.LightGray
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Tahoma", 10.25!)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.Options.UseBackColor = True
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.Options.UseTextOptions = True
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(759, 129)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkMacDinh
        '
        Me.chkMacDinh.Location = New System.Drawing.Point(671, 101)
        Me.chkMacDinh.Name = "chkMacDinh"
        Me.chkMacDinh.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMacDinh.Properties.Appearance.Options.UseFont = True
        Me.chkMacDinh.Properties.Caption = "Mặc định"
        Me.chkMacDinh.Size = New System.Drawing.Size(83, 19)
        Me.chkMacDinh.StyleController = Me.LayoutControl1
        Me.chkMacDinh.TabIndex = 12
        '
        'txtNganHang
        '
        Me.txtNganHang.Location = New System.Drawing.Point(101, 101)
        Me.txtNganHang.Name = "txtNganHang"
        Me.txtNganHang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtNganHang.Properties.Appearance.Options.UseFont = True
        Me.txtNganHang.Properties.MaxLength = 100
        Me.txtNganHang.Size = New System.Drawing.Size(566, 20)
        Me.txtNganHang.StyleController = Me.LayoutControl1
        Me.txtNganHang.TabIndex = 11
        '
        'txtChuTK
        '
        Me.txtChuTK.Location = New System.Drawing.Point(645, 77)
        Me.txtChuTK.Name = "txtChuTK"
        Me.txtChuTK.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtChuTK.Properties.Appearance.Options.UseFont = True
        Me.txtChuTK.Properties.MaxLength = 50
        Me.txtChuTK.Size = New System.Drawing.Size(109, 20)
        Me.txtChuTK.StyleController = Me.LayoutControl1
        Me.txtChuTK.TabIndex = 10
        '
        'txtSoTK
        '
        Me.txtSoTK.Location = New System.Drawing.Point(391, 77)
        Me.txtSoTK.Name = "txtSoTK"
        Me.txtSoTK.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSoTK.Properties.Appearance.Options.UseFont = True
        Me.txtSoTK.Properties.MaxLength = 50
        Me.txtSoTK.Size = New System.Drawing.Size(154, 20)
        Me.txtSoTK.StyleController = Me.LayoutControl1
        Me.txtSoTK.TabIndex = 9
        '
        'txtMST
        '
        Me.txtMST.Location = New System.Drawing.Point(101, 77)
        Me.txtMST.Name = "txtMST"
        Me.txtMST.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMST.Properties.Appearance.Options.UseFont = True
        Me.txtMST.Properties.MaxLength = 50
        Me.txtMST.Size = New System.Drawing.Size(190, 20)
        Me.txtMST.StyleController = Me.LayoutControl1
        Me.txtMST.TabIndex = 8
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(645, 53)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMail.Properties.Appearance.Options.UseFont = True
        Me.txtMail.Properties.MaxLength = 50
        Me.txtMail.Size = New System.Drawing.Size(109, 20)
        Me.txtMail.StyleController = Me.LayoutControl1
        Me.txtMail.TabIndex = 7
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Location = New System.Drawing.Point(101, 29)
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDiaChi.Properties.Appearance.Options.UseFont = True
        Me.txtDiaChi.Size = New System.Drawing.Size(653, 20)
        Me.txtDiaChi.StyleController = Me.LayoutControl1
        Me.txtDiaChi.TabIndex = 4
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(391, 53)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtFax.Properties.Appearance.Options.UseFont = True
        Me.txtFax.Properties.MaxLength = 12
        Me.txtFax.Size = New System.Drawing.Size(154, 20)
        Me.txtFax.StyleController = Me.LayoutControl1
        Me.txtFax.TabIndex = 6
        '
        'txtDienThoai
        '
        Me.txtDienThoai.Location = New System.Drawing.Point(101, 53)
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDienThoai.Properties.Appearance.Options.UseFont = True
        Me.txtDienThoai.Properties.MaxLength = 50
        Me.txtDienThoai.Size = New System.Drawing.Size(190, 20)
        Me.txtDienThoai.StyleController = Me.LayoutControl1
        Me.txtDienThoai.TabIndex = 5
        '
        'txtTenKH
        '
        Me.txtTenKH.Location = New System.Drawing.Point(390, 5)
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenKH.Properties.Appearance.Options.UseFont = True
        Me.txtTenKH.Size = New System.Drawing.Size(364, 20)
        Me.txtTenKH.StyleController = Me.LayoutControl1
        Me.txtTenKH.TabIndex = 3
        '
        'txtMaKH
        '
        Me.txtMaKH.Location = New System.Drawing.Point(101, 5)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaKH.Properties.Appearance.Options.UseFont = True
        Me.txtMaKH.Properties.MaxLength = 5
        Me.txtMaKH.Size = New System.Drawing.Size(189, 20)
        Me.txtMaKH.StyleController = Me.LayoutControl1
        Me.txtMaKH.TabIndex = 2
        '
        'Root
        '
        Me.Root.CustomizationFormText = "Root"
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblMaKH, Me.lblTenKH, Me.lblDienthoai, Me.lblFax, Me.lblDiachi, Me.lblMail, Me.lblMST, Me.lblSTK, Me.lblChuTK, Me.lblNganHang, Me.LayoutControlItem1})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(759, 129)
        Me.Root.Text = "Root"
        Me.Root.TextVisible = False
        '
        'lblMaKH
        '
        Me.lblMaKH.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblMaKH.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblMaKH.AppearanceItemCaption.Options.UseFont = True
        Me.lblMaKH.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblMaKH.Control = Me.txtMaKH
        Me.lblMaKH.CustomizationFormText = "LayoutControlItem1"
        Me.lblMaKH.Location = New System.Drawing.Point(0, 0)
        Me.lblMaKH.Name = "lblMaKH"
        Me.lblMaKH.Size = New System.Drawing.Size(289, 24)
        Me.lblMaKH.Text = "Mã KH:"
        Me.lblMaKH.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblTenKH
        '
        Me.lblTenKH.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTenKH.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblTenKH.AppearanceItemCaption.Options.UseFont = True
        Me.lblTenKH.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblTenKH.Control = Me.txtTenKH
        Me.lblTenKH.CustomizationFormText = "LayoutControlItem2"
        Me.lblTenKH.Location = New System.Drawing.Point(289, 0)
        Me.lblTenKH.Name = "lblTenKH"
        Me.lblTenKH.Size = New System.Drawing.Size(464, 24)
        Me.lblTenKH.Text = "Tên khách hàng:"
        Me.lblTenKH.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblDienthoai
        '
        Me.lblDienthoai.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDienthoai.AppearanceItemCaption.Options.UseFont = True
        Me.lblDienthoai.Control = Me.txtDienThoai
        Me.lblDienthoai.CustomizationFormText = "Điện thoại:"
        Me.lblDienthoai.Location = New System.Drawing.Point(0, 48)
        Me.lblDienthoai.Name = "lblDienthoai"
        Me.lblDienthoai.Size = New System.Drawing.Size(290, 24)
        Me.lblDienthoai.Text = "Điện thoại:"
        Me.lblDienthoai.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblFax
        '
        Me.lblFax.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblFax.AppearanceItemCaption.Options.UseFont = True
        Me.lblFax.Control = Me.txtFax
        Me.lblFax.CustomizationFormText = "Fax:"
        Me.lblFax.Location = New System.Drawing.Point(290, 48)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(254, 24)
        Me.lblFax.Text = "Fax:"
        Me.lblFax.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblDiachi
        '
        Me.lblDiachi.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDiachi.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDiachi.AppearanceItemCaption.Options.UseFont = True
        Me.lblDiachi.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDiachi.Control = Me.txtDiaChi
        Me.lblDiachi.CustomizationFormText = "Địa chỉ:"
        Me.lblDiachi.Location = New System.Drawing.Point(0, 24)
        Me.lblDiachi.Name = "lblDiachi"
        Me.lblDiachi.Size = New System.Drawing.Size(753, 24)
        Me.lblDiachi.Text = "Địa chỉ:"
        Me.lblDiachi.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblMail
        '
        Me.lblMail.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblMail.AppearanceItemCaption.Options.UseFont = True
        Me.lblMail.Control = Me.txtMail
        Me.lblMail.CustomizationFormText = "Mail:"
        Me.lblMail.Location = New System.Drawing.Point(544, 48)
        Me.lblMail.Name = "lblMail"
        Me.lblMail.Size = New System.Drawing.Size(209, 24)
        Me.lblMail.Text = "Email:"
        Me.lblMail.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblMST
        '
        Me.lblMST.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblMST.AppearanceItemCaption.Options.UseFont = True
        Me.lblMST.Control = Me.txtMST
        Me.lblMST.CustomizationFormText = "MST:"
        Me.lblMST.Location = New System.Drawing.Point(0, 72)
        Me.lblMST.Name = "lblMST"
        Me.lblMST.Size = New System.Drawing.Size(290, 24)
        Me.lblMST.Text = "MST:"
        Me.lblMST.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblSTK
        '
        Me.lblSTK.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblSTK.AppearanceItemCaption.Options.UseFont = True
        Me.lblSTK.Control = Me.txtSoTK
        Me.lblSTK.CustomizationFormText = "Số TK:"
        Me.lblSTK.Location = New System.Drawing.Point(290, 72)
        Me.lblSTK.Name = "lblSTK"
        Me.lblSTK.Size = New System.Drawing.Size(254, 24)
        Me.lblSTK.Text = "Số TK:"
        Me.lblSTK.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblChuTK
        '
        Me.lblChuTK.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblChuTK.AppearanceItemCaption.Options.UseFont = True
        Me.lblChuTK.Control = Me.txtChuTK
        Me.lblChuTK.CustomizationFormText = "Chủ TK:"
        Me.lblChuTK.Location = New System.Drawing.Point(544, 72)
        Me.lblChuTK.Name = "lblChuTK"
        Me.lblChuTK.Size = New System.Drawing.Size(209, 24)
        Me.lblChuTK.Text = "Chủ TK:"
        Me.lblChuTK.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblNganHang
        '
        Me.lblNganHang.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNganHang.AppearanceItemCaption.Options.UseFont = True
        Me.lblNganHang.Control = Me.txtNganHang
        Me.lblNganHang.CustomizationFormText = "Ngân hàng:"
        Me.lblNganHang.Location = New System.Drawing.Point(0, 96)
        Me.lblNganHang.Name = "lblNganHang"
        Me.lblNganHang.Size = New System.Drawing.Size(666, 27)
        Me.lblNganHang.Text = "Ngân hàng:"
        Me.lblNganHang.TextSize = New System.Drawing.Size(93, 14)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.chkMacDinh
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(666, 96)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(87, 27)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmdImport)
        Me.PanelControl1.Controls.Add(Me.cmdInDS)
        Me.PanelControl1.Controls.Add(Me.cmdChon)
        Me.PanelControl1.Controls.Add(Me.cmdDongLai)
        Me.PanelControl1.Controls.Add(Me.cmdSua)
        Me.PanelControl1.Controls.Add(Me.cmdXoa)
        Me.PanelControl1.Controls.Add(Me.cmdBoQua)
        Me.PanelControl1.Controls.Add(Me.cmdLuu)
        Me.PanelControl1.Controls.Add(Me.cmdMoi)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 133)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(763, 36)
        Me.PanelControl1.TabIndex = 1
        '
        'cmdImport
        '
        Me.cmdImport.DropDownArrowStyle = CType(3, DevExpress.XtraEditors.DropDownArrowStyle)
        Me.cmdImport.DropDownControl = Me.PopupMenu1
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.ImageLocation = CType(1, DevExpress.XtraEditors.ImageLocation)
        Me.cmdImport.Location = New System.Drawing.Point(460, 5)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(87, 23)
        Me.cmdImport.TabIndex = 18
        Me.cmdImport.Text = "Import"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnImport), New DevExpress.XtraBars.LinkPersistInfo(Me.mnMauchuan)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'mnImport
        '
        Me.mnImport.Caption = "Import dữ liệu"
        Me.mnImport.Id = 0
        Me.mnImport.Name = "mnImport"
        '
        'mnMauchuan
        '
        Me.mnMauchuan.Caption = "Mẫu chuẩn"
        Me.mnMauchuan.Id = 1
        Me.mnMauchuan.Name = "mnMauchuan"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnImport, Me.mnMauchuan})
        Me.BarManager1.MaxItemId = 2
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(763, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 475)
        Me.barDockControlBottom.Size = New System.Drawing.Size(763, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 475)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(763, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 475)
        '
        'cmdInDS
        '
        Me.cmdInDS.AutoSize = True
        Me.cmdInDS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdInDS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdInDS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdInDS.Image = CType(resources.GetObject("cmdInDS.Image"), System.Drawing.Image)
        Me.cmdInDS.Location = New System.Drawing.Point(356, 5)
        Me.cmdInDS.Name = "cmdInDS"
        Me.cmdInDS.Size = New System.Drawing.Size(103, 24)
        Me.cmdInDS.TabIndex = 16
        Me.cmdInDS.Text = "In danh sách"
        Me.cmdInDS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdInDS.UseVisualStyleBackColor = True
        '
        'cmdChon
        '
        Me.cmdChon.AutoSize = True
        Me.cmdChon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdChon.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdChon.Image = CType(resources.GetObject("cmdChon.Image"), System.Drawing.Image)
        Me.cmdChon.Location = New System.Drawing.Point(289, 5)
        Me.cmdChon.Name = "cmdChon"
        Me.cmdChon.Size = New System.Drawing.Size(61, 24)
        Me.cmdChon.TabIndex = 16
        Me.cmdChon.Text = "Chọn"
        Me.cmdChon.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdChon.UseVisualStyleBackColor = True
        '
        'cmdDongLai
        '
        Me.cmdDongLai.AutoSize = True
        Me.cmdDongLai.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDongLai.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDongLai.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdDongLai.Image = CType(resources.GetObject("cmdDongLai.Image"), System.Drawing.Image)
        Me.cmdDongLai.Location = New System.Drawing.Point(544, 5)
        Me.cmdDongLai.Name = "cmdDongLai"
        Me.cmdDongLai.Size = New System.Drawing.Size(66, 24)
        Me.cmdDongLai.TabIndex = 17
        Me.cmdDongLai.Text = "Thoát"
        Me.cmdDongLai.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDongLai.UseVisualStyleBackColor = True
        '
        'cmdSua
        '
        Me.cmdSua.AutoSize = True
        Me.cmdSua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdSua.Image = CType(resources.GetObject("cmdSua.Image"), System.Drawing.Image)
        Me.cmdSua.Location = New System.Drawing.Point(229, 5)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(54, 24)
        Me.cmdSua.TabIndex = 15
        Me.cmdSua.Text = "Sửa"
        Me.cmdSua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSua.UseVisualStyleBackColor = True
        '
        'cmdXoa
        '
        Me.cmdXoa.AutoSize = True
        Me.cmdXoa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXoa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXoa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXoa.Image = CType(resources.GetObject("cmdXoa.Image"), System.Drawing.Image)
        Me.cmdXoa.Location = New System.Drawing.Point(177, 5)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(53, 24)
        Me.cmdXoa.TabIndex = 14
        Me.cmdXoa.Text = "Xóa"
        Me.cmdXoa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXoa.UseVisualStyleBackColor = True
        '
        'cmdBoQua
        '
        Me.cmdBoQua.AutoSize = True
        Me.cmdBoQua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdBoQua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdBoQua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdBoQua.Image = CType(resources.GetObject("cmdBoQua.Image"), System.Drawing.Image)
        Me.cmdBoQua.Location = New System.Drawing.Point(107, 5)
        Me.cmdBoQua.Name = "cmdBoQua"
        Me.cmdBoQua.Size = New System.Drawing.Size(71, 24)
        Me.cmdBoQua.TabIndex = 13
        Me.cmdBoQua.Text = "Bỏ qua"
        Me.cmdBoQua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBoQua.UseVisualStyleBackColor = True
        '
        'cmdLuu
        '
        Me.cmdLuu.AutoSize = True
        Me.cmdLuu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdLuu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdLuu.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdLuu.Image = CType(resources.GetObject("cmdLuu.Image"), System.Drawing.Image)
        Me.cmdLuu.Location = New System.Drawing.Point(54, 5)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(54, 24)
        Me.cmdLuu.TabIndex = 12
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'cmdMoi
        '
        Me.cmdMoi.AutoSize = True
        Me.cmdMoi.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdMoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMoi.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdMoi.Image = CType(resources.GetObject("cmdMoi.Image"), System.Drawing.Image)
        Me.cmdMoi.Location = New System.Drawing.Point(4, 5)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(51, 24)
        Me.cmdMoi.TabIndex = 1
        Me.cmdMoi.Text = "Mới"
        Me.cmdMoi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMoi.UseVisualStyleBackColor = True
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.EmbeddedNavigator.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.gv1.EmbeddedNavigator.Appearance.Options.UseFont = True
        Me.gv1.Location = New System.Drawing.Point(0, 169)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(763, 306)
        Me.gv1.TabIndex = 0
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView1.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.OddRow.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView1.ColumnPanelRowHeight = 25
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.GroupPanelText = "Danh sách nhà cung cấp"
        Me.GridView1.IndicatorWidth = 30
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LayoutControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(763, 133)
        Me.PanelControl2.TabIndex = 17
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmKhachHang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 475)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmKhachHang"
        Me.Text = "Khách hàng"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkMacDinh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNganHang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChuTK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoTK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiaChi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDienThoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMaKH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTenKH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDienthoai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiachi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSTK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChuTK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNganHang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
