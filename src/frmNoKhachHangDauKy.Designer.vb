<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoKhachHangDauKy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNoKhachHangDauKy))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblTienNo = New DevExpress.XtraEditors.LabelControl()
        Me.lblDienThoai = New DevExpress.XtraEditors.LabelControl()
        Me.lblDiaChi = New DevExpress.XtraEditors.LabelControl()
        Me.lblTenKH = New DevExpress.XtraEditors.LabelControl()
        Me.lblMaKH = New DevExpress.XtraEditors.LabelControl()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtTienNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.txtDienThoai = New DevExpress.XtraEditors.TextEdit()
        Me.txtDiaChi = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenKH = New DevExpress.XtraEditors.TextEdit()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.lblThang = New System.Windows.Forms.Label()
        Me.cmdDong = New System.Windows.Forms.Button()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.dThang = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtTienNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDienThoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiaChi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblTienNo)
        Me.PanelControl1.Controls.Add(Me.lblDienThoai)
        Me.PanelControl1.Controls.Add(Me.lblDiaChi)
        Me.PanelControl1.Controls.Add(Me.lblTenKH)
        Me.PanelControl1.Controls.Add(Me.lblMaKH)
        Me.PanelControl1.Controls.Add(Me.cmdUpdate)
        Me.PanelControl1.Controls.Add(Me.cmdDelete)
        Me.PanelControl1.Controls.Add(Me.cmdAdd)
        Me.PanelControl1.Controls.Add(Me.txtTienNo)
        Me.PanelControl1.Controls.Add(Me.txtMaKH)
        Me.PanelControl1.Controls.Add(Me.txtDienThoai)
        Me.PanelControl1.Controls.Add(Me.txtDiaChi)
        Me.PanelControl1.Controls.Add(Me.txtTenKH)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 38)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(838, 72)
        Me.PanelControl1.TabIndex = 5
        '
        'lblTienNo
        '
        Me.lblTienNo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTienNo.Appearance.ForeColor = System.Drawing.Color.Green
        Me.lblTienNo.Location = New System.Drawing.Point(4, 50)
        Me.lblTienNo.Name = "lblTienNo"
        Me.lblTienNo.Size = New System.Drawing.Size(45, 14)
        Me.lblTienNo.TabIndex = 4
        Me.lblTienNo.Text = "Tiền nợ"
        '
        'lblDienThoai
        '
        Me.lblDienThoai.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDienThoai.Appearance.ForeColor = System.Drawing.Color.Green
        Me.lblDienThoai.Location = New System.Drawing.Point(450, 4)
        Me.lblDienThoai.Name = "lblDienThoai"
        Me.lblDienThoai.Size = New System.Drawing.Size(67, 14)
        Me.lblDienThoai.TabIndex = 4
        Me.lblDienThoai.Text = "Điện thoại:"
        '
        'lblDiaChi
        '
        Me.lblDiaChi.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaChi.Appearance.ForeColor = System.Drawing.Color.Green
        Me.lblDiaChi.Location = New System.Drawing.Point(326, 4)
        Me.lblDiaChi.Name = "lblDiaChi"
        Me.lblDiaChi.Size = New System.Drawing.Size(44, 14)
        Me.lblDiaChi.TabIndex = 4
        Me.lblDiaChi.Text = "Địa chỉ:"
        '
        'lblTenKH
        '
        Me.lblTenKH.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenKH.Appearance.ForeColor = System.Drawing.Color.Green
        Me.lblTenKH.Location = New System.Drawing.Point(91, 4)
        Me.lblTenKH.Name = "lblTenKH"
        Me.lblTenKH.Size = New System.Drawing.Size(72, 14)
        Me.lblTenKH.TabIndex = 4
        Me.lblTenKH.Text = "Khách hàng"
        '
        'lblMaKH
        '
        Me.lblMaKH.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaKH.Appearance.ForeColor = System.Drawing.Color.Green
        Me.lblMaKH.Location = New System.Drawing.Point(4, 4)
        Me.lblMaKH.Name = "lblMaKH"
        Me.lblMaKH.Size = New System.Drawing.Size(36, 14)
        Me.lblMaKH.TabIndex = 4
        Me.lblMaKH.Text = "Mã số"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.AutoSize = True
        Me.cmdUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUpdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Red
        Me.cmdUpdate.Location = New System.Drawing.Point(332, 45)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(38, 24)
        Me.cmdUpdate.TabIndex = 13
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
        Me.cmdDelete.Location = New System.Drawing.Point(290, 45)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(37, 24)
        Me.cmdDelete.TabIndex = 12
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
        Me.cmdAdd.Location = New System.Drawing.Point(236, 45)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 24)
        Me.cmdAdd.TabIndex = 11
        Me.cmdAdd.Text = "Thêm"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtTienNo
        '
        Me.txtTienNo.EditValue = ""
        Me.txtTienNo.Location = New System.Drawing.Point(91, 47)
        Me.txtTienNo.Name = "txtTienNo"
        Me.txtTienNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTienNo.Properties.Appearance.Options.UseFont = True
        Me.txtTienNo.Properties.Mask.EditMask = "n0"
        Me.txtTienNo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTienNo.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTienNo.Properties.MaxLength = 10
        Me.txtTienNo.Size = New System.Drawing.Size(139, 20)
        Me.txtTienNo.TabIndex = 8
        '
        'txtMaKH
        '
        Me.txtMaKH.EditValue = ""
        Me.txtMaKH.Location = New System.Drawing.Point(2, 24)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaKH.Properties.Appearance.Options.UseFont = True
        Me.txtMaKH.Size = New System.Drawing.Size(88, 20)
        Me.txtMaKH.TabIndex = 6
        '
        'txtDienThoai
        '
        Me.txtDienThoai.Enabled = False
        Me.txtDienThoai.Location = New System.Drawing.Point(561, 24)
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienThoai.Properties.Appearance.Options.UseFont = True
        Me.txtDienThoai.Size = New System.Drawing.Size(149, 20)
        Me.txtDienThoai.TabIndex = 10
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Enabled = False
        Me.txtDiaChi.Location = New System.Drawing.Point(326, 24)
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiaChi.Properties.Appearance.Options.UseFont = True
        Me.txtDiaChi.Size = New System.Drawing.Size(229, 20)
        Me.txtDiaChi.TabIndex = 9
        '
        'txtTenKH
        '
        Me.txtTenKH.Enabled = False
        Me.txtTenKH.Location = New System.Drawing.Point(91, 24)
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKH.Properties.Appearance.Options.UseFont = True
        Me.txtTenKH.Size = New System.Drawing.Size(229, 20)
        Me.txtTenKH.TabIndex = 7
        '
        'gv1
        '
        Me.gv1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 110)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(838, 273)
        Me.gv1.TabIndex = 14
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.GridView1.GroupPanelText = "Danh sách nợ mua đầu kỳ theo nhà cung cấp"
        Me.GridView1.IndicatorWidth = 30
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControl3
        '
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
        Me.PanelControl3.Size = New System.Drawing.Size(838, 38)
        Me.PanelControl3.TabIndex = 7
        '
        'lblThang
        '
        Me.lblThang.AutoSize = True
        Me.lblThang.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThang.Location = New System.Drawing.Point(5, 15)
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
        Me.cmdDong.Location = New System.Drawing.Point(616, 10)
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
        Me.cmdIn.Location = New System.Drawing.Point(513, 10)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(102, 24)
        Me.cmdIn.TabIndex = 4
        Me.cmdIn.Text = "In nợ đầu kỳ"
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
        Me.cmdXoa.Location = New System.Drawing.Point(402, 10)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(111, 24)
        Me.cmdXoa.TabIndex = 3
        Me.cmdXoa.Text = "Xóa nợ đầu kỳ"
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
        Me.cmdLuu.Location = New System.Drawing.Point(287, 10)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(112, 24)
        Me.cmdLuu.TabIndex = 2
        Me.cmdLuu.Text = "Lưu nợ đầu kỳ"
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
        Me.cmdXem.Location = New System.Drawing.Point(189, 10)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(97, 24)
        Me.cmdXem.TabIndex = 1
        Me.cmdXem.Text = "Xem đầu kỳ"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = False
        '
        'dThang
        '
        Me.dThang.Location = New System.Drawing.Point(80, 12)
        Me.dThang.Name = "dThang"
        Me.dThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dThang.Properties.Appearance.Options.UseFont = True
        Me.dThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dThang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dThang.Size = New System.Drawing.Size(103, 20)
        Me.dThang.TabIndex = 0
        '
        'frmNoKhachHangDauKy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(838, 383)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelControl3)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Name = "frmNoKhachHangDauKy"
        Me.Text = "Nợ nhà khách hàng đầu kỳ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtTienNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDienThoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiaChi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblTienNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTenKH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMaKH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents txtTienNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents cmdDong As System.Windows.Forms.Button
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents lblThang As System.Windows.Forms.Label
    Friend WithEvents lblDienThoai As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDiaChi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDienThoai As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDiaChi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents dThang As DevExpress.XtraEditors.ComboBoxEdit
End Class
