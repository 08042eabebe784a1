Partial Class frmThongKeXuat
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThongKeXuat))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.grLoai = New System.Windows.Forms.GroupBox()
        Me.rdoKM = New System.Windows.Forms.RadioButton()
        Me.rdoTatCa = New System.Windows.Forms.RadioButton()
        Me.rdoHangHoa = New System.Windows.Forms.RadioButton()
        Me.rdoDichVu = New System.Windows.Forms.RadioButton()
        Me.chkHuy = New DevExpress.XtraEditors.CheckEdit()
        Me.cobMaBP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobTenBP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobThanhToan = New DevExpress.XtraEditors.ComboBoxEdit()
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
        Me.lblLoaiHang = New System.Windows.Forms.Label()
        Me.lblThanhToan = New System.Windows.Forms.Label()
        Me.lblKhachHang = New System.Windows.Forms.Label()
        Me.lblBoPhan = New System.Windows.Forms.Label()
        Me.lblNhanVienSell = New System.Windows.Forms.Label()
        Me.lblNhanvien = New System.Windows.Forms.Label()
        Me.lblThang = New System.Windows.Forms.Label()
        Me.dNam = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dThang = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobKhachHang = New DevExpress.XtraEditors.TextEdit()
        Me.cobMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.cobMaloai = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobTenLoai = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobMaNVSell = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobNhanVienSel = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobMaNV = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobTenNV = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabGrupPhieu = New DevExpress.XtraTab.XtraTabPage()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.tabTheoHoaDon = New DevExpress.XtraTab.XtraTabPage()
        Me.tabTheoHang = New DevExpress.XtraTab.XtraTabPage()
        Me.gv3 = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemMemoEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.grLoai.SuspendLayout()
        CType(Me.chkHuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobMaBP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobTenBP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobThanhToan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobKhachHang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobMaloai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobTenLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobMaNVSell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobNhanVienSel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobMaNV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobTenNV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabGrupPhieu.SuspendLayout()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTheoHoaDon.SuspendLayout()
        Me.tabTheoHang.SuspendLayout()
        CType(Me.gv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.grLoai)
        Me.PanelControl1.Controls.Add(Me.cobMaBP)
        Me.PanelControl1.Controls.Add(Me.cobTenBP)
        Me.PanelControl1.Controls.Add(Me.cobThanhToan)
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
        Me.PanelControl1.Controls.Add(Me.lblLoaiHang)
        Me.PanelControl1.Controls.Add(Me.lblThanhToan)
        Me.PanelControl1.Controls.Add(Me.lblKhachHang)
        Me.PanelControl1.Controls.Add(Me.lblBoPhan)
        Me.PanelControl1.Controls.Add(Me.lblNhanVienSell)
        Me.PanelControl1.Controls.Add(Me.lblNhanvien)
        Me.PanelControl1.Controls.Add(Me.lblThang)
        Me.PanelControl1.Controls.Add(Me.dNam)
        Me.PanelControl1.Controls.Add(Me.dThang)
        Me.PanelControl1.Controls.Add(Me.cobKhachHang)
        Me.PanelControl1.Controls.Add(Me.cobMaKH)
        Me.PanelControl1.Controls.Add(Me.cobMaloai)
        Me.PanelControl1.Controls.Add(Me.cobTenLoai)
        Me.PanelControl1.Controls.Add(Me.cobMaNVSell)
        Me.PanelControl1.Controls.Add(Me.cobNhanVienSel)
        Me.PanelControl1.Controls.Add(Me.cobMaNV)
        Me.PanelControl1.Controls.Add(Me.cobTenNV)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1302, 143)
        Me.PanelControl1.TabIndex = 0
        '
        'grLoai
        '
        Me.grLoai.Controls.Add(Me.rdoKM)
        Me.grLoai.Controls.Add(Me.rdoTatCa)
        Me.grLoai.Controls.Add(Me.rdoHangHoa)
        Me.grLoai.Controls.Add(Me.rdoDichVu)
        Me.grLoai.Controls.Add(Me.chkHuy)
        Me.grLoai.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.grLoai.Location = New System.Drawing.Point(5, 97)
        Me.grLoai.Name = "grLoai"
        Me.grLoai.Size = New System.Drawing.Size(680, 40)
        Me.grLoai.TabIndex = 14
        Me.grLoai.TabStop = False
        '
        'rdoKM
        '
        Me.rdoKM.AutoSize = True
        Me.rdoKM.Location = New System.Drawing.Point(534, 13)
        Me.rdoKM.Name = "rdoKM"
        Me.rdoKM.Size = New System.Drawing.Size(116, 18)
        Me.rdoKM.TabIndex = 0
        Me.rdoKM.Text = "Xuất khuyến mãi"
        Me.rdoKM.UseVisualStyleBackColor = True
        '
        'rdoTatCa
        '
        Me.rdoTatCa.AutoSize = True
        Me.rdoTatCa.Checked = True
        Me.rdoTatCa.Location = New System.Drawing.Point(366, 13)
        Me.rdoTatCa.Name = "rdoTatCa"
        Me.rdoTatCa.Size = New System.Drawing.Size(136, 18)
        Me.rdoTatCa.TabIndex = 0
        Me.rdoTatCa.TabStop = True
        Me.rdoTatCa.Text = "Hàng hoá và dịch vụ"
        Me.rdoTatCa.UseVisualStyleBackColor = True
        '
        'rdoHangHoa
        '
        Me.rdoHangHoa.AutoSize = True
        Me.rdoHangHoa.Location = New System.Drawing.Point(225, 13)
        Me.rdoHangHoa.Name = "rdoHangHoa"
        Me.rdoHangHoa.Size = New System.Drawing.Size(105, 18)
        Me.rdoHangHoa.TabIndex = 0
        Me.rdoHangHoa.Text = "Xuất hàng hóa"
        Me.rdoHangHoa.UseVisualStyleBackColor = True
        '
        'rdoDichVu
        '
        Me.rdoDichVu.AutoSize = True
        Me.rdoDichVu.Location = New System.Drawing.Point(98, 13)
        Me.rdoDichVu.Name = "rdoDichVu"
        Me.rdoDichVu.Size = New System.Drawing.Size(93, 18)
        Me.rdoDichVu.TabIndex = 0
        Me.rdoDichVu.Text = "Xuất dịch vụ"
        Me.rdoDichVu.UseVisualStyleBackColor = True
        '
        'chkHuy
        '
        Me.chkHuy.Location = New System.Drawing.Point(0, 13)
        Me.chkHuy.Name = "chkHuy"
        Me.chkHuy.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkHuy.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkHuy.Properties.Appearance.Options.UseFont = True
        Me.chkHuy.Properties.Appearance.Options.UseForeColor = True
        Me.chkHuy.Properties.Caption = "Xuất huỷ"
        Me.chkHuy.Size = New System.Drawing.Size(86, 19)
        Me.chkHuy.TabIndex = 11
        '
        'cobMaBP
        '
        Me.cobMaBP.Enabled = False
        Me.cobMaBP.Location = New System.Drawing.Point(749, 14)
        Me.cobMaBP.Name = "cobMaBP"
        Me.cobMaBP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobMaBP.Properties.Appearance.Options.UseFont = True
        Me.cobMaBP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobMaBP.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobMaBP.Size = New System.Drawing.Size(79, 20)
        Me.cobMaBP.TabIndex = 13
        '
        'cobTenBP
        '
        Me.cobTenBP.Location = New System.Drawing.Point(524, 14)
        Me.cobTenBP.Name = "cobTenBP"
        Me.cobTenBP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobTenBP.Size = New System.Drawing.Size(225, 20)
        Me.cobTenBP.TabIndex = 13
        '
        'cobThanhToan
        '
        Me.cobThanhToan.EditValue = ""
        Me.cobThanhToan.Location = New System.Drawing.Point(711, 66)
        Me.cobThanhToan.Name = "cobThanhToan"
        Me.cobThanhToan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobThanhToan.Properties.Items.AddRange(New Object() {"Tiền mặt", "Chuyển khoản", "TM/CK", "Công nợ"})
        Me.cobThanhToan.Size = New System.Drawing.Size(116, 20)
        Me.cobThanhToan.TabIndex = 13
        '
        'cobLoai
        '
        Me.cobLoai.Location = New System.Drawing.Point(106, 14)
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
        Me.cobLoai.Size = New System.Drawing.Size(138, 20)
        Me.cobLoai.TabIndex = 10
        '
        'cobQuy
        '
        Me.cobQuy.Enabled = False
        Me.cobQuy.Location = New System.Drawing.Point(106, 39)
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
        Me.cobQuy.Size = New System.Drawing.Size(59, 20)
        Me.cobQuy.TabIndex = 10
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(850, 108)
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
        Me.cmdIn.Location = New System.Drawing.Point(753, 108)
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
        Me.cmdXem.Location = New System.Drawing.Point(691, 108)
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
        Me.lblQuy.Location = New System.Drawing.Point(14, 42)
        Me.lblQuy.Name = "lblQuy"
        Me.lblQuy.Size = New System.Drawing.Size(63, 14)
        Me.lblQuy.TabIndex = 4
        Me.lblQuy.Text = "Chọn quý:"
        '
        'lblLoai
        '
        Me.lblLoai.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblLoai.Location = New System.Drawing.Point(14, 17)
        Me.lblLoai.Name = "lblLoai"
        Me.lblLoai.Size = New System.Drawing.Size(72, 14)
        Me.lblLoai.TabIndex = 2
        Me.lblLoai.Text = "Loại báo cáo:"
        '
        'dDenThang
        '
        Me.dDenThang.EditValue = Nothing
        Me.dDenThang.Enabled = False
        Me.dDenThang.Location = New System.Drawing.Point(524, 39)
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
        Me.dTuThang.Location = New System.Drawing.Point(328, 39)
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
        Me.lblDenThang.Location = New System.Drawing.Point(437, 42)
        Me.lblDenThang.Name = "lblDenThang"
        Me.lblDenThang.Size = New System.Drawing.Size(63, 14)
        Me.lblDenThang.TabIndex = 0
        Me.lblDenThang.Text = "Đến ngày:"
        '
        'lblTuThang
        '
        Me.lblTuThang.AutoSize = True
        Me.lblTuThang.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblTuThang.Location = New System.Drawing.Point(251, 42)
        Me.lblTuThang.Name = "lblTuThang"
        Me.lblTuThang.Size = New System.Drawing.Size(57, 14)
        Me.lblTuThang.TabIndex = 0
        Me.lblTuThang.Text = "Từ ngày:"
        '
        'lblLoaiHang
        '
        Me.lblLoaiHang.AutoSize = True
        Me.lblLoaiHang.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblLoaiHang.Location = New System.Drawing.Point(861, 69)
        Me.lblLoaiHang.Name = "lblLoaiHang"
        Me.lblLoaiHang.Size = New System.Drawing.Size(63, 14)
        Me.lblLoaiHang.TabIndex = 0
        Me.lblLoaiHang.Text = "Loại hàng:"
        '
        'lblThanhToan
        '
        Me.lblThanhToan.AutoSize = True
        Me.lblThanhToan.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblThanhToan.Location = New System.Drawing.Point(627, 69)
        Me.lblThanhToan.Name = "lblThanhToan"
        Me.lblThanhToan.Size = New System.Drawing.Size(75, 14)
        Me.lblThanhToan.TabIndex = 0
        Me.lblThanhToan.Text = "Thanh toán:"
        '
        'lblKhachHang
        '
        Me.lblKhachHang.AutoSize = True
        Me.lblKhachHang.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblKhachHang.Location = New System.Drawing.Point(14, 69)
        Me.lblKhachHang.Name = "lblKhachHang"
        Me.lblKhachHang.Size = New System.Drawing.Size(75, 14)
        Me.lblKhachHang.TabIndex = 0
        Me.lblKhachHang.Text = "Khách hàng:"
        '
        'lblBoPhan
        '
        Me.lblBoPhan.AutoSize = True
        Me.lblBoPhan.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblBoPhan.Location = New System.Drawing.Point(437, 17)
        Me.lblBoPhan.Name = "lblBoPhan"
        Me.lblBoPhan.Size = New System.Drawing.Size(56, 14)
        Me.lblBoPhan.TabIndex = 0
        Me.lblBoPhan.Text = "Bộ phận:"
        '
        'lblNhanVienSell
        '
        Me.lblNhanVienSell.AutoSize = True
        Me.lblNhanVienSell.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNhanVienSell.Location = New System.Drawing.Point(839, 42)
        Me.lblNhanVienSell.Name = "lblNhanVienSell"
        Me.lblNhanVienSell.Size = New System.Drawing.Size(85, 14)
        Me.lblNhanVienSell.TabIndex = 0
        Me.lblNhanVienSell.Text = "Nhân viên sell:"
        '
        'lblNhanvien
        '
        Me.lblNhanvien.AutoSize = True
        Me.lblNhanvien.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNhanvien.Location = New System.Drawing.Point(840, 17)
        Me.lblNhanvien.Name = "lblNhanvien"
        Me.lblNhanvien.Size = New System.Drawing.Size(84, 14)
        Me.lblNhanvien.TabIndex = 0
        Me.lblNhanvien.Text = "Nhân viên lập:"
        '
        'lblThang
        '
        Me.lblThang.AutoSize = True
        Me.lblThang.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblThang.Location = New System.Drawing.Point(251, 17)
        Me.lblThang.Name = "lblThang"
        Me.lblThang.Size = New System.Drawing.Size(46, 14)
        Me.lblThang.TabIndex = 0
        Me.lblThang.Text = "Tháng:"
        '
        'dNam
        '
        Me.dNam.Location = New System.Drawing.Point(166, 39)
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
        Me.dThang.Location = New System.Drawing.Point(328, 14)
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
        'cobKhachHang
        '
        Me.cobKhachHang.Enabled = False
        Me.cobKhachHang.Location = New System.Drawing.Point(192, 66)
        Me.cobKhachHang.Name = "cobKhachHang"
        Me.cobKhachHang.Size = New System.Drawing.Size(430, 20)
        Me.cobKhachHang.TabIndex = 13
        '
        'cobMaKH
        '
        Me.cobMaKH.Location = New System.Drawing.Point(106, 66)
        Me.cobMaKH.Name = "cobMaKH"
        Me.cobMaKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobMaKH.Properties.Appearance.Options.UseFont = True
        Me.cobMaKH.Size = New System.Drawing.Size(85, 20)
        Me.cobMaKH.TabIndex = 13
        '
        'cobMaloai
        '
        Me.cobMaloai.Enabled = False
        Me.cobMaloai.Location = New System.Drawing.Point(1180, 66)
        Me.cobMaloai.Name = "cobMaloai"
        Me.cobMaloai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobMaloai.Properties.Appearance.Options.UseFont = True
        Me.cobMaloai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobMaloai.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobMaloai.Size = New System.Drawing.Size(100, 20)
        Me.cobMaloai.TabIndex = 13
        '
        'cobTenLoai
        '
        Me.cobTenLoai.Location = New System.Drawing.Point(940, 66)
        Me.cobTenLoai.Name = "cobTenLoai"
        Me.cobTenLoai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobTenLoai.Size = New System.Drawing.Size(239, 20)
        Me.cobTenLoai.TabIndex = 13
        '
        'cobMaNVSell
        '
        Me.cobMaNVSell.Enabled = False
        Me.cobMaNVSell.Location = New System.Drawing.Point(1180, 39)
        Me.cobMaNVSell.Name = "cobMaNVSell"
        Me.cobMaNVSell.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobMaNVSell.Properties.Appearance.Options.UseFont = True
        Me.cobMaNVSell.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobMaNVSell.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobMaNVSell.Size = New System.Drawing.Size(100, 20)
        Me.cobMaNVSell.TabIndex = 13
        '
        'cobNhanVienSel
        '
        Me.cobNhanVienSel.Location = New System.Drawing.Point(940, 39)
        Me.cobNhanVienSel.Name = "cobNhanVienSel"
        Me.cobNhanVienSel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobNhanVienSel.Size = New System.Drawing.Size(239, 20)
        Me.cobNhanVienSel.TabIndex = 13
        '
        'cobMaNV
        '
        Me.cobMaNV.Enabled = False
        Me.cobMaNV.Location = New System.Drawing.Point(1180, 14)
        Me.cobMaNV.Name = "cobMaNV"
        Me.cobMaNV.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobMaNV.Properties.Appearance.Options.UseFont = True
        Me.cobMaNV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobMaNV.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobMaNV.Size = New System.Drawing.Size(100, 20)
        Me.cobMaNV.TabIndex = 13
        '
        'cobTenNV
        '
        Me.cobTenNV.Location = New System.Drawing.Point(940, 14)
        Me.cobTenNV.Name = "cobTenNV"
        Me.cobTenNV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobTenNV.Size = New System.Drawing.Size(239, 20)
        Me.cobTenNV.TabIndex = 13
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 0)
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv1.Size = New System.Drawing.Size(1296, 515)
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
        Me.GridView1.ColumnPanelRowHeight = 35
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.GroupPanelText = "Danh sách phiếu xuất"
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
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 143)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabGrupPhieu
        Me.XtraTabControl1.Size = New System.Drawing.Size(1302, 544)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabTheoHoaDon, Me.tabGrupPhieu, Me.tabTheoHang})
        '
        'tabGrupPhieu
        '
        Me.tabGrupPhieu.Controls.Add(Me.gv2)
        Me.tabGrupPhieu.Name = "tabGrupPhieu"
        Me.tabGrupPhieu.Size = New System.Drawing.Size(1296, 515)
        Me.tabGrupPhieu.Text = "Nhóm theo phiếu"
        '
        'gv2
        '
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Location = New System.Drawing.Point(0, 0)
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit2})
        Me.gv2.Size = New System.Drawing.Size(1296, 515)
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
        Me.GridView2.ColumnPanelRowHeight = 35
        Me.GridView2.GridControl = Me.gv2
        Me.GridView2.GroupPanelText = "Nhóm danh sách phiếu xuất"
        Me.GridView2.IndicatorWidth = 30
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.RowAutoHeight = True
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        '
        'RepositoryItemMemoEdit2
        '
        Me.RepositoryItemMemoEdit2.Name = "RepositoryItemMemoEdit2"
        '
        'tabTheoHoaDon
        '
        Me.tabTheoHoaDon.Controls.Add(Me.gv1)
        Me.tabTheoHoaDon.Name = "tabTheoHoaDon"
        Me.tabTheoHoaDon.Size = New System.Drawing.Size(1296, 515)
        Me.tabTheoHoaDon.Text = "Theo phiếu"
        '
        'tabTheoHang
        '
        Me.tabTheoHang.Controls.Add(Me.gv3)
        Me.tabTheoHang.Name = "tabTheoHang"
        Me.tabTheoHang.Size = New System.Drawing.Size(1296, 515)
        Me.tabTheoHang.Text = "Theo mặt hàng"
        '
        'gv3
        '
        Me.gv3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv3.Location = New System.Drawing.Point(0, 0)
        Me.gv3.MainView = Me.GridView3
        Me.gv3.Name = "gv3"
        Me.gv3.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit3})
        Me.gv3.Size = New System.Drawing.Size(1296, 515)
        Me.gv3.TabIndex = 0
        Me.gv3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView3.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView3.Appearance.FooterPanel.Options.UseFont = True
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
        Me.GridView3.ColumnPanelRowHeight = 35
        Me.GridView3.GridControl = Me.gv3
        Me.GridView3.GroupPanelText = "Danh sách mặt hàng xuất"
        Me.GridView3.IndicatorWidth = 30
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.RowAutoHeight = True
        Me.GridView3.OptionsView.ShowAutoFilterRow = True
        Me.GridView3.OptionsView.ShowFooter = True
        '
        'RepositoryItemMemoEdit3
        '
        Me.RepositoryItemMemoEdit3.Name = "RepositoryItemMemoEdit3"
        '
        'frmThongKeXuat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1302, 687)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmThongKeXuat"
        Me.Text = "Thống kê bán ra [Phiếu xuất]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.grLoai.ResumeLayout(False)
        Me.grLoai.PerformLayout()
        CType(Me.chkHuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobMaBP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobTenBP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobThanhToan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobKhachHang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobMaloai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobTenLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobMaNVSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobNhanVienSel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobMaNV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobTenNV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabGrupPhieu.ResumeLayout(False)
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTheoHoaDon.ResumeLayout(False)
        Me.tabTheoHang.ResumeLayout(False)
        CType(Me.gv3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
