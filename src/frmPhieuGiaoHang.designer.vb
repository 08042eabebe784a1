Partial Class frmPhieuGiaoHang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhieuGiaoHang))
        Me.txtTenXe = New DevExpress.XtraEditors.TextEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.cmdInA5 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdInA4 = New DevExpress.XtraBars.BarButtonItem()
        Me.txtSoPhieu = New DevExpress.XtraEditors.TextEdit()
        Me.dNgayLap = New DevExpress.XtraEditors.DateEdit()
        Me.txtMaXe = New DevExpress.XtraEditors.TextEdit()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.dDenthang = New DevExpress.XtraEditors.DateEdit()
        Me.dTuthang = New DevExpress.XtraEditors.DateEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblTuThang = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDenThang = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.chkThang = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdChonTX = New System.Windows.Forms.Button()
        Me.cmdChonNV2 = New System.Windows.Forms.Button()
        Me.cmdChonNV1 = New System.Windows.Forms.Button()
        Me.lblXeTai = New DevExpress.XtraEditors.LabelControl()
        Me.lblNgayLap = New DevExpress.XtraEditors.LabelControl()
        Me.lblTaixe = New DevExpress.XtraEditors.LabelControl()
        Me.lblNhanVien2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblNhanVien1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTaixe = New DevExpress.XtraEditors.TextEdit()
        Me.lblSoPhieu = New DevExpress.XtraEditors.LabelControl()
        Me.txtNhanVien2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtNhanVien1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtTLXe = New DevExpress.XtraEditors.TextEdit()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.cmdChonPhieu = New System.Windows.Forms.Button()
        Me.cmdDong = New System.Windows.Forms.Button()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoQua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.txtTenXe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayLap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaXe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtTaixe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNhanVien2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNhanVien1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTLXe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTenXe
        '
        Me.txtTenXe.Enabled = False
        Me.txtTenXe.Location = New System.Drawing.Point(517, 8)
        Me.txtTenXe.MenuManager = Me.BarManager1
        Me.txtTenXe.Name = "txtTenXe"
        Me.txtTenXe.Size = New System.Drawing.Size(226, 20)
        Me.txtTenXe.TabIndex = 16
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
        Me.barDockControlTop.Size = New System.Drawing.Size(1116, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 666)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1116, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 666)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1116, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 666)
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
        'txtSoPhieu
        '
        Me.txtSoPhieu.Location = New System.Drawing.Point(89, 8)
        Me.txtSoPhieu.Name = "txtSoPhieu"
        Me.txtSoPhieu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSoPhieu.Properties.Appearance.Options.UseFont = True
        Me.txtSoPhieu.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSoPhieu.Properties.MaxLength = 7
        Me.txtSoPhieu.Size = New System.Drawing.Size(98, 20)
        Me.txtSoPhieu.TabIndex = 1
        '
        'dNgayLap
        '
        Me.dNgayLap.EditValue = Nothing
        Me.dNgayLap.Enabled = False
        Me.dNgayLap.Location = New System.Drawing.Point(259, 8)
        Me.dNgayLap.Name = "dNgayLap"
        Me.dNgayLap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dNgayLap.Properties.Appearance.Options.UseFont = True
        Me.dNgayLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayLap.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayLap.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgayLap.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgayLap.Size = New System.Drawing.Size(114, 20)
        Me.dNgayLap.TabIndex = 2
        '
        'txtMaXe
        '
        Me.txtMaXe.Location = New System.Drawing.Point(457, 8)
        Me.txtMaXe.Name = "txtMaXe"
        Me.txtMaXe.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaXe.Properties.Appearance.Options.UseFont = True
        Me.txtMaXe.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaXe.Properties.MaxLength = 5
        Me.txtMaXe.Size = New System.Drawing.Size(60, 20)
        Me.txtMaXe.TabIndex = 3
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
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1116, 666)
        Me.SplitContainerControl1.SplitterPosition = 321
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
        Me.gv1.Size = New System.Drawing.Size(321, 601)
        Me.gv1.TabIndex = 23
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
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.LayoutControl1)
        Me.PanelControl4.Controls.Add(Me.PanelControl5)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(321, 65)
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
        Me.LayoutControl1.Size = New System.Drawing.Size(317, 35)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'dDenthang
        '
        Me.dDenthang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dDenthang.EditValue = Nothing
        Me.dDenthang.Location = New System.Drawing.Point(225, 5)
        Me.dDenthang.Name = "dDenthang"
        Me.dDenthang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dDenthang.Properties.Appearance.Options.UseFont = True
        Me.dDenthang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenthang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenthang.Properties.Mask.EditMask = "MM/yyyy"
        Me.dDenthang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenthang.Size = New System.Drawing.Size(87, 20)
        Me.dDenthang.StyleController = Me.LayoutControl1
        Me.dDenthang.TabIndex = 22
        '
        'dTuthang
        '
        Me.dTuthang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dTuthang.EditValue = Nothing
        Me.dTuthang.Location = New System.Drawing.Point(70, 5)
        Me.dTuthang.Name = "dTuthang"
        Me.dTuthang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dTuthang.Properties.Appearance.Options.UseFont = True
        Me.dTuthang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuthang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuthang.Properties.Mask.EditMask = "MM/yyyy"
        Me.dTuthang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTuthang.Size = New System.Drawing.Size(86, 20)
        Me.dTuthang.StyleController = Me.LayoutControl1
        Me.dTuthang.TabIndex = 21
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
        Me.Root.Size = New System.Drawing.Size(317, 35)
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
        Me.lblTuThang.Size = New System.Drawing.Size(155, 29)
        Me.lblTuThang.Text = "Từ tháng:"
        Me.lblTuThang.TextSize = New System.Drawing.Size(62, 14)
        '
        'lblDenThang
        '
        Me.lblDenThang.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenThang.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDenThang.AppearanceItemCaption.Options.UseFont = True
        Me.lblDenThang.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDenThang.Control = Me.dDenthang
        Me.lblDenThang.CustomizationFormText = "Đến tháng:"
        Me.lblDenThang.Location = New System.Drawing.Point(155, 0)
        Me.lblDenThang.Name = "lblDenThang"
        Me.lblDenThang.Size = New System.Drawing.Size(156, 29)
        Me.lblDenThang.Text = "Đến tháng:"
        Me.lblDenThang.TextSize = New System.Drawing.Size(62, 14)
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.chkThang)
        Me.PanelControl5.Controls.Add(Me.cmdXem)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(317, 26)
        Me.PanelControl5.TabIndex = 0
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
        Me.chkThang.Properties.Caption = "Tháng hiện tại"
        Me.chkThang.Properties.FullFocusRect = True
        Me.chkThang.Size = New System.Drawing.Size(121, 19)
        Me.chkThang.TabIndex = 19
        '
        'cmdXem
        '
        Me.cmdXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXem.AutoSize = True
        Me.cmdXem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(255, 1)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(57, 24)
        Me.cmdXem.TabIndex = 20
        Me.cmdXem.Text = "Xem"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'gv2
        '
        Me.gv2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv2.Location = New System.Drawing.Point(0, 125)
        Me.gv2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.Size = New System.Drawing.Size(789, 541)
        Me.gv2.TabIndex = 24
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
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.cmdChonTX)
        Me.PanelControl3.Controls.Add(Me.cmdChonNV2)
        Me.PanelControl3.Controls.Add(Me.cmdChonNV1)
        Me.PanelControl3.Controls.Add(Me.lblXeTai)
        Me.PanelControl3.Controls.Add(Me.lblNgayLap)
        Me.PanelControl3.Controls.Add(Me.lblTaixe)
        Me.PanelControl3.Controls.Add(Me.lblNhanVien2)
        Me.PanelControl3.Controls.Add(Me.lblNhanVien1)
        Me.PanelControl3.Controls.Add(Me.txtTaixe)
        Me.PanelControl3.Controls.Add(Me.lblSoPhieu)
        Me.PanelControl3.Controls.Add(Me.txtNhanVien2)
        Me.PanelControl3.Controls.Add(Me.txtNhanVien1)
        Me.PanelControl3.Controls.Add(Me.txtTenXe)
        Me.PanelControl3.Controls.Add(Me.txtTLXe)
        Me.PanelControl3.Controls.Add(Me.txtMaXe)
        Me.PanelControl3.Controls.Add(Me.cmdIn)
        Me.PanelControl3.Controls.Add(Me.cmdChonPhieu)
        Me.PanelControl3.Controls.Add(Me.cmdDong)
        Me.PanelControl3.Controls.Add(Me.dNgayLap)
        Me.PanelControl3.Controls.Add(Me.txtSoPhieu)
        Me.PanelControl3.Controls.Add(Me.cmdSua)
        Me.PanelControl3.Controls.Add(Me.cmdXoa)
        Me.PanelControl3.Controls.Add(Me.cmdBoQua)
        Me.PanelControl3.Controls.Add(Me.cmdLuu)
        Me.PanelControl3.Controls.Add(Me.cmdMoi)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(789, 125)
        Me.PanelControl3.TabIndex = 7
        '
        'cmdChonTX
        '
        Me.cmdChonTX.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdChonTX.Image = CType(resources.GetObject("cmdChonTX.Image"), System.Drawing.Image)
        Me.cmdChonTX.Location = New System.Drawing.Point(310, 33)
        Me.cmdChonTX.Name = "cmdChonTX"
        Me.cmdChonTX.Size = New System.Drawing.Size(65, 23)
        Me.cmdChonTX.TabIndex = 5
        Me.cmdChonTX.Text = "Chọn"
        Me.cmdChonTX.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdChonTX.UseVisualStyleBackColor = True
        '
        'cmdChonNV2
        '
        Me.cmdChonNV2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdChonNV2.Image = CType(resources.GetObject("cmdChonNV2.Image"), System.Drawing.Image)
        Me.cmdChonNV2.Location = New System.Drawing.Point(310, 57)
        Me.cmdChonNV2.Name = "cmdChonNV2"
        Me.cmdChonNV2.Size = New System.Drawing.Size(65, 23)
        Me.cmdChonNV2.TabIndex = 9
        Me.cmdChonNV2.Text = "Chọn"
        Me.cmdChonNV2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdChonNV2.UseVisualStyleBackColor = True
        '
        'cmdChonNV1
        '
        Me.cmdChonNV1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdChonNV1.Image = CType(resources.GetObject("cmdChonNV1.Image"), System.Drawing.Image)
        Me.cmdChonNV1.Location = New System.Drawing.Point(678, 32)
        Me.cmdChonNV1.Name = "cmdChonNV1"
        Me.cmdChonNV1.Size = New System.Drawing.Size(65, 23)
        Me.cmdChonNV1.TabIndex = 7
        Me.cmdChonNV1.Text = "Chọn"
        Me.cmdChonNV1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdChonNV1.UseVisualStyleBackColor = True
        '
        'lblXeTai
        '
        Me.lblXeTai.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblXeTai.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblXeTai.Location = New System.Drawing.Point(380, 11)
        Me.lblXeTai.Name = "lblXeTai"
        Me.lblXeTai.Size = New System.Drawing.Size(35, 14)
        Me.lblXeTai.TabIndex = 23
        Me.lblXeTai.Text = "Xe tải:"
        '
        'lblNgayLap
        '
        Me.lblNgayLap.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNgayLap.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblNgayLap.Location = New System.Drawing.Point(196, 11)
        Me.lblNgayLap.Name = "lblNgayLap"
        Me.lblNgayLap.Size = New System.Drawing.Size(50, 14)
        Me.lblNgayLap.TabIndex = 23
        Me.lblNgayLap.Text = "Ngày lập:"
        '
        'lblTaixe
        '
        Me.lblTaixe.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTaixe.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTaixe.Location = New System.Drawing.Point(10, 37)
        Me.lblTaixe.Name = "lblTaixe"
        Me.lblTaixe.Size = New System.Drawing.Size(60, 14)
        Me.lblTaixe.TabIndex = 23
        Me.lblTaixe.Text = "Tên tài xế:"
        '
        'lblNhanVien2
        '
        Me.lblNhanVien2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNhanVien2.Location = New System.Drawing.Point(10, 61)
        Me.lblNhanVien2.Name = "lblNhanVien2"
        Me.lblNhanVien2.Size = New System.Drawing.Size(69, 14)
        Me.lblNhanVien2.TabIndex = 23
        Me.lblNhanVien2.Text = "Nhân viên 2:"
        '
        'lblNhanVien1
        '
        Me.lblNhanVien1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNhanVien1.Location = New System.Drawing.Point(380, 36)
        Me.lblNhanVien1.Name = "lblNhanVien1"
        Me.lblNhanVien1.Size = New System.Drawing.Size(69, 14)
        Me.lblNhanVien1.TabIndex = 23
        Me.lblNhanVien1.Text = "Nhân viên 1:"
        '
        'txtTaixe
        '
        Me.txtTaixe.Enabled = False
        Me.txtTaixe.Location = New System.Drawing.Point(89, 34)
        Me.txtTaixe.Name = "txtTaixe"
        Me.txtTaixe.Size = New System.Drawing.Size(220, 20)
        Me.txtTaixe.TabIndex = 4
        '
        'lblSoPhieu
        '
        Me.lblSoPhieu.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblSoPhieu.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSoPhieu.Location = New System.Drawing.Point(10, 11)
        Me.lblSoPhieu.Name = "lblSoPhieu"
        Me.lblSoPhieu.Size = New System.Drawing.Size(52, 14)
        Me.lblSoPhieu.TabIndex = 23
        Me.lblSoPhieu.Text = "Số phiếu:"
        '
        'txtNhanVien2
        '
        Me.txtNhanVien2.Enabled = False
        Me.txtNhanVien2.Location = New System.Drawing.Point(89, 58)
        Me.txtNhanVien2.Name = "txtNhanVien2"
        Me.txtNhanVien2.Size = New System.Drawing.Size(220, 20)
        Me.txtNhanVien2.TabIndex = 8
        '
        'txtNhanVien1
        '
        Me.txtNhanVien1.Enabled = False
        Me.txtNhanVien1.Location = New System.Drawing.Point(457, 33)
        Me.txtNhanVien1.Name = "txtNhanVien1"
        Me.txtNhanVien1.Size = New System.Drawing.Size(220, 20)
        Me.txtNhanVien1.TabIndex = 6
        '
        'txtTLXe
        '
        Me.txtTLXe.Enabled = False
        Me.txtTLXe.Location = New System.Drawing.Point(742, 8)
        Me.txtTLXe.Name = "txtTLXe"
        Me.txtTLXe.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTLXe.Properties.Appearance.Options.UseFont = True
        Me.txtTLXe.Properties.Mask.EditMask = "n0"
        Me.txtTLXe.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTLXe.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTLXe.Size = New System.Drawing.Size(40, 20)
        Me.txtTLXe.TabIndex = 17
        '
        'cmdIn
        '
        Me.cmdIn.AutoSize = True
        Me.cmdIn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(303, 90)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(78, 24)
        Me.cmdIn.TabIndex = 15
        Me.cmdIn.Text = "In phiếu"
        Me.cmdIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIn.UseVisualStyleBackColor = True
        '
        'cmdChonPhieu
        '
        Me.cmdChonPhieu.AutoSize = True
        Me.cmdChonPhieu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChonPhieu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdChonPhieu.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdChonPhieu.Image = CType(resources.GetObject("cmdChonPhieu.Image"), System.Drawing.Image)
        Me.cmdChonPhieu.Location = New System.Drawing.Point(380, 56)
        Me.cmdChonPhieu.Name = "cmdChonPhieu"
        Me.cmdChonPhieu.Size = New System.Drawing.Size(203, 24)
        Me.cmdChonPhieu.TabIndex = 10
        Me.cmdChonPhieu.Text = "Chọn phiếu xuất hàng cần giao"
        Me.cmdChonPhieu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdChonPhieu.UseVisualStyleBackColor = True
        '
        'cmdDong
        '
        Me.cmdDong.AutoSize = True
        Me.cmdDong.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDong.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDong.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdDong.Image = CType(resources.GetObject("cmdDong.Image"), System.Drawing.Image)
        Me.cmdDong.Location = New System.Drawing.Point(383, 90)
        Me.cmdDong.Name = "cmdDong"
        Me.cmdDong.Size = New System.Drawing.Size(66, 24)
        Me.cmdDong.TabIndex = 16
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
        Me.cmdSua.Location = New System.Drawing.Point(243, 90)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(54, 24)
        Me.cmdSua.TabIndex = 14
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
        Me.cmdXoa.Location = New System.Drawing.Point(189, 90)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(53, 24)
        Me.cmdXoa.TabIndex = 13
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
        Me.cmdBoQua.Location = New System.Drawing.Point(117, 90)
        Me.cmdBoQua.Name = "cmdBoQua"
        Me.cmdBoQua.Size = New System.Drawing.Size(71, 24)
        Me.cmdBoQua.TabIndex = 12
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
        Me.cmdLuu.Location = New System.Drawing.Point(62, 90)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(54, 24)
        Me.cmdLuu.TabIndex = 11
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
        Me.cmdMoi.Location = New System.Drawing.Point(10, 90)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(51, 24)
        Me.cmdMoi.TabIndex = 0
        Me.cmdMoi.Text = "Mới"
        Me.cmdMoi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMoi.UseVisualStyleBackColor = False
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
        'frmPhieuGiaoHang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1116, 666)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Name = "frmPhieuGiaoHang"
        Me.Text = "Phiếu giao hàng"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.txtTenXe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayLap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaXe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.chkThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.txtTaixe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNhanVien2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNhanVien1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTLXe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
