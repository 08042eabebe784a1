<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNhanVien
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNhanVien))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkHoatDong = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTenBP = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaBP = New DevExpress.XtraEditors.TextEdit()
        Me.txtMatKhau = New DevExpress.XtraEditors.TextEdit()
        Me.txtTaiKhoan = New DevExpress.XtraEditors.TextEdit()
        Me.cobGT = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtDienThoai = New DevExpress.XtraEditors.TextEdit()
        Me.txtDiaChi = New DevExpress.XtraEditors.TextEdit()
        Me.txtNS = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaNV = New DevExpress.XtraEditors.TextEdit()
        Me.txtHoTen = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblHoten = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblNS = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblMaNV = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblGT = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDienThoai = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDiaChi = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblTaiKhoan = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblMatKhau = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblBoPhan = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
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
        Me.chkMd = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkHoatDong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenBP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaBP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMatKhau.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaiKhoan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobGT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDienThoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiaChi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaNV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoTen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHoten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMaNV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDienThoai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiaChi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaiKhoan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMatKhau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBoPhan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chkMd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.chkMd)
        Me.LayoutControl1.Controls.Add(Me.chkHoatDong)
        Me.LayoutControl1.Controls.Add(Me.txtTenBP)
        Me.LayoutControl1.Controls.Add(Me.txtMaBP)
        Me.LayoutControl1.Controls.Add(Me.txtMatKhau)
        Me.LayoutControl1.Controls.Add(Me.txtTaiKhoan)
        Me.LayoutControl1.Controls.Add(Me.cobGT)
        Me.LayoutControl1.Controls.Add(Me.txtDienThoai)
        Me.LayoutControl1.Controls.Add(Me.txtDiaChi)
        Me.LayoutControl1.Controls.Add(Me.txtNS)
        Me.LayoutControl1.Controls.Add(Me.txtMaNV)
        Me.LayoutControl1.Controls.Add(Me.txtHoTen)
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
        Me.LayoutControl1.Size = New System.Drawing.Size(709, 82)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkHoatDong
        '
        Me.chkHoatDong.Location = New System.Drawing.Point(545, 53)
        Me.chkHoatDong.Name = "chkHoatDong"
        Me.chkHoatDong.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkHoatDong.Properties.Appearance.Options.UseFont = True
        Me.chkHoatDong.Properties.Caption = "Hoạt động"
        Me.chkHoatDong.Size = New System.Drawing.Size(80, 19)
        Me.chkHoatDong.StyleController = Me.LayoutControl1
        Me.chkHoatDong.TabIndex = 12
        '
        'txtTenBP
        '
        Me.txtTenBP.Enabled = False
        Me.txtTenBP.Location = New System.Drawing.Point(491, 53)
        Me.txtTenBP.Name = "txtTenBP"
        Me.txtTenBP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTenBP.Properties.Appearance.Options.UseFont = True
        Me.txtTenBP.Size = New System.Drawing.Size(50, 20)
        Me.txtTenBP.StyleController = Me.LayoutControl1
        Me.txtTenBP.TabIndex = 11
        '
        'txtMaBP
        '
        Me.txtMaBP.Location = New System.Drawing.Point(423, 53)
        Me.txtMaBP.Name = "txtMaBP"
        Me.txtMaBP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMaBP.Properties.Appearance.Options.UseFont = True
        Me.txtMaBP.Size = New System.Drawing.Size(64, 20)
        Me.txtMaBP.StyleController = Me.LayoutControl1
        Me.txtMaBP.TabIndex = 10
        '
        'txtMatKhau
        '
        Me.txtMatKhau.Location = New System.Drawing.Point(272, 53)
        Me.txtMatKhau.Name = "txtMatKhau"
        Me.txtMatKhau.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMatKhau.Properties.Appearance.Options.UseFont = True
        Me.txtMatKhau.Properties.MaxLength = 50
        Me.txtMatKhau.Properties.UseSystemPasswordChar = True
        Me.txtMatKhau.Size = New System.Drawing.Size(85, 20)
        Me.txtMatKhau.StyleController = Me.LayoutControl1
        Me.txtMatKhau.TabIndex = 9
        '
        'txtTaiKhoan
        '
        Me.txtTaiKhoan.Location = New System.Drawing.Point(67, 53)
        Me.txtTaiKhoan.Name = "txtTaiKhoan"
        Me.txtTaiKhoan.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaiKhoan.Properties.Appearance.Options.UseFont = True
        Me.txtTaiKhoan.Properties.MaxLength = 50
        Me.txtTaiKhoan.Size = New System.Drawing.Size(139, 20)
        Me.txtTaiKhoan.StyleController = Me.LayoutControl1
        Me.txtTaiKhoan.TabIndex = 8
        '
        'cobGT
        '
        Me.cobGT.Location = New System.Drawing.Point(553, 5)
        Me.cobGT.Name = "cobGT"
        Me.cobGT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cobGT.Properties.Appearance.Options.UseFont = True
        Me.cobGT.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobGT.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cobGT.Properties.AppearanceFocused.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cobGT.Properties.AppearanceFocused.Options.UseFont = True
        Me.cobGT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobGT.Properties.Items.AddRange(New Object() {"Nam", "Nữ"})
        Me.cobGT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobGT.Size = New System.Drawing.Size(151, 20)
        Me.cobGT.StyleController = Me.LayoutControl1
        Me.cobGT.TabIndex = 5
        '
        'txtDienThoai
        '
        Me.txtDienThoai.Location = New System.Drawing.Point(553, 29)
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienThoai.Properties.Appearance.Options.UseFont = True
        Me.txtDienThoai.Properties.MaxLength = 12
        Me.txtDienThoai.Size = New System.Drawing.Size(151, 20)
        Me.txtDienThoai.StyleController = Me.LayoutControl1
        Me.txtDienThoai.TabIndex = 7
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Location = New System.Drawing.Point(67, 29)
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiaChi.Properties.Appearance.Options.UseFont = True
        Me.txtDiaChi.Properties.MaxLength = 100
        Me.txtDiaChi.Size = New System.Drawing.Size(420, 20)
        Me.txtDiaChi.StyleController = Me.LayoutControl1
        Me.txtDiaChi.TabIndex = 6
        '
        'txtNS
        '
        Me.txtNS.Location = New System.Drawing.Point(423, 5)
        Me.txtNS.Name = "txtNS"
        Me.txtNS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtNS.Properties.Appearance.Options.UseFont = True
        Me.txtNS.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNS.Properties.MaxLength = 4
        Me.txtNS.Size = New System.Drawing.Size(64, 20)
        Me.txtNS.StyleController = Me.LayoutControl1
        Me.txtNS.TabIndex = 4
        '
        'txtMaNV
        '
        Me.txtMaNV.Location = New System.Drawing.Point(67, 5)
        Me.txtMaNV.Name = "txtMaNV"
        Me.txtMaNV.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaNV.Properties.Appearance.Options.UseFont = True
        Me.txtMaNV.Properties.MaxLength = 5
        Me.txtMaNV.Size = New System.Drawing.Size(74, 20)
        Me.txtMaNV.StyleController = Me.LayoutControl1
        Me.txtMaNV.TabIndex = 2
        '
        'txtHoTen
        '
        Me.txtHoTen.Location = New System.Drawing.Point(207, 5)
        Me.txtHoTen.Name = "txtHoTen"
        Me.txtHoTen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtHoTen.Properties.Appearance.Options.UseFont = True
        Me.txtHoTen.Properties.MaxLength = 50
        Me.txtHoTen.Size = New System.Drawing.Size(150, 20)
        Me.txtHoTen.StyleController = Me.LayoutControl1
        Me.txtHoTen.TabIndex = 3
        '
        'Root
        '
        Me.Root.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Root.AppearanceGroup.Options.UseFont = True
        Me.Root.CustomizationFormText = "Root"
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblHoten, Me.lblNS, Me.lblMaNV, Me.lblGT, Me.lblDienThoai, Me.lblDiaChi, Me.lblTaiKhoan, Me.lblMatKhau, Me.lblBoPhan, Me.LayoutControlItem2, Me.LayoutControlItem1, Me.LayoutControlItem3})
        Me.Root.Location = New System.Drawing.Point(0, 0)
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(709, 82)
        Me.Root.Text = "Root"
        Me.Root.TextVisible = False
        '
        'lblHoten
        '
        Me.lblHoten.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblHoten.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblHoten.AppearanceItemCaption.Options.UseFont = True
        Me.lblHoten.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblHoten.Control = Me.txtHoTen
        Me.lblHoten.CustomizationFormText = "LayoutControlItem2"
        Me.lblHoten.Location = New System.Drawing.Point(140, 0)
        Me.lblHoten.Name = "lblHoten"
        Me.lblHoten.Size = New System.Drawing.Size(216, 24)
        Me.lblHoten.Text = "Họ tên:"
        Me.lblHoten.TextSize = New System.Drawing.Size(59, 14)
        '
        'lblNS
        '
        Me.lblNS.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblNS.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblNS.AppearanceItemCaption.Options.UseFont = True
        Me.lblNS.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblNS.Control = Me.txtNS
        Me.lblNS.CustomizationFormText = "Điện thoại:"
        Me.lblNS.Location = New System.Drawing.Point(356, 0)
        Me.lblNS.Name = "lblNS"
        Me.lblNS.Size = New System.Drawing.Size(130, 24)
        Me.lblNS.Text = "Năm sinh:"
        Me.lblNS.TextSize = New System.Drawing.Size(59, 14)
        '
        'lblMaNV
        '
        Me.lblMaNV.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblMaNV.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblMaNV.AppearanceItemCaption.Options.UseFont = True
        Me.lblMaNV.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblMaNV.Control = Me.txtMaNV
        Me.lblMaNV.CustomizationFormText = "LayoutControlItem1"
        Me.lblMaNV.Location = New System.Drawing.Point(0, 0)
        Me.lblMaNV.Name = "lblMaNV"
        Me.lblMaNV.Size = New System.Drawing.Size(140, 24)
        Me.lblMaNV.Text = "Mã NV:"
        Me.lblMaNV.TextSize = New System.Drawing.Size(59, 14)
        '
        'lblGT
        '
        Me.lblGT.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGT.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblGT.AppearanceItemCaption.Options.UseFont = True
        Me.lblGT.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblGT.Control = Me.cobGT
        Me.lblGT.CustomizationFormText = "Giới tính:"
        Me.lblGT.Location = New System.Drawing.Point(486, 0)
        Me.lblGT.Name = "lblGT"
        Me.lblGT.Size = New System.Drawing.Size(217, 24)
        Me.lblGT.Text = "Giới tính:"
        Me.lblGT.TextSize = New System.Drawing.Size(59, 14)
        '
        'lblDienThoai
        '
        Me.lblDienThoai.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDienThoai.AppearanceItemCaption.Options.UseFont = True
        Me.lblDienThoai.Control = Me.txtDienThoai
        Me.lblDienThoai.CustomizationFormText = "Điện thoại:"
        Me.lblDienThoai.Location = New System.Drawing.Point(486, 24)
        Me.lblDienThoai.Name = "lblDienThoai"
        Me.lblDienThoai.Size = New System.Drawing.Size(217, 24)
        Me.lblDienThoai.Text = "Điện thoại:"
        Me.lblDienThoai.TextSize = New System.Drawing.Size(59, 14)
        '
        'lblDiaChi
        '
        Me.lblDiaChi.AppearanceItemCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaChi.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDiaChi.AppearanceItemCaption.Options.UseFont = True
        Me.lblDiaChi.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDiaChi.Control = Me.txtDiaChi
        Me.lblDiaChi.CustomizationFormText = "Địa chỉ:"
        Me.lblDiaChi.Location = New System.Drawing.Point(0, 24)
        Me.lblDiaChi.Name = "lblDiaChi"
        Me.lblDiaChi.Size = New System.Drawing.Size(486, 24)
        Me.lblDiaChi.Text = "Địa chỉ:"
        Me.lblDiaChi.TextSize = New System.Drawing.Size(59, 15)
        '
        'lblTaiKhoan
        '
        Me.lblTaiKhoan.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaiKhoan.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblTaiKhoan.AppearanceItemCaption.Options.UseFont = True
        Me.lblTaiKhoan.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblTaiKhoan.Control = Me.txtTaiKhoan
        Me.lblTaiKhoan.CustomizationFormText = "Tài khoản:"
        Me.lblTaiKhoan.Location = New System.Drawing.Point(0, 48)
        Me.lblTaiKhoan.Name = "lblTaiKhoan"
        Me.lblTaiKhoan.Size = New System.Drawing.Size(205, 28)
        Me.lblTaiKhoan.Text = "Tài khoản:"
        Me.lblTaiKhoan.TextSize = New System.Drawing.Size(59, 14)
        '
        'lblMatKhau
        '
        Me.lblMatKhau.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatKhau.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblMatKhau.AppearanceItemCaption.Options.UseFont = True
        Me.lblMatKhau.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblMatKhau.Control = Me.txtMatKhau
        Me.lblMatKhau.CustomizationFormText = "Mật khẩu:"
        Me.lblMatKhau.Location = New System.Drawing.Point(205, 48)
        Me.lblMatKhau.Name = "lblMatKhau"
        Me.lblMatKhau.Size = New System.Drawing.Size(151, 28)
        Me.lblMatKhau.Text = "Mật khẩu:"
        Me.lblMatKhau.TextSize = New System.Drawing.Size(59, 14)
        '
        'lblBoPhan
        '
        Me.lblBoPhan.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblBoPhan.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblBoPhan.AppearanceItemCaption.Options.UseFont = True
        Me.lblBoPhan.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblBoPhan.Control = Me.txtMaBP
        Me.lblBoPhan.CustomizationFormText = "Bộ phận:"
        Me.lblBoPhan.Location = New System.Drawing.Point(356, 48)
        Me.lblBoPhan.Name = "lblBoPhan"
        Me.lblBoPhan.Size = New System.Drawing.Size(130, 28)
        Me.lblBoPhan.Text = "Bộ phận:"
        Me.lblBoPhan.TextSize = New System.Drawing.Size(59, 14)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtTenBP
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(486, 48)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(54, 28)
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.chkHoatDong
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(540, 48)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(84, 28)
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
        Me.PanelControl1.Location = New System.Drawing.Point(0, 86)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(713, 36)
        Me.PanelControl1.TabIndex = 1
        '
        'cmdInDS
        '
        Me.cmdInDS.AutoSize = True
        Me.cmdInDS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdInDS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdInDS.Image = CType(resources.GetObject("cmdInDS.Image"), System.Drawing.Image)
        Me.cmdInDS.Location = New System.Drawing.Point(357, 5)
        Me.cmdInDS.Name = "cmdInDS"
        Me.cmdInDS.Size = New System.Drawing.Size(103, 24)
        Me.cmdInDS.TabIndex = 21
        Me.cmdInDS.Text = "In danh sách"
        Me.cmdInDS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdInDS.UseVisualStyleBackColor = True
        '
        'cmdChon
        '
        Me.cmdChon.AutoSize = True
        Me.cmdChon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChon.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdChon.Image = CType(resources.GetObject("cmdChon.Image"), System.Drawing.Image)
        Me.cmdChon.Location = New System.Drawing.Point(290, 5)
        Me.cmdChon.Name = "cmdChon"
        Me.cmdChon.Size = New System.Drawing.Size(61, 24)
        Me.cmdChon.TabIndex = 21
        Me.cmdChon.Text = "Chọn"
        Me.cmdChon.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdChon.UseVisualStyleBackColor = True
        '
        'cmdDongLai
        '
        Me.cmdDongLai.AutoSize = True
        Me.cmdDongLai.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDongLai.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdDongLai.Image = CType(resources.GetObject("cmdDongLai.Image"), System.Drawing.Image)
        Me.cmdDongLai.Location = New System.Drawing.Point(466, 5)
        Me.cmdDongLai.Name = "cmdDongLai"
        Me.cmdDongLai.Size = New System.Drawing.Size(66, 24)
        Me.cmdDongLai.TabIndex = 21
        Me.cmdDongLai.Text = "Thoát"
        Me.cmdDongLai.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDongLai.UseVisualStyleBackColor = True
        '
        'cmdSua
        '
        Me.cmdSua.AutoSize = True
        Me.cmdSua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdSua.Image = CType(resources.GetObject("cmdSua.Image"), System.Drawing.Image)
        Me.cmdSua.Location = New System.Drawing.Point(230, 5)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(54, 24)
        Me.cmdSua.TabIndex = 19
        Me.cmdSua.Text = "Sửa"
        Me.cmdSua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSua.UseVisualStyleBackColor = True
        '
        'cmdXoa
        '
        Me.cmdXoa.AutoSize = True
        Me.cmdXoa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdXoa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdXoa.Image = CType(resources.GetObject("cmdXoa.Image"), System.Drawing.Image)
        Me.cmdXoa.Location = New System.Drawing.Point(178, 5)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(53, 24)
        Me.cmdXoa.TabIndex = 18
        Me.cmdXoa.Text = "Xóa"
        Me.cmdXoa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXoa.UseVisualStyleBackColor = True
        '
        'cmdBoQua
        '
        Me.cmdBoQua.AutoSize = True
        Me.cmdBoQua.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdBoQua.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdBoQua.Image = CType(resources.GetObject("cmdBoQua.Image"), System.Drawing.Image)
        Me.cmdBoQua.Location = New System.Drawing.Point(108, 5)
        Me.cmdBoQua.Name = "cmdBoQua"
        Me.cmdBoQua.Size = New System.Drawing.Size(71, 24)
        Me.cmdBoQua.TabIndex = 17
        Me.cmdBoQua.Text = "Bỏ qua"
        Me.cmdBoQua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBoQua.UseVisualStyleBackColor = True
        '
        'cmdLuu
        '
        Me.cmdLuu.AutoSize = True
        Me.cmdLuu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdLuu.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdLuu.Image = CType(resources.GetObject("cmdLuu.Image"), System.Drawing.Image)
        Me.cmdLuu.Location = New System.Drawing.Point(55, 5)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(54, 24)
        Me.cmdLuu.TabIndex = 16
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'cmdMoi
        '
        Me.cmdMoi.AutoSize = True
        Me.cmdMoi.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdMoi.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cmdMoi.Image = CType(resources.GetObject("cmdMoi.Image"), System.Drawing.Image)
        Me.cmdMoi.Location = New System.Drawing.Point(5, 5)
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
        Me.gv1.Location = New System.Drawing.Point(0, 122)
        Me.gv1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(713, 273)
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
        Me.GridView1.GroupPanelText = "Danh sách nhân viên"
        Me.GridView1.IndicatorWidth = 30
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LayoutControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(713, 86)
        Me.PanelControl2.TabIndex = 29
        '
        'chkMd
        '
        Me.chkMd.Location = New System.Drawing.Point(629, 53)
        Me.chkMd.Name = "chkMd"
        Me.chkMd.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkMd.Properties.Appearance.Options.UseFont = True
        Me.chkMd.Properties.Caption = "Mặc định"
        Me.chkMd.Size = New System.Drawing.Size(75, 19)
        Me.chkMd.StyleController = Me.LayoutControl1
        Me.chkMd.TabIndex = 13
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.chkMd
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(624, 48)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'frmNhanVien
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 395)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmNhanVien"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Danh mục nhân viên"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkHoatDong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenBP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaBP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMatKhau.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaiKhoan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobGT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDienThoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiaChi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaNV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHoTen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHoten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMaNV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDienThoai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiaChi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaiKhoan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMatKhau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBoPhan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.chkMd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtNS As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHoTen As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaNV As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMaNV As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblHoten As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblNS As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdDongLai As System.Windows.Forms.Button
    Friend WithEvents cmdSua As System.Windows.Forms.Button
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdBoQua As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdMoi As System.Windows.Forms.Button
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtDienThoai As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDiaChi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDiaChi As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblDienThoai As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtMatKhau As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTaiKhoan As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cobGT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblGT As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTaiKhoan As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblMatKhau As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdChon As System.Windows.Forms.Button
    Friend WithEvents txtTenBP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaBP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBoPhan As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdInDS As System.Windows.Forms.Button
    Friend WithEvents chkHoatDong As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkMd As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
