<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDoanhThu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDoanhThu))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.rdoHoaDonNhapXuat = New System.Windows.Forms.RadioButton()
        Me.rdoMuaVaoBanRa = New System.Windows.Forms.RadioButton()
        Me.cmdLoiNhuan = New System.Windows.Forms.Button()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.dDenngay = New DevExpress.XtraEditors.DateEdit()
        Me.cobQuy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobLoai = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dTungay = New DevExpress.XtraEditors.DateEdit()
        Me.dNam = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblLoai = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblQuy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNam = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDenngay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTungay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.dDenngay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTungay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTungay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLoai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDenngay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTungay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Controls.Add(Me.PanelControl3)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1507, 45)
        Me.PanelControl1.TabIndex = 0
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.rdoHoaDonNhapXuat)
        Me.PanelControl2.Controls.Add(Me.rdoMuaVaoBanRa)
        Me.PanelControl2.Controls.Add(Me.cmdLoiNhuan)
        Me.PanelControl2.Controls.Add(Me.cmdXem)
        Me.PanelControl2.Controls.Add(Me.cmdIn)
        Me.PanelControl2.Controls.Add(Me.cmdThoat)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(817, 2)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(688, 41)
        Me.PanelControl2.TabIndex = 15
        '
        'rdoHoaDonNhapXuat
        '
        Me.rdoHoaDonNhapXuat.AutoSize = True
        Me.rdoHoaDonNhapXuat.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoHoaDonNhapXuat.Location = New System.Drawing.Point(551, 12)
        Me.rdoHoaDonNhapXuat.Name = "rdoHoaDonNhapXuat"
        Me.rdoHoaDonNhapXuat.Size = New System.Drawing.Size(130, 18)
        Me.rdoHoaDonNhapXuat.TabIndex = 12
        Me.rdoHoaDonNhapXuat.Text = "Hóa đơn nhập xuất"
        Me.rdoHoaDonNhapXuat.UseVisualStyleBackColor = True
        '
        'rdoMuaVaoBanRa
        '
        Me.rdoMuaVaoBanRa.AutoSize = True
        Me.rdoMuaVaoBanRa.Checked = True
        Me.rdoMuaVaoBanRa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoMuaVaoBanRa.Location = New System.Drawing.Point(433, 12)
        Me.rdoMuaVaoBanRa.Name = "rdoMuaVaoBanRa"
        Me.rdoMuaVaoBanRa.Size = New System.Drawing.Size(108, 18)
        Me.rdoMuaVaoBanRa.TabIndex = 12
        Me.rdoMuaVaoBanRa.TabStop = True
        Me.rdoMuaVaoBanRa.Text = "Mua vào bán ra"
        Me.rdoMuaVaoBanRa.UseVisualStyleBackColor = True
        '
        'cmdLoiNhuan
        '
        Me.cmdLoiNhuan.AutoSize = True
        Me.cmdLoiNhuan.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdLoiNhuan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdLoiNhuan.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoiNhuan.Image = CType(resources.GetObject("cmdLoiNhuan.Image"), System.Drawing.Image)
        Me.cmdLoiNhuan.Location = New System.Drawing.Point(131, 9)
        Me.cmdLoiNhuan.Name = "cmdLoiNhuan"
        Me.cmdLoiNhuan.Size = New System.Drawing.Size(110, 24)
        Me.cmdLoiNhuan.TabIndex = 8
        Me.cmdLoiNhuan.Text = "Tính lợi nhuận"
        Me.cmdLoiNhuan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLoiNhuan.UseVisualStyleBackColor = True
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = True
        Me.cmdXem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(7, 9)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(118, 24)
        Me.cmdXem.TabIndex = 8
        Me.cmdXem.Text = "Xem doanh thu"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'cmdIn
        '
        Me.cmdIn.AutoSize = True
        Me.cmdIn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(245, 9)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(105, 24)
        Me.cmdIn.TabIndex = 9
        Me.cmdIn.Text = "In doanh thu"
        Me.cmdIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIn.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdThoat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(352, 9)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(66, 24)
        Me.cmdThoat.TabIndex = 11
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.LayoutControl1)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl3.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(815, 41)
        Me.PanelControl3.TabIndex = 17
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.dDenngay)
        Me.LayoutControl1.Controls.Add(Me.cobQuy)
        Me.LayoutControl1.Controls.Add(Me.cobLoai)
        Me.LayoutControl1.Controls.Add(Me.dTungay)
        Me.LayoutControl1.Controls.Add(Me.dNam)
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
        Me.LayoutControl1.Size = New System.Drawing.Size(811, 37)
        Me.LayoutControl1.TabIndex = 16
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'dDenngay
        '
        Me.dDenngay.EditValue = Nothing
        Me.dDenngay.Location = New System.Drawing.Point(455, 5)
        Me.dDenngay.Name = "dDenngay"
        Me.dDenngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenngay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenngay.Size = New System.Drawing.Size(111, 20)
        Me.dDenngay.StyleController = Me.LayoutControl1
        Me.dDenngay.TabIndex = 10
        '
        'cobQuy
        '
        Me.cobQuy.Enabled = False
        Me.cobQuy.Location = New System.Drawing.Point(631, 5)
        Me.cobQuy.Name = "cobQuy"
        Me.cobQuy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobQuy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobQuy.Size = New System.Drawing.Size(63, 20)
        Me.cobQuy.StyleController = Me.LayoutControl1
        Me.cobQuy.TabIndex = 9
        '
        'cobLoai
        '
        Me.cobLoai.Location = New System.Drawing.Point(82, 5)
        Me.cobLoai.Name = "cobLoai"
        Me.cobLoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cobLoai.Properties.Appearance.Options.UseFont = True
        Me.cobLoai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobLoai.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobLoai.Size = New System.Drawing.Size(137, 20)
        Me.cobLoai.StyleController = Me.LayoutControl1
        Me.cobLoai.TabIndex = 8
        '
        'dTungay
        '
        Me.dTungay.EditValue = Nothing
        Me.dTungay.Enabled = False
        Me.dTungay.Location = New System.Drawing.Point(278, 5)
        Me.dTungay.Name = "dTungay"
        Me.dTungay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dTungay.Properties.Appearance.Options.UseFont = True
        Me.dTungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTungay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTungay.Size = New System.Drawing.Size(114, 20)
        Me.dTungay.StyleController = Me.LayoutControl1
        Me.dTungay.TabIndex = 3
        '
        'dNam
        '
        Me.dNam.Location = New System.Drawing.Point(731, 5)
        Me.dNam.Name = "dNam"
        Me.dNam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNam.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dNam.Size = New System.Drawing.Size(75, 20)
        Me.dNam.StyleController = Me.LayoutControl1
        Me.dNam.TabIndex = 2
        '
        'Root
        '
        Me.Root.CustomizationFormText = "Root"
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblLoai, Me.lblQuy, Me.lblNam, Me.lblDenngay, Me.lblTungay})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(811, 37)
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
        Me.lblLoai.Size = New System.Drawing.Size(218, 31)
        Me.lblLoai.Text = "Loại báo cáo:"
        Me.lblLoai.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblLoai.TextSize = New System.Drawing.Size(72, 14)
        Me.lblLoai.TextToControlDistance = 5
        '
        'lblQuy
        '
        Me.lblQuy.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuy.AppearanceItemCaption.Options.UseFont = True
        Me.lblQuy.Control = Me.cobQuy
        Me.lblQuy.CustomizationFormText = "Chọn quý:"
        Me.lblQuy.Location = New System.Drawing.Point(565, 0)
        Me.lblQuy.Name = "lblQuy"
        Me.lblQuy.Size = New System.Drawing.Size(128, 31)
        Me.lblQuy.Text = "Chọn quý:"
        Me.lblQuy.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblQuy.TextSize = New System.Drawing.Size(56, 14)
        Me.lblQuy.TextToControlDistance = 5
        '
        'lblNam
        '
        Me.lblNam.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNam.AppearanceItemCaption.Options.UseFont = True
        Me.lblNam.Control = Me.dNam
        Me.lblNam.CustomizationFormText = "LayoutControlItem1"
        Me.lblNam.Location = New System.Drawing.Point(693, 0)
        Me.lblNam.Name = "lblNam"
        Me.lblNam.Size = New System.Drawing.Size(112, 31)
        Me.lblNam.Text = "Năm:"
        Me.lblNam.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblNam.TextSize = New System.Drawing.Size(28, 14)
        Me.lblNam.TextToControlDistance = 5
        '
        'lblDenngay
        '
        Me.lblDenngay.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDenngay.AppearanceItemCaption.Options.UseFont = True
        Me.lblDenngay.Control = Me.dDenngay
        Me.lblDenngay.CustomizationFormText = "Đến ngày:"
        Me.lblDenngay.Location = New System.Drawing.Point(391, 0)
        Me.lblDenngay.Name = "lblDenngay"
        Me.lblDenngay.Size = New System.Drawing.Size(174, 31)
        Me.lblDenngay.Text = "Đến ngày:"
        Me.lblDenngay.TextSize = New System.Drawing.Size(56, 14)
        '
        'lblTungay
        '
        Me.lblTungay.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTungay.AppearanceItemCaption.Options.UseFont = True
        Me.lblTungay.Control = Me.dTungay
        Me.lblTungay.CustomizationFormText = "Tháng:"
        Me.lblTungay.Location = New System.Drawing.Point(218, 0)
        Me.lblTungay.Name = "lblTungay"
        Me.lblTungay.Size = New System.Drawing.Size(173, 31)
        Me.lblTungay.Text = "Từ ngày:"
        Me.lblTungay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblTungay.TextSize = New System.Drawing.Size(50, 14)
        Me.lblTungay.TextToControlDistance = 5
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv1.Location = New System.Drawing.Point(0, 45)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(1507, 774)
        Me.gv1.TabIndex = 1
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
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.GroupPanelText = "Nhập xuất tồn"
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'frmDoanhThu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1507, 819)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDoanhThu"
        Me.Text = "Doanh thu hàng hóa dịch vụ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.dDenngay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTungay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTungay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLoai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDenngay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTungay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents dTungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblTungay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblNam As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cobQuy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobLoai As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblLoai As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblQuy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents rdoHoaDonNhapXuat As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMuaVaoBanRa As System.Windows.Forms.RadioButton
    Friend WithEvents dNam As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dDenngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblDenngay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdLoiNhuan As System.Windows.Forms.Button
End Class
