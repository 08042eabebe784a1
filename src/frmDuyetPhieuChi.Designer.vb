<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDuyetPhieuChi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDuyetPhieuChi))
        Me.lblChonNgay = New System.Windows.Forms.Label()
        Me.cobChonNgay = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dNgay = New DevExpress.XtraEditors.DateEdit()
        Me.lblNgay = New System.Windows.Forms.Label()
        Me.chkDaDuyet = New DevExpress.XtraEditors.CheckEdit()
        Me.rdoYCXoa = New System.Windows.Forms.RadioButton()
        Me.rdoYCSua = New System.Windows.Forms.RadioButton()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdInDS = New System.Windows.Forms.Button()
        Me.cmdBoDuyet = New System.Windows.Forms.Button()
        Me.cmdDuyet = New System.Windows.Forms.Button()
        CType(Me.cobChonNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDaDuyet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblChonNgay
        '
        Me.lblChonNgay.AutoSize = True
        Me.lblChonNgay.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChonNgay.Location = New System.Drawing.Point(18, 27)
        Me.lblChonNgay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChonNgay.Name = "lblChonNgay"
        Me.lblChonNgay.Size = New System.Drawing.Size(102, 16)
        Me.lblChonNgay.TabIndex = 0
        Me.lblChonNgay.Text = "Chọn theo ngày:"
        '
        'cobChonNgay
        '
        Me.cobChonNgay.EditValue = "Ngày gửi duyệt"
        Me.cobChonNgay.Location = New System.Drawing.Point(150, 22)
        Me.cobChonNgay.Margin = New System.Windows.Forms.Padding(4)
        Me.cobChonNgay.Name = "cobChonNgay"
        Me.cobChonNgay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cobChonNgay.Properties.Appearance.Options.UseFont = True
        Me.cobChonNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobChonNgay.Properties.Items.AddRange(New Object() {"Ngày lập phiếu", "Ngày gửi duyệt"})
        Me.cobChonNgay.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cobChonNgay.Size = New System.Drawing.Size(207, 22)
        Me.cobChonNgay.TabIndex = 1
        '
        'dNgay
        '
        Me.dNgay.EditValue = Nothing
        Me.dNgay.Location = New System.Drawing.Point(427, 22)
        Me.dNgay.Margin = New System.Windows.Forms.Padding(4)
        Me.dNgay.Name = "dNgay"
        Me.dNgay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNgay.Properties.Appearance.Options.UseFont = True
        Me.dNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgay.Size = New System.Drawing.Size(139, 22)
        Me.dNgay.TabIndex = 2
        '
        'lblNgay
        '
        Me.lblNgay.AutoSize = True
        Me.lblNgay.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgay.Location = New System.Drawing.Point(374, 27)
        Me.lblNgay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNgay.Name = "lblNgay"
        Me.lblNgay.Size = New System.Drawing.Size(41, 16)
        Me.lblNgay.TabIndex = 0
        Me.lblNgay.Text = "Ngày:"
        '
        'chkDaDuyet
        '
        Me.chkDaDuyet.Location = New System.Drawing.Point(22, 63)
        Me.chkDaDuyet.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDaDuyet.Name = "chkDaDuyet"
        Me.chkDaDuyet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDaDuyet.Properties.Appearance.Options.UseFont = True
        Me.chkDaDuyet.Properties.Caption = "Đã duyệt"
        Me.chkDaDuyet.Size = New System.Drawing.Size(120, 20)
        Me.chkDaDuyet.TabIndex = 3
        '
        'rdoYCXoa
        '
        Me.rdoYCXoa.AutoSize = True
        Me.rdoYCXoa.Checked = True
        Me.rdoYCXoa.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoYCXoa.Location = New System.Drawing.Point(150, 64)
        Me.rdoYCXoa.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoYCXoa.Name = "rdoYCXoa"
        Me.rdoYCXoa.Size = New System.Drawing.Size(95, 20)
        Me.rdoYCXoa.TabIndex = 4
        Me.rdoYCXoa.TabStop = True
        Me.rdoYCXoa.Text = "Yêu cầu xóa"
        Me.rdoYCXoa.UseVisualStyleBackColor = True
        '
        'rdoYCSua
        '
        Me.rdoYCSua.AutoSize = True
        Me.rdoYCSua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoYCSua.Location = New System.Drawing.Point(288, 64)
        Me.rdoYCSua.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoYCSua.Name = "rdoYCSua"
        Me.rdoYCSua.Size = New System.Drawing.Size(96, 20)
        Me.rdoYCSua.TabIndex = 4
        Me.rdoYCSua.Text = "Yêu cầu sửa"
        Me.rdoYCSua.UseVisualStyleBackColor = True
        '
        'cmdXem
        '
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdXem.Location = New System.Drawing.Point(578, 20)
        Me.cmdXem.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(88, 30)
        Me.cmdXem.TabIndex = 5
        Me.cmdXem.Text = "Xem"
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gv1.Location = New System.Drawing.Point(0, 102)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Margin = New System.Windows.Forms.Padding(4)
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(1166, 646)
        Me.gv1.TabIndex = 6
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.GroupPanelText = "Danh sách phiếu chi yêu cầu duyệt"
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsSelection.CheckBoxSelectorColumnWidth = 50
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdThoat)
        Me.GroupBox1.Controls.Add(Me.cmdInDS)
        Me.GroupBox1.Controls.Add(Me.cmdBoDuyet)
        Me.GroupBox1.Controls.Add(Me.cmdDuyet)
        Me.GroupBox1.Controls.Add(Me.dNgay)
        Me.GroupBox1.Controls.Add(Me.cmdXem)
        Me.GroupBox1.Controls.Add(Me.cobChonNgay)
        Me.GroupBox1.Controls.Add(Me.chkDaDuyet)
        Me.GroupBox1.Controls.Add(Me.lblChonNgay)
        Me.GroupBox1.Controls.Add(Me.lblNgay)
        Me.GroupBox1.Controls.Add(Me.rdoYCSua)
        Me.GroupBox1.Controls.Add(Me.rdoYCXoa)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1166, 102)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'cmdThoat
        '
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdThoat.Location = New System.Drawing.Point(809, 56)
        Me.cmdThoat.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(98, 30)
        Me.cmdThoat.TabIndex = 5
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdInDS
        '
        Me.cmdInDS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInDS.Image = CType(resources.GetObject("cmdInDS.Image"), System.Drawing.Image)
        Me.cmdInDS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdInDS.Location = New System.Drawing.Point(676, 56)
        Me.cmdInDS.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdInDS.Name = "cmdInDS"
        Me.cmdInDS.Size = New System.Drawing.Size(128, 30)
        Me.cmdInDS.TabIndex = 5
        Me.cmdInDS.Text = "In danh sách"
        Me.cmdInDS.UseVisualStyleBackColor = True
        '
        'cmdBoDuyet
        '
        Me.cmdBoDuyet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBoDuyet.Image = CType(resources.GetObject("cmdBoDuyet.Image"), System.Drawing.Image)
        Me.cmdBoDuyet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBoDuyet.Location = New System.Drawing.Point(558, 56)
        Me.cmdBoDuyet.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBoDuyet.Name = "cmdBoDuyet"
        Me.cmdBoDuyet.Size = New System.Drawing.Size(108, 30)
        Me.cmdBoDuyet.TabIndex = 5
        Me.cmdBoDuyet.Text = "Bỏ duyệt"
        Me.cmdBoDuyet.UseVisualStyleBackColor = True
        '
        'cmdDuyet
        '
        Me.cmdDuyet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDuyet.Image = CType(resources.GetObject("cmdDuyet.Image"), System.Drawing.Image)
        Me.cmdDuyet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDuyet.Location = New System.Drawing.Point(427, 56)
        Me.cmdDuyet.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDuyet.Name = "cmdDuyet"
        Me.cmdDuyet.Size = New System.Drawing.Size(125, 30)
        Me.cmdDuyet.TabIndex = 5
        Me.cmdDuyet.Text = "Duyệt phiếu"
        Me.cmdDuyet.UseVisualStyleBackColor = True
        '
        'frmDuyetPhieuChi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1166, 748)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDuyetPhieuChi"
        Me.Text = "Duyệt phiếu chi"
        CType(Me.cobChonNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDaDuyet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblChonNgay As System.Windows.Forms.Label
    Friend WithEvents cobChonNgay As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblNgay As System.Windows.Forms.Label
    Friend WithEvents chkDaDuyet As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoYCXoa As System.Windows.Forms.RadioButton
    Friend WithEvents rdoYCSua As System.Windows.Forms.RadioButton
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDuyet As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents cmdBoDuyet As System.Windows.Forms.Button
    Friend WithEvents cmdInDS As System.Windows.Forms.Button
End Class
