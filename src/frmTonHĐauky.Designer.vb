<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTonHĐauky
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTonHĐauky))
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdImport = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnImportTD = New DevExpress.XtraBars.BarButtonItem()
        Me.mnMauchuan = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblThang = New System.Windows.Forms.Label()
        Me.cmdDong = New System.Windows.Forms.Button()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.dThang = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.lblTT1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDVT1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblSL1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDG1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblTenHang1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblMaSo1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmdUpdate1 = New System.Windows.Forms.Button()
        Me.cmdDelete1 = New System.Windows.Forms.Button()
        Me.cmdAdd1 = New System.Windows.Forms.Button()
        Me.txtDVT1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtSL1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtTT1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtDonGia1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaMH1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenMH1 = New DevExpress.XtraEditors.TextEdit()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtDVT1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSL1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTT1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDonGia1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaMH1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenMH1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.cmdImport)
        Me.PanelControl3.Controls.Add(Me.lblThang)
        Me.PanelControl3.Controls.Add(Me.cmdDong)
        Me.PanelControl3.Controls.Add(Me.cmdIn)
        Me.PanelControl3.Controls.Add(Me.cmdXoa)
        Me.PanelControl3.Controls.Add(Me.cmdLuu)
        Me.PanelControl3.Controls.Add(Me.cmdXem)
        Me.PanelControl3.Controls.Add(Me.dThang)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(915, 38)
        Me.PanelControl3.TabIndex = 7
        '
        'cmdImport
        '
        Me.cmdImport.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.cmdImport.DropDownControl = Me.PopupMenu1
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdImport.Location = New System.Drawing.Point(316, 10)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(98, 23)
        Me.cmdImport.TabIndex = 6
        Me.cmdImport.Text = "Import"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnImportTD), New DevExpress.XtraBars.LinkPersistInfo(Me.mnMauchuan)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.MenuAppearance.HeaderItemAppearance.Font = New System.Drawing.Font("Tahoma", 79.0!)
        Me.PopupMenu1.MenuAppearance.HeaderItemAppearance.Options.UseFont = True
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'mnImportTD
        '
        Me.mnImportTD.Caption = "Import tồn đầu"
        Me.mnImportTD.Id = 0
        Me.mnImportTD.Name = "mnImportTD"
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnImportTD, Me.mnMauchuan})
        Me.BarManager1.MaxItemId = 2
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(915, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 447)
        Me.barDockControlBottom.Size = New System.Drawing.Size(915, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 447)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(915, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 447)
        '
        'lblThang
        '
        Me.lblThang.AutoSize = True
        Me.lblThang.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThang.ForeColor = System.Drawing.Color.Red
        Me.lblThang.Location = New System.Drawing.Point(5, 16)
        Me.lblThang.Name = "lblThang"
        Me.lblThang.Size = New System.Drawing.Size(75, 14)
        Me.lblThang.TabIndex = 1
        Me.lblThang.Text = "Chọn tháng:"
        '
        'cmdDong
        '
        Me.cmdDong.AutoSize = True
        Me.cmdDong.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDong.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDong.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdDong.Image = CType(resources.GetObject("cmdDong.Image"), System.Drawing.Image)
        Me.cmdDong.Location = New System.Drawing.Point(762, 10)
        Me.cmdDong.Name = "cmdDong"
        Me.cmdDong.Size = New System.Drawing.Size(66, 24)
        Me.cmdDong.TabIndex = 5
        Me.cmdDong.Text = "Thoát"
        Me.cmdDong.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDong.UseVisualStyleBackColor = True
        '
        'cmdIn
        '
        Me.cmdIn.AutoSize = True
        Me.cmdIn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(653, 10)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(107, 24)
        Me.cmdIn.TabIndex = 4
        Me.cmdIn.Text = "In tồn đầu kỳ"
        Me.cmdIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIn.UseVisualStyleBackColor = True
        '
        'cmdXoa
        '
        Me.cmdXoa.AutoSize = True
        Me.cmdXoa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXoa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXoa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXoa.Image = CType(resources.GetObject("cmdXoa.Image"), System.Drawing.Image)
        Me.cmdXoa.Location = New System.Drawing.Point(536, 10)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(116, 24)
        Me.cmdXoa.TabIndex = 3
        Me.cmdXoa.Text = "Xóa tồn đầu kỳ"
        Me.cmdXoa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXoa.UseVisualStyleBackColor = True
        '
        'cmdLuu
        '
        Me.cmdLuu.AutoSize = True
        Me.cmdLuu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdLuu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdLuu.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdLuu.Image = CType(resources.GetObject("cmdLuu.Image"), System.Drawing.Image)
        Me.cmdLuu.Location = New System.Drawing.Point(417, 9)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(117, 24)
        Me.cmdLuu.TabIndex = 2
        Me.cmdLuu.Text = "Lưu tồn đầu kỳ"
        Me.cmdLuu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = True
        Me.cmdXem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(195, 10)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(120, 24)
        Me.cmdXem.TabIndex = 1
        Me.cmdXem.Text = "Xem tồn đầu kỳ"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = False
        '
        'dThang
        '
        Me.dThang.Location = New System.Drawing.Point(88, 12)
        Me.dThang.Name = "dThang"
        Me.dThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dThang.Properties.Appearance.Options.UseFont = True
        Me.dThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dThang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dThang.Size = New System.Drawing.Size(101, 20)
        Me.dThang.TabIndex = 0
        '
        'gv1
        '
        Me.gv1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 91)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(915, 356)
        Me.gv1.TabIndex = 27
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
        Me.GridView1.GroupPanelText = "Danh sách mặt hàng khai báo đầu kỳ"
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.lblTT1)
        Me.PanelControl2.Controls.Add(Me.lblDVT1)
        Me.PanelControl2.Controls.Add(Me.lblSL1)
        Me.PanelControl2.Controls.Add(Me.lblDG1)
        Me.PanelControl2.Controls.Add(Me.lblTenHang1)
        Me.PanelControl2.Controls.Add(Me.lblMaSo1)
        Me.PanelControl2.Controls.Add(Me.cmdUpdate1)
        Me.PanelControl2.Controls.Add(Me.cmdDelete1)
        Me.PanelControl2.Controls.Add(Me.cmdAdd1)
        Me.PanelControl2.Controls.Add(Me.txtDVT1)
        Me.PanelControl2.Controls.Add(Me.txtSL1)
        Me.PanelControl2.Controls.Add(Me.txtTT1)
        Me.PanelControl2.Controls.Add(Me.txtDonGia1)
        Me.PanelControl2.Controls.Add(Me.txtMaMH1)
        Me.PanelControl2.Controls.Add(Me.txtTenMH1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 38)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(915, 53)
        Me.PanelControl2.TabIndex = 5
        '
        'lblTT1
        '
        Me.lblTT1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTT1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTT1.Location = New System.Drawing.Point(478, 4)
        Me.lblTT1.Name = "lblTT1"
        Me.lblTT1.Size = New System.Drawing.Size(66, 14)
        Me.lblTT1.TabIndex = 4
        Me.lblTT1.Text = "Thành tiền"
        '
        'lblDVT1
        '
        Me.lblDVT1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDVT1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblDVT1.Location = New System.Drawing.Point(284, 4)
        Me.lblDVT1.Name = "lblDVT1"
        Me.lblDVT1.Size = New System.Drawing.Size(25, 14)
        Me.lblDVT1.TabIndex = 4
        Me.lblDVT1.Text = "ĐVT"
        '
        'lblSL1
        '
        Me.lblSL1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSL1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSL1.Location = New System.Drawing.Point(420, 4)
        Me.lblSL1.Name = "lblSL1"
        Me.lblSL1.Size = New System.Drawing.Size(15, 14)
        Me.lblSL1.TabIndex = 4
        Me.lblSL1.Text = "SL"
        '
        'lblDG1
        '
        Me.lblDG1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDG1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblDG1.Location = New System.Drawing.Point(345, 4)
        Me.lblDG1.Name = "lblDG1"
        Me.lblDG1.Size = New System.Drawing.Size(47, 14)
        Me.lblDG1.TabIndex = 4
        Me.lblDG1.Text = "Đơn giá"
        '
        'lblTenHang1
        '
        Me.lblTenHang1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenHang1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTenHang1.Location = New System.Drawing.Point(53, 4)
        Me.lblTenHang1.Name = "lblTenHang1"
        Me.lblTenHang1.Size = New System.Drawing.Size(85, 14)
        Me.lblTenHang1.TabIndex = 4
        Me.lblTenHang1.Text = "Tên mặt hàng"
        '
        'lblMaSo1
        '
        Me.lblMaSo1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaSo1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblMaSo1.Location = New System.Drawing.Point(4, 4)
        Me.lblMaSo1.Name = "lblMaSo1"
        Me.lblMaSo1.Size = New System.Drawing.Size(36, 14)
        Me.lblMaSo1.TabIndex = 4
        Me.lblMaSo1.Text = "Mã số"
        '
        'cmdUpdate1
        '
        Me.cmdUpdate1.AutoSize = True
        Me.cmdUpdate1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdUpdate1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUpdate1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate1.ForeColor = System.Drawing.Color.Red
        Me.cmdUpdate1.Location = New System.Drawing.Point(675, 22)
        Me.cmdUpdate1.Name = "cmdUpdate1"
        Me.cmdUpdate1.Size = New System.Drawing.Size(38, 24)
        Me.cmdUpdate1.TabIndex = 26
        Me.cmdUpdate1.Text = "Sửa"
        Me.cmdUpdate1.UseVisualStyleBackColor = True
        '
        'cmdDelete1
        '
        Me.cmdDelete1.AutoSize = True
        Me.cmdDelete1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDelete1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDelete1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete1.ForeColor = System.Drawing.Color.Red
        Me.cmdDelete1.Location = New System.Drawing.Point(627, 22)
        Me.cmdDelete1.Name = "cmdDelete1"
        Me.cmdDelete1.Size = New System.Drawing.Size(37, 24)
        Me.cmdDelete1.TabIndex = 25
        Me.cmdDelete1.Text = "Xóa"
        Me.cmdDelete1.UseVisualStyleBackColor = True
        '
        'cmdAdd1
        '
        Me.cmdAdd1.AutoSize = True
        Me.cmdAdd1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdAdd1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAdd1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd1.ForeColor = System.Drawing.Color.Red
        Me.cmdAdd1.Location = New System.Drawing.Point(565, 22)
        Me.cmdAdd1.Name = "cmdAdd1"
        Me.cmdAdd1.Size = New System.Drawing.Size(49, 24)
        Me.cmdAdd1.TabIndex = 24
        Me.cmdAdd1.Text = "Thêm"
        Me.cmdAdd1.UseVisualStyleBackColor = True
        '
        'txtDVT1
        '
        Me.txtDVT1.EditValue = ""
        Me.txtDVT1.Enabled = False
        Me.txtDVT1.Location = New System.Drawing.Point(282, 24)
        Me.txtDVT1.Name = "txtDVT1"
        Me.txtDVT1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDVT1.Properties.Appearance.Options.UseFont = True
        Me.txtDVT1.Properties.Mask.EditMask = "n0"
        Me.txtDVT1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDVT1.Properties.MaxLength = 8
        Me.txtDVT1.Size = New System.Drawing.Size(64, 20)
        Me.txtDVT1.TabIndex = 20
        '
        'txtSL1
        '
        Me.txtSL1.EditValue = ""
        Me.txtSL1.Location = New System.Drawing.Point(420, 24)
        Me.txtSL1.Name = "txtSL1"
        Me.txtSL1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSL1.Properties.Appearance.Options.UseFont = True
        Me.txtSL1.Properties.Mask.EditMask = "n0"
        Me.txtSL1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSL1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSL1.Properties.MaxLength = 8
        Me.txtSL1.Size = New System.Drawing.Size(57, 20)
        Me.txtSL1.TabIndex = 21
        '
        'txtTT1
        '
        Me.txtTT1.EditValue = ""
        Me.txtTT1.Enabled = False
        Me.txtTT1.Location = New System.Drawing.Point(478, 24)
        Me.txtTT1.Name = "txtTT1"
        Me.txtTT1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTT1.Properties.Appearance.Options.UseFont = True
        Me.txtTT1.Properties.Mask.EditMask = "n0"
        Me.txtTT1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTT1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTT1.Size = New System.Drawing.Size(88, 20)
        Me.txtTT1.TabIndex = 23
        '
        'txtDonGia1
        '
        Me.txtDonGia1.EditValue = ""
        Me.txtDonGia1.Location = New System.Drawing.Point(345, 24)
        Me.txtDonGia1.Name = "txtDonGia1"
        Me.txtDonGia1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDonGia1.Properties.Appearance.Options.UseFont = True
        Me.txtDonGia1.Properties.Mask.EditMask = "n0"
        Me.txtDonGia1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDonGia1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDonGia1.Properties.MaxLength = 10
        Me.txtDonGia1.Size = New System.Drawing.Size(74, 20)
        Me.txtDonGia1.TabIndex = 22
        '
        'txtMaMH1
        '
        Me.txtMaMH1.EditValue = ""
        Me.txtMaMH1.Location = New System.Drawing.Point(2, 24)
        Me.txtMaMH1.Name = "txtMaMH1"
        Me.txtMaMH1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaMH1.Properties.Appearance.Options.UseFont = True
        Me.txtMaMH1.Size = New System.Drawing.Size(52, 20)
        Me.txtMaMH1.TabIndex = 18
        '
        'txtTenMH1
        '
        Me.txtTenMH1.Enabled = False
        Me.txtTenMH1.Location = New System.Drawing.Point(53, 24)
        Me.txtTenMH1.Name = "txtTenMH1"
        Me.txtTenMH1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenMH1.Properties.Appearance.Options.UseFont = True
        Me.txtTenMH1.Size = New System.Drawing.Size(229, 20)
        Me.txtTenMH1.TabIndex = 19
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmTonHĐauky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 447)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Name = "frmTonHĐauky"
        Me.Text = "Hóa đơn mua vào đầu kỳ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.txtDVT1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSL1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTT1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDonGia1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaMH1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenMH1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents cmdDong As System.Windows.Forms.Button
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents lblThang As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblTT1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDVT1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSL1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDG1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTenHang1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMaSo1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdUpdate1 As System.Windows.Forms.Button
    Friend WithEvents cmdDelete1 As System.Windows.Forms.Button
    Friend WithEvents cmdAdd1 As System.Windows.Forms.Button
    Friend WithEvents txtDVT1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSL1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTT1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDonGia1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaMH1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenMH1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dThang As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdImport As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnImportTD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnMauchuan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
