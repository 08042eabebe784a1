Partial Class frmHoaDonNhap
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHoaDonNhap))
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtGhichu = New DevExpress.XtraEditors.TextEdit()
        Me.dNgayNhap = New DevExpress.XtraEditors.DateEdit()
        Me.txtID = New DevExpress.XtraEditors.TextEdit()
        Me.txtNguoiBan = New DevExpress.XtraEditors.TextEdit()
        Me.txtSoHD = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenNCC = New DevExpress.XtraEditors.TextEdit()
        Me.dNgayHD = New DevExpress.XtraEditors.DateEdit()
        Me.txtMaNCC = New DevExpress.XtraEditors.TextEdit()
        Me.txtKyHieuHD = New DevExpress.XtraEditors.TextEdit()
        Me.cobHTTT = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtVat = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblKHHD = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNgayHD = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSoHD = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblVat = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblHTTT = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNguoiBan = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDonVi = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNgayNhap = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblGhichu = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.chkKM = New DevExpress.XtraEditors.CheckEdit()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.dDenthang = New DevExpress.XtraEditors.DateEdit()
        Me.dTuthang = New DevExpress.XtraEditors.DateEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblTuThang = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDenThang = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.chkTheoNgayNhap = New DevExpress.XtraEditors.CheckEdit()
        Me.chkThang = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblTT = New DevExpress.XtraEditors.LabelControl()
        Me.lbldvt = New DevExpress.XtraEditors.LabelControl()
        Me.lblSL = New DevExpress.XtraEditors.LabelControl()
        Me.lblDG = New DevExpress.XtraEditors.LabelControl()
        Me.lbltenhang = New DevExpress.XtraEditors.LabelControl()
        Me.lblmaso = New DevExpress.XtraEditors.LabelControl()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtSL = New DevExpress.XtraEditors.TextEdit()
        Me.txtTT = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaMH = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenMH = New DevExpress.XtraEditors.TextEdit()
        Me.txtDVT = New DevExpress.XtraEditors.TextEdit()
        Me.txtDonGia = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.txtTongTienP = New DevExpress.XtraEditors.TextEdit()
        Me.cmdImportPhieu = New System.Windows.Forms.Button()
        Me.txtTienVat = New DevExpress.XtraEditors.TextEdit()
        Me.cmdDong = New System.Windows.Forms.Button()
        Me.lblTienVat = New DevExpress.XtraEditors.LabelControl()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.lblTongTien = New DevExpress.XtraEditors.LabelControl()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoQua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayNhap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayNhap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNguoiBan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenNCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayHD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaNCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKyHieuHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobHTTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKHHD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNgayHD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSoHD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHTTT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNguoiBan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDonVi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNgayNhap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGhichu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.dDenthang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenthang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuthang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuthang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuThang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDenThang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.chkTheoNgayNhap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDonGia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtTongTienP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTienVat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        Me.SuspendLayout()
        'LayoutControl2
        Me.LayoutControl2.Controls.Add(Me.txtGhichu)
        Me.LayoutControl2.Controls.Add(Me.dNgayNhap)
        Me.LayoutControl2.Controls.Add(Me.txtID)
        Me.LayoutControl2.Controls.Add(Me.txtNguoiBan)
        Me.LayoutControl2.Controls.Add(Me.txtSoHD)
        Me.LayoutControl2.Controls.Add(Me.txtTenNCC)
        Me.LayoutControl2.Controls.Add(Me.dNgayHD)
        Me.LayoutControl2.Controls.Add(Me.txtMaNCC)
        Me.LayoutControl2.Controls.Add(Me.txtKyHieuHD)
        Me.LayoutControl2.Controls.Add(Me.cobHTTT)
        Me.LayoutControl2.Controls.Add(Me.txtVat)
        Me.LayoutControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl2.Margin = New System.Windows.Forms.Padding(0)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(382, 205, 738, 350)
        Me.LayoutControl2.OptionsPrint.AppearanceGroupCaption.BackColor = System.Drawing.Color.LightGray
        Me.LayoutControl2.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Tahoma", 10.25!)
        Me.LayoutControl2.OptionsPrint.AppearanceGroupCaption.Options.UseBackColor = True
        Me.LayoutControl2.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.LayoutControl2.OptionsPrint.AppearanceGroupCaption.Options.UseTextOptions = True
        Me.LayoutControl2.OptionsPrint.AppearanceGroupCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LayoutControl2.OptionsPrint.AppearanceGroupCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControl2.OptionsPrint.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControl2.OptionsPrint.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LayoutControl2.OptionsPrint.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControl2.Root = Me.LayoutControlGroup1
        Me.LayoutControl2.Size = New System.Drawing.Size(1099, 89)
        Me.LayoutControl2.TabIndex = 4
        Me.LayoutControl2.Text = "LayoutControl2"
        'txtGhichu
        Me.txtGhichu.Location = New System.Drawing.Point(76, 54)
        Me.txtGhichu.Name = "txtGhichu"
        Me.txtGhichu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtGhichu.Properties.Appearance.Options.UseFont = True
        Me.txtGhichu.Size = New System.Drawing.Size(877, 20)
        Me.txtGhichu.StyleController = Me.LayoutControl2
        Me.txtGhichu.TabIndex = 12
        'dNgayNhap
        Me.dNgayNhap.EditValue = Nothing
        Me.dNgayNhap.Location = New System.Drawing.Point(670, 5)
        Me.dNgayNhap.Name = "dNgayNhap"
        Me.dNgayNhap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayNhap.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayNhap.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgayNhap.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgayNhap.Size = New System.Drawing.Size(114, 20)
        Me.dNgayNhap.StyleController = Me.LayoutControl2
        Me.dNgayNhap.TabIndex = 4
        'txtID
        Me.txtID.Enabled = False
        Me.txtID.Location = New System.Drawing.Point(1028, 54)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(66, 20)
        Me.txtID.StyleController = Me.LayoutControl2
        Me.txtID.TabIndex = 11
        'txtNguoiBan
        Me.txtNguoiBan.Location = New System.Drawing.Point(76, 30)
        Me.txtNguoiBan.Name = "txtNguoiBan"
        Me.txtNguoiBan.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNguoiBan.Properties.Appearance.Options.UseFont = True
        Me.txtNguoiBan.Properties.MaxLength = 50
        Me.txtNguoiBan.Size = New System.Drawing.Size(309, 20)
        Me.txtNguoiBan.StyleController = Me.LayoutControl2
        Me.txtNguoiBan.TabIndex = 7
        'txtSoHD
        Me.txtSoHD.Location = New System.Drawing.Point(76, 5)
        Me.txtSoHD.Name = "txtSoHD"
        Me.txtSoHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSoHD.Properties.Appearance.Options.UseFont = True
        Me.txtSoHD.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSoHD.Properties.MaxLength = 10
        Me.txtSoHD.Size = New System.Drawing.Size(113, 20)
        Me.txtSoHD.StyleController = Me.LayoutControl2
        Me.txtSoHD.TabIndex = 1
        'txtTenNCC
        Me.txtTenNCC.Enabled = False
        Me.txtTenNCC.Location = New System.Drawing.Point(598, 30)
        Me.txtTenNCC.Name = "txtTenNCC"
        Me.txtTenNCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenNCC.Properties.Appearance.Options.UseFont = True
        Me.txtTenNCC.Size = New System.Drawing.Size(496, 20)
        Me.txtTenNCC.StyleController = Me.LayoutControl2
        Me.txtTenNCC.TabIndex = 9
        'dNgayHD
        Me.dNgayHD.EditValue = Nothing
        Me.dNgayHD.Enabled = False
        Me.dNgayHD.Location = New System.Drawing.Point(461, 5)
        Me.dNgayHD.Name = "dNgayHD"
        Me.dNgayHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dNgayHD.Properties.Appearance.Options.UseFont = True
        Me.dNgayHD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayHD.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayHD.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgayHD.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgayHD.Size = New System.Drawing.Size(134, 20)
        Me.dNgayHD.StyleController = Me.LayoutControl2
        Me.dNgayHD.TabIndex = 3
        'txtMaNCC
        Me.txtMaNCC.Location = New System.Drawing.Point(460, 30)
        Me.txtMaNCC.Name = "txtMaNCC"
        Me.txtMaNCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaNCC.Properties.Appearance.Options.UseFont = True
        Me.txtMaNCC.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaNCC.Size = New System.Drawing.Size(134, 20)
        Me.txtMaNCC.StyleController = Me.LayoutControl2
        Me.txtMaNCC.TabIndex = 8
        'txtKyHieuHD
        Me.txtKyHieuHD.Location = New System.Drawing.Point(264, 5)
        Me.txtKyHieuHD.Name = "txtKyHieuHD"
        Me.txtKyHieuHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtKyHieuHD.Properties.Appearance.Options.UseFont = True
        Me.txtKyHieuHD.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKyHieuHD.Properties.MaxLength = 10
        Me.txtKyHieuHD.Size = New System.Drawing.Size(122, 20)
        Me.txtKyHieuHD.StyleController = Me.LayoutControl2
        Me.txtKyHieuHD.TabIndex = 2
        'cobHTTT
        Me.cobHTTT.Location = New System.Drawing.Point(951, 5)
        Me.cobHTTT.Name = "cobHTTT"
        Me.cobHTTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobHTTT.Properties.Appearance.Options.UseFont = True
        Me.cobHTTT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobHTTT.Properties.Items.AddRange(New Object() {"Tiền mặt", "Chuyển khoản", "MT/CK", "Công nợ"})
        Me.cobHTTT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cobHTTT.Size = New System.Drawing.Size(143, 20)
        Me.cobHTTT.StyleController = Me.LayoutControl2
        Me.cobHTTT.TabIndex = 6
        Me.cobHTTT.ToolTip = "Hình thức này dùng để thể hiện trên hóa đơn hoặc các phiếu khi in ra"
        'txtVat
        Me.txtVat.Location = New System.Drawing.Point(816, 5)
        Me.txtVat.Name = "txtVat"
        Me.txtVat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtVat.Properties.Appearance.Options.UseFont = True
        Me.txtVat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtVat.Properties.Items.AddRange(New Object() {"0", "5", "8", "10"})
        Me.txtVat.Properties.MaxLength = 2
        Me.txtVat.Properties.NullText = "0"
        Me.txtVat.Size = New System.Drawing.Size(60, 20)
        Me.txtVat.StyleController = Me.LayoutControl2
        Me.txtVat.TabIndex = 5
        'LayoutControlGroup1
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblKHHD, Me.lblNgayHD, Me.lblSoHD, Me.lblVat, Me.lblHTTT, Me.lblNguoiBan, Me.lblDonVi, Me.LayoutControlItem9, Me.lblNgayNhap, Me.lblGhichu, Me.lblID})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1099, 89)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        'lblKHHD
        Me.lblKHHD.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblKHHD.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblKHHD.AppearanceItemCaption.Options.UseFont = True
        Me.lblKHHD.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblKHHD.Control = Me.txtKyHieuHD
        Me.lblKHHD.CustomizationFormText = "Ký hiệu CT:"
        Me.lblKHHD.Location = New System.Drawing.Point(188, 0)
        Me.lblKHHD.Name = "lblKHHD"
        Me.lblKHHD.Size = New System.Drawing.Size(197, 25)
        Me.lblKHHD.Text = "Ký hiệu:"
        Me.lblKHHD.TextSize = New System.Drawing.Size(68, 14)
        'lblNgayHD
        Me.lblNgayHD.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNgayHD.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblNgayHD.AppearanceItemCaption.Options.UseFont = True
        Me.lblNgayHD.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblNgayHD.Control = Me.dNgayHD
        Me.lblNgayHD.CustomizationFormText = "Ngày CT:"
        Me.lblNgayHD.Location = New System.Drawing.Point(385, 0)
        Me.lblNgayHD.Name = "lblNgayHD"
        Me.lblNgayHD.Size = New System.Drawing.Size(209, 25)
        Me.lblNgayHD.Text = "Ngày HĐ:"
        Me.lblNgayHD.TextSize = New System.Drawing.Size(68, 14)
        'lblSoHD
        Me.lblSoHD.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblSoHD.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblSoHD.AppearanceItemCaption.Options.UseFont = True
        Me.lblSoHD.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblSoHD.Control = Me.txtSoHD
        Me.lblSoHD.CustomizationFormText = "Số CT:"
        Me.lblSoHD.Location = New System.Drawing.Point(0, 0)
        Me.lblSoHD.Name = "lblSoHD"
        Me.lblSoHD.Size = New System.Drawing.Size(188, 25)
        Me.lblSoHD.Text = "Số HĐ:"
        Me.lblSoHD.TextSize = New System.Drawing.Size(68, 14)
        'lblVat
        Me.lblVat.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblVat.AppearanceItemCaption.Options.UseFont = True
        Me.lblVat.Control = Me.txtVat
        Me.lblVat.CustomizationFormText = "Vat:"
        Me.lblVat.Location = New System.Drawing.Point(783, 0)
        Me.lblVat.Name = "lblVat"
        Me.lblVat.Size = New System.Drawing.Size(92, 25)
        Me.lblVat.Text = "Vat:"
        Me.lblVat.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lblVat.TextSize = New System.Drawing.Size(23, 14)
        Me.lblVat.TextToControlDistance = 5
        'lblHTTT
        Me.lblHTTT.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblHTTT.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblHTTT.AppearanceItemCaption.Options.UseFont = True
        Me.lblHTTT.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblHTTT.Control = Me.cobHTTT
        Me.lblHTTT.CustomizationFormText = "Thanh toán"
        Me.lblHTTT.Location = New System.Drawing.Point(875, 0)
        Me.lblHTTT.MinSize = New System.Drawing.Size(50, 25)
        Me.lblHTTT.Name = "lblHTTT"
        Me.lblHTTT.Size = New System.Drawing.Size(218, 25)
        Me.lblHTTT.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lblHTTT.Text = "Thanh toán:"
        Me.lblHTTT.TextSize = New System.Drawing.Size(68, 14)
        'lblNguoiBan
        Me.lblNguoiBan.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNguoiBan.AppearanceItemCaption.Options.UseFont = True
        Me.lblNguoiBan.Control = Me.txtNguoiBan
        Me.lblNguoiBan.CustomizationFormText = "Người mua:"
        Me.lblNguoiBan.Location = New System.Drawing.Point(0, 25)
        Me.lblNguoiBan.Name = "lblNguoiBan"
        Me.lblNguoiBan.Size = New System.Drawing.Size(384, 24)
        Me.lblNguoiBan.Text = "Người bán:"
        Me.lblNguoiBan.TextSize = New System.Drawing.Size(68, 14)
        'lblDonVi
        Me.lblDonVi.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDonVi.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDonVi.AppearanceItemCaption.Options.UseFont = True
        Me.lblDonVi.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDonVi.Control = Me.txtMaNCC
        Me.lblDonVi.CustomizationFormText = "Nhà CC:"
        Me.lblDonVi.Location = New System.Drawing.Point(384, 25)
        Me.lblDonVi.Name = "lblDonVi"
        Me.lblDonVi.Size = New System.Drawing.Size(209, 24)
        Me.lblDonVi.Text = "Đơn vị bán:"
        Me.lblDonVi.TextSize = New System.Drawing.Size(68, 14)
        'LayoutControlItem9
        Me.LayoutControlItem9.Control = Me.txtTenNCC
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(593, 25)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(500, 24)
        Me.LayoutControlItem9.Text = "LayoutControlItem9"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        'lblNgayNhap
        Me.lblNgayNhap.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNgayNhap.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblNgayNhap.AppearanceItemCaption.Options.UseFont = True
        Me.lblNgayNhap.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblNgayNhap.Control = Me.dNgayNhap
        Me.lblNgayNhap.CustomizationFormText = "Ngày nhập:"
        Me.lblNgayNhap.Location = New System.Drawing.Point(594, 0)
        Me.lblNgayNhap.Name = "lblNgayNhap"
        Me.lblNgayNhap.Size = New System.Drawing.Size(189, 25)
        Me.lblNgayNhap.Text = "Ngày nhập:"
        Me.lblNgayNhap.TextSize = New System.Drawing.Size(68, 14)
        'lblGhichu
        Me.lblGhichu.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblGhichu.AppearanceItemCaption.Options.UseFont = True
        Me.lblGhichu.Control = Me.txtGhichu
        Me.lblGhichu.CustomizationFormText = "Ghi chú:"
        Me.lblGhichu.Location = New System.Drawing.Point(0, 49)
        Me.lblGhichu.Name = "lblGhichu"
        Me.lblGhichu.Size = New System.Drawing.Size(952, 34)
        Me.lblGhichu.Text = "Ghi chú:"
        Me.lblGhichu.TextSize = New System.Drawing.Size(68, 14)
        'lblID
        Me.lblID.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblID.AppearanceItemCaption.Options.UseFont = True
        Me.lblID.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblID.Control = Me.txtID
        Me.lblID.CustomizationFormText = "ID hóa đơn:"
        Me.lblID.Location = New System.Drawing.Point(952, 49)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(141, 34)
        Me.lblID.Text = "ID hóa đơn:"
        Me.lblID.TextSize = New System.Drawing.Size(68, 14)
        'chkKM
        Me.chkKM.Location = New System.Drawing.Point(581, 2)
        Me.chkKM.Name = "chkKM"
        Me.chkKM.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkKM.Properties.Appearance.Options.UseFont = True
        Me.chkKM.Properties.Caption = "Khuyến mãi"
        Me.chkKM.Size = New System.Drawing.Size(122, 19)
        Me.chkKM.TabIndex = 25
        'SplitContainerControl1
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gv1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl4)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gv2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl6)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1718, 723)
        Me.SplitContainerControl1.SplitterPosition = 610
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        'gv1
        Me.gv1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv1.Location = New System.Drawing.Point(0, 65)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv1.Size = New System.Drawing.Size(610, 658)
        Me.gv1.TabIndex = 32
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        'GridView1
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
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
        Me.GridView1.GroupPanelText = "Danh sách hóa đơn nhập"
        Me.GridView1.IndicatorWidth = 45
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        'RepositoryItemMemoEdit1
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        'PanelControl4
        Me.PanelControl4.Controls.Add(Me.LayoutControl1)
        Me.PanelControl4.Controls.Add(Me.PanelControl5)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(610, 65)
        Me.PanelControl4.TabIndex = 33
        'LayoutControl1
        Me.LayoutControl1.Controls.Add(Me.dDenthang)
        Me.LayoutControl1.Controls.Add(Me.dTuthang)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 28)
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
        Me.LayoutControl1.Size = New System.Drawing.Size(606, 35)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        'dDenthang
        Me.dDenthang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dDenthang.EditValue = Nothing
        Me.dDenthang.Location = New System.Drawing.Point(362, 5)
        Me.dDenthang.Name = "dDenthang"
        Me.dDenthang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dDenthang.Properties.Appearance.Options.UseFont = True
        Me.dDenthang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenthang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenthang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenthang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenthang.Size = New System.Drawing.Size(239, 20)
        Me.dDenthang.StyleController = Me.LayoutControl1
        Me.dDenthang.TabIndex = 30
        'dTuthang
        Me.dTuthang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dTuthang.EditValue = Nothing
        Me.dTuthang.Location = New System.Drawing.Point(64, 5)
        Me.dTuthang.Name = "dTuthang"
        Me.dTuthang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dTuthang.Properties.Appearance.Options.UseFont = True
        Me.dTuthang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuthang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuthang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTuthang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTuthang.Size = New System.Drawing.Size(235, 20)
        Me.dTuthang.StyleController = Me.LayoutControl1
        Me.dTuthang.TabIndex = 29
        'Root
        Me.Root.CustomizationFormText = "Root"
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblTuThang, Me.lblDenThang})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(606, 35)
        Me.Root.Text = "Root"
        Me.Root.TextVisible = False
        'lblTuThang
        Me.lblTuThang.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuThang.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblTuThang.AppearanceItemCaption.Options.UseFont = True
        Me.lblTuThang.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblTuThang.Control = Me.dTuthang
        Me.lblTuThang.CustomizationFormText = "Từ tháng:"
        Me.lblTuThang.Location = New System.Drawing.Point(0, 0)
        Me.lblTuThang.Name = "lblTuThang"
        Me.lblTuThang.Size = New System.Drawing.Size(298, 29)
        Me.lblTuThang.Text = "Từ ngày:"
        Me.lblTuThang.TextSize = New System.Drawing.Size(56, 14)
        'lblDenThang
        Me.lblDenThang.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenThang.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDenThang.AppearanceItemCaption.Options.UseFont = True
        Me.lblDenThang.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDenThang.Control = Me.dDenthang
        Me.lblDenThang.CustomizationFormText = "Đến tháng:"
        Me.lblDenThang.Location = New System.Drawing.Point(298, 0)
        Me.lblDenThang.Name = "lblDenThang"
        Me.lblDenThang.Size = New System.Drawing.Size(302, 29)
        Me.lblDenThang.Text = "Đến ngày:"
        Me.lblDenThang.TextSize = New System.Drawing.Size(56, 14)
        'PanelControl5
        Me.PanelControl5.Controls.Add(Me.chkTheoNgayNhap)
        Me.PanelControl5.Controls.Add(Me.chkThang)
        Me.PanelControl5.Controls.Add(Me.cmdXem)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(606, 26)
        Me.PanelControl5.TabIndex = 0
        'chkTheoNgayNhap
        Me.chkTheoNgayNhap.Location = New System.Drawing.Point(120, 4)
        Me.chkTheoNgayNhap.Name = "chkTheoNgayNhap"
        Me.chkTheoNgayNhap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTheoNgayNhap.Properties.Appearance.Options.UseFont = True
        Me.chkTheoNgayNhap.Properties.Caption = "Theo ngày nhập"
        Me.chkTheoNgayNhap.Size = New System.Drawing.Size(149, 19)
        Me.chkTheoNgayNhap.TabIndex = 32
        'chkThang
        Me.chkThang.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkThang.Location = New System.Drawing.Point(2, 4)
        Me.chkThang.Name = "chkThang"
        Me.chkThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkThang.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkThang.Properties.Appearance.Options.UseFont = True
        Me.chkThang.Properties.Appearance.Options.UseForeColor = True
        Me.chkThang.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.chkThang.Properties.Caption = "Ngày hiện tại"
        Me.chkThang.Properties.FullFocusRect = True
        Me.chkThang.Size = New System.Drawing.Size(121, 19)
        Me.chkThang.TabIndex = 28
        'cmdXem
        Me.cmdXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXem.AutoSize = True
        Me.cmdXem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(544, 1)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(57, 24)
        Me.cmdXem.TabIndex = 31
        Me.cmdXem.Text = "Xem"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = True
        'gv2
        Me.gv2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv2.Location = New System.Drawing.Point(0, 183)
        Me.gv2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit2})
        Me.gv2.Size = New System.Drawing.Size(1103, 540)
        Me.gv2.TabIndex = 18
        Me.gv2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        'GridView2
        Me.GridView2.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView2.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView2.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.OddRow.Options.UseFont = True
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.Row.Options.UseFont = True
        Me.GridView2.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView2.ColumnPanelRowHeight = 25
        Me.GridView2.GridControl = Me.gv2
        Me.GridView2.GroupPanelText = "Danh sách mặt hàng trong hóa đơn"
        Me.GridView2.IndicatorWidth = 30
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.RowAutoHeight = True
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        'RepositoryItemMemoEdit2
        Me.RepositoryItemMemoEdit2.Name = "RepositoryItemMemoEdit2"
        'PanelControl1
        Me.PanelControl1.Controls.Add(Me.lblTT)
        Me.PanelControl1.Controls.Add(Me.lbldvt)
        Me.PanelControl1.Controls.Add(Me.lblSL)
        Me.PanelControl1.Controls.Add(Me.lblDG)
        Me.PanelControl1.Controls.Add(Me.chkKM)
        Me.PanelControl1.Controls.Add(Me.lbltenhang)
        Me.PanelControl1.Controls.Add(Me.lblmaso)
        Me.PanelControl1.Controls.Add(Me.cmdUpdate)
        Me.PanelControl1.Controls.Add(Me.cmdDelete)
        Me.PanelControl1.Controls.Add(Me.cmdAdd)
        Me.PanelControl1.Controls.Add(Me.txtSL)
        Me.PanelControl1.Controls.Add(Me.txtTT)
        Me.PanelControl1.Controls.Add(Me.txtMaMH)
        Me.PanelControl1.Controls.Add(Me.txtTenMH)
        Me.PanelControl1.Controls.Add(Me.txtDVT)
        Me.PanelControl1.Controls.Add(Me.txtDonGia)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 131)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1103, 52)
        Me.PanelControl1.TabIndex = 5
        'lblTT
        Me.lblTT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTT.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTT.Location = New System.Drawing.Point(483, 4)
        Me.lblTT.Name = "lblTT"
        Me.lblTT.Size = New System.Drawing.Size(66, 14)
        Me.lblTT.TabIndex = 4
        Me.lblTT.Text = "Thành tiền"
        'lbldvt
        Me.lbldvt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldvt.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbldvt.Location = New System.Drawing.Point(282, 4)
        Me.lbldvt.Name = "lbldvt"
        Me.lbldvt.Size = New System.Drawing.Size(25, 14)
        Me.lbldvt.TabIndex = 4
        Me.lbldvt.Text = "ĐVT"
        'lblSL
        Me.lblSL.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSL.Location = New System.Drawing.Point(348, 4)
        Me.lblSL.Name = "lblSL"
        Me.lblSL.Size = New System.Drawing.Size(15, 14)
        Me.lblSL.TabIndex = 4
        Me.lblSL.Text = "SL"
        'lblDG
        Me.lblDG.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDG.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblDG.Location = New System.Drawing.Point(404, 4)
        Me.lblDG.Name = "lblDG"
        Me.lblDG.Size = New System.Drawing.Size(47, 14)
        Me.lblDG.TabIndex = 4
        Me.lblDG.Text = "Đơn giá"
        'lbltenhang
        Me.lbltenhang.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltenhang.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbltenhang.Location = New System.Drawing.Point(53, 4)
        Me.lbltenhang.Name = "lbltenhang"
        Me.lbltenhang.Size = New System.Drawing.Size(85, 14)
        Me.lbltenhang.TabIndex = 4
        Me.lbltenhang.Text = "Tên mặt hàng"
        'lblmaso
        Me.lblmaso.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmaso.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblmaso.Location = New System.Drawing.Point(2, 4)
        Me.lblmaso.Name = "lblmaso"
        Me.lblmaso.Size = New System.Drawing.Size(36, 14)
        Me.lblmaso.TabIndex = 4
        Me.lblmaso.Text = "Mã số"
        'cmdUpdate
        Me.cmdUpdate.AutoSize = True
        Me.cmdUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUpdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Red
        Me.cmdUpdate.Location = New System.Drawing.Point(687, 22)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(38, 24)
        Me.cmdUpdate.TabIndex = 28
        Me.cmdUpdate.Text = "Sửa"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        'cmdDelete
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.Color.Red
        Me.cmdDelete.Location = New System.Drawing.Point(640, 22)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(37, 24)
        Me.cmdDelete.TabIndex = 27
        Me.cmdDelete.Text = "Xóa"
        Me.cmdDelete.UseVisualStyleBackColor = True
        'cmdAdd
        Me.cmdAdd.AutoSize = True
        Me.cmdAdd.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAdd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.Color.Red
        Me.cmdAdd.Location = New System.Drawing.Point(581, 22)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 24)
        Me.cmdAdd.TabIndex = 26
        Me.cmdAdd.Text = "Thêm"
        Me.cmdAdd.UseVisualStyleBackColor = True
        'txtSL
        Me.txtSL.EditValue = ""
        Me.txtSL.Location = New System.Drawing.Point(348, 24)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtSL.Properties.Appearance.Options.UseFont = True
        Me.txtSL.Properties.Mask.EditMask = "n0"
        Me.txtSL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSL.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSL.Properties.MaxLength = 8
        Me.txtSL.Size = New System.Drawing.Size(56, 20)
        Me.txtSL.TabIndex = 22
        'txtTT
        Me.txtTT.EditValue = ""
        Me.txtTT.Enabled = False
        Me.txtTT.Location = New System.Drawing.Point(483, 24)
        Me.txtTT.Name = "txtTT"
        Me.txtTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtTT.Properties.Appearance.Options.UseFont = True
        Me.txtTT.Properties.Mask.EditMask = "n0"
        Me.txtTT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTT.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTT.Size = New System.Drawing.Size(98, 20)
        Me.txtTT.TabIndex = 24
        'txtMaMH
        Me.txtMaMH.EditValue = ""
        Me.txtMaMH.Location = New System.Drawing.Point(2, 24)
        Me.txtMaMH.Name = "txtMaMH"
        Me.txtMaMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtMaMH.Properties.Appearance.Options.UseFont = True
        Me.txtMaMH.Size = New System.Drawing.Size(52, 20)
        Me.txtMaMH.TabIndex = 19
        'txtTenMH
        Me.txtTenMH.Enabled = False
        Me.txtTenMH.Location = New System.Drawing.Point(53, 24)
        Me.txtTenMH.Name = "txtTenMH"
        Me.txtTenMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtTenMH.Properties.Appearance.Options.UseFont = True
        Me.txtTenMH.Size = New System.Drawing.Size(229, 20)
        Me.txtTenMH.TabIndex = 20
        'txtDVT
        Me.txtDVT.EditValue = ""
        Me.txtDVT.Enabled = False
        Me.txtDVT.Location = New System.Drawing.Point(282, 24)
        Me.txtDVT.Name = "txtDVT"
        Me.txtDVT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtDVT.Properties.Appearance.Options.UseFont = True
        Me.txtDVT.Properties.MaxLength = 8
        Me.txtDVT.Size = New System.Drawing.Size(66, 20)
        Me.txtDVT.TabIndex = 21
        'txtDonGia
        Me.txtDonGia.EditValue = ""
        Me.txtDonGia.Location = New System.Drawing.Point(404, 24)
        Me.txtDonGia.Name = "txtDonGia"
        Me.txtDonGia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtDonGia.Properties.Appearance.Options.UseFont = True
        Me.txtDonGia.Properties.EditFormat.FormatString = "n0"
        Me.txtDonGia.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDonGia.Size = New System.Drawing.Size(84, 20)
        Me.txtDonGia.TabIndex = 23
        'PanelControl3
        Me.PanelControl3.Controls.Add(Me.txtTongTienP)
        Me.PanelControl3.Controls.Add(Me.cmdImportPhieu)
        Me.PanelControl3.Controls.Add(Me.txtTienVat)
        Me.PanelControl3.Controls.Add(Me.cmdDong)
        Me.PanelControl3.Controls.Add(Me.lblTienVat)
        Me.PanelControl3.Controls.Add(Me.cmdIn)
        Me.PanelControl3.Controls.Add(Me.lblTongTien)
        Me.PanelControl3.Controls.Add(Me.cmdSua)
        Me.PanelControl3.Controls.Add(Me.cmdXoa)
        Me.PanelControl3.Controls.Add(Me.cmdBoQua)
        Me.PanelControl3.Controls.Add(Me.cmdLuu)
        Me.PanelControl3.Controls.Add(Me.cmdMoi)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 93)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(1103, 38)
        Me.PanelControl3.TabIndex = 7
        'txtTongTienP
        Me.txtTongTienP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTongTienP.Location = New System.Drawing.Point(911, 8)
        Me.txtTongTienP.Name = "txtTongTienP"
        Me.txtTongTienP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTongTienP.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtTongTienP.Properties.Appearance.Options.UseFont = True
        Me.txtTongTienP.Properties.Appearance.Options.UseForeColor = True
        Me.txtTongTienP.Properties.Mask.EditMask = "n0"
        Me.txtTongTienP.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTongTienP.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTongTienP.Properties.NullText = "0"
        Me.txtTongTienP.Properties.ReadOnly = True
        Me.txtTongTienP.Size = New System.Drawing.Size(123, 20)
        Me.txtTongTienP.TabIndex = 2
        'cmdImportPhieu
        Me.cmdImportPhieu.AutoSize = True
        Me.cmdImportPhieu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdImportPhieu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImportPhieu.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdImportPhieu.Image = CType(resources.GetObject("cmdImportPhieu.Image"), System.Drawing.Image)
        Me.cmdImportPhieu.Location = New System.Drawing.Point(419, 6)
        Me.cmdImportPhieu.Name = "cmdImportPhieu"
        Me.cmdImportPhieu.Size = New System.Drawing.Size(104, 24)
        Me.cmdImportPhieu.TabIndex = 17
        Me.cmdImportPhieu.Text = "Import phiếu"
        Me.cmdImportPhieu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdImportPhieu.UseVisualStyleBackColor = True
        'txtTienVat
        Me.txtTienVat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTienVat.Location = New System.Drawing.Point(734, 8)
        Me.txtTienVat.Name = "txtTienVat"
        Me.txtTienVat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTienVat.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtTienVat.Properties.Appearance.Options.UseFont = True
        Me.txtTienVat.Properties.Appearance.Options.UseForeColor = True
        Me.txtTienVat.Properties.Mask.EditMask = "n0"
        Me.txtTienVat.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTienVat.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTienVat.Properties.NullText = "0"
        Me.txtTienVat.Properties.ReadOnly = True
        Me.txtTienVat.Size = New System.Drawing.Size(107, 20)
        Me.txtTienVat.TabIndex = 2
        'cmdDong
        Me.cmdDong.AutoSize = True
        Me.cmdDong.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDong.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDong.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdDong.Image = CType(resources.GetObject("cmdDong.Image"), System.Drawing.Image)
        Me.cmdDong.Location = New System.Drawing.Point(527, 6)
        Me.cmdDong.Name = "cmdDong"
        Me.cmdDong.Size = New System.Drawing.Size(66, 24)
        Me.cmdDong.TabIndex = 17
        Me.cmdDong.Text = "Thoát"
        Me.cmdDong.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDong.UseVisualStyleBackColor = True
        'lblTienVat
        Me.lblTienVat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTienVat.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblTienVat.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTienVat.Location = New System.Drawing.Point(674, 11)
        Me.lblTienVat.Name = "lblTienVat"
        Me.lblTienVat.Size = New System.Drawing.Size(49, 14)
        Me.lblTienVat.TabIndex = 1
        Me.lblTienVat.Text = "Tiền vat:"
        'cmdIn
        Me.cmdIn.AutoSize = True
        Me.cmdIn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(325, 6)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(93, 24)
        Me.cmdIn.TabIndex = 16
        Me.cmdIn.Text = "In hóa đơn"
        Me.cmdIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIn.UseVisualStyleBackColor = True
        'lblTongTien
        Me.lblTongTien.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTongTien.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblTongTien.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTongTien.Location = New System.Drawing.Point(847, 11)
        Me.lblTongTien.Name = "lblTongTien"
        Me.lblTongTien.Size = New System.Drawing.Size(58, 14)
        Me.lblTongTien.TabIndex = 1
        Me.lblTongTien.Text = "Tổng tiền:"
        'cmdSua
        Me.cmdSua.AutoSize = True
        Me.cmdSua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdSua.Image = CType(resources.GetObject("cmdSua.Image"), System.Drawing.Image)
        Me.cmdSua.Location = New System.Drawing.Point(268, 6)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(54, 24)
        Me.cmdSua.TabIndex = 15
        Me.cmdSua.Text = "Sửa"
        Me.cmdSua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSua.UseVisualStyleBackColor = True
        'cmdXoa
        Me.cmdXoa.AutoSize = True
        Me.cmdXoa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXoa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXoa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXoa.Image = CType(resources.GetObject("cmdXoa.Image"), System.Drawing.Image)
        Me.cmdXoa.Location = New System.Drawing.Point(210, 6)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(53, 24)
        Me.cmdXoa.TabIndex = 14
        Me.cmdXoa.Text = "Xóa"
        Me.cmdXoa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXoa.UseVisualStyleBackColor = True
        'cmdBoQua
        Me.cmdBoQua.AutoSize = True
        Me.cmdBoQua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdBoQua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdBoQua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdBoQua.Image = CType(resources.GetObject("cmdBoQua.Image"), System.Drawing.Image)
        Me.cmdBoQua.Location = New System.Drawing.Point(129, 6)
        Me.cmdBoQua.Name = "cmdBoQua"
        Me.cmdBoQua.Size = New System.Drawing.Size(71, 24)
        Me.cmdBoQua.TabIndex = 13
        Me.cmdBoQua.Text = "Bỏ qua"
        Me.cmdBoQua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBoQua.UseVisualStyleBackColor = True
        'cmdLuu
        Me.cmdLuu.AutoSize = True
        Me.cmdLuu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdLuu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdLuu.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdLuu.Image = CType(resources.GetObject("cmdLuu.Image"), System.Drawing.Image)
        Me.cmdLuu.Location = New System.Drawing.Point(63, 6)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(54, 24)
        Me.cmdLuu.TabIndex = 12
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLuu.UseVisualStyleBackColor = True
        'cmdMoi
        Me.cmdMoi.AutoSize = True
        Me.cmdMoi.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdMoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMoi.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdMoi.Image = CType(resources.GetObject("cmdMoi.Image"), System.Drawing.Image)
        Me.cmdMoi.Location = New System.Drawing.Point(4, 6)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(51, 24)
        Me.cmdMoi.TabIndex = 0
        Me.cmdMoi.Text = "Mới"
        Me.cmdMoi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMoi.UseVisualStyleBackColor = False
        'PanelControl6
        Me.PanelControl6.Controls.Add(Me.LayoutControl2)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(1103, 93)
        Me.PanelControl6.TabIndex = 20
        'frmHoaDonNhap
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1718, 723)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Name = "frmHoaDonNhap"
        Me.Text = "Hóa đơn mua hàng"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayNhap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayNhap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNguoiBan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenNCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayHD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaNCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKyHieuHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobHTTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKHHD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNgayHD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSoHD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHTTT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNguoiBan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDonVi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNgayNhap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGhichu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.dDenthang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenthang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuthang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuthang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuThang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDenThang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.chkTheoNgayNhap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDonGia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.txtTongTienP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTienVat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
