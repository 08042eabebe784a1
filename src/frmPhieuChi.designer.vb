Partial Class frmPhieuChi
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhieuChi))
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtTientungPhieu = New DevExpress.XtraEditors.TextEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmdMauThuong = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdMau01TT = New DevExpress.XtraBars.BarButtonItem()
        Me.chkChiKhac = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTiengui = New DevExpress.XtraEditors.CheckEdit()
        Me.txtSophieuTN = New DevExpress.XtraEditors.TextEdit()
        Me.txtSoTien = New DevExpress.XtraEditors.TextEdit()
        Me.txtDiaChi = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenNCC = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaNCC = New DevExpress.XtraEditors.TextEdit()
        Me.txtSoPhieu = New DevExpress.XtraEditors.TextEdit()
        Me.txtSoCTGoc = New DevExpress.XtraEditors.TextEdit()
        Me.dNgayLap = New DevExpress.XtraEditors.DateEdit()
        Me.txtNoiDung = New DevExpress.XtraEditors.TextEdit()
        Me.chkTruNo = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblNgayLap = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSoPhieu = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNguoiNop = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDiaChi = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNoiDung = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSoTien = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSophieuTN = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSoCTGoc = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTientungPhieu = New DevExpress.XtraLayout.LayoutControlItem()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdDanhSach = New System.Windows.Forms.Button()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.cmdIn = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenuIn = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.dTuThang = New DevExpress.XtraEditors.DateEdit()
        Me.cmdDong = New System.Windows.Forms.Button()
        Me.dDenThang = New DevExpress.XtraEditors.DateEdit()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.chkThang = New DevExpress.XtraEditors.CheckEdit()
        Me.lblTuThang = New DevExpress.XtraEditors.LabelControl()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.lblDenThang = New DevExpress.XtraEditors.LabelControl()
        Me.cmdBoQua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grp1 = New DevExpress.XtraEditors.GroupControl()
        Me.grp2 = New DevExpress.XtraEditors.GroupControl()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmdGuiXoa = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdGuiSua = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.txtTientungPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChiKhac.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTiengui.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSophieuTN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoTien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiaChi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenNCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaNCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoCTGoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayLap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoiDung.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTruNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNgayLap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSoPhieu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNguoiNop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiaChi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNoiDung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSoTien, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSophieuTN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSoCTGoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTientungPhieu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PopupMenuIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.grp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp1.SuspendLayout()
        CType(Me.grp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp2.SuspendLayout()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl2
        '
        Me.LayoutControl2.Controls.Add(Me.txtTientungPhieu)
        Me.LayoutControl2.Controls.Add(Me.chkChiKhac)
        Me.LayoutControl2.Controls.Add(Me.chkTiengui)
        Me.LayoutControl2.Controls.Add(Me.txtSophieuTN)
        Me.LayoutControl2.Controls.Add(Me.txtSoTien)
        Me.LayoutControl2.Controls.Add(Me.txtDiaChi)
        Me.LayoutControl2.Controls.Add(Me.txtTenNCC)
        Me.LayoutControl2.Controls.Add(Me.txtMaNCC)
        Me.LayoutControl2.Controls.Add(Me.txtSoPhieu)
        Me.LayoutControl2.Controls.Add(Me.txtSoCTGoc)
        Me.LayoutControl2.Controls.Add(Me.dNgayLap)
        Me.LayoutControl2.Controls.Add(Me.txtNoiDung)
        Me.LayoutControl2.Controls.Add(Me.chkTruNo)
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
        Me.LayoutControl2.Size = New System.Drawing.Size(1365, 79)
        Me.LayoutControl2.TabIndex = 4
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'txtTientungPhieu
        '
        Me.txtTientungPhieu.Location = New System.Drawing.Point(947, 53)
        Me.txtTientungPhieu.MenuManager = Me.BarManager1
        Me.txtTientungPhieu.Name = "txtTientungPhieu"
        Me.txtTientungPhieu.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtTientungPhieu.Properties.Appearance.Options.UseForeColor = True
        Me.txtTientungPhieu.Properties.ReadOnly = True
        Me.txtTientungPhieu.Size = New System.Drawing.Size(190, 20)
        Me.txtTientungPhieu.StyleController = Me.LayoutControl2
        Me.txtTientungPhieu.TabIndex = 13
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdMauThuong, Me.cmdMau01TT})
        Me.BarManager1.MaxItemId = 2
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1369, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 727)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1369, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 727)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1369, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 727)
        '
        'cmdMauThuong
        '
        Me.cmdMauThuong.Caption = "Mẫu thường"
        Me.cmdMauThuong.Id = 0
        Me.cmdMauThuong.Name = "cmdMauThuong"
        '
        'cmdMau01TT
        '
        Me.cmdMau01TT.Caption = "Mẫu 01-TT"
        Me.cmdMau01TT.Id = 1
        Me.cmdMau01TT.Name = "cmdMau01TT"
        '
        'chkChiKhac
        '
        Me.chkChiKhac.Location = New System.Drawing.Point(1141, 53)
        Me.chkChiKhac.MenuManager = Me.BarManager1
        Me.chkChiKhac.Name = "chkChiKhac"
        Me.chkChiKhac.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkChiKhac.Properties.Appearance.Options.UseFont = True
        Me.chkChiKhac.Properties.Caption = "Chi khác"
        Me.chkChiKhac.Size = New System.Drawing.Size(67, 19)
        Me.chkChiKhac.StyleController = Me.LayoutControl2
        Me.chkChiKhac.TabIndex = 12
        '
        'chkTiengui
        '
        Me.chkTiengui.Location = New System.Drawing.Point(1276, 53)
        Me.chkTiengui.MenuManager = Me.BarManager1
        Me.chkTiengui.Name = "chkTiengui"
        Me.chkTiengui.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTiengui.Properties.Appearance.Options.UseFont = True
        Me.chkTiengui.Properties.AppearanceFocused.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTiengui.Properties.AppearanceFocused.Options.UseFont = True
        Me.chkTiengui.Properties.Caption = "Chi tiền gửi"
        Me.chkTiengui.Size = New System.Drawing.Size(84, 19)
        Me.chkTiengui.StyleController = Me.LayoutControl2
        Me.chkTiengui.TabIndex = 11
        '
        'txtSophieuTN
        '
        Me.txtSophieuTN.Location = New System.Drawing.Point(664, 53)
        Me.txtSophieuTN.MenuManager = Me.BarManager1
        Me.txtSophieuTN.Name = "txtSophieuTN"
        Me.txtSophieuTN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSophieuTN.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtSophieuTN.Properties.Appearance.Options.UseFont = True
        Me.txtSophieuTN.Properties.Appearance.Options.UseForeColor = True
        Me.txtSophieuTN.Properties.ReadOnly = True
        Me.txtSophieuTN.Size = New System.Drawing.Size(183, 20)
        Me.txtSophieuTN.StyleController = Me.LayoutControl2
        Me.txtSophieuTN.TabIndex = 10
        '
        'txtSoTien
        '
        Me.txtSoTien.Enabled = False
        Me.txtSoTien.Location = New System.Drawing.Point(101, 53)
        Me.txtSoTien.Name = "txtSoTien"
        Me.txtSoTien.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoTien.Properties.Appearance.Options.UseFont = True
        Me.txtSoTien.Properties.Mask.EditMask = "n0"
        Me.txtSoTien.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSoTien.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSoTien.Size = New System.Drawing.Size(146, 20)
        Me.txtSoTien.StyleController = Me.LayoutControl2
        Me.txtSoTien.TabIndex = 7
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Enabled = False
        Me.txtDiaChi.Location = New System.Drawing.Point(101, 29)
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiaChi.Properties.Appearance.Options.UseFont = True
        Me.txtDiaChi.Size = New System.Drawing.Size(463, 20)
        Me.txtDiaChi.StyleController = Me.LayoutControl2
        Me.txtDiaChi.TabIndex = 5
        '
        'txtTenNCC
        '
        Me.txtTenNCC.Enabled = False
        Me.txtTenNCC.Location = New System.Drawing.Point(851, 5)
        Me.txtTenNCC.Name = "txtTenNCC"
        Me.txtTenNCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenNCC.Properties.Appearance.Options.UseFont = True
        Me.txtTenNCC.Size = New System.Drawing.Size(509, 20)
        Me.txtTenNCC.StyleController = Me.LayoutControl2
        Me.txtTenNCC.TabIndex = 4
        '
        'txtMaNCC
        '
        Me.txtMaNCC.Location = New System.Drawing.Point(664, 5)
        Me.txtMaNCC.Name = "txtMaNCC"
        Me.txtMaNCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaNCC.Properties.Appearance.Options.UseFont = True
        Me.txtMaNCC.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaNCC.Size = New System.Drawing.Size(183, 20)
        Me.txtMaNCC.StyleController = Me.LayoutControl2
        Me.txtMaNCC.TabIndex = 3
        Me.txtMaNCC.ToolTip = "Hình thức này dùng để thể hiện trên hóa đơn hoặc các phiếu khi in ra"
        '
        'txtSoPhieu
        '
        Me.txtSoPhieu.Location = New System.Drawing.Point(101, 5)
        Me.txtSoPhieu.Name = "txtSoPhieu"
        Me.txtSoPhieu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSoPhieu.Properties.Appearance.Options.UseFont = True
        Me.txtSoPhieu.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSoPhieu.Properties.MaxLength = 10
        Me.txtSoPhieu.Size = New System.Drawing.Size(146, 20)
        Me.txtSoPhieu.StyleController = Me.LayoutControl2
        Me.txtSoPhieu.TabIndex = 1
        '
        'txtSoCTGoc
        '
        Me.txtSoCTGoc.Enabled = False
        Me.txtSoCTGoc.Location = New System.Drawing.Point(347, 53)
        Me.txtSoCTGoc.Name = "txtSoCTGoc"
        Me.txtSoCTGoc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSoCTGoc.Properties.Appearance.Options.UseFont = True
        Me.txtSoCTGoc.Properties.MaxLength = 4
        Me.txtSoCTGoc.Size = New System.Drawing.Size(217, 20)
        Me.txtSoCTGoc.StyleController = Me.LayoutControl2
        Me.txtSoCTGoc.TabIndex = 8
        '
        'dNgayLap
        '
        Me.dNgayLap.EditValue = Nothing
        Me.dNgayLap.Enabled = False
        Me.dNgayLap.Location = New System.Drawing.Point(347, 5)
        Me.dNgayLap.Name = "dNgayLap"
        Me.dNgayLap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dNgayLap.Properties.Appearance.Options.UseFont = True
        Me.dNgayLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayLap.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayLap.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgayLap.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgayLap.Size = New System.Drawing.Size(217, 20)
        Me.dNgayLap.StyleController = Me.LayoutControl2
        Me.dNgayLap.TabIndex = 2
        '
        'txtNoiDung
        '
        Me.txtNoiDung.Location = New System.Drawing.Point(664, 29)
        Me.txtNoiDung.Name = "txtNoiDung"
        Me.txtNoiDung.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtNoiDung.Properties.Appearance.Options.UseFont = True
        Me.txtNoiDung.Size = New System.Drawing.Size(696, 20)
        Me.txtNoiDung.StyleController = Me.LayoutControl2
        Me.txtNoiDung.TabIndex = 6
        '
        'chkTruNo
        '
        Me.chkTruNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkTruNo.Location = New System.Drawing.Point(1212, 53)
        Me.chkTruNo.Name = "chkTruNo"
        Me.chkTruNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkTruNo.Properties.Appearance.Options.UseFont = True
        Me.chkTruNo.Properties.AppearanceFocused.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkTruNo.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.chkTruNo.Properties.Caption = "Trừ nợ"
        Me.chkTruNo.Properties.FullFocusRect = True
        Me.chkTruNo.Size = New System.Drawing.Size(60, 19)
        Me.chkTruNo.StyleController = Me.LayoutControl2
        Me.chkTruNo.TabIndex = 9
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblNgayLap, Me.lblSoPhieu, Me.lblNguoiNop, Me.LayoutControlItem14, Me.LayoutControlItem1, Me.lblDiaChi, Me.lblNoiDung, Me.lblSoTien, Me.lblSophieuTN, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.lblSoCTGoc, Me.lblTientungPhieu})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1365, 79)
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
        Me.lblNgayLap.CustomizationFormText = "Ngày lập:"
        Me.lblNgayLap.Location = New System.Drawing.Point(246, 0)
        Me.lblNgayLap.Name = "lblNgayLap"
        Me.lblNgayLap.Size = New System.Drawing.Size(317, 24)
        Me.lblNgayLap.Text = "Ngày lập:"
        Me.lblNgayLap.TextSize = New System.Drawing.Size(93, 14)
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
        Me.lblSoPhieu.Size = New System.Drawing.Size(246, 24)
        Me.lblSoPhieu.Text = "Số phiếu:"
        Me.lblSoPhieu.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblNguoiNop
        '
        Me.lblNguoiNop.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNguoiNop.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblNguoiNop.AppearanceItemCaption.Options.UseFont = True
        Me.lblNguoiNop.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblNguoiNop.Control = Me.txtMaNCC
        Me.lblNguoiNop.CustomizationFormText = "Thanh toán"
        Me.lblNguoiNop.Location = New System.Drawing.Point(563, 0)
        Me.lblNguoiNop.MaxSize = New System.Drawing.Size(0, 24)
        Me.lblNguoiNop.MinSize = New System.Drawing.Size(123, 24)
        Me.lblNguoiNop.Name = "lblNguoiNop"
        Me.lblNguoiNop.Size = New System.Drawing.Size(283, 24)
        Me.lblNguoiNop.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lblNguoiNop.Text = "Người nhận:"
        Me.lblNguoiNop.TextSize = New System.Drawing.Size(93, 14)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LayoutControlItem14.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem14.Control = Me.txtTenNCC
        Me.LayoutControlItem14.CustomizationFormText = "LayoutControlItem14"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(846, 0)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(513, 24)
        Me.LayoutControlItem14.Text = "LayoutControlItem14"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.chkTruNo
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(1207, 48)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(64, 25)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lblDiaChi
        '
        Me.lblDiaChi.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaChi.AppearanceItemCaption.Options.UseFont = True
        Me.lblDiaChi.Control = Me.txtDiaChi
        Me.lblDiaChi.CustomizationFormText = "Người mua:"
        Me.lblDiaChi.Location = New System.Drawing.Point(0, 24)
        Me.lblDiaChi.Name = "lblDiaChi"
        Me.lblDiaChi.Size = New System.Drawing.Size(563, 24)
        Me.lblDiaChi.Text = "Địa chỉ:"
        Me.lblDiaChi.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblNoiDung
        '
        Me.lblNoiDung.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNoiDung.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblNoiDung.AppearanceItemCaption.Options.UseFont = True
        Me.lblNoiDung.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblNoiDung.Control = Me.txtNoiDung
        Me.lblNoiDung.CustomizationFormText = "Nhà CC:"
        Me.lblNoiDung.Location = New System.Drawing.Point(563, 24)
        Me.lblNoiDung.Name = "lblNoiDung"
        Me.lblNoiDung.Size = New System.Drawing.Size(796, 24)
        Me.lblNoiDung.Text = "Nội dung:"
        Me.lblNoiDung.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblSoTien
        '
        Me.lblSoTien.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoTien.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblSoTien.AppearanceItemCaption.Options.UseFont = True
        Me.lblSoTien.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblSoTien.Control = Me.txtSoTien
        Me.lblSoTien.CustomizationFormText = "ID hóa đơn:"
        Me.lblSoTien.Location = New System.Drawing.Point(0, 48)
        Me.lblSoTien.Name = "lblSoTien"
        Me.lblSoTien.Size = New System.Drawing.Size(246, 25)
        Me.lblSoTien.Text = "Số tiền:"
        Me.lblSoTien.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblSophieuTN
        '
        Me.lblSophieuTN.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblSophieuTN.AppearanceItemCaption.Options.UseFont = True
        Me.lblSophieuTN.Control = Me.txtSophieuTN
        Me.lblSophieuTN.CustomizationFormText = "Số phiếu trừ nợ:"
        Me.lblSophieuTN.Location = New System.Drawing.Point(563, 48)
        Me.lblSophieuTN.Name = "lblSophieuTN"
        Me.lblSophieuTN.Size = New System.Drawing.Size(283, 25)
        Me.lblSophieuTN.Text = "Số phiếu trừ nợ:"
        Me.lblSophieuTN.TextSize = New System.Drawing.Size(93, 14)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.chkTiengui
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(1271, 48)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(88, 25)
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.chkChiKhac
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(1136, 48)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(71, 25)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'lblSoCTGoc
        '
        Me.lblSoCTGoc.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoCTGoc.AppearanceItemCaption.Options.UseFont = True
        Me.lblSoCTGoc.Control = Me.txtSoCTGoc
        Me.lblSoCTGoc.CustomizationFormText = "LayoutControlItem9"
        Me.lblSoCTGoc.Location = New System.Drawing.Point(246, 48)
        Me.lblSoCTGoc.Name = "lblSoCTGoc"
        Me.lblSoCTGoc.Size = New System.Drawing.Size(317, 25)
        Me.lblSoCTGoc.Text = "Số CT Gốc:"
        Me.lblSoCTGoc.TextSize = New System.Drawing.Size(93, 14)
        '
        'lblTientungPhieu
        '
        Me.lblTientungPhieu.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTientungPhieu.AppearanceItemCaption.Options.UseFont = True
        Me.lblTientungPhieu.Control = Me.txtTientungPhieu
        Me.lblTientungPhieu.CustomizationFormText = "Nợ từng phiếu:"
        Me.lblTientungPhieu.Location = New System.Drawing.Point(846, 48)
        Me.lblTientungPhieu.Name = "lblTientungPhieu"
        Me.lblTientungPhieu.Size = New System.Drawing.Size(290, 25)
        Me.lblTientungPhieu.Text = "Tiền từng phiếu:"
        Me.lblTientungPhieu.TextSize = New System.Drawing.Size(93, 14)
        '
        'gv1
        '
        Me.gv1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(2, 22)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv1.Size = New System.Drawing.Size(667, 541)
        Me.gv1.TabIndex = 16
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
        Me.GridView1.GroupPanelText = "Danh sách phiếu thu"
        Me.GridView1.IndicatorWidth = 30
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
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.cmdDanhSach)
        Me.PanelControl3.Controls.Add(Me.cmdXem)
        Me.PanelControl3.Controls.Add(Me.cmdIn)
        Me.PanelControl3.Controls.Add(Me.dTuThang)
        Me.PanelControl3.Controls.Add(Me.cmdDong)
        Me.PanelControl3.Controls.Add(Me.dDenThang)
        Me.PanelControl3.Controls.Add(Me.cmdSua)
        Me.PanelControl3.Controls.Add(Me.chkThang)
        Me.PanelControl3.Controls.Add(Me.lblTuThang)
        Me.PanelControl3.Controls.Add(Me.cmdXoa)
        Me.PanelControl3.Controls.Add(Me.lblDenThang)
        Me.PanelControl3.Controls.Add(Me.cmdBoQua)
        Me.PanelControl3.Controls.Add(Me.cmdLuu)
        Me.PanelControl3.Controls.Add(Me.cmdMoi)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 83)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(1369, 38)
        Me.PanelControl3.TabIndex = 7
        '
        'cmdDanhSach
        '
        Me.cmdDanhSach.AutoSize = True
        Me.cmdDanhSach.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDanhSach.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDanhSach.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDanhSach.Image = CType(resources.GetObject("cmdDanhSach.Image"), System.Drawing.Image)
        Me.cmdDanhSach.Location = New System.Drawing.Point(1133, 6)
        Me.cmdDanhSach.Name = "cmdDanhSach"
        Me.cmdDanhSach.Size = New System.Drawing.Size(103, 25)
        Me.cmdDanhSach.TabIndex = 0
        Me.cmdDanhSach.Text = "In danh sách"
        Me.cmdDanhSach.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDanhSach.UseVisualStyleBackColor = True
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = True
        Me.cmdXem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(1068, 6)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(59, 25)
        Me.cmdXem.TabIndex = 0
        Me.cmdXem.Text = "Xem"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'cmdIn
        '
        Me.cmdIn.AllowDrop = True
        Me.cmdIn.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdIn.Appearance.Options.UseFont = True
        Me.cmdIn.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Hide
        Me.cmdIn.DropDownControl = Me.PopupMenuIn
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(328, 6)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(101, 26)
        Me.cmdIn.TabIndex = 16
        Me.cmdIn.Text = "In phiếu"
        '
        'PopupMenuIn
        '
        Me.PopupMenuIn.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdMauThuong), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdMau01TT)})
        Me.PopupMenuIn.Manager = Me.BarManager1
        Me.PopupMenuIn.Name = "PopupMenuIn"
        '
        'dTuThang
        '
        Me.dTuThang.EditValue = Nothing
        Me.dTuThang.Location = New System.Drawing.Point(684, 7)
        Me.dTuThang.Name = "dTuThang"
        Me.dTuThang.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dTuThang.Properties.Appearance.Options.UseFont = True
        Me.dTuThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuThang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuThang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTuThang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTuThang.Size = New System.Drawing.Size(88, 22)
        Me.dTuThang.TabIndex = 5
        '
        'cmdDong
        '
        Me.cmdDong.AutoSize = True
        Me.cmdDong.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDong.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDong.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdDong.Image = CType(resources.GetObject("cmdDong.Image"), System.Drawing.Image)
        Me.cmdDong.Location = New System.Drawing.Point(437, 6)
        Me.cmdDong.Name = "cmdDong"
        Me.cmdDong.Size = New System.Drawing.Size(66, 24)
        Me.cmdDong.TabIndex = 15
        Me.cmdDong.Text = "Thoát"
        Me.cmdDong.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDong.UseVisualStyleBackColor = True
        '
        'dDenThang
        '
        Me.dDenThang.EditValue = Nothing
        Me.dDenThang.Location = New System.Drawing.Point(847, 7)
        Me.dDenThang.Name = "dDenThang"
        Me.dDenThang.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dDenThang.Properties.Appearance.Options.UseFont = True
        Me.dDenThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenThang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenThang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenThang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenThang.Size = New System.Drawing.Size(88, 22)
        Me.dDenThang.TabIndex = 4
        '
        'cmdSua
        '
        Me.cmdSua.AutoSize = True
        Me.cmdSua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdSua.Image = CType(resources.GetObject("cmdSua.Image"), System.Drawing.Image)
        Me.cmdSua.Location = New System.Drawing.Point(268, 6)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(54, 24)
        Me.cmdSua.TabIndex = 13
        Me.cmdSua.Text = "Sửa"
        Me.cmdSua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSua.UseVisualStyleBackColor = True
        '
        'chkThang
        '
        Me.chkThang.Location = New System.Drawing.Point(941, 9)
        Me.chkThang.Name = "chkThang"
        Me.chkThang.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThang.Properties.Appearance.Options.UseFont = True
        Me.chkThang.Properties.Caption = "Tháng hiện tại"
        Me.chkThang.Size = New System.Drawing.Size(121, 19)
        Me.chkThang.TabIndex = 1
        '
        'lblTuThang
        '
        Me.lblTuThang.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuThang.Location = New System.Drawing.Point(628, 11)
        Me.lblTuThang.Name = "lblTuThang"
        Me.lblTuThang.Size = New System.Drawing.Size(46, 15)
        Me.lblTuThang.TabIndex = 2
        Me.lblTuThang.Text = "Từ ngày:"
        '
        'cmdXoa
        '
        Me.cmdXoa.AutoSize = True
        Me.cmdXoa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXoa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXoa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXoa.Image = CType(resources.GetObject("cmdXoa.Image"), System.Drawing.Image)
        Me.cmdXoa.Location = New System.Drawing.Point(205, 6)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(53, 24)
        Me.cmdXoa.TabIndex = 12
        Me.cmdXoa.Text = "Xóa"
        Me.cmdXoa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXoa.UseVisualStyleBackColor = True
        '
        'lblDenThang
        '
        Me.lblDenThang.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenThang.Location = New System.Drawing.Point(786, 11)
        Me.lblDenThang.Name = "lblDenThang"
        Me.lblDenThang.Size = New System.Drawing.Size(55, 15)
        Me.lblDenThang.TabIndex = 3
        Me.lblDenThang.Text = "Đến ngày:"
        '
        'cmdBoQua
        '
        Me.cmdBoQua.AutoSize = True
        Me.cmdBoQua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdBoQua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdBoQua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdBoQua.Image = CType(resources.GetObject("cmdBoQua.Image"), System.Drawing.Image)
        Me.cmdBoQua.Location = New System.Drawing.Point(124, 6)
        Me.cmdBoQua.Name = "cmdBoQua"
        Me.cmdBoQua.Size = New System.Drawing.Size(71, 24)
        Me.cmdBoQua.TabIndex = 11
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
        Me.cmdLuu.Location = New System.Drawing.Point(64, 6)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(54, 24)
        Me.cmdLuu.TabIndex = 10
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
        'PanelControl1
        '
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 686)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1369, 41)
        Me.PanelControl1.TabIndex = 8
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LayoutControl2)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1369, 83)
        Me.PanelControl2.TabIndex = 17
        '
        'grp1
        '
        Me.grp1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.grp1.AppearanceCaption.Options.UseFont = True
        Me.grp1.Controls.Add(Me.gv1)
        Me.grp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grp1.Location = New System.Drawing.Point(0, 0)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(671, 565)
        Me.grp1.TabIndex = 22
        Me.grp1.Text = "Phiếu chi"
        '
        'grp2
        '
        Me.grp2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.grp2.AppearanceCaption.Options.UseFont = True
        Me.grp2.Controls.Add(Me.gv2)
        Me.grp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grp2.Location = New System.Drawing.Point(0, 0)
        Me.grp2.Name = "grp2"
        Me.grp2.Size = New System.Drawing.Size(692, 565)
        Me.grp2.TabIndex = 22
        Me.grp2.Text = "Phiếu nhập [Chọn phiếu để trừ công nợ ]"
        '
        'gv2
        '
        Me.gv2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Enabled = False
        Me.gv2.Location = New System.Drawing.Point(2, 22)
        Me.gv2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.Size = New System.Drawing.Size(688, 541)
        Me.gv2.TabIndex = 16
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
        Me.GridView2.GroupPanelText = "Danh sách phiếu thu"
        Me.GridView2.IndicatorWidth = 30
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsSelection.CheckBoxSelectorColumnWidth = 50
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView2.OptionsSelection.ShowCheckBoxSelectorInColumnHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'ContextMenuStrip1
        '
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
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 121)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grp1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grp2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1369, 565)
        Me.SplitContainerControl1.SplitterPosition = 671
        Me.SplitContainerControl1.TabIndex = 32
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'frmPhieuChi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1369, 727)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Name = "frmPhieuChi"
        Me.Text = "Phiếu chi tiền"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.txtTientungPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChiKhac.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTiengui.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSophieuTN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoTien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiaChi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenNCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaNCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoCTGoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayLap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoiDung.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTruNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNgayLap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSoPhieu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNguoiNop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiaChi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNoiDung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSoTien, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSophieuTN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSoCTGoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTientungPhieu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PopupMenuIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.grp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp1.ResumeLayout(False)
        CType(Me.grp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp2.ResumeLayout(False)
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
