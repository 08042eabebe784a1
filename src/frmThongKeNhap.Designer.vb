<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThongKeNhap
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThongKeNhap))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cobMaNVLap = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobMaNVSel = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobNhanVienSell = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobNhanVienLap = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblNhanVienSell = New DevExpress.XtraEditors.LabelControl()
        Me.lblNhanVienLap = New DevExpress.XtraEditors.LabelControl()
        Me.rdoTatca = New System.Windows.Forms.RadioButton()
        Me.rdoHangKM = New System.Windows.Forms.RadioButton()
        Me.rdoHangNhap = New System.Windows.Forms.RadioButton()
        Me.cobLoai = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobQuy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.lblQuy = New System.Windows.Forms.Label()
        Me.lblLoai = New DevExpress.XtraEditors.LabelControl()
        Me.dDenThang = New DevExpress.XtraEditors.DateEdit()
        Me.dTuThang = New DevExpress.XtraEditors.DateEdit()
        Me.lblDenThang = New System.Windows.Forms.Label()
        Me.lblTuThang = New System.Windows.Forms.Label()
        Me.lblThang = New System.Windows.Forms.Label()
        Me.dNam = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dThang = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabGrupPhieu = New DevExpress.XtraTab.XtraTabPage()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.tabTheoHoaDon = New DevExpress.XtraTab.XtraTabPage()
        Me.tabTheoHang = New DevExpress.XtraTab.XtraTabPage()
        Me.gv3 = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cobMaNVLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobMaNVSel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobNhanVienSell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobNhanVienLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabGrupPhieu.SuspendLayout()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTheoHoaDon.SuspendLayout()
        Me.tabTheoHang.SuspendLayout()
        CType(Me.gv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cobMaNVLap)
        Me.PanelControl1.Controls.Add(Me.cobMaNVSel)
        Me.PanelControl1.Controls.Add(Me.cobNhanVienSell)
        Me.PanelControl1.Controls.Add(Me.cobNhanVienLap)
        Me.PanelControl1.Controls.Add(Me.lblNhanVienSell)
        Me.PanelControl1.Controls.Add(Me.lblNhanVienLap)
        Me.PanelControl1.Controls.Add(Me.rdoTatca)
        Me.PanelControl1.Controls.Add(Me.rdoHangKM)
        Me.PanelControl1.Controls.Add(Me.rdoHangNhap)
        Me.PanelControl1.Controls.Add(Me.cobLoai)
        Me.PanelControl1.Controls.Add(Me.cobQuy)
        Me.PanelControl1.Controls.Add(Me.cmdThoat)
        Me.PanelControl1.Controls.Add(Me.cmdIn)
        Me.PanelControl1.Controls.Add(Me.cmdXem)
        Me.PanelControl1.Controls.Add(Me.lblQuy)
        Me.PanelControl1.Controls.Add(Me.lblLoai)
        Me.PanelControl1.Controls.Add(Me.dDenThang)
        Me.PanelControl1.Controls.Add(Me.dTuThang)
        Me.PanelControl1.Controls.Add(Me.lblDenThang)
        Me.PanelControl1.Controls.Add(Me.lblTuThang)
        Me.PanelControl1.Controls.Add(Me.lblThang)
        Me.PanelControl1.Controls.Add(Me.dNam)
        Me.PanelControl1.Controls.Add(Me.dThang)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1348, 68)
        Me.PanelControl1.TabIndex = 0
        '
        'cobMaNVLap
        '
        Me.cobMaNVLap.Enabled = False
        Me.cobMaNVLap.Location = New System.Drawing.Point(1234, 15)
        Me.cobMaNVLap.Name = "cobMaNVLap"
        Me.cobMaNVLap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobMaNVLap.Properties.Appearance.Options.UseFont = True
        Me.cobMaNVLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobMaNVLap.Size = New System.Drawing.Size(102, 20)
        Me.cobMaNVLap.TabIndex = 13
        '
        'cobMaNVSel
        '
        Me.cobMaNVSel.Enabled = False
        Me.cobMaNVSel.Location = New System.Drawing.Point(1234, 41)
        Me.cobMaNVSel.Name = "cobMaNVSel"
        Me.cobMaNVSel.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobMaNVSel.Properties.Appearance.Options.UseFont = True
        Me.cobMaNVSel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobMaNVSel.Size = New System.Drawing.Size(102, 20)
        Me.cobMaNVSel.TabIndex = 13
        '
        'cobNhanVienSell
        '
        Me.cobNhanVienSell.Location = New System.Drawing.Point(1002, 41)
        Me.cobNhanVienSell.Name = "cobNhanVienSell"
        Me.cobNhanVienSell.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobNhanVienSell.Properties.Appearance.Options.UseFont = True
        Me.cobNhanVienSell.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobNhanVienSell.Size = New System.Drawing.Size(232, 20)
        Me.cobNhanVienSell.TabIndex = 13
        '
        'cobNhanVienLap
        '
        Me.cobNhanVienLap.Location = New System.Drawing.Point(1002, 15)
        Me.cobNhanVienLap.Name = "cobNhanVienLap"
        Me.cobNhanVienLap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobNhanVienLap.Properties.Appearance.Options.UseFont = True
        Me.cobNhanVienLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobNhanVienLap.Size = New System.Drawing.Size(232, 20)
        Me.cobNhanVienLap.TabIndex = 13
        '
        'lblNhanVienSell
        '
        Me.lblNhanVienSell.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNhanVienSell.Location = New System.Drawing.Point(918, 44)
        Me.lblNhanVienSell.Name = "lblNhanVienSell"
        Me.lblNhanVienSell.Size = New System.Drawing.Size(78, 14)
        Me.lblNhanVienSell.TabIndex = 12
        Me.lblNhanVienSell.Text = "Nhân viên sell:"
        '
        'lblNhanVienLap
        '
        Me.lblNhanVienLap.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNhanVienLap.Location = New System.Drawing.Point(918, 15)
        Me.lblNhanVienLap.Name = "lblNhanVienLap"
        Me.lblNhanVienLap.Size = New System.Drawing.Size(77, 14)
        Me.lblNhanVienLap.TabIndex = 12
        Me.lblNhanVienLap.Text = "Nhân viên lập:"
        '
        'rdoTatca
        '
        Me.rdoTatca.AutoSize = True
        Me.rdoTatca.Checked = True
        Me.rdoTatca.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoTatca.Location = New System.Drawing.Point(829, 13)
        Me.rdoTatca.Name = "rdoTatca"
        Me.rdoTatca.Size = New System.Drawing.Size(60, 18)
        Me.rdoTatca.TabIndex = 11
        Me.rdoTatca.TabStop = True
        Me.rdoTatca.Text = "Tất cả"
        Me.rdoTatca.UseVisualStyleBackColor = True
        '
        'rdoHangKM
        '
        Me.rdoHangKM.AutoSize = True
        Me.rdoHangKM.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoHangKM.Location = New System.Drawing.Point(679, 13)
        Me.rdoHangKM.Name = "rdoHangKM"
        Me.rdoHangKM.Size = New System.Drawing.Size(119, 18)
        Me.rdoHangKM.TabIndex = 11
        Me.rdoHangKM.Text = "Hàng khuyến mãi"
        Me.rdoHangKM.UseVisualStyleBackColor = True
        '
        'rdoHangNhap
        '
        Me.rdoHangNhap.AutoSize = True
        Me.rdoHangNhap.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoHangNhap.Location = New System.Drawing.Point(566, 13)
        Me.rdoHangNhap.Name = "rdoHangNhap"
        Me.rdoHangNhap.Size = New System.Drawing.Size(84, 18)
        Me.rdoHangNhap.TabIndex = 11
        Me.rdoHangNhap.Text = "Hàng nhập"
        Me.rdoHangNhap.UseVisualStyleBackColor = True
        '
        'cobLoai
        '
        Me.cobLoai.Location = New System.Drawing.Point(122, 12)
        Me.cobLoai.Name = "cobLoai"
        Me.cobLoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobLoai.Properties.Appearance.Options.UseFont = True
        Me.cobLoai.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobLoai.Properties.AppearanceDisabled.Options.UseFont = True
        Me.cobLoai.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobLoai.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cobLoai.Properties.AppearanceFocused.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobLoai.Properties.AppearanceFocused.Options.UseFont = True
        Me.cobLoai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobLoai.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobLoai.Size = New System.Drawing.Size(140, 20)
        Me.cobLoai.TabIndex = 10
        '
        'cobQuy
        '
        Me.cobQuy.Enabled = False
        Me.cobQuy.Location = New System.Drawing.Point(122, 41)
        Me.cobQuy.Name = "cobQuy"
        Me.cobQuy.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobQuy.Properties.Appearance.Options.UseFont = True
        Me.cobQuy.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobQuy.Properties.AppearanceDisabled.Options.UseFont = True
        Me.cobQuy.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobQuy.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cobQuy.Properties.AppearanceFocused.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobQuy.Properties.AppearanceFocused.Options.UseFont = True
        Me.cobQuy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobQuy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobQuy.Size = New System.Drawing.Size(62, 20)
        Me.cobQuy.TabIndex = 10
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(829, 39)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(66, 24)
        Me.cmdThoat.TabIndex = 9
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdIn
        '
        Me.cmdIn.AutoSize = True
        Me.cmdIn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(732, 39)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(98, 24)
        Me.cmdIn.TabIndex = 7
        Me.cmdIn.Text = "In thống kê"
        Me.cmdIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIn.UseVisualStyleBackColor = True
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = True
        Me.cmdXem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(670, 39)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(57, 24)
        Me.cmdXem.TabIndex = 6
        Me.cmdXem.Text = "Xem"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'lblQuy
        '
        Me.lblQuy.AutoSize = True
        Me.lblQuy.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblQuy.Location = New System.Drawing.Point(11, 44)
        Me.lblQuy.Name = "lblQuy"
        Me.lblQuy.Size = New System.Drawing.Size(80, 14)
        Me.lblQuy.TabIndex = 4
        Me.lblQuy.Text = "Quý báo cáo:"
        '
        'lblLoai
        '
        Me.lblLoai.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblLoai.Location = New System.Drawing.Point(14, 15)
        Me.lblLoai.Name = "lblLoai"
        Me.lblLoai.Size = New System.Drawing.Size(72, 14)
        Me.lblLoai.TabIndex = 2
        Me.lblLoai.Text = "Loại báo cáo:"
        '
        'dDenThang
        '
        Me.dDenThang.EditValue = Nothing
        Me.dDenThang.Enabled = False
        Me.dDenThang.Location = New System.Drawing.Point(566, 41)
        Me.dDenThang.Name = "dDenThang"
        Me.dDenThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dDenThang.Properties.Appearance.Options.UseFont = True
        Me.dDenThang.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dDenThang.Properties.AppearanceDropDown.Options.UseFont = True
        Me.dDenThang.Properties.AppearanceFocused.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dDenThang.Properties.AppearanceFocused.Options.UseFont = True
        Me.dDenThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenThang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenThang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenThang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenThang.Size = New System.Drawing.Size(98, 20)
        Me.dDenThang.TabIndex = 5
        '
        'dTuThang
        '
        Me.dTuThang.EditValue = Nothing
        Me.dTuThang.Enabled = False
        Me.dTuThang.Location = New System.Drawing.Point(359, 41)
        Me.dTuThang.Name = "dTuThang"
        Me.dTuThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dTuThang.Properties.Appearance.Options.UseFont = True
        Me.dTuThang.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dTuThang.Properties.AppearanceDropDown.Options.UseFont = True
        Me.dTuThang.Properties.AppearanceFocused.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dTuThang.Properties.AppearanceFocused.Options.UseFont = True
        Me.dTuThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuThang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuThang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTuThang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTuThang.Size = New System.Drawing.Size(98, 20)
        Me.dTuThang.TabIndex = 4
        '
        'lblDenThang
        '
        Me.lblDenThang.AutoSize = True
        Me.lblDenThang.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDenThang.Location = New System.Drawing.Point(476, 44)
        Me.lblDenThang.Name = "lblDenThang"
        Me.lblDenThang.Size = New System.Drawing.Size(63, 14)
        Me.lblDenThang.TabIndex = 0
        Me.lblDenThang.Text = "Đến ngày:"
        '
        'lblTuThang
        '
        Me.lblTuThang.AutoSize = True
        Me.lblTuThang.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTuThang.Location = New System.Drawing.Point(269, 44)
        Me.lblTuThang.Name = "lblTuThang"
        Me.lblTuThang.Size = New System.Drawing.Size(57, 14)
        Me.lblTuThang.TabIndex = 0
        Me.lblTuThang.Text = "Từ ngày:"
        '
        'lblThang
        '
        Me.lblThang.AutoSize = True
        Me.lblThang.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblThang.Location = New System.Drawing.Point(269, 15)
        Me.lblThang.Name = "lblThang"
        Me.lblThang.Size = New System.Drawing.Size(46, 14)
        Me.lblThang.TabIndex = 0
        Me.lblThang.Text = "Tháng:"
        '
        'dNam
        '
        Me.dNam.Location = New System.Drawing.Point(184, 41)
        Me.dNam.Name = "dNam"
        Me.dNam.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dNam.Properties.Appearance.Options.UseFont = True
        Me.dNam.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dNam.Properties.AppearanceDropDown.Options.UseFont = True
        Me.dNam.Properties.AppearanceFocused.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dNam.Properties.AppearanceFocused.Options.UseFont = True
        Me.dNam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNam.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dNam.Size = New System.Drawing.Size(78, 20)
        Me.dNam.TabIndex = 2
        '
        'dThang
        '
        Me.dThang.Location = New System.Drawing.Point(359, 12)
        Me.dThang.Name = "dThang"
        Me.dThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dThang.Properties.Appearance.Options.UseFont = True
        Me.dThang.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dThang.Properties.AppearanceDropDown.Options.UseFont = True
        Me.dThang.Properties.AppearanceFocused.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dThang.Properties.AppearanceFocused.Options.UseFont = True
        Me.dThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dThang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dThang.Size = New System.Drawing.Size(98, 20)
        Me.dThang.TabIndex = 3
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 0)
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv1.Size = New System.Drawing.Size(1294, 645)
        Me.gv1.TabIndex = 1
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.GroupFooter.Options.UseFont = True
        Me.GridView1.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.GroupRow.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView1.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.OddRow.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView1.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.GroupPanelText = "Danh sách hóa đơn mua vào"
        Me.GridView1.IndicatorWidth = 30
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XtraTabControl1.AppearancePage.HeaderActive.ForeColor = System.Drawing.Color.Blue
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseForeColor = True
        Me.XtraTabControl1.AppearancePage.HeaderDisabled.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.XtraTabControl1.AppearancePage.HeaderDisabled.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.HeaderHotTracked.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.XtraTabControl1.AppearancePage.HeaderHotTracked.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.PageClient.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.XtraTabControl1.AppearancePage.PageClient.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 68)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabGrupPhieu
        Me.XtraTabControl1.Size = New System.Drawing.Size(1348, 674)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabTheoHoaDon, Me.tabGrupPhieu, Me.tabTheoHang})
        '
        'tabGrupPhieu
        '
        Me.tabGrupPhieu.Controls.Add(Me.gv2)
        Me.tabGrupPhieu.Name = "tabGrupPhieu"
        Me.tabGrupPhieu.Size = New System.Drawing.Size(1342, 645)
        Me.tabGrupPhieu.Text = "Nhóm theo hóa đơn"
        '
        'gv2
        '
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Location = New System.Drawing.Point(0, 0)
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.Size = New System.Drawing.Size(1342, 645)
        Me.gv2.TabIndex = 1
        Me.gv2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView2.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView2.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView2.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.GroupRow.Options.UseFont = True
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView2.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.OddRow.Options.UseFont = True
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.Row.Options.UseFont = True
        Me.GridView2.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView2.GridControl = Me.gv2
        Me.GridView2.GroupPanelText = "Nhóm danh sách hóa đơn mua vào"
        Me.GridView2.IndicatorWidth = 30
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        '
        'tabTheoHoaDon
        '
        Me.tabTheoHoaDon.Controls.Add(Me.gv1)
        Me.tabTheoHoaDon.Name = "tabTheoHoaDon"
        Me.tabTheoHoaDon.Size = New System.Drawing.Size(1294, 645)
        Me.tabTheoHoaDon.Text = "Theo hóa đơn"
        '
        'tabTheoHang
        '
        Me.tabTheoHang.Controls.Add(Me.gv3)
        Me.tabTheoHang.Name = "tabTheoHang"
        Me.tabTheoHang.Size = New System.Drawing.Size(1294, 645)
        Me.tabTheoHang.Text = "Theo mặt hàng"
        '
        'gv3
        '
        Me.gv3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv3.Location = New System.Drawing.Point(0, 0)
        Me.gv3.MainView = Me.GridView3
        Me.gv3.Name = "gv3"
        Me.gv3.Size = New System.Drawing.Size(1294, 645)
        Me.gv3.TabIndex = 0
        Me.gv3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView3.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView3.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView3.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.GroupFooter.Options.UseFont = True
        Me.GridView3.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView3.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.GroupRow.Options.UseFont = True
        Me.GridView3.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView3.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView3.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.OddRow.Options.UseFont = True
        Me.GridView3.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.Row.Options.UseFont = True
        Me.GridView3.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView3.GridControl = Me.gv3
        Me.GridView3.GroupPanelText = "Danh sách mặt hàng mua vào"
        Me.GridView3.IndicatorWidth = 30
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowAutoFilterRow = True
        Me.GridView3.OptionsView.ShowFooter = True
        '
        'frmThongKeNhap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1348, 742)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmThongKeNhap"
        Me.Text = "Thống kê mua vào [Phiếu nhập]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.cobMaNVLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobMaNVSel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobNhanVienSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobNhanVienLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabGrupPhieu.ResumeLayout(False)
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTheoHoaDon.ResumeLayout(False)
        Me.tabTheoHang.ResumeLayout(False)
        CType(Me.gv3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblThang As System.Windows.Forms.Label
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblLoai As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents lblQuy As System.Windows.Forms.Label
    Friend WithEvents dDenThang As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dTuThang As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblDenThang As System.Windows.Forms.Label
    Friend WithEvents lblTuThang As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabGrupPhieu As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gv2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tabTheoHoaDon As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabTheoHang As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gv3 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cobLoai As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobQuy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dNam As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents rdoTatca As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHangKM As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHangNhap As System.Windows.Forms.RadioButton
    Friend WithEvents dThang As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobMaNVLap As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobMaNVSel As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobNhanVienSell As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobNhanVienLap As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblNhanVienSell As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNhanVienLap As DevExpress.XtraEditors.LabelControl
End Class
