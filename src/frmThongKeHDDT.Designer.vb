<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThongKeHDDT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThongKeHDDT))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.rdoTatca = New System.Windows.Forms.RadioButton()
        Me.rdoKhuyenMai = New System.Windows.Forms.RadioButton()
        Me.rdoHanghoa = New System.Windows.Forms.RadioButton()
        Me.rdoDichvu = New System.Windows.Forms.RadioButton()
        Me.chkXoa = New DevExpress.XtraEditors.CheckEdit()
        Me.cobQuy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobLoai = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblKiemTra = New System.Windows.Forms.Label()
        Me.cmdKienTra = New System.Windows.Forms.Button()
        Me.cmdExcel = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.lblQuy = New System.Windows.Forms.Label()
        Me.lblLoai = New DevExpress.XtraEditors.LabelControl()
        Me.dDenThang = New DevExpress.XtraEditors.DateEdit()
        Me.dTuThang = New DevExpress.XtraEditors.DateEdit()
        Me.lblDenThang = New System.Windows.Forms.Label()
        Me.lblTuThang = New System.Windows.Forms.Label()
        Me.dThang = New DevExpress.XtraEditors.DateEdit()
        Me.lblThang = New System.Windows.Forms.Label()
        Me.dNam = New DevExpress.XtraEditors.ComboBoxEdit()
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
        CType(Me.chkXoa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PanelControl1.Controls.Add(Me.rdoTatca)
        Me.PanelControl1.Controls.Add(Me.rdoKhuyenMai)
        Me.PanelControl1.Controls.Add(Me.rdoHanghoa)
        Me.PanelControl1.Controls.Add(Me.rdoDichvu)
        Me.PanelControl1.Controls.Add(Me.chkXoa)
        Me.PanelControl1.Controls.Add(Me.cobQuy)
        Me.PanelControl1.Controls.Add(Me.cobLoai)
        Me.PanelControl1.Controls.Add(Me.lblKiemTra)
        Me.PanelControl1.Controls.Add(Me.cmdKienTra)
        Me.PanelControl1.Controls.Add(Me.cmdExcel)
        Me.PanelControl1.Controls.Add(Me.cmdThoat)
        Me.PanelControl1.Controls.Add(Me.cmdIn)
        Me.PanelControl1.Controls.Add(Me.cmdXem)
        Me.PanelControl1.Controls.Add(Me.lblQuy)
        Me.PanelControl1.Controls.Add(Me.lblLoai)
        Me.PanelControl1.Controls.Add(Me.dDenThang)
        Me.PanelControl1.Controls.Add(Me.dTuThang)
        Me.PanelControl1.Controls.Add(Me.lblDenThang)
        Me.PanelControl1.Controls.Add(Me.lblTuThang)
        Me.PanelControl1.Controls.Add(Me.dThang)
        Me.PanelControl1.Controls.Add(Me.lblThang)
        Me.PanelControl1.Controls.Add(Me.dNam)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1209, 65)
        Me.PanelControl1.TabIndex = 0
        '
        'rdoTatca
        '
        Me.rdoTatca.AutoSize = True
        Me.rdoTatca.Checked = True
        Me.rdoTatca.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoTatca.Location = New System.Drawing.Point(1041, 38)
        Me.rdoTatca.Name = "rdoTatca"
        Me.rdoTatca.Size = New System.Drawing.Size(60, 18)
        Me.rdoTatca.TabIndex = 15
        Me.rdoTatca.TabStop = True
        Me.rdoTatca.Text = "Tất cả"
        Me.rdoTatca.UseVisualStyleBackColor = True
        '
        'rdoKhuyenMai
        '
        Me.rdoKhuyenMai.AutoSize = True
        Me.rdoKhuyenMai.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoKhuyenMai.Location = New System.Drawing.Point(931, 38)
        Me.rdoKhuyenMai.Name = "rdoKhuyenMai"
        Me.rdoKhuyenMai.Size = New System.Drawing.Size(88, 18)
        Me.rdoKhuyenMai.TabIndex = 15
        Me.rdoKhuyenMai.TabStop = True
        Me.rdoKhuyenMai.Text = "Khuyến mãi"
        Me.rdoKhuyenMai.UseVisualStyleBackColor = True
        '
        'rdoHanghoa
        '
        Me.rdoHanghoa.AutoSize = True
        Me.rdoHanghoa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoHanghoa.Location = New System.Drawing.Point(808, 38)
        Me.rdoHanghoa.Name = "rdoHanghoa"
        Me.rdoHanghoa.Size = New System.Drawing.Size(105, 18)
        Me.rdoHanghoa.TabIndex = 15
        Me.rdoHanghoa.TabStop = True
        Me.rdoHanghoa.Text = "Xuất hàng hoá"
        Me.rdoHanghoa.UseVisualStyleBackColor = True
        '
        'rdoDichvu
        '
        Me.rdoDichvu.AutoSize = True
        Me.rdoDichvu.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.rdoDichvu.Location = New System.Drawing.Point(693, 38)
        Me.rdoDichvu.Name = "rdoDichvu"
        Me.rdoDichvu.Size = New System.Drawing.Size(93, 18)
        Me.rdoDichvu.TabIndex = 15
        Me.rdoDichvu.TabStop = True
        Me.rdoDichvu.Text = "Xuất dịch vụ"
        Me.rdoDichvu.UseVisualStyleBackColor = True
        '
        'chkXoa
        '
        Me.chkXoa.Location = New System.Drawing.Point(575, 37)
        Me.chkXoa.Name = "chkXoa"
        Me.chkXoa.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkXoa.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.chkXoa.Properties.Appearance.Options.UseFont = True
        Me.chkXoa.Properties.Appearance.Options.UseForeColor = True
        Me.chkXoa.Properties.Caption = "Hoá đơn xóa"
        Me.chkXoa.Size = New System.Drawing.Size(108, 19)
        Me.chkXoa.TabIndex = 14
        '
        'cobQuy
        '
        Me.cobQuy.Location = New System.Drawing.Point(95, 36)
        Me.cobQuy.Name = "cobQuy"
        Me.cobQuy.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cobQuy.Properties.Appearance.Options.UseFont = True
        Me.cobQuy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobQuy.Size = New System.Drawing.Size(57, 20)
        Me.cobQuy.TabIndex = 13
        '
        'cobLoai
        '
        Me.cobLoai.Location = New System.Drawing.Point(95, 12)
        Me.cobLoai.Name = "cobLoai"
        Me.cobLoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cobLoai.Properties.Appearance.Options.UseFont = True
        Me.cobLoai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobLoai.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobLoai.Size = New System.Drawing.Size(130, 20)
        Me.cobLoai.TabIndex = 12
        '
        'lblKiemTra
        '
        Me.lblKiemTra.AutoSize = True
        Me.lblKiemTra.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKiemTra.ForeColor = System.Drawing.Color.Red
        Me.lblKiemTra.Location = New System.Drawing.Point(783, 18)
        Me.lblKiemTra.Name = "lblKiemTra"
        Me.lblKiemTra.Size = New System.Drawing.Size(0, 14)
        Me.lblKiemTra.TabIndex = 11
        '
        'cmdKienTra
        '
        Me.cmdKienTra.AutoSize = True
        Me.cmdKienTra.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdKienTra.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKienTra.Location = New System.Drawing.Point(628, 11)
        Me.cmdKienTra.Name = "cmdKienTra"
        Me.cmdKienTra.Size = New System.Drawing.Size(86, 24)
        Me.cmdKienTra.TabIndex = 10
        Me.cmdKienTra.Text = "KTHĐ với CT"
        Me.cmdKienTra.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdKienTra.UseVisualStyleBackColor = True
        '
        'cmdExcel
        '
        Me.cmdExcel.AutoSize = True
        Me.cmdExcel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExcel.Image = CType(resources.GetObject("cmdExcel.Image"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(564, 11)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(61, 24)
        Me.cmdExcel.TabIndex = 8
        Me.cmdExcel.Text = "Excel"
        Me.cmdExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdExcel.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(711, 11)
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
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(464, 11)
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
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(411, 11)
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
        Me.lblQuy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuy.Location = New System.Drawing.Point(12, 40)
        Me.lblQuy.Name = "lblQuy"
        Me.lblQuy.Size = New System.Drawing.Size(33, 14)
        Me.lblQuy.TabIndex = 4
        Me.lblQuy.Text = "Quý:"
        '
        'lblLoai
        '
        Me.lblLoai.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoai.Location = New System.Drawing.Point(12, 16)
        Me.lblLoai.Name = "lblLoai"
        Me.lblLoai.Size = New System.Drawing.Size(72, 14)
        Me.lblLoai.TabIndex = 2
        Me.lblLoai.Text = "Loại báo cáo:"
        '
        'dDenThang
        '
        Me.dDenThang.EditValue = Nothing
        Me.dDenThang.Enabled = False
        Me.dDenThang.Location = New System.Drawing.Point(485, 36)
        Me.dDenThang.Name = "dDenThang"
        Me.dDenThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dDenThang.Properties.Appearance.Options.UseFont = True
        Me.dDenThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenThang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenThang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenThang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenThang.Size = New System.Drawing.Size(84, 20)
        Me.dDenThang.TabIndex = 5
        '
        'dTuThang
        '
        Me.dTuThang.EditValue = Nothing
        Me.dTuThang.Enabled = False
        Me.dTuThang.Location = New System.Drawing.Point(308, 36)
        Me.dTuThang.Name = "dTuThang"
        Me.dTuThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dTuThang.Properties.Appearance.Options.UseFont = True
        Me.dTuThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuThang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuThang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTuThang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTuThang.Size = New System.Drawing.Size(84, 20)
        Me.dTuThang.TabIndex = 4
        '
        'lblDenThang
        '
        Me.lblDenThang.AutoSize = True
        Me.lblDenThang.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenThang.Location = New System.Drawing.Point(408, 40)
        Me.lblDenThang.Name = "lblDenThang"
        Me.lblDenThang.Size = New System.Drawing.Size(63, 14)
        Me.lblDenThang.TabIndex = 0
        Me.lblDenThang.Text = "Đến ngày:"
        '
        'lblTuThang
        '
        Me.lblTuThang.AutoSize = True
        Me.lblTuThang.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuThang.Location = New System.Drawing.Point(231, 40)
        Me.lblTuThang.Name = "lblTuThang"
        Me.lblTuThang.Size = New System.Drawing.Size(57, 14)
        Me.lblTuThang.TabIndex = 0
        Me.lblTuThang.Text = "Từ ngày:"
        '
        'dThang
        '
        Me.dThang.EditValue = Nothing
        Me.dThang.Enabled = False
        Me.dThang.Location = New System.Drawing.Point(308, 12)
        Me.dThang.Name = "dThang"
        Me.dThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dThang.Properties.Appearance.Options.UseFont = True
        Me.dThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dThang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dThang.Properties.Mask.EditMask = "MM/yyyy"
        Me.dThang.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dThang.Size = New System.Drawing.Size(84, 20)
        Me.dThang.TabIndex = 3
        '
        'lblThang
        '
        Me.lblThang.AutoSize = True
        Me.lblThang.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThang.Location = New System.Drawing.Point(231, 16)
        Me.lblThang.Name = "lblThang"
        Me.lblThang.Size = New System.Drawing.Size(46, 14)
        Me.lblThang.TabIndex = 0
        Me.lblThang.Text = "Tháng:"
        '
        'dNam
        '
        Me.dNam.Location = New System.Drawing.Point(152, 36)
        Me.dNam.Name = "dNam"
        Me.dNam.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNam.Properties.Appearance.Options.UseFont = True
        Me.dNam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNam.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dNam.Size = New System.Drawing.Size(73, 20)
        Me.dNam.TabIndex = 2
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 0)
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gv1.Size = New System.Drawing.Size(1203, 534)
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
        Me.GridView1.ColumnPanelRowHeight = 35
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.GroupPanelText = "Danh sách hóa đơn bán ra"
        Me.GridView1.IndicatorWidth = 30
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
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
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.HeaderDisabled.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.XtraTabControl1.AppearancePage.HeaderDisabled.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.HeaderHotTracked.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.XtraTabControl1.AppearancePage.HeaderHotTracked.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 65)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabGrupPhieu
        Me.XtraTabControl1.Size = New System.Drawing.Size(1209, 563)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabTheoHoaDon, Me.tabGrupPhieu, Me.tabTheoHang})
        '
        'tabGrupPhieu
        '
        Me.tabGrupPhieu.Controls.Add(Me.gv2)
        Me.tabGrupPhieu.Name = "tabGrupPhieu"
        Me.tabGrupPhieu.Size = New System.Drawing.Size(1203, 534)
        Me.tabGrupPhieu.Text = "Nhóm theo hóa đơn"
        '
        'gv2
        '
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Location = New System.Drawing.Point(0, 0)
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.Size = New System.Drawing.Size(1203, 534)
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
        Me.GridView2.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.GroupFooter.Options.UseFont = True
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
        Me.GridView2.GroupPanelText = "Nhóm danh sách hóa đơn bán ra"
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
        Me.tabTheoHoaDon.Size = New System.Drawing.Size(1203, 534)
        Me.tabTheoHoaDon.Text = "Theo hóa đơn"
        '
        'tabTheoHang
        '
        Me.tabTheoHang.Controls.Add(Me.gv3)
        Me.tabTheoHang.Name = "tabTheoHang"
        Me.tabTheoHang.Size = New System.Drawing.Size(1203, 534)
        Me.tabTheoHang.Text = "Theo mặt hàng"
        '
        'gv3
        '
        Me.gv3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv3.Location = New System.Drawing.Point(0, 0)
        Me.gv3.MainView = Me.GridView3
        Me.gv3.Name = "gv3"
        Me.gv3.Size = New System.Drawing.Size(1203, 534)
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
        Me.GridView3.ColumnPanelRowHeight = 35
        Me.GridView3.GridControl = Me.gv3
        Me.GridView3.GroupPanelText = "Danh sách mặt hàng bán ra"
        Me.GridView3.IndicatorWidth = 30
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowAutoFilterRow = True
        Me.GridView3.OptionsView.ShowFooter = True
        '
        'frmThongKeHDDT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1209, 628)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmThongKeHDDT"
        Me.Text = "Thống kê hoá đơn điện tử"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkXoa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents dThang As DevExpress.XtraEditors.DateEdit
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
    Friend WithEvents cmdExcel As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdKienTra As System.Windows.Forms.Button
    Friend WithEvents lblKiemTra As System.Windows.Forms.Label
    Friend WithEvents cobQuy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobLoai As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkXoa As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents dNam As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents rdoDichvu As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTatca As System.Windows.Forms.RadioButton
    Friend WithEvents rdoKhuyenMai As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHanghoa As System.Windows.Forms.RadioButton
End Class
