<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTonDauKy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTonDauKy))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblTT = New DevExpress.XtraEditors.LabelControl()
        Me.lbldvt = New DevExpress.XtraEditors.LabelControl()
        Me.lblSL = New DevExpress.XtraEditors.LabelControl()
        Me.lblSoLo = New DevExpress.XtraEditors.LabelControl()
        Me.lblHanDung = New DevExpress.XtraEditors.LabelControl()
        Me.lblDG = New DevExpress.XtraEditors.LabelControl()
        Me.lbltenhang = New DevExpress.XtraEditors.LabelControl()
        Me.lblmaso = New DevExpress.XtraEditors.LabelControl()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtDVT = New DevExpress.XtraEditors.TextEdit()
        Me.txtSoLo = New DevExpress.XtraEditors.TextEdit()
        Me.txtSL = New DevExpress.XtraEditors.TextEdit()
        Me.txtTT = New DevExpress.XtraEditors.TextEdit()
        Me.txtDonGia = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaMH = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenMH = New DevExpress.XtraEditors.TextEdit()
        Me.dHanDung = New DevExpress.XtraEditors.DateEdit()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdImport = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnImportTD = New DevExpress.XtraBars.BarButtonItem()
        Me.mnMauChuan = New DevExpress.XtraBars.BarButtonItem()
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
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoLo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDonGia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dHanDung.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dHanDung.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblTT)
        Me.PanelControl1.Controls.Add(Me.lbldvt)
        Me.PanelControl1.Controls.Add(Me.lblSL)
        Me.PanelControl1.Controls.Add(Me.lblSoLo)
        Me.PanelControl1.Controls.Add(Me.lblHanDung)
        Me.PanelControl1.Controls.Add(Me.lblDG)
        Me.PanelControl1.Controls.Add(Me.lbltenhang)
        Me.PanelControl1.Controls.Add(Me.lblmaso)
        Me.PanelControl1.Controls.Add(Me.cmdUpdate)
        Me.PanelControl1.Controls.Add(Me.cmdDelete)
        Me.PanelControl1.Controls.Add(Me.cmdAdd)
        Me.PanelControl1.Controls.Add(Me.txtDVT)
        Me.PanelControl1.Controls.Add(Me.txtSoLo)
        Me.PanelControl1.Controls.Add(Me.txtSL)
        Me.PanelControl1.Controls.Add(Me.txtTT)
        Me.PanelControl1.Controls.Add(Me.txtDonGia)
        Me.PanelControl1.Controls.Add(Me.txtMaMH)
        Me.PanelControl1.Controls.Add(Me.txtTenMH)
        Me.PanelControl1.Controls.Add(Me.dHanDung)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 38)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(915, 53)
        Me.PanelControl1.TabIndex = 5
        '
        'lblTT
        '
        Me.lblTT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTT.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTT.Location = New System.Drawing.Point(611, 4)
        Me.lblTT.Name = "lblTT"
        Me.lblTT.Size = New System.Drawing.Size(66, 14)
        Me.lblTT.TabIndex = 4
        Me.lblTT.Text = "Thành tiền"
        '
        'lbldvt
        '
        Me.lbldvt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldvt.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbldvt.Location = New System.Drawing.Point(284, 4)
        Me.lbldvt.Name = "lbldvt"
        Me.lbldvt.Size = New System.Drawing.Size(25, 14)
        Me.lbldvt.TabIndex = 4
        Me.lbldvt.Text = "ĐVT"
        '
        'lblSL
        '
        Me.lblSL.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSL.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSL.Location = New System.Drawing.Point(553, 4)
        Me.lblSL.Name = "lblSL"
        Me.lblSL.Size = New System.Drawing.Size(15, 14)
        Me.lblSL.TabIndex = 4
        Me.lblSL.Text = "SL"
        '
        'lblSoLo
        '
        Me.lblSoLo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoLo.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSoLo.Location = New System.Drawing.Point(346, 4)
        Me.lblSoLo.Name = "lblSoLo"
        Me.lblSoLo.Size = New System.Drawing.Size(31, 14)
        Me.lblSoLo.TabIndex = 4
        Me.lblSoLo.Text = "Số lô"
        '
        'lblHanDung
        '
        Me.lblHanDung.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHanDung.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblHanDung.Location = New System.Drawing.Point(400, 4)
        Me.lblHanDung.Name = "lblHanDung"
        Me.lblHanDung.Size = New System.Drawing.Size(60, 14)
        Me.lblHanDung.TabIndex = 4
        Me.lblHanDung.Text = "Hạn dùng"
        '
        'lblDG
        '
        Me.lblDG.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDG.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblDG.Location = New System.Drawing.Point(478, 4)
        Me.lblDG.Name = "lblDG"
        Me.lblDG.Size = New System.Drawing.Size(47, 14)
        Me.lblDG.TabIndex = 4
        Me.lblDG.Text = "Đơn giá"
        '
        'lbltenhang
        '
        Me.lbltenhang.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltenhang.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbltenhang.Location = New System.Drawing.Point(53, 4)
        Me.lbltenhang.Name = "lbltenhang"
        Me.lbltenhang.Size = New System.Drawing.Size(85, 14)
        Me.lbltenhang.TabIndex = 4
        Me.lbltenhang.Text = "Tên mặt hàng"
        '
        'lblmaso
        '
        Me.lblmaso.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmaso.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblmaso.Location = New System.Drawing.Point(4, 4)
        Me.lblmaso.Name = "lblmaso"
        Me.lblmaso.Size = New System.Drawing.Size(36, 14)
        Me.lblmaso.TabIndex = 4
        Me.lblmaso.Text = "Mã số"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.AutoSize = True
        Me.cmdUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUpdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Red
        Me.cmdUpdate.Location = New System.Drawing.Point(817, 22)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(38, 24)
        Me.cmdUpdate.TabIndex = 16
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
        Me.cmdDelete.Location = New System.Drawing.Point(765, 22)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(37, 24)
        Me.cmdDelete.TabIndex = 15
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
        Me.cmdAdd.Location = New System.Drawing.Point(698, 22)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 24)
        Me.cmdAdd.TabIndex = 14
        Me.cmdAdd.Text = "Thêm"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtDVT
        '
        Me.txtDVT.EditValue = ""
        Me.txtDVT.Enabled = False
        Me.txtDVT.Location = New System.Drawing.Point(282, 24)
        Me.txtDVT.Name = "txtDVT"
        Me.txtDVT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDVT.Properties.Appearance.Options.UseFont = True
        Me.txtDVT.Properties.Mask.EditMask = "n0"
        Me.txtDVT.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDVT.Properties.MaxLength = 8
        Me.txtDVT.Size = New System.Drawing.Size(64, 20)
        Me.txtDVT.TabIndex = 8
        '
        'txtSoLo
        '
        Me.txtSoLo.EditValue = ""
        Me.txtSoLo.Location = New System.Drawing.Point(346, 24)
        Me.txtSoLo.Name = "txtSoLo"
        Me.txtSoLo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoLo.Properties.Appearance.Options.UseFont = True
        Me.txtSoLo.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSoLo.Properties.MaxLength = 8
        Me.txtSoLo.Size = New System.Drawing.Size(57, 20)
        Me.txtSoLo.TabIndex = 9
        '
        'txtSL
        '
        Me.txtSL.EditValue = ""
        Me.txtSL.Location = New System.Drawing.Point(553, 24)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSL.Properties.Appearance.Options.UseFont = True
        Me.txtSL.Properties.Mask.EditMask = "n0"
        Me.txtSL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSL.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSL.Properties.MaxLength = 8
        Me.txtSL.Size = New System.Drawing.Size(57, 20)
        Me.txtSL.TabIndex = 12
        '
        'txtTT
        '
        Me.txtTT.EditValue = ""
        Me.txtTT.Enabled = False
        Me.txtTT.Location = New System.Drawing.Point(611, 24)
        Me.txtTT.Name = "txtTT"
        Me.txtTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTT.Properties.Appearance.Options.UseFont = True
        Me.txtTT.Properties.Mask.EditMask = "n0"
        Me.txtTT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTT.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTT.Size = New System.Drawing.Size(88, 20)
        Me.txtTT.TabIndex = 13
        '
        'txtDonGia
        '
        Me.txtDonGia.EditValue = ""
        Me.txtDonGia.Location = New System.Drawing.Point(478, 24)
        Me.txtDonGia.Name = "txtDonGia"
        Me.txtDonGia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDonGia.Properties.Appearance.Options.UseFont = True
        Me.txtDonGia.Properties.Mask.EditMask = "n0"
        Me.txtDonGia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDonGia.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDonGia.Properties.MaxLength = 10
        Me.txtDonGia.Size = New System.Drawing.Size(74, 20)
        Me.txtDonGia.TabIndex = 11
        '
        'txtMaMH
        '
        Me.txtMaMH.EditValue = ""
        Me.txtMaMH.Location = New System.Drawing.Point(2, 24)
        Me.txtMaMH.Name = "txtMaMH"
        Me.txtMaMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaMH.Properties.Appearance.Options.UseFont = True
        Me.txtMaMH.Size = New System.Drawing.Size(52, 20)
        Me.txtMaMH.TabIndex = 6
        '
        'txtTenMH
        '
        Me.txtTenMH.Enabled = False
        Me.txtTenMH.Location = New System.Drawing.Point(53, 24)
        Me.txtTenMH.Name = "txtTenMH"
        Me.txtTenMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenMH.Properties.Appearance.Options.UseFont = True
        Me.txtTenMH.Size = New System.Drawing.Size(229, 20)
        Me.txtTenMH.TabIndex = 7
        '
        'dHanDung
        '
        Me.dHanDung.EditValue = ""
        Me.dHanDung.Location = New System.Drawing.Point(400, 24)
        Me.dHanDung.Name = "dHanDung"
        Me.dHanDung.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dHanDung.Properties.Appearance.Options.UseFont = True
        Me.dHanDung.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dHanDung.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dHanDung.Properties.Mask.EditMask = "MM/yyyy"
        Me.dHanDung.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dHanDung.Properties.MaxLength = 8
        Me.dHanDung.Size = New System.Drawing.Size(78, 20)
        Me.dHanDung.TabIndex = 10
        '
        'gv2
        '
        Me.gv2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Location = New System.Drawing.Point(0, 91)
        Me.gv2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.gv2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.Size = New System.Drawing.Size(915, 356)
        Me.gv2.TabIndex = 17
        Me.gv2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView2.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView2.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView2.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.OddRow.Options.UseFont = True
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GridView2.Appearance.Row.Options.UseFont = True
        Me.GridView2.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView2.ColumnPanelRowHeight = 25
        Me.GridView2.GridControl = Me.gv2
        Me.GridView2.GroupPanelText = "Danh sách mặt hàng khai báo đầu kỳ"
        Me.GridView2.IndicatorWidth = 40
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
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
        Me.cmdImport.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Hide
        Me.cmdImport.DropDownControl = Me.PopupMenu1
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdImport.Location = New System.Drawing.Point(323, 10)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(98, 23)
        Me.cmdImport.TabIndex = 6
        Me.cmdImport.Text = "Import"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnImportTD), New DevExpress.XtraBars.LinkPersistInfo(Me.mnMauChuan)})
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
        'mnMauChuan
        '
        Me.mnMauChuan.Caption = "Mẫu chuẩn"
        Me.mnMauChuan.Id = 1
        Me.mnMauChuan.Name = "mnMauChuan"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnImportTD, Me.mnMauChuan})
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
        Me.cmdDong.Location = New System.Drawing.Point(781, 10)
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
        Me.cmdIn.Location = New System.Drawing.Point(668, 10)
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
        Me.cmdXoa.Location = New System.Drawing.Point(548, 10)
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
        Me.cmdLuu.Location = New System.Drawing.Point(425, 10)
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
        Me.cmdXem.Location = New System.Drawing.Point(200, 10)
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
        Me.dThang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dThang.Size = New System.Drawing.Size(106, 20)
        Me.dThang.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmTonDauKy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 447)
        Me.Controls.Add(Me.gv2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Name = "frmTonDauKy"
        Me.Text = "Hàng hóa mua vào đầu kỳ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoLo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDonGia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dHanDung.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dHanDung.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gv2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblTT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDG As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbltenhang As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblmaso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents txtSL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDonGia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents cmdDong As System.Windows.Forms.Button
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents lbldvt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDVT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblThang As System.Windows.Forms.Label
    Friend WithEvents txtSoLo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dHanDung As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblSoLo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHanDung As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents dThang As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdImport As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnImportTD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnMauChuan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
