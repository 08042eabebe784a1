<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXeTai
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmXeTai))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtTaiTrong = New DevExpress.XtraEditors.TextEdit()
        Me.txtBienSo = New DevExpress.XtraEditors.TextEdit()
        Me.chkMacDinh = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTenXe = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaXe = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblMaXe = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTenXe = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblBienSo = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTaiTrong = New DevExpress.XtraLayout.LayoutControlItem()
        Me.cmdChon = New System.Windows.Forms.Button()
        Me.cmdDongLai = New System.Windows.Forms.Button()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoQua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtTaiTrong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBienSo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMacDinh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenXe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaXe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMaXe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTenXe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBienSo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaiTrong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.txtTaiTrong)
        Me.LayoutControl1.Controls.Add(Me.txtBienSo)
        Me.LayoutControl1.Controls.Add(Me.chkMacDinh)
        Me.LayoutControl1.Controls.Add(Me.txtTenXe)
        Me.LayoutControl1.Controls.Add(Me.txtMaXe)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LayoutControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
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
        Me.LayoutControl1.Size = New System.Drawing.Size(740, 33)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtTaiTrong
        '
        Me.txtTaiTrong.Location = New System.Drawing.Point(611, 5)
        Me.txtTaiTrong.Name = "txtTaiTrong"
        Me.txtTaiTrong.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTaiTrong.Properties.Appearance.Options.UseFont = True
        Me.txtTaiTrong.Properties.Mask.EditMask = "n0"
        Me.txtTaiTrong.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTaiTrong.Size = New System.Drawing.Size(50, 20)
        Me.txtTaiTrong.StyleController = Me.LayoutControl1
        Me.txtTaiTrong.TabIndex = 7
        '
        'txtBienSo
        '
        Me.txtBienSo.Location = New System.Drawing.Point(473, 5)
        Me.txtBienSo.Name = "txtBienSo"
        Me.txtBienSo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtBienSo.Properties.Appearance.Options.UseFont = True
        Me.txtBienSo.Properties.MaxLength = 15
        Me.txtBienSo.Size = New System.Drawing.Size(54, 20)
        Me.txtBienSo.StyleController = Me.LayoutControl1
        Me.txtBienSo.TabIndex = 6
        '
        'chkMacDinh
        '
        Me.chkMacDinh.Location = New System.Drawing.Point(665, 5)
        Me.chkMacDinh.Name = "chkMacDinh"
        Me.chkMacDinh.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMacDinh.Properties.Appearance.Options.UseFont = True
        Me.chkMacDinh.Properties.Caption = "Mặc định"
        Me.chkMacDinh.Size = New System.Drawing.Size(70, 19)
        Me.chkMacDinh.StyleController = Me.LayoutControl1
        Me.chkMacDinh.TabIndex = 5
        '
        'txtTenXe
        '
        Me.txtTenXe.Location = New System.Drawing.Point(219, 5)
        Me.txtTenXe.Name = "txtTenXe"
        Me.txtTenXe.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenXe.Properties.Appearance.Options.UseFont = True
        Me.txtTenXe.Properties.MaxLength = 50
        Me.txtTenXe.Size = New System.Drawing.Size(170, 20)
        Me.txtTenXe.StyleController = Me.LayoutControl1
        Me.txtTenXe.TabIndex = 3
        '
        'txtMaXe
        '
        Me.txtMaXe.Enabled = False
        Me.txtMaXe.Location = New System.Drawing.Point(85, 5)
        Me.txtMaXe.Name = "txtMaXe"
        Me.txtMaXe.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaXe.Properties.Appearance.Options.UseFont = True
        Me.txtMaXe.Properties.MaxLength = 5
        Me.txtMaXe.Size = New System.Drawing.Size(50, 20)
        Me.txtMaXe.StyleController = Me.LayoutControl1
        Me.txtMaXe.TabIndex = 2
        '
        'Root
        '
        Me.Root.CustomizationFormText = "Root"
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblMaXe, Me.lblTenXe, Me.LayoutControlItem1, Me.lblBienSo, Me.lblTaiTrong})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(740, 33)
        Me.Root.Text = "Root"
        Me.Root.TextVisible = False
        '
        'lblMaXe
        '
        Me.lblMaXe.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblMaXe.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblMaXe.AppearanceItemCaption.Options.UseFont = True
        Me.lblMaXe.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblMaXe.Control = Me.txtMaXe
        Me.lblMaXe.CustomizationFormText = "LayoutControlItem1"
        Me.lblMaXe.Location = New System.Drawing.Point(0, 0)
        Me.lblMaXe.Name = "lblMaXe"
        Me.lblMaXe.Size = New System.Drawing.Size(134, 27)
        Me.lblMaXe.Text = "Mã xe:"
        Me.lblMaXe.TextSize = New System.Drawing.Size(77, 14)
        '
        'lblTenXe
        '
        Me.lblTenXe.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTenXe.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblTenXe.AppearanceItemCaption.Options.UseFont = True
        Me.lblTenXe.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblTenXe.Control = Me.txtTenXe
        Me.lblTenXe.CustomizationFormText = "LayoutControlItem2"
        Me.lblTenXe.Location = New System.Drawing.Point(134, 0)
        Me.lblTenXe.Name = "lblTenXe"
        Me.lblTenXe.Size = New System.Drawing.Size(254, 27)
        Me.lblTenXe.Text = "Tên xe:"
        Me.lblTenXe.TextSize = New System.Drawing.Size(77, 14)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.chkMacDinh
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(660, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(74, 27)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lblBienSo
        '
        Me.lblBienSo.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblBienSo.AppearanceItemCaption.Options.UseFont = True
        Me.lblBienSo.Control = Me.txtBienSo
        Me.lblBienSo.CustomizationFormText = "Biển số:"
        Me.lblBienSo.Location = New System.Drawing.Point(388, 0)
        Me.lblBienSo.Name = "lblBienSo"
        Me.lblBienSo.Size = New System.Drawing.Size(138, 27)
        Me.lblBienSo.Text = "Biển số:"
        Me.lblBienSo.TextSize = New System.Drawing.Size(77, 14)
        '
        'lblTaiTrong
        '
        Me.lblTaiTrong.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTaiTrong.AppearanceItemCaption.Options.UseFont = True
        Me.lblTaiTrong.Control = Me.txtTaiTrong
        Me.lblTaiTrong.CustomizationFormText = "Tải trọng:"
        Me.lblTaiTrong.Location = New System.Drawing.Point(526, 0)
        Me.lblTaiTrong.Name = "lblTaiTrong"
        Me.lblTaiTrong.Size = New System.Drawing.Size(134, 27)
        Me.lblTaiTrong.Text = "Tải trọng(kg):"
        Me.lblTaiTrong.TextSize = New System.Drawing.Size(77, 14)
        '
        'cmdChon
        '
        Me.cmdChon.AutoSize = True
        Me.cmdChon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdChon.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdChon.Image = CType(resources.GetObject("cmdChon.Image"), System.Drawing.Image)
        Me.cmdChon.Location = New System.Drawing.Point(290, 6)
        Me.cmdChon.Name = "cmdChon"
        Me.cmdChon.Size = New System.Drawing.Size(61, 24)
        Me.cmdChon.TabIndex = 10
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
        Me.cmdDongLai.Location = New System.Drawing.Point(357, 6)
        Me.cmdDongLai.Name = "cmdDongLai"
        Me.cmdDongLai.Size = New System.Drawing.Size(66, 24)
        Me.cmdDongLai.TabIndex = 11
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
        Me.cmdSua.Location = New System.Drawing.Point(230, 6)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(54, 24)
        Me.cmdSua.TabIndex = 9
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
        Me.cmdXoa.Location = New System.Drawing.Point(178, 6)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(53, 24)
        Me.cmdXoa.TabIndex = 8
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
        Me.cmdBoQua.Location = New System.Drawing.Point(108, 6)
        Me.cmdBoQua.Name = "cmdBoQua"
        Me.cmdBoQua.Size = New System.Drawing.Size(71, 24)
        Me.cmdBoQua.TabIndex = 7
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
        Me.cmdLuu.Location = New System.Drawing.Point(55, 6)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(54, 24)
        Me.cmdLuu.TabIndex = 6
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
        Me.cmdMoi.Location = New System.Drawing.Point(5, 6)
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
        Me.gv1.Location = New System.Drawing.Point(0, 73)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(744, 345)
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
        Me.GridView1.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView1.ColumnPanelRowHeight = 25
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.GroupPanelText = "Danh sách loại"
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LayoutControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(744, 37)
        Me.PanelControl1.TabIndex = 10
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.cmdChon)
        Me.PanelControl2.Controls.Add(Me.cmdMoi)
        Me.PanelControl2.Controls.Add(Me.cmdDongLai)
        Me.PanelControl2.Controls.Add(Me.cmdLuu)
        Me.PanelControl2.Controls.Add(Me.cmdSua)
        Me.PanelControl2.Controls.Add(Me.cmdBoQua)
        Me.PanelControl2.Controls.Add(Me.cmdXoa)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 37)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(744, 36)
        Me.PanelControl2.TabIndex = 11
        '
        'frmXeTai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 418)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmXeTai"
        Me.Text = "Danh mục xe tải"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtTaiTrong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBienSo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMacDinh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenXe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaXe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMaXe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTenXe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBienSo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaiTrong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtTenXe As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaXe As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMaXe As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTenXe As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdDongLai As System.Windows.Forms.Button
    Friend WithEvents cmdSua As System.Windows.Forms.Button
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdBoQua As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdMoi As System.Windows.Forms.Button
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdChon As System.Windows.Forms.Button
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkMacDinh As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtBienSo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBienSo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtTaiTrong As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTaiTrong As DevExpress.XtraLayout.LayoutControlItem
End Class
