<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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
    Private components As System.ComponentModel.IContainer
    Friend WithEvents BarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents Toolbar As DevExpress.XtraBars.Bar
    Friend WithEvents barMuavao As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents mnHeThong As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnDanhMuc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnKhoHang As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnBaoCao As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnLogo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MenuHeThong As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnCaiDatThamSo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnPhanQuyen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnDangXuat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnDoiMatKhau As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnSaoLuu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnPhucHoi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnThoat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MenuDanhMuc As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnNhaCungCap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnNhaSanXuat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnNuocSanXuat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnLoai As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnMatHang As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MenuKhoHang As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnNhapXuatTon As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnTheKho As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnKetChuyen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MenuBaoCao As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barHoTroTuXa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cobSkinItem As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents lblUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblLoaibq As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblDonVi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnBanQuyen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XtraTabbedMdiManager1 As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents barTailieuhuongdan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnNhanVien As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents mnMoKetNoi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblsongay As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnBaoCaoNXT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnNhatKy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemColorEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents mnBaoCaoBanRa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents mnBaoCaoMuaVao As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents mnGioithieu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barThoat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barBanra As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnChungtu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnHoaDonXuat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnHoaDonNhap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MenuChungtu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnKhachHang As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnDauKy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MenuDauky As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnHangHoaDauKy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnCongNoMuaDauKy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnCongNoBanDauKy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnTienMatDauKy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnPhieuThu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnPhieuChi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnQuanLyCongNo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MenuCongNo As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnCongNoMua As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnCongNoBan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnSoQuyTienMat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnBaoCaoHoaDonNhap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnBaoCaoHoaDonXuat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnBaoCaoHoaDonDienTu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnDoanhThu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barHoaDonNhap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barHoaDonXuat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnPhongBan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barBaoGia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents mnDuyetXoaSua As DevExpress.XtraBars.BarSubItem
    Friend WithEvents cmdDuyetPhieuNhap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdDuyetPhieuXuat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdDuyetPhieuThu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdDuyetPhieuChi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnHoaDonDauKy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SkinBarSubItem1 As DevExpress.XtraBars.SkinBarSubItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnHoaDonDienTu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barHoaDonDienTu As DevExpress.XtraBars.BarButtonItem
    Private sl As Boolean
End Class
