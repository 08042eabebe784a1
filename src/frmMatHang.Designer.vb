Partial Class frmMatHang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridFormatRule1 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleColorScale1 As DevExpress.XtraEditors.FormatConditionRule2ColorScale = New DevExpress.XtraEditors.FormatConditionRule2ColorScale()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMatHang))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtBH = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenNuocSX = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaNuocSX = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenNSX = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaNSX = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenLoai = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaLoai = New DevExpress.XtraEditors.TextEdit()
        Me.txtSNCB = New DevExpress.XtraEditors.TextEdit()
        Me.txtSLCB = New DevExpress.XtraEditors.TextEdit()
        Me.txtGiaBanRa = New DevExpress.XtraEditors.TextEdit()
        Me.txtGiaMuaVao = New DevExpress.XtraEditors.TextEdit()
        Me.txtDVT = New DevExpress.XtraEditors.TextEdit()
        Me.txtHoatChat = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenMH = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaMH = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblMaMH = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTenMH = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblHoatChat = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDVT = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblMaNSX = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblMaNuocSX = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTenNuocSX = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblGiaMua = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblGiaBanRa = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblMaLoai = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTenLoai = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTenNSX = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSLCB = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSNCB = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblBH = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdImport = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnImport = New DevExpress.XtraBars.BarButtonItem()
        Me.mnMauchuan = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.mnImport1 = New DevExpress.XtraBars.BarButtonItem()
        Me.rdoDichvu = New System.Windows.Forms.RadioButton()
        Me.rdoNgoaikho = New System.Windows.Forms.RadioButton()
        Me.rdoTrongkho = New System.Windows.Forms.RadioButton()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdInDS = New System.Windows.Forms.Button()
        Me.cmdChon = New System.Windows.Forms.Button()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoQua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenNuocSX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaNuocSX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenNSX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaNSX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSNCB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSLCB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGiaBanRa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGiaMuaVao.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoatChat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMaMH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTenMH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHoatChat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDVT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMaNSX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMaNuocSX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTenNuocSX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGiaMua, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGiaBanRa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMaLoai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTenLoai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTenNSX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSLCB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSNCB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.txtBH)
        Me.LayoutControl1.Controls.Add(Me.txtTenNuocSX)
        Me.LayoutControl1.Controls.Add(Me.txtMaNuocSX)
        Me.LayoutControl1.Controls.Add(Me.txtTenNSX)
        Me.LayoutControl1.Controls.Add(Me.txtMaNSX)
        Me.LayoutControl1.Controls.Add(Me.txtTenLoai)
        Me.LayoutControl1.Controls.Add(Me.txtMaLoai)
        Me.LayoutControl1.Controls.Add(Me.txtSNCB)
        Me.LayoutControl1.Controls.Add(Me.txtSLCB)
        Me.LayoutControl1.Controls.Add(Me.txtGiaBanRa)
        Me.LayoutControl1.Controls.Add(Me.txtGiaMuaVao)
        Me.LayoutControl1.Controls.Add(Me.txtDVT)
        Me.LayoutControl1.Controls.Add(Me.txtHoatChat)
        Me.LayoutControl1.Controls.Add(Me.txtTenMH)
        Me.LayoutControl1.Controls.Add(Me.txtMaMH)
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
        Me.LayoutControl1.Size = New System.Drawing.Size(1192, 115)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtBH
        '
        Me.txtBH.Location = New System.Drawing.Point(588, 79)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtBH.Properties.Appearance.Options.UseFont = True
        Me.txtBH.Properties.Mask.EditMask = "n0"
        Me.txtBH.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtBH.Properties.MaxLength = 3
        Me.txtBH.Size = New System.Drawing.Size(133, 20)
        Me.txtBH.StyleController = Me.LayoutControl1
        Me.txtBH.TabIndex = 23
        '
        'txtTenNuocSX
        '
        Me.txtTenNuocSX.Enabled = False
        Me.txtTenNuocSX.Location = New System.Drawing.Point(239, 79)
        Me.txtTenNuocSX.Name = "txtTenNuocSX"
        Me.txtTenNuocSX.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenNuocSX.Properties.Appearance.Options.UseFont = True
        Me.txtTenNuocSX.Properties.MaxLength = 5
        Me.txtTenNuocSX.Size = New System.Drawing.Size(249, 20)
        Me.txtTenNuocSX.StyleController = Me.LayoutControl1
        Me.txtTenNuocSX.TabIndex = 20
        '
        'txtMaNuocSX
        '
        Me.txtMaNuocSX.Location = New System.Drawing.Point(103, 79)
        Me.txtMaNuocSX.Name = "txtMaNuocSX"
        Me.txtMaNuocSX.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaNuocSX.Properties.Appearance.Options.UseFont = True
        Me.txtMaNuocSX.Properties.MaxLength = 5
        Me.txtMaNuocSX.Size = New System.Drawing.Size(132, 20)
        Me.txtMaNuocSX.StyleController = Me.LayoutControl1
        Me.txtMaNuocSX.TabIndex = 19
        '
        'txtTenNSX
        '
        Me.txtTenNSX.Enabled = False
        Me.txtTenNSX.Location = New System.Drawing.Point(239, 55)
        Me.txtTenNSX.Name = "txtTenNSX"
        Me.txtTenNSX.Properties.MaxLength = 100
        Me.txtTenNSX.Size = New System.Drawing.Size(946, 20)
        Me.txtTenNSX.StyleController = Me.LayoutControl1
        Me.txtTenNSX.TabIndex = 18
        '
        'txtMaNSX
        '
        Me.txtMaNSX.Location = New System.Drawing.Point(103, 55)
        Me.txtMaNSX.Name = "txtMaNSX"
        Me.txtMaNSX.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaNSX.Properties.Appearance.Options.UseFont = True
        Me.txtMaNSX.Properties.MaxLength = 5
        Me.txtMaNSX.Size = New System.Drawing.Size(132, 20)
        Me.txtMaNSX.StyleController = Me.LayoutControl1
        Me.txtMaNSX.TabIndex = 17
        '
        'txtTenLoai
        '
        Me.txtTenLoai.Enabled = False
        Me.txtTenLoai.Location = New System.Drawing.Point(993, 31)
        Me.txtTenLoai.Name = "txtTenLoai"
        Me.txtTenLoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenLoai.Properties.Appearance.Options.UseFont = True
        Me.txtTenLoai.Properties.MaxLength = 100
        Me.txtTenLoai.Size = New System.Drawing.Size(192, 20)
        Me.txtTenLoai.StyleController = Me.LayoutControl1
        Me.txtTenLoai.TabIndex = 16
        '
        'txtMaLoai
        '
        Me.txtMaLoai.Location = New System.Drawing.Point(857, 31)
        Me.txtMaLoai.Name = "txtMaLoai"
        Me.txtMaLoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaLoai.Properties.Appearance.Options.UseFont = True
        Me.txtMaLoai.Properties.MaxLength = 5
        Me.txtMaLoai.Size = New System.Drawing.Size(132, 20)
        Me.txtMaLoai.StyleController = Me.LayoutControl1
        Me.txtMaLoai.TabIndex = 15
        '
        'txtSNCB
        '
        Me.txtSNCB.Location = New System.Drawing.Point(1052, 79)
        Me.txtSNCB.Name = "txtSNCB"
        Me.txtSNCB.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSNCB.Properties.Appearance.Options.UseFont = True
        Me.txtSNCB.Properties.Mask.EditMask = "n0"
        Me.txtSNCB.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSNCB.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSNCB.Properties.MaxLength = 5
        Me.txtSNCB.Size = New System.Drawing.Size(133, 20)
        Me.txtSNCB.StyleController = Me.LayoutControl1
        Me.txtSNCB.TabIndex = 22
        '
        'txtSLCB
        '
        Me.txtSLCB.Location = New System.Drawing.Point(821, 79)
        Me.txtSLCB.Name = "txtSLCB"
        Me.txtSLCB.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSLCB.Properties.Appearance.Options.UseFont = True
        Me.txtSLCB.Properties.Mask.EditMask = "n0"
        Me.txtSLCB.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSLCB.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSLCB.Properties.MaxLength = 5
        Me.txtSLCB.Size = New System.Drawing.Size(131, 20)
        Me.txtSLCB.StyleController = Me.LayoutControl1
        Me.txtSLCB.TabIndex = 21
        '
        'txtGiaBanRa
        '
        Me.txtGiaBanRa.Location = New System.Drawing.Point(606, 31)
        Me.txtGiaBanRa.Name = "txtGiaBanRa"
        Me.txtGiaBanRa.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtGiaBanRa.Properties.Appearance.Options.UseFont = True
        Me.txtGiaBanRa.Properties.Mask.EditMask = "n0"
        Me.txtGiaBanRa.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtGiaBanRa.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtGiaBanRa.Properties.MaxLength = 10
        Me.txtGiaBanRa.Size = New System.Drawing.Size(151, 20)
        Me.txtGiaBanRa.StyleController = Me.LayoutControl1
        Me.txtGiaBanRa.TabIndex = 9
        '
        'txtGiaMuaVao
        '
        Me.txtGiaMuaVao.Location = New System.Drawing.Point(335, 31)
        Me.txtGiaMuaVao.Name = "txtGiaMuaVao"
        Me.txtGiaMuaVao.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtGiaMuaVao.Properties.Appearance.Options.UseFont = True
        Me.txtGiaMuaVao.Properties.Mask.EditMask = "n0"
        Me.txtGiaMuaVao.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtGiaMuaVao.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtGiaMuaVao.Properties.MaxLength = 10
        Me.txtGiaMuaVao.Size = New System.Drawing.Size(171, 20)
        Me.txtGiaMuaVao.StyleController = Me.LayoutControl1
        Me.txtGiaMuaVao.TabIndex = 8
        '
        'txtDVT
        '
        Me.txtDVT.Location = New System.Drawing.Point(103, 31)
        Me.txtDVT.Name = "txtDVT"
        Me.txtDVT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDVT.Properties.Appearance.Options.UseFont = True
        Me.txtDVT.Properties.MaxLength = 10
        Me.txtDVT.Size = New System.Drawing.Size(132, 20)
        Me.txtDVT.StyleController = Me.LayoutControl1
        Me.txtDVT.TabIndex = 5
        '
        'txtHoatChat
        '
        Me.txtHoatChat.Location = New System.Drawing.Point(857, 7)
        Me.txtHoatChat.Name = "txtHoatChat"
        Me.txtHoatChat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtHoatChat.Properties.Appearance.Options.UseFont = True
        Me.txtHoatChat.Properties.MaxLength = 100
        Me.txtHoatChat.Size = New System.Drawing.Size(328, 20)
        Me.txtHoatChat.StyleController = Me.LayoutControl1
        Me.txtHoatChat.TabIndex = 4
        '
        'txtTenMH
        '
        Me.txtTenMH.Location = New System.Drawing.Point(335, 7)
        Me.txtTenMH.Name = "txtTenMH"
        Me.txtTenMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenMH.Properties.Appearance.Options.UseFont = True
        Me.txtTenMH.Properties.MaxLength = 100
        Me.txtTenMH.Size = New System.Drawing.Size(422, 20)
        Me.txtTenMH.StyleController = Me.LayoutControl1
        Me.txtTenMH.TabIndex = 3
        '
        'txtMaMH
        '
        Me.txtMaMH.Location = New System.Drawing.Point(103, 7)
        Me.txtMaMH.Name = "txtMaMH"
        Me.txtMaMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaMH.Properties.Appearance.Options.UseFont = True
        Me.txtMaMH.Properties.MaxLength = 5
        Me.txtMaMH.Size = New System.Drawing.Size(132, 20)
        Me.txtMaMH.StyleController = Me.LayoutControl1
        Me.txtMaMH.TabIndex = 2
        '
        'Root
        '
        Me.Root.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Root.AppearanceItemCaption.Options.UseFont = True
        Me.Root.CustomizationFormText = "Root"
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblMaMH, Me.lblTenMH, Me.lblHoatChat, Me.lblDVT, Me.lblMaNSX, Me.lblMaNuocSX, Me.lblTenNuocSX, Me.lblGiaMua, Me.lblGiaBanRa, Me.lblMaLoai, Me.lblTenLoai, Me.lblTenNSX, Me.lblSLCB, Me.lblSNCB, Me.lblBH})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.Root.Size = New System.Drawing.Size(1192, 115)
        Me.Root.Text = "Root"
        Me.Root.TextVisible = False
        '
        'lblMaMH
        '
        Me.lblMaMH.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblMaMH.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblMaMH.Control = Me.txtMaMH
        Me.lblMaMH.CustomizationFormText = "Mã mặt hàng:"
        Me.lblMaMH.Location = New System.Drawing.Point(0, 0)
        Me.lblMaMH.Name = "lblMaMH"
        Me.lblMaMH.Size = New System.Drawing.Size(232, 24)
        Me.lblMaMH.Text = "Mã mặt hàng:"
        Me.lblMaMH.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblTenMH
        '
        Me.lblTenMH.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblTenMH.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblTenMH.Control = Me.txtTenMH
        Me.lblTenMH.CustomizationFormText = "Tên mặt hàng:"
        Me.lblTenMH.Location = New System.Drawing.Point(232, 0)
        Me.lblTenMH.Name = "lblTenMH"
        Me.lblTenMH.Size = New System.Drawing.Size(522, 24)
        Me.lblTenMH.Text = "Tên mặt hàng:"
        Me.lblTenMH.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblHoatChat
        '
        Me.lblHoatChat.Control = Me.txtHoatChat
        Me.lblHoatChat.CustomizationFormText = "Hoạt chất:"
        Me.lblHoatChat.Location = New System.Drawing.Point(754, 0)
        Me.lblHoatChat.Name = "lblHoatChat"
        Me.lblHoatChat.Size = New System.Drawing.Size(428, 24)
        Me.lblHoatChat.Text = "Hoạt chất/TSKT:"
        Me.lblHoatChat.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblDVT
        '
        Me.lblDVT.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDVT.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDVT.Control = Me.txtDVT
        Me.lblDVT.CustomizationFormText = "ĐVT(Sĩ):"
        Me.lblDVT.Location = New System.Drawing.Point(0, 24)
        Me.lblDVT.Name = "lblDVT"
        Me.lblDVT.Size = New System.Drawing.Size(232, 24)
        Me.lblDVT.Text = "Đơn vị tính:"
        Me.lblDVT.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblMaNSX
        '
        Me.lblMaNSX.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblMaNSX.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblMaNSX.Control = Me.txtMaNSX
        Me.lblMaNSX.CustomizationFormText = "Mã nhà sản xuất:"
        Me.lblMaNSX.Location = New System.Drawing.Point(0, 48)
        Me.lblMaNSX.Name = "lblMaNSX"
        Me.lblMaNSX.Size = New System.Drawing.Size(232, 24)
        Me.lblMaNSX.Text = "Nhà sản xuất:"
        Me.lblMaNSX.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblMaNuocSX
        '
        Me.lblMaNuocSX.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblMaNuocSX.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblMaNuocSX.Control = Me.txtMaNuocSX
        Me.lblMaNuocSX.CustomizationFormText = "LayoutControlItem1"
        Me.lblMaNuocSX.Location = New System.Drawing.Point(0, 72)
        Me.lblMaNuocSX.Name = "lblMaNuocSX"
        Me.lblMaNuocSX.Size = New System.Drawing.Size(232, 33)
        Me.lblMaNuocSX.Text = "Nước sản xuất:"
        Me.lblMaNuocSX.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblTenNuocSX
        '
        Me.lblTenNuocSX.Control = Me.txtTenNuocSX
        Me.lblTenNuocSX.CustomizationFormText = "Tên nước sản xuất:"
        Me.lblTenNuocSX.Location = New System.Drawing.Point(232, 72)
        Me.lblTenNuocSX.Name = "lblTenNuocSX"
        Me.lblTenNuocSX.Size = New System.Drawing.Size(253, 33)
        Me.lblTenNuocSX.Text = "Tên nước sản xuất:"
        Me.lblTenNuocSX.TextSize = New System.Drawing.Size(0, 0)
        Me.lblTenNuocSX.TextVisible = False
        '
        'lblGiaMua
        '
        Me.lblGiaMua.Control = Me.txtGiaMuaVao
        Me.lblGiaMua.CustomizationFormText = "Giá nhập(sĩ):"
        Me.lblGiaMua.Location = New System.Drawing.Point(232, 24)
        Me.lblGiaMua.Name = "lblGiaMua"
        Me.lblGiaMua.Size = New System.Drawing.Size(271, 24)
        Me.lblGiaMua.Text = "Giá mua vào:"
        Me.lblGiaMua.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblGiaBanRa
        '
        Me.lblGiaBanRa.Control = Me.txtGiaBanRa
        Me.lblGiaBanRa.CustomizationFormText = "Giá nhập(lẻ):"
        Me.lblGiaBanRa.Location = New System.Drawing.Point(503, 24)
        Me.lblGiaBanRa.Name = "lblGiaBanRa"
        Me.lblGiaBanRa.Size = New System.Drawing.Size(251, 24)
        Me.lblGiaBanRa.Text = "Giá bán ra:"
        Me.lblGiaBanRa.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblMaLoai
        '
        Me.lblMaLoai.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblMaLoai.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblMaLoai.Control = Me.txtMaLoai
        Me.lblMaLoai.CustomizationFormText = "Loại/nhóm:"
        Me.lblMaLoai.Location = New System.Drawing.Point(754, 24)
        Me.lblMaLoai.Name = "lblMaLoai"
        Me.lblMaLoai.Size = New System.Drawing.Size(232, 24)
        Me.lblMaLoai.Text = "Loại hàng:"
        Me.lblMaLoai.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblTenLoai
        '
        Me.lblTenLoai.Control = Me.txtTenLoai
        Me.lblTenLoai.CustomizationFormText = "Tên loại/nhóm:"
        Me.lblTenLoai.Location = New System.Drawing.Point(986, 24)
        Me.lblTenLoai.Name = "lblTenLoai"
        Me.lblTenLoai.Size = New System.Drawing.Size(196, 24)
        Me.lblTenLoai.Text = "Tên loại/nhóm:"
        Me.lblTenLoai.TextSize = New System.Drawing.Size(0, 0)
        Me.lblTenLoai.TextVisible = False
        '
        'lblTenNSX
        '
        Me.lblTenNSX.Control = Me.txtTenNSX
        Me.lblTenNSX.CustomizationFormText = "Tên nhà sản suất:"
        Me.lblTenNSX.Location = New System.Drawing.Point(232, 48)
        Me.lblTenNSX.Name = "lblTenNSX"
        Me.lblTenNSX.Size = New System.Drawing.Size(950, 24)
        Me.lblTenNSX.Text = "Tên nhà sản suất:"
        Me.lblTenNSX.TextSize = New System.Drawing.Size(0, 0)
        Me.lblTenNSX.TextVisible = False
        '
        'lblSLCB
        '
        Me.lblSLCB.Control = Me.txtSLCB
        Me.lblSLCB.CustomizationFormText = "SLCB kho:"
        Me.lblSLCB.Location = New System.Drawing.Point(718, 72)
        Me.lblSLCB.Name = "lblSLCB"
        Me.lblSLCB.Size = New System.Drawing.Size(231, 33)
        Me.lblSLCB.Text = "SLCB kho:"
        Me.lblSLCB.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblSNCB
        '
        Me.lblSNCB.Control = Me.txtSNCB
        Me.lblSNCB.CustomizationFormText = "SNCB hạn dùng:"
        Me.lblSNCB.Location = New System.Drawing.Point(949, 72)
        Me.lblSNCB.Name = "lblSNCB"
        Me.lblSNCB.Size = New System.Drawing.Size(233, 33)
        Me.lblSNCB.Text = "SNCB hạn dùng:"
        Me.lblSNCB.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblBH
        '
        Me.lblBH.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblBH.AppearanceItemCaption.Options.UseFont = True
        Me.lblBH.Control = Me.txtBH
        Me.lblBH.CustomizationFormText = "BH (tháng):"
        Me.lblBH.Location = New System.Drawing.Point(485, 72)
        Me.lblBH.Name = "lblBH"
        Me.lblBH.Size = New System.Drawing.Size(233, 33)
        Me.lblBH.Text = "BH (tháng):"
        Me.lblBH.TextSize = New System.Drawing.Size(93, 14)
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LayoutControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1196, 119)
        Me.PanelControl1.TabIndex = 2
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.cmdImport)
        Me.PanelControl2.Controls.Add(Me.rdoDichvu)
        Me.PanelControl2.Controls.Add(Me.rdoNgoaikho)
        Me.PanelControl2.Controls.Add(Me.rdoTrongkho)
        Me.PanelControl2.Controls.Add(Me.cmdThoat)
        Me.PanelControl2.Controls.Add(Me.cmdInDS)
        Me.PanelControl2.Controls.Add(Me.cmdChon)
        Me.PanelControl2.Controls.Add(Me.cmdSua)
        Me.PanelControl2.Controls.Add(Me.cmdXoa)
        Me.PanelControl2.Controls.Add(Me.cmdBoQua)
        Me.PanelControl2.Controls.Add(Me.cmdLuu)
        Me.PanelControl2.Controls.Add(Me.cmdMoi)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 119)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1196, 39)
        Me.PanelControl2.TabIndex = 3
        '
        'cmdImport
        '
        Me.cmdImport.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.cmdImport.DropDownControl = Me.PopupMenu1
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdImport.Location = New System.Drawing.Point(543, 6)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(83, 30)
        Me.cmdImport.TabIndex = 29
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
        Me.mnImport.Id = 2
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnImport1, Me.mnMauchuan, Me.mnImport})
        Me.BarManager1.MaxItemId = 3
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1196, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 701)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1196, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 701)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1196, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 701)
        '
        'mnImport1
        '
        Me.mnImport1.Caption = "Import dữ liệu"
        Me.mnImport1.Id = 0
        Me.mnImport1.Name = "mnImport1"
        '
        'rdoDichvu
        '
        Me.rdoDichvu.AutoSize = True
        Me.rdoDichvu.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoDichvu.Location = New System.Drawing.Point(895, 12)
        Me.rdoDichvu.Name = "rdoDichvu"
        Me.rdoDichvu.Size = New System.Drawing.Size(65, 18)
        Me.rdoDichvu.TabIndex = 29
        Me.rdoDichvu.Text = "Dịch vụ"
        Me.rdoDichvu.UseVisualStyleBackColor = True
        '
        'rdoNgoaikho
        '
        Me.rdoNgoaikho.AutoSize = True
        Me.rdoNgoaikho.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoNgoaikho.Location = New System.Drawing.Point(809, 12)
        Me.rdoNgoaikho.Name = "rdoNgoaikho"
        Me.rdoNgoaikho.Size = New System.Drawing.Size(79, 18)
        Me.rdoNgoaikho.TabIndex = 29
        Me.rdoNgoaikho.Text = "Ngoài kho"
        Me.rdoNgoaikho.UseVisualStyleBackColor = True
        '
        'rdoTrongkho
        '
        Me.rdoTrongkho.AutoSize = True
        Me.rdoTrongkho.Checked = True
        Me.rdoTrongkho.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoTrongkho.Location = New System.Drawing.Point(720, 12)
        Me.rdoTrongkho.Name = "rdoTrongkho"
        Me.rdoTrongkho.Size = New System.Drawing.Size(82, 18)
        Me.rdoTrongkho.TabIndex = 29
        Me.rdoTrongkho.TabStop = True
        Me.rdoTrongkho.Text = "Trong kho"
        Me.rdoTrongkho.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdThoat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdThoat.Location = New System.Drawing.Point(632, 6)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(75, 30)
        Me.cmdThoat.TabIndex = 30
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdInDS
        '
        Me.cmdInDS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdInDS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdInDS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdInDS.Image = CType(resources.GetObject("cmdInDS.Image"), System.Drawing.Image)
        Me.cmdInDS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdInDS.Location = New System.Drawing.Point(451, 6)
        Me.cmdInDS.Name = "cmdInDS"
        Me.cmdInDS.Size = New System.Drawing.Size(75, 30)
        Me.cmdInDS.TabIndex = 28
        Me.cmdInDS.Text = "In DS"
        Me.cmdInDS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdInDS.UseVisualStyleBackColor = True
        '
        'cmdChon
        '
        Me.cmdChon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdChon.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdChon.Image = CType(resources.GetObject("cmdChon.Image"), System.Drawing.Image)
        Me.cmdChon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdChon.Location = New System.Drawing.Point(380, 6)
        Me.cmdChon.Name = "cmdChon"
        Me.cmdChon.Size = New System.Drawing.Size(66, 30)
        Me.cmdChon.TabIndex = 27
        Me.cmdChon.Text = "Chọn"
        Me.cmdChon.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdChon.UseVisualStyleBackColor = True
        '
        'cmdSua
        '
        Me.cmdSua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdSua.Image = CType(resources.GetObject("cmdSua.Image"), System.Drawing.Image)
        Me.cmdSua.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSua.Location = New System.Drawing.Point(315, 6)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(62, 30)
        Me.cmdSua.TabIndex = 26
        Me.cmdSua.Text = "Sửa"
        Me.cmdSua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSua.UseVisualStyleBackColor = True
        '
        'cmdXoa
        '
        Me.cmdXoa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXoa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXoa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXoa.Image = CType(resources.GetObject("cmdXoa.Image"), System.Drawing.Image)
        Me.cmdXoa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdXoa.Location = New System.Drawing.Point(252, 6)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(58, 30)
        Me.cmdXoa.TabIndex = 25
        Me.cmdXoa.Text = "Xóa"
        Me.cmdXoa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXoa.UseVisualStyleBackColor = True
        '
        'cmdBoQua
        '
        Me.cmdBoQua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdBoQua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdBoQua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdBoQua.Image = CType(resources.GetObject("cmdBoQua.Image"), System.Drawing.Image)
        Me.cmdBoQua.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBoQua.Location = New System.Drawing.Point(172, 6)
        Me.cmdBoQua.Name = "cmdBoQua"
        Me.cmdBoQua.Size = New System.Drawing.Size(78, 30)
        Me.cmdBoQua.TabIndex = 24
        Me.cmdBoQua.Text = "Bỏ qua"
        Me.cmdBoQua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBoQua.UseVisualStyleBackColor = True
        '
        'cmdLuu
        '
        Me.cmdLuu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdLuu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdLuu.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdLuu.Image = CType(resources.GetObject("cmdLuu.Image"), System.Drawing.Image)
        Me.cmdLuu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdLuu.Location = New System.Drawing.Point(106, 6)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(62, 30)
        Me.cmdLuu.TabIndex = 23
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'cmdMoi
        '
        Me.cmdMoi.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdMoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMoi.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdMoi.Image = CType(resources.GetObject("cmdMoi.Image"), System.Drawing.Image)
        Me.cmdMoi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdMoi.Location = New System.Drawing.Point(5, 6)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(96, 30)
        Me.cmdMoi.TabIndex = 1
        Me.cmdMoi.Text = "Thêm mới"
        Me.cmdMoi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMoi.UseVisualStyleBackColor = True
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 158)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv1.Size = New System.Drawing.Size(1196, 543)
        Me.gv1.TabIndex = 0
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView1.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.OddRow.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView1.ColumnPanelRowHeight = 25
        GridFormatRule1.Name = "Formatcolor"
        GridFormatRule1.Rule = FormatConditionRuleColorScale1
        Me.GridView1.FormatRules.Add(GridFormatRule1)
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Import dữ liệu"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'frmMatHang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1196, 701)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMatHang"
        Me.Text = "Mặt hàng"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenNuocSX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaNuocSX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenNSX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaNSX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSNCB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSLCB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGiaBanRa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGiaMuaVao.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHoatChat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMaMH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTenMH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHoatChat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDVT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMaNSX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMaNuocSX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTenNuocSX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGiaMua, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGiaBanRa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMaLoai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTenLoai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTenNSX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSLCB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSNCB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
