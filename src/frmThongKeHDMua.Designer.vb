<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThongKeHDMua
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThongKeHDMua))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.rdoTatCa = New System.Windows.Forms.RadioButton()
        Me.rdoHangKM = New System.Windows.Forms.RadioButton()
        Me.rdoHangNhap = New System.Windows.Forms.RadioButton()
        Me.chkTheoNgayNhap = New DevExpress.XtraEditors.CheckEdit()
        Me.cobQuy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cobLoai = New DevExpress.XtraEditors.ComboBoxEdit()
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
        Me.lblThang = New System.Windows.Forms.Label()
        Me.dNam = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dThang = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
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
        CType(Me.chkTheoNgayNhap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabGrupPhieu.SuspendLayout()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTheoHoaDon.SuspendLayout()
        Me.tabTheoHang.SuspendLayout()
        CType(Me.gv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.rdoTatCa)
        Me.PanelControl1.Controls.Add(Me.rdoHangKM)
        Me.PanelControl1.Controls.Add(Me.rdoHangNhap)
        Me.PanelControl1.Controls.Add(Me.chkTheoNgayNhap)
        Me.PanelControl1.Controls.Add(Me.cobQuy)
        Me.PanelControl1.Controls.Add(Me.cobLoai)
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
        Me.PanelControl1.Controls.Add(Me.lblThang)
        Me.PanelControl1.Controls.Add(Me.dNam)
        Me.PanelControl1.Controls.Add(Me.dThang)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1163, 73)
        Me.PanelControl1.TabIndex = 0
        '
        'rdoTatCa
        '
        Me.rdoTatCa.AutoSize = true
        Me.rdoTatCa.Checked = true
        Me.rdoTatCa.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.rdoTatCa.Location = New System.Drawing.Point(791, 10)
        Me.rdoTatCa.Name = "rdoTatCa"
        Me.rdoTatCa.Size = New System.Drawing.Size(60, 18)
        Me.rdoTatCa.TabIndex = 13
        Me.rdoTatCa.TabStop = true
        Me.rdoTatCa.Text = "Tất cả"
        Me.rdoTatCa.UseVisualStyleBackColor = true
        '
        'rdoHangKM
        '
        Me.rdoHangKM.AutoSize = true
        Me.rdoHangKM.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.rdoHangKM.Location = New System.Drawing.Point(662, 9)
        Me.rdoHangKM.Name = "rdoHangKM"
        Me.rdoHangKM.Size = New System.Drawing.Size(119, 18)
        Me.rdoHangKM.TabIndex = 13
        Me.rdoHangKM.Text = "Hàng khuyến mãi"
        Me.rdoHangKM.UseVisualStyleBackColor = true
        '
        'rdoHangNhap
        '
        Me.rdoHangNhap.AutoSize = true
        Me.rdoHangNhap.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.rdoHangNhap.Location = New System.Drawing.Point(567, 9)
        Me.rdoHangNhap.Name = "rdoHangNhap"
        Me.rdoHangNhap.Size = New System.Drawing.Size(84, 18)
        Me.rdoHangNhap.TabIndex = 13
        Me.rdoHangNhap.Text = "Hàng nhập"
        Me.rdoHangNhap.UseVisualStyleBackColor = true
        '
        'chkTheoNgayNhap
        '
        Me.chkTheoNgayNhap.Location = New System.Drawing.Point(411, 9)
        Me.chkTheoNgayNhap.Name = "chkTheoNgayNhap"
        Me.chkTheoNgayNhap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.chkTheoNgayNhap.Properties.Appearance.Options.UseFont = true
        Me.chkTheoNgayNhap.Properties.Caption = "Theo ngày nhập kho"
        Me.chkTheoNgayNhap.Size = New System.Drawing.Size(150, 19)
        Me.chkTheoNgayNhap.TabIndex = 12
        '
        'cobQuy
        '
        Me.cobQuy.Location = New System.Drawing.Point(101, 36)
        Me.cobQuy.Name = "cobQuy"
        Me.cobQuy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobQuy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cobQuy.Size = New System.Drawing.Size(58, 20)
        Me.cobQuy.TabIndex = 11
        '
        'cobLoai
        '
        Me.cobLoai.Location = New System.Drawing.Point(101, 8)
        Me.cobLoai.Name = "cobLoai"
        Me.cobLoai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobLoai.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cobLoai.Size = New System.Drawing.Size(124, 20)
        Me.cobLoai.TabIndex = 10
        '
        'cmdExcel
        '
        Me.cmdExcel.AutoSize = true
        Me.cmdExcel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdExcel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.cmdExcel.Image = CType(resources.GetObject("cmdExcel.Image"),System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(729, 33)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(61, 24)
        Me.cmdExcel.TabIndex = 8
        Me.cmdExcel.Text = "Excel"
        Me.cmdExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdExcel.UseVisualStyleBackColor = true
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = true
        Me.cmdThoat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"),System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(787, 33)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(66, 24)
        Me.cmdThoat.TabIndex = 9
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = true
        '
        'cmdIn
        '
        Me.cmdIn.AutoSize = true
        Me.cmdIn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"),System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(632, 33)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(98, 24)
        Me.cmdIn.TabIndex = 7
        Me.cmdIn.Text = "In thống kê"
        Me.cmdIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIn.UseVisualStyleBackColor = true
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = true
        Me.cmdXem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"),System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(575, 33)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(57, 24)
        Me.cmdXem.TabIndex = 6
        Me.cmdXem.Text = "Xem"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = true
        '
        'lblQuy
        '
        Me.lblQuy.AutoSize = true
        Me.lblQuy.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.lblQuy.Location = New System.Drawing.Point(12, 39)
        Me.lblQuy.Name = "lblQuy"
        Me.lblQuy.Size = New System.Drawing.Size(80, 14)
        Me.lblQuy.TabIndex = 4
        Me.lblQuy.Text = "Quý báo cáo:"
        '
        'lblLoai
        '
        Me.lblLoai.Appearance.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.lblLoai.Location = New System.Drawing.Point(12, 11)
        Me.lblLoai.Name = "lblLoai"
        Me.lblLoai.Size = New System.Drawing.Size(72, 14)
        Me.lblLoai.TabIndex = 2
        Me.lblLoai.Text = "Loại báo cáo:"
        '
        'dDenThang
        '
        Me.dDenThang.EditValue = Nothing
        Me.dDenThang.Enabled = false
        Me.dDenThang.Location = New System.Drawing.Point(485, 36)
        Me.dDenThang.Name = "dDenThang"
        Me.dDenThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.dDenThang.Properties.Appearance.Options.UseFont = true
        Me.dDenThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenThang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenThang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenThang.Properties.Mask.UseMaskAsDisplayFormat = true
        Me.dDenThang.Size = New System.Drawing.Size(84, 20)
        Me.dDenThang.TabIndex = 5
        '
        'dTuThang
        '
        Me.dTuThang.EditValue = Nothing
        Me.dTuThang.Enabled = false
        Me.dTuThang.Location = New System.Drawing.Point(308, 36)
        Me.dTuThang.Name = "dTuThang"
        Me.dTuThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.dTuThang.Properties.Appearance.Options.UseFont = true
        Me.dTuThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuThang.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTuThang.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTuThang.Properties.Mask.UseMaskAsDisplayFormat = true
        Me.dTuThang.Size = New System.Drawing.Size(84, 20)
        Me.dTuThang.TabIndex = 4
        '
        'lblDenThang
        '
        Me.lblDenThang.AutoSize = true
        Me.lblDenThang.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.lblDenThang.Location = New System.Drawing.Point(408, 39)
        Me.lblDenThang.Name = "lblDenThang"
        Me.lblDenThang.Size = New System.Drawing.Size(63, 14)
        Me.lblDenThang.TabIndex = 0
        Me.lblDenThang.Text = "Đến ngày:"
        '
        'lblTuThang
        '
        Me.lblTuThang.AutoSize = true
        Me.lblTuThang.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.lblTuThang.Location = New System.Drawing.Point(231, 39)
        Me.lblTuThang.Name = "lblTuThang"
        Me.lblTuThang.Size = New System.Drawing.Size(57, 14)
        Me.lblTuThang.TabIndex = 0
        Me.lblTuThang.Text = "Từ ngày:"
        '
        'lblThang
        '
        Me.lblThang.AutoSize = true
        Me.lblThang.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.lblThang.Location = New System.Drawing.Point(231, 11)
        Me.lblThang.Name = "lblThang"
        Me.lblThang.Size = New System.Drawing.Size(46, 14)
        Me.lblThang.TabIndex = 0
        Me.lblThang.Text = "Tháng:"
        '
        'dNam
        '
        Me.dNam.Location = New System.Drawing.Point(158, 36)
        Me.dNam.Name = "dNam"
        Me.dNam.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.dNam.Properties.Appearance.Options.UseFont = true
        Me.dNam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNam.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dNam.Size = New System.Drawing.Size(67, 20)
        Me.dNam.TabIndex = 2
        '
        'dThang
        '
        Me.dThang.Location = New System.Drawing.Point(308, 8)
        Me.dThang.Name = "dThang"
        Me.dThang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.dThang.Properties.Appearance.Options.UseFont = true
        Me.dThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dThang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dThang.Size = New System.Drawing.Size(84, 20)
        Me.dThang.TabIndex = 3
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 0)
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(1157, 603)
        Me.gv1.TabIndex = 1
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = true
        Me.GridView1.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.FocusedRow.Options.UseFont = true
        Me.GridView1.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.GroupFooter.Options.UseFont = true
        Me.GridView1.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.GroupPanel.Options.UseFont = true
        Me.GridView1.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.GroupRow.Options.UseFont = true
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = true
        Me.GridView1.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.HideSelectionRow.Options.UseFont = true
        Me.GridView1.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.OddRow.Options.UseFont = true
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.Row.Options.UseFont = true
        Me.GridView1.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView1.Appearance.SelectedRow.Options.UseFont = true
        Me.GridView1.ColumnPanelRowHeight = 35
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.GroupPanelText = "Danh sách hóa đơn mua vào"
        Me.GridView1.IndicatorWidth = 30
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = false
        Me.GridView1.OptionsView.ColumnAutoWidth = false
        Me.GridView1.OptionsView.ShowAutoFilterRow = true
        Me.GridView1.OptionsView.ShowFooter = true
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.XtraTabControl1.Appearance.Options.UseFont = true
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = true
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = true
        Me.XtraTabControl1.AppearancePage.HeaderDisabled.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.XtraTabControl1.AppearancePage.HeaderDisabled.Options.UseFont = true
        Me.XtraTabControl1.AppearancePage.HeaderHotTracked.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.XtraTabControl1.AppearancePage.HeaderHotTracked.Options.UseFont = true
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 73)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabGrupPhieu
        Me.XtraTabControl1.Size = New System.Drawing.Size(1163, 632)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabTheoHoaDon, Me.tabGrupPhieu, Me.tabTheoHang})
        '
        'tabGrupPhieu
        '
        Me.tabGrupPhieu.Controls.Add(Me.gv2)
        Me.tabGrupPhieu.Name = "tabGrupPhieu"
        Me.tabGrupPhieu.Size = New System.Drawing.Size(1157, 603)
        Me.tabGrupPhieu.Text = "Nhóm theo hóa đơn"
        '
        'gv2
        '
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Location = New System.Drawing.Point(0, 0)
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.Size = New System.Drawing.Size(1157, 603)
        Me.gv2.TabIndex = 1
        Me.gv2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.FocusedCell.Options.UseFont = true
        Me.GridView2.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.FocusedRow.Options.UseFont = true
        Me.GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.FooterPanel.Options.UseFont = true
        Me.GridView2.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.GroupFooter.Options.UseFont = true
        Me.GridView2.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.GroupPanel.Options.UseFont = true
        Me.GridView2.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.GroupRow.Options.UseFont = true
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = true
        Me.GridView2.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.HideSelectionRow.Options.UseFont = true
        Me.GridView2.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.OddRow.Options.UseFont = true
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.Row.Options.UseFont = true
        Me.GridView2.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView2.Appearance.SelectedRow.Options.UseFont = true
        Me.GridView2.ColumnPanelRowHeight = 35
        Me.GridView2.GridControl = Me.gv2
        Me.GridView2.GroupPanelText = "Nhóm danh sách hóa đơn mua vào"
        Me.GridView2.IndicatorWidth = 30
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = false
        Me.GridView2.OptionsView.ColumnAutoWidth = false
        Me.GridView2.OptionsView.ShowAutoFilterRow = true
        Me.GridView2.OptionsView.ShowFooter = true
        '
        'tabTheoHoaDon
        '
        Me.tabTheoHoaDon.Controls.Add(Me.gv1)
        Me.tabTheoHoaDon.Name = "tabTheoHoaDon"
        Me.tabTheoHoaDon.Size = New System.Drawing.Size(1157, 603)
        Me.tabTheoHoaDon.Text = "Theo hóa đơn"
        '
        'tabTheoHang
        '
        Me.tabTheoHang.Controls.Add(Me.gv3)
        Me.tabTheoHang.Name = "tabTheoHang"
        Me.tabTheoHang.Size = New System.Drawing.Size(1157, 603)
        Me.tabTheoHang.Text = "Theo mặt hàng"
        '
        'gv3
        '
        Me.gv3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv3.Location = New System.Drawing.Point(0, 0)
        Me.gv3.MainView = Me.GridView3
        Me.gv3.Name = "gv3"
        Me.gv3.Size = New System.Drawing.Size(1157, 603)
        Me.gv3.TabIndex = 0
        Me.gv3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.FocusedCell.Options.UseFont = true
        Me.GridView3.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.FocusedRow.Options.UseFont = true
        Me.GridView3.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.FooterPanel.Options.UseFont = true
        Me.GridView3.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.GroupFooter.Options.UseFont = true
        Me.GridView3.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.GroupPanel.Options.UseFont = true
        Me.GridView3.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.GroupRow.Options.UseFont = true
        Me.GridView3.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.HeaderPanel.Options.UseFont = true
        Me.GridView3.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.HideSelectionRow.Options.UseFont = true
        Me.GridView3.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.OddRow.Options.UseFont = true
        Me.GridView3.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.Row.Options.UseFont = true
        Me.GridView3.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.GridView3.Appearance.SelectedRow.Options.UseFont = true
        Me.GridView3.ColumnPanelRowHeight = 35
        Me.GridView3.GridControl = Me.gv3
        Me.GridView3.GroupPanelText = "Danh sách mặt hàng mua vào"
        Me.GridView3.IndicatorWidth = 30
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = false
        Me.GridView3.OptionsView.ColumnAutoWidth = false
        Me.GridView3.OptionsView.ShowAutoFilterRow = true
        Me.GridView3.OptionsView.ShowFooter = true
        '
        'frmThongKeHDMua
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1163, 705)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Name = "frmThongKeHDMua"
        Me.Text = "Thống kê hoá đơn nhập"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl1.ResumeLayout(false)
        Me.PanelControl1.PerformLayout
        CType(Me.chkTheoNgayNhap.Properties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cobQuy.Properties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cobLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dDenThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dDenThang.Properties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dTuThang.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dTuThang.Properties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dNam.Properties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit
        Me.XtraTabControl1.ResumeLayout(false)
        Me.tabGrupPhieu.ResumeLayout(false)
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit
        Me.tabTheoHoaDon.ResumeLayout(false)
        Me.tabTheoHang.ResumeLayout(false)
        CType(Me.gv3, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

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
    Friend WithEvents cmdExcel As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cobQuy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cobLoai As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dNam As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkTheoNgayNhap As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoTatCa As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHangKM As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHangNhap As System.Windows.Forms.RadioButton
    Friend WithEvents dThang As DevExpress.XtraEditors.ComboBoxEdit
End Class
