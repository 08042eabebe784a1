<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoQuyTienMat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSoQuyTienMat))
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gv1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.cmdXem = New System.Windows.Forms.Button
        Me.cmdInCT = New System.Windows.Forms.Button
        Me.cmdInDS = New System.Windows.Forms.Button
        Me.cmdDong = New System.Windows.Forms.Button
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.dDenngay = New DevExpress.XtraEditors.DateEdit
        Me.dTungay = New DevExpress.XtraEditors.DateEdit
        Me.cobQuy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cobLoai = New DevExpress.XtraEditors.ComboBoxEdit
        Me.dNam = New DevExpress.XtraEditors.ComboBoxEdit
        Me.dThang = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lblLoai = New DevExpress.XtraLayout.LayoutControlItem
        Me.lblThang = New DevExpress.XtraLayout.LayoutControlItem
        Me.lblQuy = New DevExpress.XtraLayout.LayoutControlItem
        Me.lblTungay = New DevExpress.XtraLayout.LayoutControlItem
        Me.lblDenngay = New DevExpress.XtraLayout.LayoutControlItem
        Me.lblNam = New DevExpress.XtraLayout.LayoutControlItem
        Me.gv2 = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.dDenngay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTungay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTungay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLoai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblThang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTungay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDenngay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LayoutControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gv2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1257, 602)
        Me.SplitContainerControl1.SplitterPosition = 571
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gv1
        '
        Me.gv1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv1.Location = New System.Drawing.Point(0, 123)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(571, 479)
        Me.gv1.TabIndex = 12
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView1.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.OddRow.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView1.ColumnPanelRowHeight = 25
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.GroupPanelText = "Sổ quỹ tiền mặt/tiền gửi"
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.cmdXem)
        Me.PanelControl3.Controls.Add(Me.cmdInCT)
        Me.PanelControl3.Controls.Add(Me.cmdInDS)
        Me.PanelControl3.Controls.Add(Me.cmdDong)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 69)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(571, 54)
        Me.PanelControl3.TabIndex = 13
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = True
        Me.cmdXem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(5, 11)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(57, 24)
        Me.cmdXem.TabIndex = 4
        Me.cmdXem.Text = "Xem"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'cmdInCT
        '
        Me.cmdInCT.AutoSize = True
        Me.cmdInCT.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdInCT.Enabled = False
        Me.cmdInCT.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdInCT.Image = CType(resources.GetObject("cmdInCT.Image"), System.Drawing.Image)
        Me.cmdInCT.Location = New System.Drawing.Point(249, 11)
        Me.cmdInCT.Name = "cmdInCT"
        Me.cmdInCT.Size = New System.Drawing.Size(126, 24)
        Me.cmdInCT.TabIndex = 6
        Me.cmdInCT.Text = "In chi tiết sổ quỹ"
        Me.cmdInCT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdInCT.UseVisualStyleBackColor = True
        '
        'cmdInDS
        '
        Me.cmdInDS.AutoSize = True
        Me.cmdInDS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdInDS.Enabled = False
        Me.cmdInDS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdInDS.Image = CType(resources.GetObject("cmdInDS.Image"), System.Drawing.Image)
        Me.cmdInDS.Location = New System.Drawing.Point(75, 11)
        Me.cmdInDS.Name = "cmdInDS"
        Me.cmdInDS.Size = New System.Drawing.Size(143, 24)
        Me.cmdInDS.TabIndex = 5
        Me.cmdInDS.Text = "In danh sách sổ quỹ"
        Me.cmdInDS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdInDS.UseVisualStyleBackColor = True
        '
        'cmdDong
        '
        Me.cmdDong.AutoSize = True
        Me.cmdDong.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDong.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdDong.Image = CType(resources.GetObject("cmdDong.Image"), System.Drawing.Image)
        Me.cmdDong.Location = New System.Drawing.Point(400, 11)
        Me.cmdDong.Name = "cmdDong"
        Me.cmdDong.Size = New System.Drawing.Size(66, 24)
        Me.cmdDong.TabIndex = 11
        Me.cmdDong.Text = "Thoát"
        Me.cmdDong.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDong.UseVisualStyleBackColor = True
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.dDenngay)
        Me.LayoutControl1.Controls.Add(Me.dTungay)
        Me.LayoutControl1.Controls.Add(Me.cobQuy)
        Me.LayoutControl1.Controls.Add(Me.cobLoai)
        Me.LayoutControl1.Controls.Add(Me.dNam)
        Me.LayoutControl1.Controls.Add(Me.dThang)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        '
        '
        '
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
        Me.LayoutControl1.Size = New System.Drawing.Size(571, 69)
        Me.LayoutControl1.TabIndex = 12
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'dDenngay
        '
        Me.dDenngay.EditValue = Nothing
        Me.dDenngay.Location = New System.Drawing.Point(287, 29)
        Me.dDenngay.Name = "dDenngay"
        Me.dDenngay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dDenngay.Properties.Appearance.Options.UseFont = True
        Me.dDenngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenngay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenngay.Size = New System.Drawing.Size(133, 20)
        Me.dDenngay.StyleController = Me.LayoutControl1
        Me.dDenngay.TabIndex = 7
        '
        'dTungay
        '
        Me.dTungay.EditValue = Nothing
        Me.dTungay.Location = New System.Drawing.Point(80, 29)
        Me.dTungay.Name = "dTungay"
        Me.dTungay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dTungay.Properties.Appearance.Options.UseFont = True
        Me.dTungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTungay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTungay.Size = New System.Drawing.Size(128, 20)
        Me.dTungay.StyleController = Me.LayoutControl1
        Me.dTungay.TabIndex = 6
        '
        'cobQuy
        '
        Me.cobQuy.Enabled = False
        Me.cobQuy.Location = New System.Drawing.Point(455, 5)
        Me.cobQuy.Name = "cobQuy"
        Me.cobQuy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobQuy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobQuy.Size = New System.Drawing.Size(111, 20)
        Me.cobQuy.StyleController = Me.LayoutControl1
        Me.cobQuy.TabIndex = 5
        '
        'cobLoai
        '
        Me.cobLoai.Location = New System.Drawing.Point(80, 5)
        Me.cobLoai.Name = "cobLoai"
        Me.cobLoai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobLoai.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobLoai.Size = New System.Drawing.Size(128, 20)
        Me.cobLoai.StyleController = Me.LayoutControl1
        Me.cobLoai.TabIndex = 4
        '
        'dNam
        '
        Me.dNam.Location = New System.Drawing.Point(457, 29)
        Me.dNam.Name = "dNam"
        Me.dNam.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dNam.Properties.Appearance.Options.UseFont = True
        Me.dNam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNam.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dNam.Size = New System.Drawing.Size(109, 20)
        Me.dNam.StyleController = Me.LayoutControl1
        Me.dNam.TabIndex = 3
        '
        'dThang
        '
        Me.dThang.Location = New System.Drawing.Point(287, 5)
        Me.dThang.Name = "dThang"
        Me.dThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dThang.Properties.Appearance.Options.UseFont = True
        Me.dThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dThang.Properties.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.dThang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dThang.Size = New System.Drawing.Size(133, 20)
        Me.dThang.StyleController = Me.LayoutControl1
        Me.dThang.TabIndex = 1
        '
        'Root
        '
        Me.Root.CustomizationFormText = "Root"
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblLoai, Me.lblThang, Me.lblQuy, Me.lblTungay, Me.lblDenngay, Me.lblNam})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(571, 69)
        Me.Root.Text = "Root"
        Me.Root.TextVisible = False
        '
        'lblLoai
        '
        Me.lblLoai.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoai.AppearanceItemCaption.Options.UseFont = True
        Me.lblLoai.Control = Me.cobLoai
        Me.lblLoai.CustomizationFormText = "Loại báo cáo:"
        Me.lblLoai.Location = New System.Drawing.Point(0, 0)
        Me.lblLoai.Name = "lblLoai"
        Me.lblLoai.Size = New System.Drawing.Size(207, 24)
        Me.lblLoai.Text = "Loại báo cáo:"
        Me.lblLoai.TextSize = New System.Drawing.Size(72, 14)
        '
        'lblThang
        '
        Me.lblThang.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThang.AppearanceItemCaption.Options.UseFont = True
        Me.lblThang.Control = Me.dThang
        Me.lblThang.CustomizationFormText = "Tháng:"
        Me.lblThang.Location = New System.Drawing.Point(207, 0)
        Me.lblThang.Name = "lblThang"
        Me.lblThang.Size = New System.Drawing.Size(212, 24)
        Me.lblThang.Text = "Tháng:"
        Me.lblThang.TextSize = New System.Drawing.Size(72, 14)
        '
        'lblQuy
        '
        Me.lblQuy.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuy.AppearanceItemCaption.Options.UseFont = True
        Me.lblQuy.Control = Me.cobQuy
        Me.lblQuy.CustomizationFormText = "Quý:"
        Me.lblQuy.Location = New System.Drawing.Point(419, 0)
        Me.lblQuy.Name = "lblQuy"
        Me.lblQuy.Size = New System.Drawing.Size(146, 24)
        Me.lblQuy.Text = "Quý:"
        Me.lblQuy.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblQuy.TextSize = New System.Drawing.Size(26, 14)
        Me.lblQuy.TextToControlDistance = 5
        '
        'lblTungay
        '
        Me.lblTungay.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTungay.AppearanceItemCaption.Options.UseFont = True
        Me.lblTungay.Control = Me.dTungay
        Me.lblTungay.CustomizationFormText = "Từ ngày:"
        Me.lblTungay.Location = New System.Drawing.Point(0, 24)
        Me.lblTungay.Name = "lblTungay"
        Me.lblTungay.Size = New System.Drawing.Size(207, 39)
        Me.lblTungay.Text = "Từ ngày:"
        Me.lblTungay.TextSize = New System.Drawing.Size(72, 14)
        '
        'lblDenngay
        '
        Me.lblDenngay.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDenngay.AppearanceItemCaption.Options.UseFont = True
        Me.lblDenngay.Control = Me.dDenngay
        Me.lblDenngay.CustomizationFormText = "Đến ngày:"
        Me.lblDenngay.Location = New System.Drawing.Point(207, 24)
        Me.lblDenngay.Name = "lblDenngay"
        Me.lblDenngay.Size = New System.Drawing.Size(212, 39)
        Me.lblDenngay.Text = "Đến ngày:"
        Me.lblDenngay.TextSize = New System.Drawing.Size(72, 14)
        '
        'lblNam
        '
        Me.lblNam.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNam.AppearanceItemCaption.Options.UseFont = True
        Me.lblNam.Control = Me.dNam
        Me.lblNam.CustomizationFormText = "Năm:"
        Me.lblNam.Location = New System.Drawing.Point(419, 24)
        Me.lblNam.Name = "lblNam"
        Me.lblNam.Size = New System.Drawing.Size(146, 39)
        Me.lblNam.Text = "Năm:"
        Me.lblNam.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblNam.TextSize = New System.Drawing.Size(28, 14)
        Me.lblNam.TextToControlDistance = 5
        '
        'gv2
        '
        Me.gv2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv2.Location = New System.Drawing.Point(0, 0)
        Me.gv2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv2.Size = New System.Drawing.Size(681, 602)
        Me.gv2.TabIndex = 13
        Me.gv2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.EvenRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.EvenRow.Options.UseFont = True
        Me.GridView2.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView2.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView2.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView2.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.OddRow.Options.UseFont = True
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.Row.Options.UseFont = True
        Me.GridView2.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView2.GridControl = Me.gv2
        Me.GridView2.GroupPanelText = "Chi tiết sổ quỹ"
        Me.GridView2.IndicatorWidth = 40
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView2.OptionsView.RowAutoHeight = True
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'SaveFileDialog1
        '
        '
        'frmSoQuyTienMat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1257, 602)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSoQuyTienMat"
        Me.Text = "Sổ quỹ tiền mặt/tiền gửi"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.dDenngay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTungay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTungay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLoai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblThang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTungay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDenngay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gv2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdDong As System.Windows.Forms.Button
    Friend WithEvents cmdInCT As System.Windows.Forms.Button
    Friend WithEvents cmdInDS As System.Windows.Forms.Button
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents cobQuy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobLoai As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblLoai As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblThang As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblQuy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblNam As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dNam As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents dThang As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dDenngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dTungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblTungay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblDenngay As DevExpress.XtraLayout.LayoutControlItem
End Class
