Partial Class frmHoaDonDienTu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHoaDonDienTu))
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtGhichu = New DevExpress.XtraEditors.TextEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmdInA5 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdInA4 = New DevExpress.XtraBars.BarButtonItem()
        Me.txtTenKH = New DevExpress.XtraEditors.TextEdit()
        Me.txtKHHD = New DevExpress.XtraEditors.TextEdit()
        Me.txtID = New DevExpress.XtraEditors.TextEdit()
        Me.txtNguoiMua = New DevExpress.XtraEditors.TextEdit()
        Me.txtSoHD = New DevExpress.XtraEditors.TextEdit()
        Me.dNgayHD = New DevExpress.XtraEditors.DateEdit()
        Me.txtMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.cobHTTT = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtVat = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtNgayPH = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblNgayHD = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSoHD = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblKHHD = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblVat = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblHTTT = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDonVi = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNguoiBan = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNgayPH = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblGhichu = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblID = New DevExpress.XtraLayout.LayoutControlItem()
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
        Me.chkHuy = New DevExpress.XtraEditors.CheckEdit()
        Me.chkThang = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.chkKM = New DevExpress.XtraEditors.CheckEdit()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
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
        Me.txtTongTien = New DevExpress.XtraEditors.TextEdit()
        Me.txtTienVat = New DevExpress.XtraEditors.TextEdit()
        Me.lblTongTien = New DevExpress.XtraEditors.LabelControl()
        Me.lblTienVat = New DevExpress.XtraEditors.LabelControl()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.cmdDong = New System.Windows.Forms.Button()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoQua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKHHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNguoiMua.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayHD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobHTTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNgayPH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNgayHD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSoHD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKHHD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHTTT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDonVi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNguoiBan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNgayPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGhichu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.chkHuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkKM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDonGia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtTongTien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTienVat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl2
        '
        Me.LayoutControl2.Controls.Add(Me.txtGhichu)
        Me.LayoutControl2.Controls.Add(Me.txtTenKH)
        Me.LayoutControl2.Controls.Add(Me.txtKHHD)
        Me.LayoutControl2.Controls.Add(Me.txtID)
        Me.LayoutControl2.Controls.Add(Me.txtNguoiMua)
        Me.LayoutControl2.Controls.Add(Me.txtSoHD)
        Me.LayoutControl2.Controls.Add(Me.dNgayHD)
        Me.LayoutControl2.Controls.Add(Me.txtMaKH)
        Me.LayoutControl2.Controls.Add(Me.cobHTTT)
        Me.LayoutControl2.Controls.Add(Me.txtVat)
        Me.LayoutControl2.Controls.Add(Me.txtNgayPH)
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
        Me.LayoutControl2.Size = New System.Drawing.Size(925, 86)
        Me.LayoutControl2.TabIndex = 4
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'txtGhichu
        '
        Me.txtGhichu.Location = New System.Drawing.Point(76, 54)
        Me.txtGhichu.MenuManager = Me.BarManager1
        Me.txtGhichu.Name = "txtGhichu"
        Me.txtGhichu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtGhichu.Properties.Appearance.Options.UseFont = True
        Me.txtGhichu.Size = New System.Drawing.Size(713, 20)
        Me.txtGhichu.StyleController = Me.LayoutControl2
        Me.txtGhichu.TabIndex = 18
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdInA5, Me.cmdInA4})
        Me.BarManager1.MaxItemId = 2
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1544, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 677)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1544, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 677)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1544, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 677)
        '
        'cmdInA5
        '
        Me.cmdInA5.Caption = "Phiếu A5"
        Me.cmdInA5.Id = 0
        Me.cmdInA5.Name = "cmdInA5"
        '
        'cmdInA4
        '
        Me.cmdInA4.Caption = "Phiếu A4"
        Me.cmdInA4.Id = 1
        Me.cmdInA4.Name = "cmdInA4"
        '
        'txtTenKH
        '
        Me.txtTenKH.Enabled = False
        Me.txtTenKH.Location = New System.Drawing.Point(463, 30)
        Me.txtTenKH.MenuManager = Me.BarManager1
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenKH.Properties.Appearance.Options.UseFont = True
        Me.txtTenKH.Size = New System.Drawing.Size(457, 20)
        Me.txtTenKH.StyleController = Me.LayoutControl2
        Me.txtTenKH.TabIndex = 16
        '
        'txtKHHD
        '
        Me.txtKHHD.Enabled = False
        Me.txtKHHD.Location = New System.Drawing.Point(225, 5)
        Me.txtKHHD.MenuManager = Me.BarManager1
        Me.txtKHHD.Name = "txtKHHD"
        Me.txtKHHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtKHHD.Properties.Appearance.Options.UseFont = True
        Me.txtKHHD.Properties.MaxLength = 7
        Me.txtKHHD.Size = New System.Drawing.Size(77, 20)
        Me.txtKHHD.StyleController = Me.LayoutControl2
        Me.txtKHHD.TabIndex = 13
        '
        'txtID
        '
        Me.txtID.Enabled = False
        Me.txtID.Location = New System.Drawing.Point(864, 54)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(56, 20)
        Me.txtID.StyleController = Me.LayoutControl2
        Me.txtID.TabIndex = 11
        '
        'txtNguoiMua
        '
        Me.txtNguoiMua.Location = New System.Drawing.Point(76, 29)
        Me.txtNguoiMua.Name = "txtNguoiMua"
        Me.txtNguoiMua.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNguoiMua.Properties.Appearance.Options.UseFont = True
        Me.txtNguoiMua.Properties.MaxLength = 50
        Me.txtNguoiMua.Size = New System.Drawing.Size(226, 20)
        Me.txtNguoiMua.StyleController = Me.LayoutControl2
        Me.txtNguoiMua.TabIndex = 7
        '
        'txtSoHD
        '
        Me.txtSoHD.Enabled = False
        Me.txtSoHD.Location = New System.Drawing.Point(76, 5)
        Me.txtSoHD.Name = "txtSoHD"
        Me.txtSoHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSoHD.Properties.Appearance.Options.UseFont = True
        Me.txtSoHD.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSoHD.Properties.MaxLength = 7
        Me.txtSoHD.Size = New System.Drawing.Size(74, 20)
        Me.txtSoHD.StyleController = Me.LayoutControl2
        Me.txtSoHD.TabIndex = 1
        '
        'dNgayHD
        '
        Me.dNgayHD.EditValue = Nothing
        Me.dNgayHD.Enabled = False
        Me.dNgayHD.Location = New System.Drawing.Point(377, 5)
        Me.dNgayHD.Name = "dNgayHD"
        Me.dNgayHD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dNgayHD.Properties.Appearance.Options.UseFont = True
        Me.dNgayHD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayHD.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayHD.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgayHD.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgayHD.Size = New System.Drawing.Size(82, 20)
        Me.dNgayHD.StyleController = Me.LayoutControl2
        Me.dNgayHD.TabIndex = 3
        '
        'txtMaKH
        '
        Me.txtMaKH.Location = New System.Drawing.Point(377, 29)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaKH.Properties.Appearance.Options.UseFont = True
        Me.txtMaKH.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaKH.Properties.MaxLength = 5
        Me.txtMaKH.Size = New System.Drawing.Size(82, 20)
        Me.txtMaKH.StyleController = Me.LayoutControl2
        Me.txtMaKH.TabIndex = 8
        '
        'cobHTTT
        '
        Me.cobHTTT.Location = New System.Drawing.Point(770, 5)
        Me.cobHTTT.Name = "cobHTTT"
        Me.cobHTTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobHTTT.Properties.Appearance.Options.UseFont = True
        Me.cobHTTT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobHTTT.Properties.Items.AddRange(New Object() {"Tiền mặt", "Chuyển khoản", "TM/CK", "Công nợ"})
        Me.cobHTTT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cobHTTT.Size = New System.Drawing.Size(150, 20)
        Me.cobHTTT.StyleController = Me.LayoutControl2
        Me.cobHTTT.TabIndex = 5
        Me.cobHTTT.ToolTip = "Hình thức này dùng để thể hiện trên hóa đơn hoặc các phiếu khi in ra"
        '
        'txtVat
        '
        Me.txtVat.Location = New System.Drawing.Point(641, 5)
        Me.txtVat.MenuManager = Me.BarManager1
        Me.txtVat.Name = "txtVat"
        Me.txtVat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtVat.Properties.Appearance.Options.UseFont = True
        Me.txtVat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtVat.Properties.Items.AddRange(New Object() {"", "5", "8", "10"})
        Me.txtVat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtVat.Size = New System.Drawing.Size(54, 20)
        Me.txtVat.StyleController = Me.LayoutControl2
        Me.txtVat.TabIndex = 14
        '
        'txtNgayPH
        '
        Me.txtNgayPH.Enabled = False
        Me.txtNgayPH.Location = New System.Drawing.Point(534, 5)
        Me.txtNgayPH.MenuManager = Me.BarManager1
        Me.txtNgayPH.Name = "txtNgayPH"
        Me.txtNgayPH.Properties.Mask.EditMask = "d"
        Me.txtNgayPH.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        Me.txtNgayPH.Size = New System.Drawing.Size(75, 20)
        Me.txtNgayPH.StyleController = Me.LayoutControl2
        Me.txtNgayPH.TabIndex = 17
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblNgayHD, Me.lblSoHD, Me.lblKHHD, Me.lblVat, Me.lblHTTT, Me.lblDonVi, Me.lblNguoiBan, Me.LayoutControlItem3, Me.lblNgayPH, Me.lblGhichu, Me.lblID})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(925, 86)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lblNgayHD
        '
        Me.lblNgayHD.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNgayHD.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblNgayHD.AppearanceItemCaption.Options.UseFont = True
        Me.lblNgayHD.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblNgayHD.Control = Me.dNgayHD
        Me.lblNgayHD.CustomizationFormText = "Ngày CT:"
        Me.lblNgayHD.Location = New System.Drawing.Point(301, 0)
        Me.lblNgayHD.Name = "lblNgayHD"
        Me.lblNgayHD.Size = New System.Drawing.Size(157, 24)
        Me.lblNgayHD.Text = "Ngày HĐ:"
        Me.lblNgayHD.TextSize = New System.Drawing.Size(68, 14)
        '
        'lblSoHD
        '
        Me.lblSoHD.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblSoHD.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblSoHD.AppearanceItemCaption.Options.UseFont = True
        Me.lblSoHD.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblSoHD.Control = Me.txtSoHD
        Me.lblSoHD.CustomizationFormText = "Số CT:"
        Me.lblSoHD.Location = New System.Drawing.Point(0, 0)
        Me.lblSoHD.Name = "lblSoHD"
        Me.lblSoHD.Size = New System.Drawing.Size(149, 24)
        Me.lblSoHD.Text = "Số HĐ:"
        Me.lblSoHD.TextSize = New System.Drawing.Size(68, 14)
        '
        'lblKHHD
        '
        Me.lblKHHD.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblKHHD.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblKHHD.AppearanceItemCaption.Options.UseFont = True
        Me.lblKHHD.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblKHHD.Control = Me.txtKHHD
        Me.lblKHHD.CustomizationFormText = "Ký hiệu HĐ:"
        Me.lblKHHD.Location = New System.Drawing.Point(149, 0)
        Me.lblKHHD.Name = "lblKHHD"
        Me.lblKHHD.Size = New System.Drawing.Size(152, 24)
        Me.lblKHHD.Text = "Ký hiệu HĐ:"
        Me.lblKHHD.TextSize = New System.Drawing.Size(68, 14)
        '
        'lblVat
        '
        Me.lblVat.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblVat.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblVat.AppearanceItemCaption.Options.UseFont = True
        Me.lblVat.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblVat.Control = Me.txtVat
        Me.lblVat.CustomizationFormText = "Vat:"
        Me.lblVat.Location = New System.Drawing.Point(608, 0)
        Me.lblVat.Name = "lblVat"
        Me.lblVat.Size = New System.Drawing.Size(86, 25)
        Me.lblVat.Text = "Vat:"
        Me.lblVat.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblVat.TextSize = New System.Drawing.Size(23, 14)
        Me.lblVat.TextToControlDistance = 5
        '
        'lblHTTT
        '
        Me.lblHTTT.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblHTTT.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblHTTT.AppearanceItemCaption.Options.UseFont = True
        Me.lblHTTT.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblHTTT.Control = Me.cobHTTT
        Me.lblHTTT.CustomizationFormText = "Thanh toán"
        Me.lblHTTT.Location = New System.Drawing.Point(694, 0)
        Me.lblHTTT.MinSize = New System.Drawing.Size(50, 25)
        Me.lblHTTT.Name = "lblHTTT"
        Me.lblHTTT.Size = New System.Drawing.Size(225, 25)
        Me.lblHTTT.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lblHTTT.Text = "Thanh toán:"
        Me.lblHTTT.TextSize = New System.Drawing.Size(68, 14)
        '
        'lblDonVi
        '
        Me.lblDonVi.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDonVi.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDonVi.AppearanceItemCaption.Options.UseFont = True
        Me.lblDonVi.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDonVi.Control = Me.txtMaKH
        Me.lblDonVi.CustomizationFormText = "Nhà CC:"
        Me.lblDonVi.Location = New System.Drawing.Point(301, 24)
        Me.lblDonVi.Name = "lblDonVi"
        Me.lblDonVi.Size = New System.Drawing.Size(157, 25)
        Me.lblDonVi.Text = "Đơn vị mua:"
        Me.lblDonVi.TextSize = New System.Drawing.Size(68, 14)
        '
        'lblNguoiBan
        '
        Me.lblNguoiBan.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNguoiBan.AppearanceItemCaption.Options.UseFont = True
        Me.lblNguoiBan.Control = Me.txtNguoiMua
        Me.lblNguoiBan.CustomizationFormText = "Người mua:"
        Me.lblNguoiBan.Location = New System.Drawing.Point(0, 24)
        Me.lblNguoiBan.Name = "lblNguoiBan"
        Me.lblNguoiBan.Size = New System.Drawing.Size(301, 25)
        Me.lblNguoiBan.Text = "Người mua:"
        Me.lblNguoiBan.TextSize = New System.Drawing.Size(68, 14)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtTenKH
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(458, 25)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(461, 24)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'lblNgayPH
        '
        Me.lblNgayPH.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNgayPH.AppearanceItemCaption.Options.UseFont = True
        Me.lblNgayPH.Control = Me.txtNgayPH
        Me.lblNgayPH.CustomizationFormText = "LayoutControlItem2"
        Me.lblNgayPH.Location = New System.Drawing.Point(458, 0)
        Me.lblNgayPH.Name = "lblNgayPH"
        Me.lblNgayPH.Size = New System.Drawing.Size(150, 25)
        Me.lblNgayPH.Text = "Ngày PH:"
        Me.lblNgayPH.TextSize = New System.Drawing.Size(68, 14)
        '
        'lblGhichu
        '
        Me.lblGhichu.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblGhichu.AppearanceItemCaption.Options.UseFont = True
        Me.lblGhichu.Control = Me.txtGhichu
        Me.lblGhichu.CustomizationFormText = "Ghi chú:"
        Me.lblGhichu.Location = New System.Drawing.Point(0, 49)
        Me.lblGhichu.Name = "lblGhichu"
        Me.lblGhichu.Size = New System.Drawing.Size(788, 31)
        Me.lblGhichu.Text = "Ghi chú:"
        Me.lblGhichu.TextSize = New System.Drawing.Size(68, 14)
        '
        'lblID
        '
        Me.lblID.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblID.AppearanceItemCaption.Options.UseFont = True
        Me.lblID.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblID.Control = Me.txtID
        Me.lblID.CustomizationFormText = "ID hóa đơn:"
        Me.lblID.Location = New System.Drawing.Point(788, 49)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(131, 31)
        Me.lblID.Text = "ID hoá đơn:"
        Me.lblID.TextSize = New System.Drawing.Size(68, 14)
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gv1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl4)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gv2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl6)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1544, 677)
        Me.SplitContainerControl1.SplitterPosition = 610
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gv1
        '
        Me.gv1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv1.Location = New System.Drawing.Point(0, 65)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv1.Size = New System.Drawing.Size(610, 612)
        Me.gv1.TabIndex = 32
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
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
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.LayoutControl1)
        Me.PanelControl4.Controls.Add(Me.PanelControl5)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(610, 65)
        Me.PanelControl4.TabIndex = 33
        '
        'LayoutControl1
        '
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
        '
        'dDenthang
        '
        Me.dDenthang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dDenthang.EditValue = Nothing
        Me.dDenthang.Location = New System.Drawing.Point(363, 5)
        Me.dDenthang.Name = "dDenthang"
        Me.dDenthang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dDenthang.Properties.Appearance.Options.UseFont = True
        Me.dDenthang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenthang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenthang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenthang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenthang.Size = New System.Drawing.Size(238, 20)
        Me.dDenthang.StyleController = Me.LayoutControl1
        Me.dDenthang.TabIndex = 30
        '
        'dTuthang
        '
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
        Me.dTuthang.Size = New System.Drawing.Size(236, 20)
        Me.dTuthang.StyleController = Me.LayoutControl1
        Me.dTuthang.TabIndex = 29
        '
        'Root
        '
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
        '
        'lblTuThang
        '
        Me.lblTuThang.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuThang.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblTuThang.AppearanceItemCaption.Options.UseFont = True
        Me.lblTuThang.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblTuThang.Control = Me.dTuthang
        Me.lblTuThang.CustomizationFormText = "Từ tháng:"
        Me.lblTuThang.Location = New System.Drawing.Point(0, 0)
        Me.lblTuThang.Name = "lblTuThang"
        Me.lblTuThang.Size = New System.Drawing.Size(299, 29)
        Me.lblTuThang.Text = "Từ ngày:"
        Me.lblTuThang.TextSize = New System.Drawing.Size(56, 14)
        '
        'lblDenThang
        '
        Me.lblDenThang.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenThang.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDenThang.AppearanceItemCaption.Options.UseFont = True
        Me.lblDenThang.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDenThang.Control = Me.dDenthang
        Me.lblDenThang.CustomizationFormText = "Đến tháng:"
        Me.lblDenThang.Location = New System.Drawing.Point(299, 0)
        Me.lblDenThang.Name = "lblDenThang"
        Me.lblDenThang.Size = New System.Drawing.Size(301, 29)
        Me.lblDenThang.Text = "Đến ngày:"
        Me.lblDenThang.TextSize = New System.Drawing.Size(56, 14)
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.chkHuy)
        Me.PanelControl5.Controls.Add(Me.chkThang)
        Me.PanelControl5.Controls.Add(Me.cmdXem)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(606, 26)
        Me.PanelControl5.TabIndex = 0
        '
        'chkHuy
        '
        Me.chkHuy.Location = New System.Drawing.Point(138, 4)
        Me.chkHuy.Name = "chkHuy"
        Me.chkHuy.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkHuy.Properties.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.chkHuy.Properties.Appearance.Options.UseFont = True
        Me.chkHuy.Properties.Appearance.Options.UseForeColor = True
        Me.chkHuy.Properties.Caption = "Hoá đơn xoá"
        Me.chkHuy.Size = New System.Drawing.Size(126, 19)
        Me.chkHuy.TabIndex = 32
        '
        'chkThang
        '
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
        Me.chkThang.Size = New System.Drawing.Size(107, 19)
        Me.chkThang.TabIndex = 28
        '
        'cmdXem
        '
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
        '
        'gv2
        '
        Me.gv2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv2.Location = New System.Drawing.Point(0, 180)
        Me.gv2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit2})
        Me.gv2.Size = New System.Drawing.Size(929, 497)
        Me.gv2.TabIndex = 18
        Me.gv2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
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
        '
        'RepositoryItemMemoEdit2
        '
        Me.RepositoryItemMemoEdit2.Name = "RepositoryItemMemoEdit2"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.chkKM)
        Me.PanelControl1.Controls.Add(Me.WebBrowser1)
        Me.PanelControl1.Controls.Add(Me.lblTT)
        Me.PanelControl1.Controls.Add(Me.lbldvt)
        Me.PanelControl1.Controls.Add(Me.lblSL)
        Me.PanelControl1.Controls.Add(Me.lblDG)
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
        Me.PanelControl1.Location = New System.Drawing.Point(0, 128)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(929, 52)
        Me.PanelControl1.TabIndex = 5
        '
        'chkKM
        '
        Me.chkKM.Location = New System.Drawing.Point(580, 2)
        Me.chkKM.MenuManager = Me.BarManager1
        Me.chkKM.Name = "chkKM"
        Me.chkKM.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkKM.Properties.Appearance.Options.UseFont = True
        Me.chkKM.Properties.Caption = "Khuyến mãi"
        Me.chkKM.Size = New System.Drawing.Size(122, 19)
        Me.chkKM.TabIndex = 25
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(751, 6)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(118, 43)
        Me.WebBrowser1.TabIndex = 31
        Me.WebBrowser1.Visible = False
        '
        'lblTT
        '
        Me.lblTT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTT.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTT.Location = New System.Drawing.Point(482, 4)
        Me.lblTT.Name = "lblTT"
        Me.lblTT.Size = New System.Drawing.Size(66, 14)
        Me.lblTT.TabIndex = 4
        Me.lblTT.Text = "Thành tiền"
        '
        'lbldvt
        '
        Me.lbldvt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldvt.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbldvt.Location = New System.Drawing.Point(282, 4)
        Me.lbldvt.Name = "lbldvt"
        Me.lbldvt.Size = New System.Drawing.Size(25, 14)
        Me.lbldvt.TabIndex = 4
        Me.lbldvt.Text = "ĐVT"
        '
        'lblSL
        '
        Me.lblSL.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSL.Location = New System.Drawing.Point(349, 4)
        Me.lblSL.Name = "lblSL"
        Me.lblSL.Size = New System.Drawing.Size(15, 14)
        Me.lblSL.TabIndex = 4
        Me.lblSL.Text = "SL"
        '
        'lblDG
        '
        Me.lblDG.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDG.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblDG.Location = New System.Drawing.Point(405, 4)
        Me.lblDG.Name = "lblDG"
        Me.lblDG.Size = New System.Drawing.Size(47, 14)
        Me.lblDG.TabIndex = 4
        Me.lblDG.Text = "Đơn giá"
        '
        'lbltenhang
        '
        Me.lbltenhang.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltenhang.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbltenhang.Location = New System.Drawing.Point(53, 4)
        Me.lbltenhang.Name = "lbltenhang"
        Me.lbltenhang.Size = New System.Drawing.Size(85, 14)
        Me.lbltenhang.TabIndex = 4
        Me.lbltenhang.Text = "Tên mặt hàng"
        '
        'lblmaso
        '
        Me.lblmaso.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmaso.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblmaso.Location = New System.Drawing.Point(2, 4)
        Me.lblmaso.Name = "lblmaso"
        Me.lblmaso.Size = New System.Drawing.Size(36, 14)
        Me.lblmaso.TabIndex = 4
        Me.lblmaso.Text = "Mã số"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.AutoSize = True
        Me.cmdUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUpdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Red
        Me.cmdUpdate.Location = New System.Drawing.Point(664, 22)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(38, 24)
        Me.cmdUpdate.TabIndex = 28
        Me.cmdUpdate.Text = "Sửa"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.Color.Red
        Me.cmdDelete.Location = New System.Drawing.Point(628, 22)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(37, 24)
        Me.cmdDelete.TabIndex = 27
        Me.cmdDelete.Text = "Xóa"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.AutoSize = True
        Me.cmdAdd.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAdd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.Color.Red
        Me.cmdAdd.Location = New System.Drawing.Point(580, 22)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 24)
        Me.cmdAdd.TabIndex = 26
        Me.cmdAdd.Text = "Thêm"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtSL
        '
        Me.txtSL.EditValue = ""
        Me.txtSL.Location = New System.Drawing.Point(349, 24)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtSL.Properties.Appearance.Options.UseFont = True
        Me.txtSL.Properties.Mask.EditMask = "n0"
        Me.txtSL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSL.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSL.Properties.MaxLength = 8
        Me.txtSL.Size = New System.Drawing.Size(56, 20)
        Me.txtSL.TabIndex = 22
        '
        'txtTT
        '
        Me.txtTT.EditValue = ""
        Me.txtTT.Enabled = False
        Me.txtTT.Location = New System.Drawing.Point(482, 24)
        Me.txtTT.Name = "txtTT"
        Me.txtTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtTT.Properties.Appearance.Options.UseFont = True
        Me.txtTT.Properties.Mask.EditMask = "n0"
        Me.txtTT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTT.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTT.Size = New System.Drawing.Size(98, 20)
        Me.txtTT.TabIndex = 24
        '
        'txtMaMH
        '
        Me.txtMaMH.EditValue = ""
        Me.txtMaMH.Location = New System.Drawing.Point(2, 24)
        Me.txtMaMH.Name = "txtMaMH"
        Me.txtMaMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtMaMH.Properties.Appearance.Options.UseFont = True
        Me.txtMaMH.Size = New System.Drawing.Size(52, 20)
        Me.txtMaMH.TabIndex = 19
        '
        'txtTenMH
        '
        Me.txtTenMH.Enabled = False
        Me.txtTenMH.Location = New System.Drawing.Point(53, 24)
        Me.txtTenMH.Name = "txtTenMH"
        Me.txtTenMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtTenMH.Properties.Appearance.Options.UseFont = True
        Me.txtTenMH.Size = New System.Drawing.Size(229, 20)
        Me.txtTenMH.TabIndex = 20
        '
        'txtDVT
        '
        Me.txtDVT.EditValue = ""
        Me.txtDVT.Enabled = False
        Me.txtDVT.Location = New System.Drawing.Point(282, 24)
        Me.txtDVT.Name = "txtDVT"
        Me.txtDVT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtDVT.Properties.Appearance.Options.UseFont = True
        Me.txtDVT.Properties.MaxLength = 8
        Me.txtDVT.Size = New System.Drawing.Size(66, 20)
        Me.txtDVT.TabIndex = 21
        '
        'txtDonGia
        '
        Me.txtDonGia.EditValue = ""
        Me.txtDonGia.Location = New System.Drawing.Point(405, 24)
        Me.txtDonGia.Name = "txtDonGia"
        Me.txtDonGia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtDonGia.Properties.Appearance.Options.UseFont = True
        Me.txtDonGia.Properties.EditFormat.FormatString = "n0"
        Me.txtDonGia.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDonGia.Size = New System.Drawing.Size(84, 20)
        Me.txtDonGia.TabIndex = 23
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.txtTongTien)
        Me.PanelControl3.Controls.Add(Me.txtTienVat)
        Me.PanelControl3.Controls.Add(Me.lblTongTien)
        Me.PanelControl3.Controls.Add(Me.lblTienVat)
        Me.PanelControl3.Controls.Add(Me.cmdIn)
        Me.PanelControl3.Controls.Add(Me.cmdDong)
        Me.PanelControl3.Controls.Add(Me.cmdSua)
        Me.PanelControl3.Controls.Add(Me.cmdXoa)
        Me.PanelControl3.Controls.Add(Me.cmdBoQua)
        Me.PanelControl3.Controls.Add(Me.cmdLuu)
        Me.PanelControl3.Controls.Add(Me.cmdMoi)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 90)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(929, 38)
        Me.PanelControl3.TabIndex = 7
        '
        'txtTongTien
        '
        Me.txtTongTien.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTongTien.Enabled = False
        Me.txtTongTien.Location = New System.Drawing.Point(738, 8)
        Me.txtTongTien.Name = "txtTongTien"
        Me.txtTongTien.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTongTien.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtTongTien.Properties.Appearance.Options.UseFont = True
        Me.txtTongTien.Properties.Appearance.Options.UseForeColor = True
        Me.txtTongTien.Properties.Mask.EditMask = "n0"
        Me.txtTongTien.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTongTien.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTongTien.Size = New System.Drawing.Size(125, 20)
        Me.txtTongTien.TabIndex = 21
        '
        'txtTienVat
        '
        Me.txtTienVat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTienVat.Enabled = False
        Me.txtTienVat.Location = New System.Drawing.Point(561, 8)
        Me.txtTienVat.MenuManager = Me.BarManager1
        Me.txtTienVat.Name = "txtTienVat"
        Me.txtTienVat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTienVat.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtTienVat.Properties.Appearance.Options.UseFont = True
        Me.txtTienVat.Properties.Appearance.Options.UseForeColor = True
        Me.txtTienVat.Properties.Mask.EditMask = "n0"
        Me.txtTienVat.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTienVat.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTienVat.Size = New System.Drawing.Size(102, 20)
        Me.txtTienVat.TabIndex = 21
        '
        'lblTongTien
        '
        Me.lblTongTien.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTongTien.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTongTien.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTongTien.Location = New System.Drawing.Point(669, 11)
        Me.lblTongTien.Name = "lblTongTien"
        Me.lblTongTien.Size = New System.Drawing.Size(58, 14)
        Me.lblTongTien.TabIndex = 20
        Me.lblTongTien.Text = "Tổng tiền:"
        '
        'lblTienVat
        '
        Me.lblTienVat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTienVat.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTienVat.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTienVat.Location = New System.Drawing.Point(501, 11)
        Me.lblTienVat.Name = "lblTienVat"
        Me.lblTienVat.Size = New System.Drawing.Size(51, 14)
        Me.lblTienVat.TabIndex = 20
        Me.lblTienVat.Text = "Tiền Vat:"
        '
        'cmdIn
        '
        Me.cmdIn.AutoSize = True
        Me.cmdIn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(359, 6)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(93, 24)
        Me.cmdIn.TabIndex = 17
        Me.cmdIn.Text = "In hoá đơn"
        Me.cmdIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIn.UseVisualStyleBackColor = True
        '
        'cmdDong
        '
        Me.cmdDong.AutoSize = True
        Me.cmdDong.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDong.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDong.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdDong.Image = CType(resources.GetObject("cmdDong.Image"), System.Drawing.Image)
        Me.cmdDong.Location = New System.Drawing.Point(454, 5)
        Me.cmdDong.Name = "cmdDong"
        Me.cmdDong.Size = New System.Drawing.Size(66, 24)
        Me.cmdDong.TabIndex = 17
        Me.cmdDong.Text = "Thoát"
        Me.cmdDong.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDong.UseVisualStyleBackColor = True
        '
        'cmdSua
        '
        Me.cmdSua.AutoSize = True
        Me.cmdSua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdSua.Image = CType(resources.GetObject("cmdSua.Image"), System.Drawing.Image)
        Me.cmdSua.Location = New System.Drawing.Point(299, 6)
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
        Me.cmdXoa.Location = New System.Drawing.Point(245, 6)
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
        Me.cmdBoQua.Location = New System.Drawing.Point(173, 6)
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
        Me.cmdLuu.Location = New System.Drawing.Point(56, 6)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(114, 24)
        Me.cmdLuu.TabIndex = 12
        Me.cmdLuu.Text = "Lưu phát hành"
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
        Me.cmdMoi.Location = New System.Drawing.Point(4, 6)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(51, 24)
        Me.cmdMoi.TabIndex = 0
        Me.cmdMoi.Text = "Mới"
        Me.cmdMoi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMoi.UseVisualStyleBackColor = False
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.LayoutControl2)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(929, 90)
        Me.PanelControl6.TabIndex = 20
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdInA5), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdInA4)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.AllowDrop = True
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(182, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        '
        'frmHoaDonDienTu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1544, 677)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Name = "frmHoaDonDienTu"
        Me.Text = "Hoá đơn bán hàng điện tử"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKHHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNguoiMua.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayHD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobHTTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNgayPH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNgayHD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSoHD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKHHD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHTTT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDonVi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNguoiBan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNgayPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGhichu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.chkHuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkKM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDonGia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.txtTongTien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTienVat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
