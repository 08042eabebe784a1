Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.BarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Toolbar = New DevExpress.XtraBars.Bar()
        Me.barMuavao = New DevExpress.XtraBars.BarButtonItem()
        Me.barBanra = New DevExpress.XtraBars.BarButtonItem()
        Me.barHoaDonNhap = New DevExpress.XtraBars.BarButtonItem()
        Me.barHoaDonXuat = New DevExpress.XtraBars.BarButtonItem()
        Me.barHoaDonDienTu = New DevExpress.XtraBars.BarButtonItem()
        Me.barBaoGia = New DevExpress.XtraBars.BarButtonItem()
        Me.barHoTroTuXa = New DevExpress.XtraBars.BarButtonItem()
        Me.barTailieuhuongdan = New DevExpress.XtraBars.BarButtonItem()
        Me.barThoat = New DevExpress.XtraBars.BarButtonItem()
        Me.mnLogo = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.mnHeThong = New DevExpress.XtraBars.BarButtonItem()
        Me.MenuHeThong = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnCaiDatThamSo = New DevExpress.XtraBars.BarButtonItem()
        Me.mnDuyetXoaSua = New DevExpress.XtraBars.BarSubItem()
        Me.cmdDuyetPhieuNhap = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdDuyetPhieuXuat = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdDuyetPhieuThu = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdDuyetPhieuChi = New DevExpress.XtraBars.BarButtonItem()
        Me.mnNhatKy = New DevExpress.XtraBars.BarButtonItem()
        Me.mnMoKetNoi = New DevExpress.XtraBars.BarButtonItem()
        Me.mnBanQuyen = New DevExpress.XtraBars.BarButtonItem()
        Me.mnPhanQuyen = New DevExpress.XtraBars.BarButtonItem()
        Me.mnDangXuat = New DevExpress.XtraBars.BarButtonItem()
        Me.mnDoiMatKhau = New DevExpress.XtraBars.BarButtonItem()
        Me.mnSaoLuu = New DevExpress.XtraBars.BarButtonItem()
        Me.mnPhucHoi = New DevExpress.XtraBars.BarButtonItem()
        Me.mnThoat = New DevExpress.XtraBars.BarButtonItem()
        Me.mnDanhMuc = New DevExpress.XtraBars.BarButtonItem()
        Me.MenuDanhMuc = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnPhongBan = New DevExpress.XtraBars.BarButtonItem()
        Me.mnNhanVien = New DevExpress.XtraBars.BarButtonItem()
        Me.mnNhaCungCap = New DevExpress.XtraBars.BarButtonItem()
        Me.mnKhachHang = New DevExpress.XtraBars.BarButtonItem()
        Me.mnNhaSanXuat = New DevExpress.XtraBars.BarButtonItem()
        Me.mnNuocSanXuat = New DevExpress.XtraBars.BarButtonItem()
        Me.mnLoai = New DevExpress.XtraBars.BarButtonItem()
        Me.mnMatHang = New DevExpress.XtraBars.BarButtonItem()
        Me.mnDauKy = New DevExpress.XtraBars.BarButtonItem()
        Me.MenuDauky = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnHangHoaDauKy = New DevExpress.XtraBars.BarButtonItem()
        Me.mnHoaDonDauKy = New DevExpress.XtraBars.BarButtonItem()
        Me.mnTienMatDauKy = New DevExpress.XtraBars.BarButtonItem()
        Me.mnCongNoMuaDauKy = New DevExpress.XtraBars.BarButtonItem()
        Me.mnCongNoBanDauKy = New DevExpress.XtraBars.BarButtonItem()
        Me.mnChungtu = New DevExpress.XtraBars.BarButtonItem()
        Me.MenuChungtu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnHoaDonNhap = New DevExpress.XtraBars.BarButtonItem()
        Me.mnHoaDonXuat = New DevExpress.XtraBars.BarButtonItem()
        Me.mnHoaDonDienTu = New DevExpress.XtraBars.BarButtonItem()
        Me.mnPhieuThu = New DevExpress.XtraBars.BarButtonItem()
        Me.mnPhieuChi = New DevExpress.XtraBars.BarButtonItem()
        Me.mnQuanLyCongNo = New DevExpress.XtraBars.BarButtonItem()
        Me.MenuCongNo = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnCongNoMua = New DevExpress.XtraBars.BarButtonItem()
        Me.mnCongNoBan = New DevExpress.XtraBars.BarButtonItem()
        Me.mnSoQuyTienMat = New DevExpress.XtraBars.BarButtonItem()
        Me.mnDoanhThu = New DevExpress.XtraBars.BarButtonItem()
        Me.mnKhoHang = New DevExpress.XtraBars.BarButtonItem()
        Me.MenuKhoHang = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnNhapXuatTon = New DevExpress.XtraBars.BarButtonItem()
        Me.mnTheKho = New DevExpress.XtraBars.BarButtonItem()
        Me.mnKetChuyen = New DevExpress.XtraBars.BarButtonItem()
        Me.mnBaoCao = New DevExpress.XtraBars.BarButtonItem()
        Me.MenuBaoCao = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnBaoCaoHoaDonNhap = New DevExpress.XtraBars.BarButtonItem()
        Me.mnBaoCaoHoaDonXuat = New DevExpress.XtraBars.BarButtonItem()
        Me.mnBaoCaoHoaDonDienTu = New DevExpress.XtraBars.BarButtonItem()
        Me.mnBaoCaoMuaVao = New DevExpress.XtraBars.BarButtonItem()
        Me.mnBaoCaoBanRa = New DevExpress.XtraBars.BarButtonItem()
        Me.mnBaoCaoNXT = New DevExpress.XtraBars.BarButtonItem()
        Me.mnGioithieu = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.lblUser = New DevExpress.XtraBars.BarButtonItem()
        Me.lblDonVi = New DevExpress.XtraBars.BarButtonItem()
        Me.lblLoaibq = New DevExpress.XtraBars.BarButtonItem()
        Me.lblsongay = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.SkinBarSubItem1 = New DevExpress.XtraBars.SkinBarSubItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.cobSkinItem = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        CType(Me.BarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuHeThong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuDanhMuc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuDauky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuChungtu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuCongNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuKhoHang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBaoCao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobSkinItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager
        '
        Me.BarManager.AllowCustomization = False
        Me.BarManager.AllowMoveBarOnToolbar = False
        Me.BarManager.AllowQuickCustomization = False
        Me.BarManager.AllowShowToolbarsPopup = False
        Me.BarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Toolbar, Me.Bar2, Me.Bar3})
        Me.BarManager.DockControls.Add(Me.barDockControlTop)
        Me.BarManager.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager.DockControls.Add(Me.barDockControlRight)
        Me.BarManager.DockWindowTabFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarManager.Form = Me
        Me.BarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnHeThong, Me.mnCaiDatThamSo, Me.mnNhatKy, Me.mnMoKetNoi, Me.mnBanQuyen, Me.mnPhanQuyen, Me.mnDangXuat, Me.mnDoiMatKhau, Me.mnSaoLuu, Me.mnPhucHoi, Me.mnThoat, Me.mnDanhMuc, Me.mnNhanVien, Me.mnNhaCungCap, Me.mnKhachHang, Me.mnNhaSanXuat, Me.mnNuocSanXuat, Me.mnLoai, Me.mnMatHang, Me.mnDauKy, Me.mnHangHoaDauKy, Me.mnTienMatDauKy, Me.mnCongNoMuaDauKy, Me.mnCongNoBanDauKy, Me.mnChungtu, Me.mnHoaDonNhap, Me.mnHoaDonXuat, Me.mnPhieuThu, Me.mnPhieuChi, Me.mnQuanLyCongNo, Me.mnCongNoMua, Me.mnCongNoBan, Me.mnSoQuyTienMat, Me.mnDoanhThu, Me.mnKhoHang, Me.mnNhapXuatTon, Me.mnTheKho, Me.mnKetChuyen, Me.mnBaoCao, Me.mnBaoCaoHoaDonNhap, Me.mnBaoCaoHoaDonXuat, Me.mnBaoCaoHoaDonDienTu, Me.mnBaoCaoMuaVao, Me.mnBaoCaoBanRa, Me.mnBaoCaoNXT, Me.mnGioithieu, Me.barMuavao, Me.barBanra, Me.barHoaDonNhap, Me.barHoaDonXuat, Me.barHoTroTuXa, Me.barTailieuhuongdan, Me.barThoat, Me.mnLogo, Me.lblUser, Me.lblDonVi, Me.lblLoaibq, Me.lblsongay, Me.mnPhongBan, Me.barBaoGia, Me.mnDuyetXoaSua, Me.cmdDuyetPhieuNhap, Me.cmdDuyetPhieuXuat, Me.cmdDuyetPhieuThu, Me.cmdDuyetPhieuChi, Me.mnHoaDonDauKy, Me.BarButtonItem1, Me.SkinBarSubItem1, Me.BarSubItem1, Me.BarSubItem2, Me.mnHoaDonDienTu, Me.barHoaDonDienTu})
        Me.BarManager.MainMenu = Me.Bar2
        Me.BarManager.MaxItemId = 219
        Me.BarManager.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.cobSkinItem, Me.RepositoryItemComboBox1, Me.RepositoryItemPopupContainerEdit1, Me.RepositoryItemColorEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemTextEdit4})
        Me.BarManager.StatusBar = Me.Bar3
        '
        'Toolbar
        '
        Me.Toolbar.BarAppearance.Disabled.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar.BarAppearance.Disabled.Options.UseFont = True
        Me.Toolbar.BarAppearance.Hovered.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar.BarAppearance.Hovered.Options.UseFont = True
        Me.Toolbar.BarAppearance.Normal.BackColor = System.Drawing.Color.Red
        Me.Toolbar.BarAppearance.Normal.BackColor2 = System.Drawing.Color.Red
        Me.Toolbar.BarAppearance.Normal.BorderColor = System.Drawing.Color.Red
        Me.Toolbar.BarAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar.BarAppearance.Normal.Options.UseBackColor = True
        Me.Toolbar.BarAppearance.Normal.Options.UseBorderColor = True
        Me.Toolbar.BarAppearance.Normal.Options.UseFont = True
        Me.Toolbar.BarAppearance.Pressed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar.BarAppearance.Pressed.Options.UseFont = True
        Me.Toolbar.BarName = "Tools"
        Me.Toolbar.DockCol = 0
        Me.Toolbar.DockRow = 1
        Me.Toolbar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Toolbar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barMuavao, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barBanra, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barHoaDonNhap, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barHoaDonXuat, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barHoaDonDienTu, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barBaoGia, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barHoTroTuXa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barTailieuhuongdan, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barThoat, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnLogo)})
        Me.Toolbar.OptionsBar.DisableClose = True
        Me.Toolbar.OptionsBar.DisableCustomization = True
        Me.Toolbar.OptionsBar.DrawDragBorder = False
        Me.Toolbar.OptionsBar.RotateWhenVertical = False
        Me.Toolbar.OptionsBar.UseWholeRow = True
        Me.Toolbar.Text = "Tools"
        '
        'barMuavao
        '
        Me.barMuavao.Caption = "Mua vào"
        Me.barMuavao.Glyph = CType(resources.GetObject("barMuavao.Glyph"), System.Drawing.Image)
        Me.barMuavao.Id = 0
        Me.barMuavao.LargeGlyph = CType(resources.GetObject("barMuavao.LargeGlyph"), System.Drawing.Image)
        Me.barMuavao.Name = "barMuavao"
        '
        'barBanra
        '
        Me.barBanra.Caption = "Bán ra"
        Me.barBanra.Glyph = CType(resources.GetObject("barBanra.Glyph"), System.Drawing.Image)
        Me.barBanra.Id = 165
        Me.barBanra.Name = "barBanra"
        '
        'barHoaDonNhap
        '
        Me.barHoaDonNhap.Caption = "Hóa đơn nhập"
        Me.barHoaDonNhap.Glyph = Global.My.Resources.Resources.hoa_don
        Me.barHoaDonNhap.Id = 196
        Me.barHoaDonNhap.Name = "barHoaDonNhap"
        '
        'barHoaDonXuat
        '
        Me.barHoaDonXuat.Caption = "Hóa đơn xuất"
        Me.barHoaDonXuat.Glyph = Global.My.Resources.Resources.hoa_don1
        Me.barHoaDonXuat.Id = 197
        Me.barHoaDonXuat.Name = "barHoaDonXuat"
        '
        'barHoaDonDienTu
        '
        Me.barHoaDonDienTu.Caption = "Hoá đơn điện tử"
        Me.barHoaDonDienTu.Glyph = Global.My.Resources.Resources.hoa_don
        Me.barHoaDonDienTu.Id = 218
        Me.barHoaDonDienTu.Name = "barHoaDonDienTu"
        '
        'barBaoGia
        '
        Me.barBaoGia.Caption = "Báo giá"
        Me.barBaoGia.Glyph = CType(resources.GetObject("barBaoGia.Glyph"), System.Drawing.Image)
        Me.barBaoGia.Id = 199
        Me.barBaoGia.Name = "barBaoGia"
        '
        'barHoTroTuXa
        '
        Me.barHoTroTuXa.Caption = "Hỗ trợ từ xa"
        Me.barHoTroTuXa.Glyph = CType(resources.GetObject("barHoTroTuXa.Glyph"), System.Drawing.Image)
        Me.barHoTroTuXa.Id = 1
        Me.barHoTroTuXa.Name = "barHoTroTuXa"
        '
        'barTailieuhuongdan
        '
        Me.barTailieuhuongdan.ActAsDropDown = True
        Me.barTailieuhuongdan.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.barTailieuhuongdan.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.barTailieuhuongdan.Caption = "Tài liêu hướng dẫn"
        Me.barTailieuhuongdan.Glyph = CType(resources.GetObject("barTailieuhuongdan.Glyph"), System.Drawing.Image)
        Me.barTailieuhuongdan.Id = 66
        Me.barTailieuhuongdan.Name = "barTailieuhuongdan"
        '
        'barThoat
        '
        Me.barThoat.Caption = "Thoát"
        Me.barThoat.Glyph = CType(resources.GetObject("barThoat.Glyph"), System.Drawing.Image)
        Me.barThoat.Id = 164
        Me.barThoat.Name = "barThoat"
        '
        'mnLogo
        '
        Me.mnLogo.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.mnLogo.Caption = "Công ty phần mềm Sao Mai"
        Me.mnLogo.Glyph = CType(resources.GetObject("mnLogo.Glyph"), System.Drawing.Image)
        Me.mnLogo.Id = 9
        Me.mnLogo.Name = "mnLogo"
        '
        'Bar2
        '
        Me.Bar2.BarAppearance.Disabled.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.BarAppearance.Disabled.Options.UseFont = True
        Me.Bar2.BarAppearance.Hovered.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.BarAppearance.Hovered.Options.UseFont = True
        Me.Bar2.BarAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.BarAppearance.Normal.Options.UseFont = True
        Me.Bar2.BarAppearance.Pressed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.BarAppearance.Pressed.Options.UseFont = True
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnHeThong, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnDanhMuc, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnDauKy, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnChungtu, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnQuanLyCongNo, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnKhoHang, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnBaoCao, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnGioithieu, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.DisableClose = True
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.RotateWhenVertical = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'mnHeThong
        '
        Me.mnHeThong.ActAsDropDown = True
        Me.mnHeThong.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnHeThong.Caption = "Hệ thống"
        Me.mnHeThong.DropDownControl = Me.MenuHeThong
        Me.mnHeThong.Glyph = CType(resources.GetObject("mnHeThong.Glyph"), System.Drawing.Image)
        Me.mnHeThong.Id = 3
        Me.mnHeThong.LargeGlyph = CType(resources.GetObject("mnHeThong.LargeGlyph"), System.Drawing.Image)
        Me.mnHeThong.Name = "mnHeThong"
        '
        'MenuHeThong
        '
        Me.MenuHeThong.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnCaiDatThamSo, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnDuyetXoaSua), New DevExpress.XtraBars.LinkPersistInfo(Me.mnNhatKy), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnMoKetNoi, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnBanQuyen, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnPhanQuyen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnDangXuat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnDoiMatKhau, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnSaoLuu, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnPhucHoi, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnThoat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.MenuHeThong.Manager = Me.BarManager
        Me.MenuHeThong.MenuAppearance.AppearanceMenu.Disabled.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuHeThong.MenuAppearance.AppearanceMenu.Disabled.Options.UseFont = True
        Me.MenuHeThong.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuHeThong.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.MenuHeThong.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuHeThong.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.MenuHeThong.MenuAppearance.AppearanceMenu.Pressed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuHeThong.MenuAppearance.AppearanceMenu.Pressed.Options.UseFont = True
        Me.MenuHeThong.MenuAppearance.MenuBar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuHeThong.MenuAppearance.MenuBar.Options.UseFont = True
        Me.MenuHeThong.MenuAppearance.MenuCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuHeThong.MenuAppearance.MenuCaption.Options.UseFont = True
        Me.MenuHeThong.Name = "MenuHeThong"
        '
        'mnCaiDatThamSo
        '
        Me.mnCaiDatThamSo.Caption = "Cài đặt tham số"
        Me.mnCaiDatThamSo.Glyph = CType(resources.GetObject("mnCaiDatThamSo.Glyph"), System.Drawing.Image)
        Me.mnCaiDatThamSo.Id = 10
        Me.mnCaiDatThamSo.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnCaiDatThamSo.ItemAppearance.Normal.Options.UseFont = True
        Me.mnCaiDatThamSo.Name = "mnCaiDatThamSo"
        '
        'mnDuyetXoaSua
        '
        Me.mnDuyetXoaSua.Caption = "Duyệt xóa/sửa"
        Me.mnDuyetXoaSua.Glyph = CType(resources.GetObject("mnDuyetXoaSua.Glyph"), System.Drawing.Image)
        Me.mnDuyetXoaSua.Id = 203
        Me.mnDuyetXoaSua.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdDuyetPhieuNhap), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdDuyetPhieuXuat), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdDuyetPhieuThu), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdDuyetPhieuChi)})
        Me.mnDuyetXoaSua.Name = "mnDuyetXoaSua"
        '
        'cmdDuyetPhieuNhap
        '
        Me.cmdDuyetPhieuNhap.Caption = "Duyệt phiếu nhập"
        Me.cmdDuyetPhieuNhap.Id = 204
        Me.cmdDuyetPhieuNhap.Name = "cmdDuyetPhieuNhap"
        '
        'cmdDuyetPhieuXuat
        '
        Me.cmdDuyetPhieuXuat.Caption = "Duyệt phiếu xuất"
        Me.cmdDuyetPhieuXuat.Id = 205
        Me.cmdDuyetPhieuXuat.Name = "cmdDuyetPhieuXuat"
        '
        'cmdDuyetPhieuThu
        '
        Me.cmdDuyetPhieuThu.Caption = "Duyệt phiếu thu"
        Me.cmdDuyetPhieuThu.Id = 206
        Me.cmdDuyetPhieuThu.Name = "cmdDuyetPhieuThu"
        '
        'cmdDuyetPhieuChi
        '
        Me.cmdDuyetPhieuChi.Caption = "Duyệt phiếu chi"
        Me.cmdDuyetPhieuChi.Id = 207
        Me.cmdDuyetPhieuChi.Name = "cmdDuyetPhieuChi"
        '
        'mnNhatKy
        '
        Me.mnNhatKy.Caption = "Nhật ký hệ thống"
        Me.mnNhatKy.Glyph = CType(resources.GetObject("mnNhatKy.Glyph"), System.Drawing.Image)
        Me.mnNhatKy.Id = 113
        Me.mnNhatKy.Name = "mnNhatKy"
        '
        'mnMoKetNoi
        '
        Me.mnMoKetNoi.Caption = "Mở kết nối dữ liệu"
        Me.mnMoKetNoi.Glyph = CType(resources.GetObject("mnMoKetNoi.Glyph"), System.Drawing.Image)
        Me.mnMoKetNoi.Id = 74
        Me.mnMoKetNoi.LargeGlyph = CType(resources.GetObject("mnMoKetNoi.LargeGlyph"), System.Drawing.Image)
        Me.mnMoKetNoi.Name = "mnMoKetNoi"
        '
        'mnBanQuyen
        '
        Me.mnBanQuyen.Caption = "Bản quyền hệ thống"
        Me.mnBanQuyen.Glyph = CType(resources.GetObject("mnBanQuyen.Glyph"), System.Drawing.Image)
        Me.mnBanQuyen.Id = 64
        Me.mnBanQuyen.Name = "mnBanQuyen"
        '
        'mnPhanQuyen
        '
        Me.mnPhanQuyen.Caption = "Phân quyền sử dụng"
        Me.mnPhanQuyen.Glyph = CType(resources.GetObject("mnPhanQuyen.Glyph"), System.Drawing.Image)
        Me.mnPhanQuyen.Id = 12
        Me.mnPhanQuyen.Name = "mnPhanQuyen"
        '
        'mnDangXuat
        '
        Me.mnDangXuat.Caption = "Đăng xuất hệ thống"
        Me.mnDangXuat.Glyph = CType(resources.GetObject("mnDangXuat.Glyph"), System.Drawing.Image)
        Me.mnDangXuat.Id = 17
        Me.mnDangXuat.Name = "mnDangXuat"
        '
        'mnDoiMatKhau
        '
        Me.mnDoiMatKhau.Caption = "Đổi mật khẩu tài khoản"
        Me.mnDoiMatKhau.Glyph = CType(resources.GetObject("mnDoiMatKhau.Glyph"), System.Drawing.Image)
        Me.mnDoiMatKhau.Id = 18
        Me.mnDoiMatKhau.Name = "mnDoiMatKhau"
        '
        'mnSaoLuu
        '
        Me.mnSaoLuu.Caption = "Sao lưu dữ liệu"
        Me.mnSaoLuu.Glyph = CType(resources.GetObject("mnSaoLuu.Glyph"), System.Drawing.Image)
        Me.mnSaoLuu.Id = 20
        Me.mnSaoLuu.LargeGlyph = CType(resources.GetObject("mnSaoLuu.LargeGlyph"), System.Drawing.Image)
        Me.mnSaoLuu.Name = "mnSaoLuu"
        '
        'mnPhucHoi
        '
        Me.mnPhucHoi.Caption = "Phục hồi dữ liệu"
        Me.mnPhucHoi.Glyph = CType(resources.GetObject("mnPhucHoi.Glyph"), System.Drawing.Image)
        Me.mnPhucHoi.Id = 21
        Me.mnPhucHoi.LargeGlyph = CType(resources.GetObject("mnPhucHoi.LargeGlyph"), System.Drawing.Image)
        Me.mnPhucHoi.Name = "mnPhucHoi"
        '
        'mnThoat
        '
        Me.mnThoat.Caption = "Thoát khỏi hệ thống"
        Me.mnThoat.Glyph = CType(resources.GetObject("mnThoat.Glyph"), System.Drawing.Image)
        Me.mnThoat.Id = 23
        Me.mnThoat.Name = "mnThoat"
        '
        'mnDanhMuc
        '
        Me.mnDanhMuc.ActAsDropDown = True
        Me.mnDanhMuc.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnDanhMuc.Caption = "Danh mục"
        Me.mnDanhMuc.DropDownControl = Me.MenuDanhMuc
        Me.mnDanhMuc.Glyph = CType(resources.GetObject("mnDanhMuc.Glyph"), System.Drawing.Image)
        Me.mnDanhMuc.Id = 4
        Me.mnDanhMuc.LargeGlyph = CType(resources.GetObject("mnDanhMuc.LargeGlyph"), System.Drawing.Image)
        Me.mnDanhMuc.Name = "mnDanhMuc"
        '
        'MenuDanhMuc
        '
        Me.MenuDanhMuc.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnPhongBan, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnNhanVien), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnNhaCungCap, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnKhachHang), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnNhaSanXuat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnNuocSanXuat, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnLoai, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnMatHang, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.MenuDanhMuc.Manager = Me.BarManager
        Me.MenuDanhMuc.MenuAppearance.AppearanceMenu.Disabled.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuDanhMuc.MenuAppearance.AppearanceMenu.Disabled.Options.UseFont = True
        Me.MenuDanhMuc.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuDanhMuc.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.MenuDanhMuc.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MenuDanhMuc.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.MenuDanhMuc.MenuAppearance.AppearanceMenu.Pressed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuDanhMuc.MenuAppearance.AppearanceMenu.Pressed.Options.UseFont = True
        Me.MenuDanhMuc.Name = "MenuDanhMuc"
        '
        'mnPhongBan
        '
        Me.mnPhongBan.Caption = "Phòng ban [bộ phận]"
        Me.mnPhongBan.Glyph = CType(resources.GetObject("mnPhongBan.Glyph"), System.Drawing.Image)
        Me.mnPhongBan.Id = 198
        Me.mnPhongBan.Name = "mnPhongBan"
        '
        'mnNhanVien
        '
        Me.mnNhanVien.Caption = "Nhân viên [người dùng]"
        Me.mnNhanVien.Glyph = CType(resources.GetObject("mnNhanVien.Glyph"), System.Drawing.Image)
        Me.mnNhanVien.Id = 67
        Me.mnNhanVien.LargeGlyph = CType(resources.GetObject("mnNhanVien.LargeGlyph"), System.Drawing.Image)
        Me.mnNhanVien.Name = "mnNhanVien"
        '
        'mnNhaCungCap
        '
        Me.mnNhaCungCap.Caption = "Nhà cung cấp hàng hóa"
        Me.mnNhaCungCap.Glyph = CType(resources.GetObject("mnNhaCungCap.Glyph"), System.Drawing.Image)
        Me.mnNhaCungCap.Id = 25
        Me.mnNhaCungCap.LargeGlyph = CType(resources.GetObject("mnNhaCungCap.LargeGlyph"), System.Drawing.Image)
        Me.mnNhaCungCap.Name = "mnNhaCungCap"
        '
        'mnKhachHang
        '
        Me.mnKhachHang.Caption = "Khách hàng [đơn vị mua]"
        Me.mnKhachHang.Glyph = CType(resources.GetObject("mnKhachHang.Glyph"), System.Drawing.Image)
        Me.mnKhachHang.Id = 176
        Me.mnKhachHang.Name = "mnKhachHang"
        '
        'mnNhaSanXuat
        '
        Me.mnNhaSanXuat.Caption = "Nhà sản xuất hàng hóa"
        Me.mnNhaSanXuat.Glyph = CType(resources.GetObject("mnNhaSanXuat.Glyph"), System.Drawing.Image)
        Me.mnNhaSanXuat.Id = 26
        Me.mnNhaSanXuat.LargeGlyph = CType(resources.GetObject("mnNhaSanXuat.LargeGlyph"), System.Drawing.Image)
        Me.mnNhaSanXuat.Name = "mnNhaSanXuat"
        '
        'mnNuocSanXuat
        '
        Me.mnNuocSanXuat.Caption = "Nước sản xuất hàng hóa"
        Me.mnNuocSanXuat.Glyph = CType(resources.GetObject("mnNuocSanXuat.Glyph"), System.Drawing.Image)
        Me.mnNuocSanXuat.Id = 27
        Me.mnNuocSanXuat.LargeGlyph = CType(resources.GetObject("mnNuocSanXuat.LargeGlyph"), System.Drawing.Image)
        Me.mnNuocSanXuat.Name = "mnNuocSanXuat"
        '
        'mnLoai
        '
        Me.mnLoai.Caption = "Loại mặt hàng [loại hàng hóa]"
        Me.mnLoai.Glyph = CType(resources.GetObject("mnLoai.Glyph"), System.Drawing.Image)
        Me.mnLoai.Id = 28
        Me.mnLoai.Name = "mnLoai"
        '
        'mnMatHang
        '
        Me.mnMatHang.Caption = "Mặt hàng [hàng hóa]"
        Me.mnMatHang.Glyph = CType(resources.GetObject("mnMatHang.Glyph"), System.Drawing.Image)
        Me.mnMatHang.Id = 29
        Me.mnMatHang.Name = "mnMatHang"
        '
        'mnDauKy
        '
        Me.mnDauKy.ActAsDropDown = True
        Me.mnDauKy.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnDauKy.Caption = "Đầu kỳ"
        Me.mnDauKy.DropDownControl = Me.MenuDauky
        Me.mnDauKy.Glyph = CType(resources.GetObject("mnDauKy.Glyph"), System.Drawing.Image)
        Me.mnDauKy.Id = 171
        Me.mnDauKy.Name = "mnDauKy"
        '
        'MenuDauky
        '
        Me.MenuDauky.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnHangHoaDauKy), New DevExpress.XtraBars.LinkPersistInfo(Me.mnHoaDonDauKy), New DevExpress.XtraBars.LinkPersistInfo(Me.mnTienMatDauKy), New DevExpress.XtraBars.LinkPersistInfo(Me.mnCongNoMuaDauKy, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnCongNoBanDauKy)})
        Me.MenuDauky.Manager = Me.BarManager
        Me.MenuDauky.Name = "MenuDauky"
        '
        'mnHangHoaDauKy
        '
        Me.mnHangHoaDauKy.Caption = "Nhập hàng hoá đầu kỳ"
        Me.mnHangHoaDauKy.Glyph = CType(resources.GetObject("mnHangHoaDauKy.Glyph"), System.Drawing.Image)
        Me.mnHangHoaDauKy.Id = 172
        Me.mnHangHoaDauKy.Name = "mnHangHoaDauKy"
        '
        'mnHoaDonDauKy
        '
        Me.mnHoaDonDauKy.Caption = "Nhập hóa đơn mua vào đầu kỳ"
        Me.mnHoaDonDauKy.Glyph = CType(resources.GetObject("mnHoaDonDauKy.Glyph"), System.Drawing.Image)
        Me.mnHoaDonDauKy.Id = 208
        Me.mnHoaDonDauKy.Name = "mnHoaDonDauKy"
        '
        'mnTienMatDauKy
        '
        Me.mnTienMatDauKy.Caption = "Nhập tiền mặt đầu kỳ"
        Me.mnTienMatDauKy.Glyph = CType(resources.GetObject("mnTienMatDauKy.Glyph"), System.Drawing.Image)
        Me.mnTienMatDauKy.Id = 175
        Me.mnTienMatDauKy.Name = "mnTienMatDauKy"
        '
        'mnCongNoMuaDauKy
        '
        Me.mnCongNoMuaDauKy.Caption = "Nhập công nợ mua đầu kỳ"
        Me.mnCongNoMuaDauKy.Glyph = CType(resources.GetObject("mnCongNoMuaDauKy.Glyph"), System.Drawing.Image)
        Me.mnCongNoMuaDauKy.Id = 173
        Me.mnCongNoMuaDauKy.Name = "mnCongNoMuaDauKy"
        '
        'mnCongNoBanDauKy
        '
        Me.mnCongNoBanDauKy.Caption = "Nhập công nợ bán đầu kỳ"
        Me.mnCongNoBanDauKy.Glyph = CType(resources.GetObject("mnCongNoBanDauKy.Glyph"), System.Drawing.Image)
        Me.mnCongNoBanDauKy.Id = 174
        Me.mnCongNoBanDauKy.Name = "mnCongNoBanDauKy"
        '
        'mnChungtu
        '
        Me.mnChungtu.ActAsDropDown = True
        Me.mnChungtu.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnChungtu.Caption = "Chứng từ"
        Me.mnChungtu.DropDownControl = Me.MenuChungtu
        Me.mnChungtu.Glyph = CType(resources.GetObject("mnChungtu.Glyph"), System.Drawing.Image)
        Me.mnChungtu.Id = 166
        Me.mnChungtu.Name = "mnChungtu"
        '
        'MenuChungtu
        '
        Me.MenuChungtu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnHoaDonNhap), New DevExpress.XtraBars.LinkPersistInfo(Me.mnHoaDonXuat), New DevExpress.XtraBars.LinkPersistInfo(Me.mnHoaDonDienTu), New DevExpress.XtraBars.LinkPersistInfo(Me.mnPhieuThu, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnPhieuChi)})
        Me.MenuChungtu.Manager = Me.BarManager
        Me.MenuChungtu.Name = "MenuChungtu"
        '
        'mnHoaDonNhap
        '
        Me.mnHoaDonNhap.Caption = "Hoá đơn nhập"
        Me.mnHoaDonNhap.Glyph = CType(resources.GetObject("mnHoaDonNhap.Glyph"), System.Drawing.Image)
        Me.mnHoaDonNhap.Id = 169
        Me.mnHoaDonNhap.Name = "mnHoaDonNhap"
        '
        'mnHoaDonXuat
        '
        Me.mnHoaDonXuat.Caption = "Hoá đơn xuất"
        Me.mnHoaDonXuat.Glyph = CType(resources.GetObject("mnHoaDonXuat.Glyph"), System.Drawing.Image)
        Me.mnHoaDonXuat.Id = 168
        Me.mnHoaDonXuat.Name = "mnHoaDonXuat"
        '
        'mnHoaDonDienTu
        '
        Me.mnHoaDonDienTu.Caption = "Hoá đơn điện tử"
        Me.mnHoaDonDienTu.Glyph = CType(resources.GetObject("mnHoaDonDienTu.Glyph"), System.Drawing.Image)
        Me.mnHoaDonDienTu.Id = 213
        Me.mnHoaDonDienTu.Name = "mnHoaDonDienTu"
        '
        'mnPhieuThu
        '
        Me.mnPhieuThu.Caption = "Phiếu thu"
        Me.mnPhieuThu.Glyph = CType(resources.GetObject("mnPhieuThu.Glyph"), System.Drawing.Image)
        Me.mnPhieuThu.Id = 181
        Me.mnPhieuThu.Name = "mnPhieuThu"
        '
        'mnPhieuChi
        '
        Me.mnPhieuChi.Caption = "Phiếu chi"
        Me.mnPhieuChi.Glyph = CType(resources.GetObject("mnPhieuChi.Glyph"), System.Drawing.Image)
        Me.mnPhieuChi.Id = 182
        Me.mnPhieuChi.Name = "mnPhieuChi"
        '
        'mnQuanLyCongNo
        '
        Me.mnQuanLyCongNo.ActAsDropDown = True
        Me.mnQuanLyCongNo.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnQuanLyCongNo.Caption = "Quản lý nợ tiền mặt"
        Me.mnQuanLyCongNo.DropDownControl = Me.MenuCongNo
        Me.mnQuanLyCongNo.Glyph = CType(resources.GetObject("mnQuanLyCongNo.Glyph"), System.Drawing.Image)
        Me.mnQuanLyCongNo.Id = 189
        Me.mnQuanLyCongNo.Name = "mnQuanLyCongNo"
        '
        'MenuCongNo
        '
        Me.MenuCongNo.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnCongNoMua), New DevExpress.XtraBars.LinkPersistInfo(Me.mnCongNoBan), New DevExpress.XtraBars.LinkPersistInfo(Me.mnSoQuyTienMat, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnDoanhThu)})
        Me.MenuCongNo.Manager = Me.BarManager
        Me.MenuCongNo.Name = "MenuCongNo"
        '
        'mnCongNoMua
        '
        Me.mnCongNoMua.Caption = "Công nợ mua"
        Me.mnCongNoMua.Glyph = CType(resources.GetObject("mnCongNoMua.Glyph"), System.Drawing.Image)
        Me.mnCongNoMua.Id = 186
        Me.mnCongNoMua.Name = "mnCongNoMua"
        '
        'mnCongNoBan
        '
        Me.mnCongNoBan.Caption = "Công nợ bán"
        Me.mnCongNoBan.Glyph = CType(resources.GetObject("mnCongNoBan.Glyph"), System.Drawing.Image)
        Me.mnCongNoBan.Id = 187
        Me.mnCongNoBan.Name = "mnCongNoBan"
        '
        'mnSoQuyTienMat
        '
        Me.mnSoQuyTienMat.Caption = "Sổ quỹ tiền mặt"
        Me.mnSoQuyTienMat.Glyph = CType(resources.GetObject("mnSoQuyTienMat.Glyph"), System.Drawing.Image)
        Me.mnSoQuyTienMat.Id = 190
        Me.mnSoQuyTienMat.Name = "mnSoQuyTienMat"
        '
        'mnDoanhThu
        '
        Me.mnDoanhThu.Caption = "Doanh thu hàng hóa dịch vụ"
        Me.mnDoanhThu.Glyph = CType(resources.GetObject("mnDoanhThu.Glyph"), System.Drawing.Image)
        Me.mnDoanhThu.Id = 194
        Me.mnDoanhThu.Name = "mnDoanhThu"
        '
        'mnKhoHang
        '
        Me.mnKhoHang.ActAsDropDown = True
        Me.mnKhoHang.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnKhoHang.Caption = "Kho hàng"
        Me.mnKhoHang.DropDownControl = Me.MenuKhoHang
        Me.mnKhoHang.Glyph = CType(resources.GetObject("mnKhoHang.Glyph"), System.Drawing.Image)
        Me.mnKhoHang.Id = 6
        Me.mnKhoHang.LargeGlyph = CType(resources.GetObject("mnKhoHang.LargeGlyph"), System.Drawing.Image)
        Me.mnKhoHang.Name = "mnKhoHang"
        '
        'MenuKhoHang
        '
        Me.MenuKhoHang.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnNhapXuatTon, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnTheKho, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnKetChuyen, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.MenuKhoHang.Manager = Me.BarManager
        Me.MenuKhoHang.MenuAppearance.AppearanceMenu.Disabled.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuKhoHang.MenuAppearance.AppearanceMenu.Disabled.Options.UseFont = True
        Me.MenuKhoHang.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuKhoHang.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.MenuKhoHang.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuKhoHang.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.MenuKhoHang.MenuAppearance.AppearanceMenu.Pressed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuKhoHang.MenuAppearance.AppearanceMenu.Pressed.Options.UseFont = True
        Me.MenuKhoHang.Name = "MenuKhoHang"
        '
        'mnNhapXuatTon
        '
        Me.mnNhapXuatTon.Caption = "Nhập xuất tồn"
        Me.mnNhapXuatTon.Glyph = CType(resources.GetObject("mnNhapXuatTon.Glyph"), System.Drawing.Image)
        Me.mnNhapXuatTon.Id = 40
        Me.mnNhapXuatTon.LargeGlyph = CType(resources.GetObject("mnNhapXuatTon.LargeGlyph"), System.Drawing.Image)
        Me.mnNhapXuatTon.Name = "mnNhapXuatTon"
        '
        'mnTheKho
        '
        Me.mnTheKho.Caption = "Thẻ kho"
        Me.mnTheKho.Glyph = CType(resources.GetObject("mnTheKho.Glyph"), System.Drawing.Image)
        Me.mnTheKho.Id = 41
        Me.mnTheKho.LargeGlyph = CType(resources.GetObject("mnTheKho.LargeGlyph"), System.Drawing.Image)
        Me.mnTheKho.Name = "mnTheKho"
        '
        'mnKetChuyen
        '
        Me.mnKetChuyen.Caption = "Kết chuyển kho"
        Me.mnKetChuyen.Glyph = CType(resources.GetObject("mnKetChuyen.Glyph"), System.Drawing.Image)
        Me.mnKetChuyen.Id = 42
        Me.mnKetChuyen.LargeGlyph = CType(resources.GetObject("mnKetChuyen.LargeGlyph"), System.Drawing.Image)
        Me.mnKetChuyen.Name = "mnKetChuyen"
        '
        'mnBaoCao
        '
        Me.mnBaoCao.ActAsDropDown = True
        Me.mnBaoCao.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnBaoCao.Caption = "Báo cáo"
        Me.mnBaoCao.DropDownControl = Me.MenuBaoCao
        Me.mnBaoCao.Glyph = CType(resources.GetObject("mnBaoCao.Glyph"), System.Drawing.Image)
        Me.mnBaoCao.Id = 8
        Me.mnBaoCao.LargeGlyph = CType(resources.GetObject("mnBaoCao.LargeGlyph"), System.Drawing.Image)
        Me.mnBaoCao.Name = "mnBaoCao"
        '
        'MenuBaoCao
        '
        Me.MenuBaoCao.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnBaoCaoHoaDonNhap, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnBaoCaoHoaDonXuat), New DevExpress.XtraBars.LinkPersistInfo(Me.mnBaoCaoHoaDonDienTu), New DevExpress.XtraBars.LinkPersistInfo(Me.mnBaoCaoMuaVao, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnBaoCaoBanRa), New DevExpress.XtraBars.LinkPersistInfo(Me.mnBaoCaoNXT, True)})
        Me.MenuBaoCao.Manager = Me.BarManager
        Me.MenuBaoCao.MenuAppearance.AppearanceMenu.Disabled.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuBaoCao.MenuAppearance.AppearanceMenu.Disabled.Options.UseFont = True
        Me.MenuBaoCao.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuBaoCao.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.MenuBaoCao.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuBaoCao.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.MenuBaoCao.MenuAppearance.AppearanceMenu.Pressed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuBaoCao.MenuAppearance.AppearanceMenu.Pressed.Options.UseFont = True
        Me.MenuBaoCao.Name = "MenuBaoCao"
        '
        'mnBaoCaoHoaDonNhap
        '
        Me.mnBaoCaoHoaDonNhap.Caption = "Báo cáo hoá đơn nhập"
        Me.mnBaoCaoHoaDonNhap.Glyph = CType(resources.GetObject("mnBaoCaoHoaDonNhap.Glyph"), System.Drawing.Image)
        Me.mnBaoCaoHoaDonNhap.Id = 191
        Me.mnBaoCaoHoaDonNhap.Name = "mnBaoCaoHoaDonNhap"
        '
        'mnBaoCaoHoaDonXuat
        '
        Me.mnBaoCaoHoaDonXuat.Caption = "Báo cáo hoá đơn xuất"
        Me.mnBaoCaoHoaDonXuat.Glyph = CType(resources.GetObject("mnBaoCaoHoaDonXuat.Glyph"), System.Drawing.Image)
        Me.mnBaoCaoHoaDonXuat.Id = 192
        Me.mnBaoCaoHoaDonXuat.Name = "mnBaoCaoHoaDonXuat"
        '
        'mnBaoCaoHoaDonDienTu
        '
        Me.mnBaoCaoHoaDonDienTu.Caption = "Báo cáo hoá đơn điện tử"
        Me.mnBaoCaoHoaDonDienTu.Glyph = CType(resources.GetObject("mnBaoCaoHoaDonDienTu.Glyph"), System.Drawing.Image)
        Me.mnBaoCaoHoaDonDienTu.Id = 193
        Me.mnBaoCaoHoaDonDienTu.Name = "mnBaoCaoHoaDonDienTu"
        '
        'mnBaoCaoMuaVao
        '
        Me.mnBaoCaoMuaVao.Caption = "Báo cáo mua vào"
        Me.mnBaoCaoMuaVao.Glyph = CType(resources.GetObject("mnBaoCaoMuaVao.Glyph"), System.Drawing.Image)
        Me.mnBaoCaoMuaVao.Id = 154
        Me.mnBaoCaoMuaVao.Name = "mnBaoCaoMuaVao"
        '
        'mnBaoCaoBanRa
        '
        Me.mnBaoCaoBanRa.Caption = "Báo cáo bán ra"
        Me.mnBaoCaoBanRa.Glyph = CType(resources.GetObject("mnBaoCaoBanRa.Glyph"), System.Drawing.Image)
        Me.mnBaoCaoBanRa.Id = 136
        Me.mnBaoCaoBanRa.Name = "mnBaoCaoBanRa"
        '
        'mnBaoCaoNXT
        '
        Me.mnBaoCaoNXT.Caption = "Báo cáo nhập xuất tồn"
        Me.mnBaoCaoNXT.Glyph = CType(resources.GetObject("mnBaoCaoNXT.Glyph"), System.Drawing.Image)
        Me.mnBaoCaoNXT.Id = 102
        Me.mnBaoCaoNXT.LargeGlyph = CType(resources.GetObject("mnBaoCaoNXT.LargeGlyph"), System.Drawing.Image)
        Me.mnBaoCaoNXT.Name = "mnBaoCaoNXT"
        '
        'mnGioithieu
        '
        Me.mnGioithieu.Caption = "Giới thiệu"
        Me.mnGioithieu.Glyph = CType(resources.GetObject("mnGioithieu.Glyph"), System.Drawing.Image)
        Me.mnGioithieu.Id = 161
        Me.mnGioithieu.Name = "mnGioithieu"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.FloatLocation = New System.Drawing.Point(1362, 500)
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblUser, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblDonVi, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblLoaibq, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.lblsongay, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawBorder = False
        Me.Bar3.OptionsBar.RotateWhenVertical = False
        Me.Bar3.Text = "Status bar"
        '
        'lblUser
        '
        Me.lblUser.Caption = "User"
        Me.lblUser.Glyph = CType(resources.GetObject("lblUser.Glyph"), System.Drawing.Image)
        Me.lblUser.Id = 60
        Me.lblUser.LargeGlyph = CType(resources.GetObject("lblUser.LargeGlyph"), System.Drawing.Image)
        Me.lblUser.Name = "lblUser"
        '
        'lblDonVi
        '
        Me.lblDonVi.Caption = "Đơn vị"
        Me.lblDonVi.Glyph = CType(resources.GetObject("lblDonVi.Glyph"), System.Drawing.Image)
        Me.lblDonVi.Id = 63
        Me.lblDonVi.LargeGlyph = CType(resources.GetObject("lblDonVi.LargeGlyph"), System.Drawing.Image)
        Me.lblDonVi.Name = "lblDonVi"
        '
        'lblLoaibq
        '
        Me.lblLoaibq.Caption = "Loại bản quyền"
        Me.lblLoaibq.Glyph = CType(resources.GetObject("lblLoaibq.Glyph"), System.Drawing.Image)
        Me.lblLoaibq.Id = 62
        Me.lblLoaibq.LargeGlyph = CType(resources.GetObject("lblLoaibq.LargeGlyph"), System.Drawing.Image)
        Me.lblLoaibq.Name = "lblLoaibq"
        '
        'lblsongay
        '
        Me.lblsongay.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblsongay.Caption = "Số ngày còn lại"
        Me.lblsongay.Id = 81
        Me.lblsongay.ItemAppearance.Disabled.ForeColor = System.Drawing.Color.White
        Me.lblsongay.ItemAppearance.Disabled.Options.UseForeColor = True
        Me.lblsongay.ItemAppearance.Hovered.ForeColor = System.Drawing.Color.White
        Me.lblsongay.ItemAppearance.Hovered.Options.UseForeColor = True
        Me.lblsongay.ItemAppearance.Normal.ForeColor = System.Drawing.Color.White
        Me.lblsongay.ItemAppearance.Normal.Options.UseForeColor = True
        Me.lblsongay.ItemAppearance.Pressed.ForeColor = System.Drawing.Color.White
        Me.lblsongay.ItemAppearance.Pressed.Options.UseForeColor = True
        Me.lblsongay.Name = "lblsongay"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1494, 73)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 658)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1494, 27)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 73)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 585)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1494, 73)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 585)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 209
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'SkinBarSubItem1
        '
        Me.SkinBarSubItem1.Caption = "SkinBarSubItem1"
        Me.SkinBarSubItem1.Id = 210
        Me.SkinBarSubItem1.Name = "SkinBarSubItem1"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "BarSubItem1"
        Me.BarSubItem1.Id = 211
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "BarSubItem2"
        Me.BarSubItem2.Id = 212
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'cobSkinItem
        '
        Me.cobSkinItem.AutoHeight = False
        Me.cobSkinItem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobSkinItem.Name = "cobSkinItem"
        Me.cobSkinItem.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'RepositoryItemColorEdit1
        '
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.Appearance.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.BackColor = System.Drawing.Color.Red
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.BackColor2 = System.Drawing.Color.Red
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.Options.UseBackColor = True
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.Options.UseForeColor = True
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderDisabled.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderDisabled.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderHotTracked.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderHotTracked.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.PageClient.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabbedMdiManager1.AppearancePage.PageClient.Options.UseFont = True
        Me.XtraTabbedMdiManager1.MdiParent = Nothing
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2010 Blue"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1494, 685)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "Quản lý bán hàng"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuHeThong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuDanhMuc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuDauky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuChungtu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuCongNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuKhoHang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBaoCao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobSkinItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
