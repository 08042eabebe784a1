<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBophan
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBophan))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkMacDinh = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTenBP = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaBP = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblTenBP = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblMaBP = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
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
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkMacDinh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenBP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaBP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTenBP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMaBP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.chkMacDinh)
        Me.LayoutControl1.Controls.Add(Me.txtTenBP)
        Me.LayoutControl1.Controls.Add(Me.txtMaBP)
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
        Me.LayoutControl1.Size = New System.Drawing.Size(721, 56)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkMacDinh
        '
        Me.chkMacDinh.Location = New System.Drawing.Point(502, 5)
        Me.chkMacDinh.Name = "chkMacDinh"
        Me.chkMacDinh.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMacDinh.Properties.Appearance.Options.UseFont = True
        Me.chkMacDinh.Properties.Caption = "Mặc định"
        Me.chkMacDinh.Size = New System.Drawing.Size(214, 19)
        Me.chkMacDinh.StyleController = Me.LayoutControl1
        Me.chkMacDinh.TabIndex = 4
        '
        'txtTenBP
        '
        Me.txtTenBP.Location = New System.Drawing.Point(215, 5)
        Me.txtTenBP.Name = "txtTenBP"
        Me.txtTenBP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenBP.Properties.Appearance.Options.UseFont = True
        Me.txtTenBP.Properties.MaxLength = 50
        Me.txtTenBP.Size = New System.Drawing.Size(283, 20)
        Me.txtTenBP.StyleController = Me.LayoutControl1
        Me.txtTenBP.TabIndex = 3
        '
        'txtMaBP
        '
        Me.txtMaBP.Enabled = False
        Me.txtMaBP.Location = New System.Drawing.Point(83, 5)
        Me.txtMaBP.Name = "txtMaBP"
        Me.txtMaBP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaBP.Properties.Appearance.Options.UseFont = True
        Me.txtMaBP.Properties.MaxLength = 5
        Me.txtMaBP.Size = New System.Drawing.Size(50, 20)
        Me.txtMaBP.StyleController = Me.LayoutControl1
        Me.txtMaBP.TabIndex = 2
        '
        'Root
        '
        Me.Root.CustomizationFormText = "Root"
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblTenBP, Me.lblMaBP, Me.LayoutControlItem1})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(721, 56)
        Me.Root.Text = "Root"
        Me.Root.TextVisible = False
        '
        'lblTenBP
        '
        Me.lblTenBP.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTenBP.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblTenBP.AppearanceItemCaption.Options.UseFont = True
        Me.lblTenBP.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblTenBP.Control = Me.txtTenBP
        Me.lblTenBP.CustomizationFormText = "lbltenHT"
        Me.lblTenBP.Location = New System.Drawing.Point(132, 0)
        Me.lblTenBP.Name = "lblTenBP"
        Me.lblTenBP.Size = New System.Drawing.Size(365, 50)
        Me.lblTenBP.Text = "Tên bộ phận:"
        Me.lblTenBP.TextSize = New System.Drawing.Size(75, 14)
        '
        'lblMaBP
        '
        Me.lblMaBP.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaBP.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblMaBP.AppearanceItemCaption.Options.UseFont = True
        Me.lblMaBP.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblMaBP.Control = Me.txtMaBP
        Me.lblMaBP.CustomizationFormText = "lblMaHT"
        Me.lblMaBP.Location = New System.Drawing.Point(0, 0)
        Me.lblMaBP.Name = "lblMaBP"
        Me.lblMaBP.Size = New System.Drawing.Size(132, 50)
        Me.lblMaBP.Text = "Mã bộ phận:"
        Me.lblMaBP.TextSize = New System.Drawing.Size(75, 14)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.chkMacDinh
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(497, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(218, 50)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmdInDS)
        Me.PanelControl1.Controls.Add(Me.cmdChon)
        Me.PanelControl1.Controls.Add(Me.cmdDongLai)
        Me.PanelControl1.Controls.Add(Me.cmdSua)
        Me.PanelControl1.Controls.Add(Me.cmdXoa)
        Me.PanelControl1.Controls.Add(Me.cmdBoQua)
        Me.PanelControl1.Controls.Add(Me.cmdLuu)
        Me.PanelControl1.Controls.Add(Me.cmdMoi)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 60)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(725, 37)
        Me.PanelControl1.TabIndex = 1
        '
        'cmdInDS
        '
        Me.cmdInDS.AutoSize = True
        Me.cmdInDS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdInDS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdInDS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdInDS.Image = CType(resources.GetObject("cmdInDS.Image"), System.Drawing.Image)
        Me.cmdInDS.Location = New System.Drawing.Point(356, 7)
        Me.cmdInDS.Name = "cmdInDS"
        Me.cmdInDS.Size = New System.Drawing.Size(103, 24)
        Me.cmdInDS.TabIndex = 9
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
        Me.cmdChon.Location = New System.Drawing.Point(289, 7)
        Me.cmdChon.Name = "cmdChon"
        Me.cmdChon.Size = New System.Drawing.Size(61, 24)
        Me.cmdChon.TabIndex = 9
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
        Me.cmdDongLai.Location = New System.Drawing.Point(465, 6)
        Me.cmdDongLai.Name = "cmdDongLai"
        Me.cmdDongLai.Size = New System.Drawing.Size(66, 24)
        Me.cmdDongLai.TabIndex = 10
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
        Me.cmdSua.Location = New System.Drawing.Point(229, 7)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(54, 24)
        Me.cmdSua.TabIndex = 8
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
        Me.cmdXoa.Location = New System.Drawing.Point(177, 7)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(53, 24)
        Me.cmdXoa.TabIndex = 7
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
        Me.cmdBoQua.Location = New System.Drawing.Point(107, 7)
        Me.cmdBoQua.Name = "cmdBoQua"
        Me.cmdBoQua.Size = New System.Drawing.Size(71, 24)
        Me.cmdBoQua.TabIndex = 6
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
        Me.cmdLuu.Location = New System.Drawing.Point(54, 7)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(54, 24)
        Me.cmdLuu.TabIndex = 5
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
        Me.cmdMoi.Location = New System.Drawing.Point(4, 7)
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
        Me.gv1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.gv1.Location = New System.Drawing.Point(0, 97)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(725, 304)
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
        Me.GridView1.GroupPanelText = "Danh sách hình thức thanh toán"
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
        Me.PanelControl2.Size = New System.Drawing.Size(725, 60)
        Me.PanelControl2.TabIndex = 2
        '
        'frmBophan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 401)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmBophan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Bộ phận"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkMacDinh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenBP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaBP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTenBP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMaBP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtTenBP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaBP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMaBP As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTenBP As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdDongLai As System.Windows.Forms.Button
    Friend WithEvents cmdSua As System.Windows.Forms.Button
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdBoQua As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdMoi As System.Windows.Forms.Button
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdChon As System.Windows.Forms.Button
    Friend WithEvents chkMacDinh As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdInDS As System.Windows.Forms.Button
End Class
