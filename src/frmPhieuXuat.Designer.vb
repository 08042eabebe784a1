Partial Class frmPhieuXuat
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhieuXuat))
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.cobVat = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmdInA5 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdInA4 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdGiaoHangA5 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdGiaohangA4 = New DevExpress.XtraBars.BarButtonItem()
        Me.txtGhichu = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenNV = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaNV = New DevExpress.XtraEditors.TextEdit()
        Me.chkHuy = New DevExpress.XtraEditors.CheckEdit()
        Me.txtID = New DevExpress.XtraEditors.TextEdit()
        Me.txtNguoiMua = New DevExpress.XtraEditors.TextEdit()
        Me.txtSoPhieu = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenKH = New DevExpress.XtraEditors.TextEdit()
        Me.dNgayLap = New DevExpress.XtraEditors.DateEdit()
        Me.txtMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.cobHTTT = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblNgayLap = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSoPhieu = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNguoiBan = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDonVi = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblGhichu = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblVat = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblHTTT = New DevExpress.XtraLayout.LayoutControlItem()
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
        Me.chkXuatHuy = New DevExpress.XtraEditors.CheckEdit()
        Me.chkThang = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.chkKM = New DevExpress.XtraEditors.CheckEdit
        Me.lblTT = New DevExpress.XtraEditors.LabelControl
        Me.lbldvt = New DevExpress.XtraEditors.LabelControl()
        Me.lblSeriAll = New DevExpress.XtraEditors.LabelControl()
        Me.lblBH = New DevExpress.XtraEditors.LabelControl()
        Me.lblSL = New DevExpress.XtraEditors.LabelControl
        Me.lblDG = New DevExpress.XtraEditors.LabelControl
        Me.lbltenhang = New DevExpress.XtraEditors.LabelControl
        Me.lblmaso = New DevExpress.XtraEditors.LabelControl
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.txtSeriAll = New DevExpress.XtraEditors.TextEdit
        Me.txtBH = New DevExpress.XtraEditors.TextEdit
        Me.txtSL = New DevExpress.XtraEditors.TextEdit
        Me.txtTT = New DevExpress.XtraEditors.TextEdit
        Me.txtMaMH = New DevExpress.XtraEditors.TextEdit
        Me.txtTenMH = New DevExpress.XtraEditors.TextEdit
        Me.txtDVT = New DevExpress.XtraEditors.TextEdit
        Me.txtDonGia = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.txtTongtien = New DevExpress.XtraEditors.TextEdit()
        Me.txtTienVat = New DevExpress.XtraEditors.TextEdit()
        Me.lblTongtien = New DevExpress.XtraEditors.LabelControl()
        Me.lblTienVat = New DevExpress.XtraEditors.LabelControl()
        Me.cmdGiaohang = New DevExpress.XtraEditors.DropDownButton
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdIn = New DevExpress.XtraEditors.DropDownButton
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdImport = New System.Windows.Forms.Button
        Me.cmdDong = New System.Windows.Forms.Button
        Me.cmdSua = New System.Windows.Forms.Button
        Me.cmdXoa = New System.Windows.Forms.Button
        Me.cmdBoQua = New System.Windows.Forms.Button
        Me.cmdLuu = New System.Windows.Forms.Button
        Me.cmdMoi = New System.Windows.Forms.Button
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmdGuiXoa = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdGuiSua = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.cobVat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenNV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaNV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNguoiMua.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayLap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobHTTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNgayLap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSoPhieu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNguoiBan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDonVi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGhichu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHTTT, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.chkXuatHuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkKM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeriAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDonGia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtTongtien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTienVat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl2
        '
        Me.LayoutControl2.Controls.Add(Me.cobVat)
        Me.LayoutControl2.Controls.Add(Me.txtGhichu)
        Me.LayoutControl2.Controls.Add(Me.txtTenNV)
        Me.LayoutControl2.Controls.Add(Me.txtMaNV)
        Me.LayoutControl2.Controls.Add(Me.chkHuy)
        Me.LayoutControl2.Controls.Add(Me.txtID)
        Me.LayoutControl2.Controls.Add(Me.txtNguoiMua)
        Me.LayoutControl2.Controls.Add(Me.txtSoPhieu)
        Me.LayoutControl2.Controls.Add(Me.txtTenKH)
        Me.LayoutControl2.Controls.Add(Me.dNgayLap)
        Me.LayoutControl2.Controls.Add(Me.txtMaKH)
        Me.LayoutControl2.Controls.Add(Me.cobHTTT)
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
        Me.LayoutControl2.Size = New System.Drawing.Size(1202, 91)
        Me.LayoutControl2.TabIndex = 4
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'cobVat
        '
        Me.cobVat.Location = New System.Drawing.Point(516, 5)
        Me.cobVat.MenuManager = Me.BarManager1
        Me.cobVat.Name = "cobVat"
        Me.cobVat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobVat.Properties.Items.AddRange(New Object() {"0", "5", "8", "10"})
        Me.cobVat.Size = New System.Drawing.Size(80, 20)
        Me.cobVat.StyleController = Me.LayoutControl2
        Me.cobVat.TabIndex = 16
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdInA5, Me.cmdInA4, Me.cmdGiaoHangA5, Me.cmdGiaohangA4})
        Me.BarManager1.MaxItemId = 4
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1829, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 686)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1829, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 686)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1829, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 686)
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
        'cmdGiaoHangA5
        '
        Me.cmdGiaoHangA5.Caption = "Phiếu A5"
        Me.cmdGiaoHangA5.Id = 2
        Me.cmdGiaoHangA5.Name = "cmdGiaoHangA5"
        '
        'cmdGiaohangA4
        '
        Me.cmdGiaohangA4.Caption = "Phiếu A4"
        Me.cmdGiaohangA4.Id = 3
        Me.cmdGiaohangA4.Name = "cmdGiaohangA4"
        '
        'txtGhichu
        '
        Me.txtGhichu.Location = New System.Drawing.Point(86, 54)
        Me.txtGhichu.MenuManager = Me.BarManager1
        Me.txtGhichu.Name = "txtGhichu"
        Me.txtGhichu.Size = New System.Drawing.Size(859, 20)
        Me.txtGhichu.StyleController = Me.LayoutControl2
        Me.txtGhichu.TabIndex = 15
        '
        'txtTenNV
        '
        Me.txtTenNV.Enabled = False
        Me.txtTenNV.Location = New System.Drawing.Point(851, 30)
        Me.txtTenNV.MenuManager = Me.BarManager1
        Me.txtTenNV.Name = "txtTenNV"
        Me.txtTenNV.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenNV.Properties.Appearance.Options.UseFont = True
        Me.txtTenNV.Size = New System.Drawing.Size(346, 20)
        Me.txtTenNV.StyleController = Me.LayoutControl2
        Me.txtTenNV.TabIndex = 14
        '
        'txtMaNV
        '
        Me.txtMaNV.Location = New System.Drawing.Point(680, 30)
        Me.txtMaNV.MenuManager = Me.BarManager1
        Me.txtMaNV.Name = "txtMaNV"
        Me.txtMaNV.Size = New System.Drawing.Size(167, 20)
        Me.txtMaNV.StyleController = Me.LayoutControl2
        Me.txtMaNV.TabIndex = 13
        '
        'chkHuy
        '
        Me.chkHuy.Location = New System.Drawing.Point(949, 54)
        Me.chkHuy.Name = "chkHuy"
        Me.chkHuy.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkHuy.Properties.Appearance.Options.UseFont = True
        Me.chkHuy.Properties.Caption = "Xuất huỷ"
        Me.chkHuy.Size = New System.Drawing.Size(90, 19)
        Me.chkHuy.StyleController = Me.LayoutControl2
        Me.chkHuy.TabIndex = 12
        '
        'txtID
        '
        Me.txtID.Enabled = False
        Me.txtID.Location = New System.Drawing.Point(1124, 54)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(73, 20)
        Me.txtID.StyleController = Me.LayoutControl2
        Me.txtID.TabIndex = 11
        '
        'txtNguoiMua
        '
        Me.txtNguoiMua.Location = New System.Drawing.Point(932, 5)
        Me.txtNguoiMua.Name = "txtNguoiMua"
        Me.txtNguoiMua.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNguoiMua.Properties.Appearance.Options.UseFont = True
        Me.txtNguoiMua.Properties.MaxLength = 50
        Me.txtNguoiMua.Size = New System.Drawing.Size(265, 20)
        Me.txtNguoiMua.StyleController = Me.LayoutControl2
        Me.txtNguoiMua.TabIndex = 7
        '
        'txtSoPhieu
        '
        Me.txtSoPhieu.Location = New System.Drawing.Point(86, 5)
        Me.txtSoPhieu.Name = "txtSoPhieu"
        Me.txtSoPhieu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSoPhieu.Properties.Appearance.Options.UseFont = True
        Me.txtSoPhieu.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSoPhieu.Properties.MaxLength = 10
        Me.txtSoPhieu.Size = New System.Drawing.Size(118, 20)
        Me.txtSoPhieu.StyleController = Me.LayoutControl2
        Me.txtSoPhieu.TabIndex = 1
        '
        'txtTenKH
        '
        Me.txtTenKH.Enabled = False
        Me.txtTenKH.Location = New System.Drawing.Point(208, 30)
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenKH.Properties.Appearance.Options.UseFont = True
        Me.txtTenKH.Size = New System.Drawing.Size(387, 20)
        Me.txtTenKH.StyleController = Me.LayoutControl2
        Me.txtTenKH.TabIndex = 9
        '
        'dNgayLap
        '
        Me.dNgayLap.EditValue = Nothing
        Me.dNgayLap.Enabled = False
        Me.dNgayLap.Location = New System.Drawing.Point(289, 5)
        Me.dNgayLap.Name = "dNgayLap"
        Me.dNgayLap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dNgayLap.Properties.Appearance.Options.UseFont = True
        Me.dNgayLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayLap.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayLap.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgayLap.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgayLap.Size = New System.Drawing.Size(142, 20)
        Me.dNgayLap.StyleController = Me.LayoutControl2
        Me.dNgayLap.TabIndex = 3
        '
        'txtMaKH
        '
        Me.txtMaKH.Location = New System.Drawing.Point(86, 30)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaKH.Properties.Appearance.Options.UseFont = True
        Me.txtMaKH.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaKH.Size = New System.Drawing.Size(118, 20)
        Me.txtMaKH.StyleController = Me.LayoutControl2
        Me.txtMaKH.TabIndex = 8
        '
        'cobHTTT
        '
        Me.cobHTTT.Location = New System.Drawing.Point(681, 5)
        Me.cobHTTT.Name = "cobHTTT"
        Me.cobHTTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobHTTT.Properties.Appearance.Options.UseFont = True
        Me.cobHTTT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobHTTT.Properties.Items.AddRange(New Object() {"Tiền mặt", "Chuyển khoản", "TM/CK", "Công nợ"})
        Me.cobHTTT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobHTTT.Size = New System.Drawing.Size(166, 20)
        Me.cobHTTT.StyleController = Me.LayoutControl2
        Me.cobHTTT.TabIndex = 5
        Me.cobHTTT.ToolTip = "Hình thức này dùng để thể hiện trên hóa đơn hoặc các phiếu khi in ra"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblNgayLap, Me.lblSoPhieu, Me.lblNguoiBan, Me.lblDonVi, Me.LayoutControlItem9, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.lblGhichu, Me.lblVat, Me.LayoutControlItem1, Me.lblID, Me.lblHTTT})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1202, 91)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lblNgayLap
        '
        Me.lblNgayLap.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNgayLap.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblNgayLap.AppearanceItemCaption.Options.UseFont = True
        Me.lblNgayLap.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblNgayLap.Control = Me.dNgayLap
        Me.lblNgayLap.CustomizationFormText = "Ngày CT:"
        Me.lblNgayLap.Location = New System.Drawing.Point(203, 0)
        Me.lblNgayLap.Name = "lblNgayLap"
        Me.lblNgayLap.Size = New System.Drawing.Size(227, 25)
        Me.lblNgayLap.Text = "Ngày lập:"
        Me.lblNgayLap.TextSize = New System.Drawing.Size(78, 14)
        '
        'lblSoPhieu
        '
        Me.lblSoPhieu.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblSoPhieu.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblSoPhieu.AppearanceItemCaption.Options.UseFont = True
        Me.lblSoPhieu.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblSoPhieu.Control = Me.txtSoPhieu
        Me.lblSoPhieu.CustomizationFormText = "Số CT:"
        Me.lblSoPhieu.Location = New System.Drawing.Point(0, 0)
        Me.lblSoPhieu.Name = "lblSoPhieu"
        Me.lblSoPhieu.Size = New System.Drawing.Size(203, 25)
        Me.lblSoPhieu.Text = "Số phiếu:"
        Me.lblSoPhieu.TextSize = New System.Drawing.Size(78, 14)
        '
        'lblNguoiBan
        '
        Me.lblNguoiBan.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNguoiBan.AppearanceItemCaption.Options.UseFont = True
        Me.lblNguoiBan.Control = Me.txtNguoiMua
        Me.lblNguoiBan.CustomizationFormText = "Người mua:"
        Me.lblNguoiBan.Location = New System.Drawing.Point(846, 0)
        Me.lblNguoiBan.Name = "lblNguoiBan"
        Me.lblNguoiBan.Size = New System.Drawing.Size(350, 25)
        Me.lblNguoiBan.Text = "Người mua:"
        Me.lblNguoiBan.TextSize = New System.Drawing.Size(78, 14)
        '
        'lblDonVi
        '
        Me.lblDonVi.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDonVi.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDonVi.AppearanceItemCaption.Options.UseFont = True
        Me.lblDonVi.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDonVi.Control = Me.txtMaKH
        Me.lblDonVi.CustomizationFormText = "Nhà CC:"
        Me.lblDonVi.Location = New System.Drawing.Point(0, 25)
        Me.lblDonVi.Name = "lblDonVi"
        Me.lblDonVi.Size = New System.Drawing.Size(203, 24)
        Me.lblDonVi.Text = "Đơn vị mua:"
        Me.lblDonVi.TextSize = New System.Drawing.Size(78, 14)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtTenKH
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(203, 25)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(391, 24)
        Me.LayoutControlItem9.Text = "LayoutControlItem9"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LayoutControlItem2.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.LayoutControlItem2.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem2.AppearanceItemCaption.Options.UseForeColor = True
        Me.LayoutControlItem2.Control = Me.txtMaNV
        Me.LayoutControlItem2.CustomizationFormText = "Nhân viên:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(594, 25)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(252, 24)
        Me.LayoutControlItem2.Text = "Nhân viên sell:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(78, 14)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtTenNV
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(846, 25)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(350, 24)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'lblGhichu
        '
        Me.lblGhichu.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblGhichu.AppearanceItemCaption.Options.UseFont = True
        Me.lblGhichu.Control = Me.txtGhichu
        Me.lblGhichu.CustomizationFormText = "Ghi chú:"
        Me.lblGhichu.Location = New System.Drawing.Point(0, 49)
        Me.lblGhichu.Name = "lblGhichu"
        Me.lblGhichu.Size = New System.Drawing.Size(944, 36)
        Me.lblGhichu.Text = "Ghi chú:"
        Me.lblGhichu.TextSize = New System.Drawing.Size(78, 14)
        '
        'lblVat
        '
        Me.lblVat.Control = Me.cobVat
        Me.lblVat.CustomizationFormText = "Vat:"
        Me.lblVat.Location = New System.Drawing.Point(430, 0)
        Me.lblVat.Name = "lblVat"
        Me.lblVat.Size = New System.Drawing.Size(165, 25)
        Me.lblVat.Text = "Vat:"
        Me.lblVat.TextSize = New System.Drawing.Size(78, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.chkHuy
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(944, 49)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(94, 36)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lblID
        '
        Me.lblID.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblID.AppearanceItemCaption.Options.UseFont = True
        Me.lblID.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblID.Control = Me.txtID
        Me.lblID.CustomizationFormText = "ID hóa đơn:"
        Me.lblID.Location = New System.Drawing.Point(1038, 49)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(158, 36)
        Me.lblID.Text = "ID phiếu:"
        Me.lblID.TextSize = New System.Drawing.Size(78, 14)
        '
        'lblHTTT
        '
        Me.lblHTTT.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblHTTT.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblHTTT.AppearanceItemCaption.Options.UseFont = True
        Me.lblHTTT.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblHTTT.Control = Me.cobHTTT
        Me.lblHTTT.CustomizationFormText = "Thanh toán"
        Me.lblHTTT.Location = New System.Drawing.Point(595, 0)
        Me.lblHTTT.MinSize = New System.Drawing.Size(50, 25)
        Me.lblHTTT.Name = "lblHTTT"
        Me.lblHTTT.Size = New System.Drawing.Size(251, 25)
        Me.lblHTTT.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lblHTTT.Text = "Thanh toán:"
        Me.lblHTTT.TextSize = New System.Drawing.Size(78, 14)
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
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1829, 686)
        Me.SplitContainerControl1.SplitterPosition = 618
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gv1
        '
        Me.gv1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv1.Location = New System.Drawing.Point(0, 76)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv1.Size = New System.Drawing.Size(618, 610)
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
        Me.PanelControl4.Size = New System.Drawing.Size(618, 76)
        Me.PanelControl4.TabIndex = 33
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.dDenthang)
        Me.LayoutControl1.Controls.Add(Me.dTuthang)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 34)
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
        Me.LayoutControl1.Size = New System.Drawing.Size(614, 40)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'dDenthang
        '
        Me.dDenthang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dDenthang.EditValue = Nothing
        Me.dDenthang.Location = New System.Drawing.Point(366, 5)
        Me.dDenthang.Name = "dDenthang"
        Me.dDenthang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dDenthang.Properties.Appearance.Options.UseFont = True
        Me.dDenthang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenthang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenthang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenthang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenthang.Size = New System.Drawing.Size(243, 20)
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
        Me.dTuthang.Size = New System.Drawing.Size(239, 20)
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
        Me.Root.Size = New System.Drawing.Size(614, 40)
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
        Me.lblTuThang.Size = New System.Drawing.Size(302, 34)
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
        Me.lblDenThang.Location = New System.Drawing.Point(302, 0)
        Me.lblDenThang.Name = "lblDenThang"
        Me.lblDenThang.Size = New System.Drawing.Size(306, 34)
        Me.lblDenThang.Text = "Đến ngày:"
        Me.lblDenThang.TextSize = New System.Drawing.Size(56, 14)
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.chkXuatHuy)
        Me.PanelControl5.Controls.Add(Me.chkThang)
        Me.PanelControl5.Controls.Add(Me.cmdXem)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(614, 32)
        Me.PanelControl5.TabIndex = 0
        '
        'chkXuatHuy
        '
        Me.chkXuatHuy.Location = New System.Drawing.Point(150, 8)
        Me.chkXuatHuy.MenuManager = Me.BarManager1
        Me.chkXuatHuy.Name = "chkXuatHuy"
        Me.chkXuatHuy.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkXuatHuy.Properties.Appearance.Options.UseFont = True
        Me.chkXuatHuy.Properties.Caption = "Xuất huỷ"
        Me.chkXuatHuy.Size = New System.Drawing.Size(99, 19)
        Me.chkXuatHuy.TabIndex = 32
        '
        'chkThang
        '
        Me.chkThang.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkThang.Location = New System.Drawing.Point(2, 8)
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
        '
        'cmdXem
        '
        Me.cmdXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(538, 2)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(71, 30)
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
        Me.gv2.Location = New System.Drawing.Point(0, 185)
        Me.gv2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit2})
        Me.gv2.Size = New System.Drawing.Size(1206, 501)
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
        Me.PanelControl1.Controls.Add(Me.lblTT)
        Me.PanelControl1.Controls.Add(Me.lbldvt)
        Me.PanelControl1.Controls.Add(Me.lblSeriAll)
        Me.PanelControl1.Controls.Add(Me.lblBH)
        Me.PanelControl1.Controls.Add(Me.lblSL)
        Me.PanelControl1.Controls.Add(Me.lblDG)
        Me.PanelControl1.Controls.Add(Me.lbltenhang)
        Me.PanelControl1.Controls.Add(Me.lblmaso)
        Me.PanelControl1.Controls.Add(Me.cmdUpdate)
        Me.PanelControl1.Controls.Add(Me.cmdDelete)
        Me.PanelControl1.Controls.Add(Me.cmdAdd)
        Me.PanelControl1.Controls.Add(Me.txtSeriAll)
        Me.PanelControl1.Controls.Add(Me.txtBH)
        Me.PanelControl1.Controls.Add(Me.txtSL)
        Me.PanelControl1.Controls.Add(Me.txtTT)
        Me.PanelControl1.Controls.Add(Me.txtMaMH)
        Me.PanelControl1.Controls.Add(Me.txtTenMH)
        Me.PanelControl1.Controls.Add(Me.txtDVT)
        Me.PanelControl1.Controls.Add(Me.txtDonGia)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 133)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1206, 52)
        Me.PanelControl1.TabIndex = 5
        '
        'chkKM
        '
        Me.chkKM.Location = New System.Drawing.Point(808, 2)
        Me.chkKM.MenuManager = Me.BarManager1
        Me.chkKM.Name = "chkKM"
        Me.chkKM.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkKM.Properties.Appearance.Options.UseFont = True
        Me.chkKM.Properties.Caption = "Khuyến mãi"
        Me.chkKM.Size = New System.Drawing.Size(120, 19)
        Me.chkKM.TabIndex = 27
        '
        'lblTT
        '
        Me.lblTT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTT.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTT.Location = New System.Drawing.Point(710, 4)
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
        'lblSeriAll
        '
        Me.lblSeriAll.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeriAll.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSeriAll.Location = New System.Drawing.Point(433, 4)
        Me.lblSeriAll.Name = "lblSeriAll"
        Me.lblSeriAll.Size = New System.Drawing.Size(84, 14)
        Me.lblSeriAll.TabIndex = 4
        Me.lblSeriAll.Text = "Serial Number"
        '
        'lblBH
        '
        Me.lblBH.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBH.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblBH.Location = New System.Drawing.Point(350, 4)
        Me.lblBH.Name = "lblBH"
        Me.lblBH.Size = New System.Drawing.Size(64, 14)
        Me.lblBH.TabIndex = 4
        Me.lblBH.Text = "BH(tháng)"
        '
        'lblSL
        '
        Me.lblSL.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSL.Location = New System.Drawing.Point(570, 4)
        Me.lblSL.Name = "lblSL"
        Me.lblSL.Size = New System.Drawing.Size(15, 14)
        Me.lblSL.TabIndex = 4
        Me.lblSL.Text = "SL"
        '
        'lblDG
        '
        Me.lblDG.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDG.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblDG.Location = New System.Drawing.Point(627, 4)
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
        Me.cmdUpdate.Location = New System.Drawing.Point(890, 22)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(38, 24)
        Me.cmdUpdate.TabIndex = 30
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
        Me.cmdDelete.Location = New System.Drawing.Point(854, 22)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(37, 24)
        Me.cmdDelete.TabIndex = 29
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
        Me.cmdAdd.Location = New System.Drawing.Point(806, 22)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 24)
        Me.cmdAdd.TabIndex = 28
        Me.cmdAdd.Text = "Thêm"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtSeriAll
        '
        Me.txtSeriAll.EditValue = ""
        Me.txtSeriAll.Location = New System.Drawing.Point(432, 24)
        Me.txtSeriAll.Name = "txtSeriAll"
        Me.txtSeriAll.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtSeriAll.Properties.Appearance.Options.UseFont = True
        Me.txtSeriAll.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSeriAll.Size = New System.Drawing.Size(135, 20)
        Me.txtSeriAll.TabIndex = 23
        '
        'txtBH
        '
        Me.txtBH.EditValue = ""
        Me.txtBH.Enabled = False
        Me.txtBH.Location = New System.Drawing.Point(348, 24)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtBH.Properties.Appearance.Options.UseFont = True
        Me.txtBH.Properties.Mask.EditMask = "n0"
        Me.txtBH.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtBH.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtBH.Properties.MaxLength = 8
        Me.txtBH.Size = New System.Drawing.Size(83, 20)
        Me.txtBH.TabIndex = 22
        '
        'txtSL
        '
        Me.txtSL.EditValue = ""
        Me.txtSL.Location = New System.Drawing.Point(568, 24)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtSL.Properties.Appearance.Options.UseFont = True
        Me.txtSL.Properties.Mask.EditMask = "n0"
        Me.txtSL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSL.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSL.Properties.MaxLength = 8
        Me.txtSL.Size = New System.Drawing.Size(56, 20)
        Me.txtSL.TabIndex = 24
        '
        'txtTT
        '
        Me.txtTT.EditValue = ""
        Me.txtTT.Enabled = False
        Me.txtTT.Location = New System.Drawing.Point(708, 24)
        Me.txtTT.Name = "txtTT"
        Me.txtTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtTT.Properties.Appearance.Options.UseFont = True
        Me.txtTT.Properties.Mask.EditMask = "n0"
        Me.txtTT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTT.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTT.Size = New System.Drawing.Size(98, 20)
        Me.txtTT.TabIndex = 26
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
        Me.txtDonGia.Location = New System.Drawing.Point(625, 24)
        Me.txtDonGia.Name = "txtDonGia"
        Me.txtDonGia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.6!)
        Me.txtDonGia.Properties.Appearance.Options.UseFont = True
        Me.txtDonGia.Properties.EditFormat.FormatString = "n0"
        Me.txtDonGia.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDonGia.Size = New System.Drawing.Size(84, 20)
        Me.txtDonGia.TabIndex = 25
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.txtTongtien)
        Me.PanelControl3.Controls.Add(Me.txtTienVat)
        Me.PanelControl3.Controls.Add(Me.lblTongtien)
        Me.PanelControl3.Controls.Add(Me.lblTienVat)
        Me.PanelControl3.Controls.Add(Me.cmdGiaohang)
        Me.PanelControl3.Controls.Add(Me.cmdIn)
        Me.PanelControl3.Controls.Add(Me.cmdImport)
        Me.PanelControl3.Controls.Add(Me.cmdDong)
        Me.PanelControl3.Controls.Add(Me.cmdSua)
        Me.PanelControl3.Controls.Add(Me.cmdXoa)
        Me.PanelControl3.Controls.Add(Me.cmdBoQua)
        Me.PanelControl3.Controls.Add(Me.cmdLuu)
        Me.PanelControl3.Controls.Add(Me.cmdMoi)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 95)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(1206, 38)
        Me.PanelControl3.TabIndex = 7
        '
        'txtTongtien
        '
        Me.txtTongtien.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTongtien.Location = New System.Drawing.Point(1041, 7)
        Me.txtTongtien.Name = "txtTongtien"
        Me.txtTongtien.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTongtien.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtTongtien.Properties.Appearance.Options.UseFont = True
        Me.txtTongtien.Properties.Appearance.Options.UseForeColor = True
        Me.txtTongtien.Properties.Mask.EditMask = "n0"
        Me.txtTongtien.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTongtien.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTongtien.Properties.ReadOnly = True
        Me.txtTongtien.Size = New System.Drawing.Size(132, 20)
        Me.txtTongtien.TabIndex = 21
        '
        'txtTienVat
        '
        Me.txtTienVat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTienVat.Location = New System.Drawing.Point(848, 7)
        Me.txtTienVat.MenuManager = Me.BarManager1
        Me.txtTienVat.Name = "txtTienVat"
        Me.txtTienVat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTienVat.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtTienVat.Properties.Appearance.Options.UseFont = True
        Me.txtTienVat.Properties.Appearance.Options.UseForeColor = True
        Me.txtTienVat.Properties.Mask.EditMask = "n0"
        Me.txtTienVat.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTienVat.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTienVat.Properties.ReadOnly = True
        Me.txtTienVat.Size = New System.Drawing.Size(115, 20)
        Me.txtTienVat.TabIndex = 21
        '
        'lblTongtien
        '
        Me.lblTongtien.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTongtien.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTongtien.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTongtien.Location = New System.Drawing.Point(975, 10)
        Me.lblTongtien.Name = "lblTongtien"
        Me.lblTongtien.Size = New System.Drawing.Size(58, 14)
        Me.lblTongtien.TabIndex = 20
        Me.lblTongtien.Text = "Tổng tiền:"
        '
        'lblTienVat
        '
        Me.lblTienVat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTienVat.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTienVat.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTienVat.Location = New System.Drawing.Point(791, 10)
        Me.lblTienVat.Name = "lblTienVat"
        Me.lblTienVat.Size = New System.Drawing.Size(51, 14)
        Me.lblTienVat.TabIndex = 20
        Me.lblTienVat.Text = "Tiền Vat:"
        '
        'cmdGiaohang
        '
        Me.cmdGiaohang.AllowDrop = True
        Me.cmdGiaohang.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdGiaohang.Appearance.Options.UseFont = True
        Me.cmdGiaohang.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdGiaohang.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.cmdGiaohang.DropDownControl = Me.PopupMenu2
        Me.cmdGiaohang.Image = CType(resources.GetObject("cmdGiaohang.Image"), System.Drawing.Image)
        Me.cmdGiaohang.Location = New System.Drawing.Point(419, 6)
        Me.cmdGiaohang.Name = "cmdGiaohang"
        Me.cmdGiaohang.Size = New System.Drawing.Size(136, 25)
        Me.cmdGiaohang.TabIndex = 19
        Me.cmdGiaohang.Text = "Phiếu giao hàng"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdGiaoHangA5), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdGiaohangA4)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'cmdIn
        '
        Me.cmdIn.AllowDrop = True
        Me.cmdIn.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdIn.Appearance.Options.UseFont = True
        Me.cmdIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdIn.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.cmdIn.DropDownControl = Me.PopupMenu1
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(321, 6)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(92, 25)
        Me.cmdIn.TabIndex = 19
        Me.cmdIn.Text = "In phiếu"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdInA5), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdInA4)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'cmdImport
        '
        Me.cmdImport.AutoSize = True
        Me.cmdImport.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImport.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.Location = New System.Drawing.Point(562, 6)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(113, 24)
        Me.cmdImport.TabIndex = 17
        Me.cmdImport.Text = "Import báo giá"
        Me.cmdImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'cmdDong
        '
        Me.cmdDong.AutoSize = True
        Me.cmdDong.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDong.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDong.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdDong.Image = CType(resources.GetObject("cmdDong.Image"), System.Drawing.Image)
        Me.cmdDong.Location = New System.Drawing.Point(680, 5)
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
        Me.cmdSua.Location = New System.Drawing.Point(261, 6)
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
        Me.cmdXoa.Location = New System.Drawing.Point(202, 6)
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
        Me.cmdBoQua.Location = New System.Drawing.Point(122, 6)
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
        Me.cmdLuu.Location = New System.Drawing.Point(61, 6)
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
        Me.PanelControl6.Size = New System.Drawing.Size(1206, 95)
        Me.PanelControl6.TabIndex = 20
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.AllowDrop = True
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdGuiXoa, Me.cmdGuiSua})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(169, 48)
        '
        'cmdGuiXoa
        '
        Me.cmdGuiXoa.Name = "cmdGuiXoa"
        Me.cmdGuiXoa.Size = New System.Drawing.Size(168, 22)
        Me.cmdGuiXoa.Text = "Gửi yêu cầu xóa"
        '
        'cmdGuiSua
        '
        Me.cmdGuiSua.Name = "cmdGuiSua"
        Me.cmdGuiSua.Size = New System.Drawing.Size(168, 22)
        Me.cmdGuiSua.Text = "Gửi yêu cầu sửa"
        '
        'frmPhieuXuat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1829, 686)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Name = "frmPhieuXuat"
        Me.Text = "Bán ra"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.cobVat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenNV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaNV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNguoiMua.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayLap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobHTTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNgayLap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSoPhieu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNguoiBan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDonVi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGhichu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHTTT, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.chkXuatHuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkKM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeriAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDonGia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.txtTongtien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTienVat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
