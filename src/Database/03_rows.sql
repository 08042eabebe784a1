-- Dữ liệu cần có trên cơ sở dữ liệu mới để chương trình khởi động và dùng được.

-- Một dòng tham số hệ thống (LoadConfig đọc; frmCaiDatThamSo cập nhật dòng này).
-- dangnhap = 1: đăng nhập bằng tài khoản admin bên dưới, rồi tự cập nhật thông tin đơn vị.
-- Các tham số chỉ được đặt một lần (trukhohang, trukhohd, rangbuottienmat, sdhddt,
-- trunotheophieu, amkho, tinhgiabinhquan, thangdausd) lấy giá trị thông dụng.
-- Địa chỉ dịch vụ hoá đơn điện tử trỏ về máy này (127.0.0.1:8090); hoá đơn điện tử tắt (sdhddt = 0).
INSERT INTO tbl_confighethong VALUES (N'', N'', N'', N'', N'', N'', N'', N'',
    N'', N'', N'', N'',
    N'http://127.0.0.1:8090/publishservice.asmx', N'http://127.0.0.1:8090/portalservice.asmx', N'http://127.0.0.1:8090/businessservice.asmx', N'',
    N'', N'', N'', N'', 9, N'',
    9, N'', N'255,255,255,192', N'255,204,229,255', 100,
    0, 5, N'Bình thường', N'Tăng dần', N'', 1, 1, 1, 1, 1, 1, 0, 0, 1, 1, 1,
    0, 0, 0,
    0, N'10', N'Tiền mặt', 0, 0, 0, 0, 0, N'', N'', N'', N'01/2020', N'PHIẾU NHẬP KHO', N'PHIẾU XUẤT KHO')
GO

-- Bộ phận mặc định (như chương trình tự tạo khi không đăng nhập).
INSERT INTO tbl_bophan VALUES (N'01', N'Ban giám đốc', 0)
GO

-- Tài khoản quản trị admin / admin (mặc định của frmLogin). matkhau là ClsDuLieu.Encrypt("admin"),
-- phải đổi theo nếu khoá mã hoá trong ClsDuLieu đổi.
INSERT INTO tbl_nhanvien VALUES (N'00001', N'administrator', 1980, N'Nam', N'', N'', N'admin', N'Rm2lZztg8wV+ErRUKoxGTA==', N'01', 1, 0)
GO

-- Nhóm chức năng và chức năng (frmPhanQuyen liệt kê; Loadquyen nhận các mã này).
INSERT INTO tbl_loaimenu VALUES (1, N'Hệ thống', 1)
INSERT INTO tbl_loaimenu VALUES (2, N'Danh mục', 2)
INSERT INTO tbl_loaimenu VALUES (3, N'Đầu kỳ', 3)
INSERT INTO tbl_loaimenu VALUES (4, N'Chứng từ', 4)
INSERT INTO tbl_loaimenu VALUES (5, N'Quản lý nợ tiền mặt', 5)
INSERT INTO tbl_loaimenu VALUES (6, N'Kho hàng', 6)
INSERT INTO tbl_loaimenu VALUES (7, N'Báo cáo', 7)
INSERT INTO tbl_loaimenu VALUES (8, N'Thanh công cụ', 8)
GO

INSERT INTO tbl_menu VALUES (N'mnCaiDatThamSo', N'Cài đặt tham số', 1, 1)
INSERT INTO tbl_menu VALUES (N'mnDuyetXoaSua', N'Duyệt xóa/sửa', 1, 2)
INSERT INTO tbl_menu VALUES (N'mnNhatKy', N'Nhật ký hệ thống', 1, 3)
INSERT INTO tbl_menu VALUES (N'mnMoKetNoi', N'Mở kết nối dữ liệu', 1, 4)
INSERT INTO tbl_menu VALUES (N'mnBanQuyen', N'Bản quyền hệ thống', 1, 5)
INSERT INTO tbl_menu VALUES (N'mnPhanQuyen', N'Phân quyền sử dụng', 1, 6)
INSERT INTO tbl_menu VALUES (N'mnDangXuat', N'Đăng xuất hệ thống', 1, 7)
INSERT INTO tbl_menu VALUES (N'mnDoiMatKhau', N'Đổi mật khẩu tài khoản', 1, 8)
INSERT INTO tbl_menu VALUES (N'mnSaoLuu', N'Sao lưu dữ liệu', 1, 9)
INSERT INTO tbl_menu VALUES (N'mnPhucHoi', N'Phục hồi dữ liệu', 1, 10)
INSERT INTO tbl_menu VALUES (N'mnPhongBan', N'Phòng ban [bộ phận]', 2, 11)
INSERT INTO tbl_menu VALUES (N'mnNhanVien', N'Nhân viên [người dùng]', 2, 12)
INSERT INTO tbl_menu VALUES (N'mnNhaCungCap', N'Nhà cung cấp hàng hóa', 2, 13)
INSERT INTO tbl_menu VALUES (N'mnKhachHang', N'Khách hàng [đơn vị mua]', 2, 14)
INSERT INTO tbl_menu VALUES (N'mnNhaSanXuat', N'Nhà sản xuất hàng hóa', 2, 15)
INSERT INTO tbl_menu VALUES (N'mnNuocSanXuat', N'Nước sản xuất hàng hóa', 2, 16)
INSERT INTO tbl_menu VALUES (N'mnLoai', N'Loại mặt hàng [loại hàng hóa]', 2, 17)
INSERT INTO tbl_menu VALUES (N'mnMatHang', N'Mặt hàng [hàng hóa]', 2, 18)
INSERT INTO tbl_menu VALUES (N'mnHangHoaDauKy', N'Nhập hàng hoá đầu kỳ', 3, 19)
INSERT INTO tbl_menu VALUES (N'mnHoaDonDauKy', N'Nhập hóa đơn mua vào đầu kỳ', 3, 20)
INSERT INTO tbl_menu VALUES (N'mnTienMatDauKy', N'Nhập tiền mặt đầu kỳ', 3, 21)
INSERT INTO tbl_menu VALUES (N'mnCongNoMuaDauKy', N'Nhập công nợ mua đầu kỳ', 3, 22)
INSERT INTO tbl_menu VALUES (N'mnCongNoBanDauKy', N'Nhập công nợ bán đầu kỳ', 3, 23)
INSERT INTO tbl_menu VALUES (N'mnHoaDonNhap', N'Hoá đơn nhập', 4, 24)
INSERT INTO tbl_menu VALUES (N'mnHoaDonXuat', N'Hoá đơn xuất', 4, 25)
INSERT INTO tbl_menu VALUES (N'mnPhieuThu', N'Phiếu thu', 4, 26)
INSERT INTO tbl_menu VALUES (N'mnPhieuChi', N'Phiếu chi', 4, 27)
INSERT INTO tbl_menu VALUES (N'mnCongNoMua', N'Công nợ mua', 5, 28)
INSERT INTO tbl_menu VALUES (N'mnCongNoBan', N'Công nợ bán', 5, 29)
INSERT INTO tbl_menu VALUES (N'mnSoQuyTienMat', N'Sổ quỹ tiền mặt', 5, 30)
INSERT INTO tbl_menu VALUES (N'mnDoanhThu', N'Doanh thu hàng hóa dịch vụ', 5, 31)
INSERT INTO tbl_menu VALUES (N'mnNhapXuatTon', N'Nhập xuất tồn', 6, 32)
INSERT INTO tbl_menu VALUES (N'mnTheKho', N'Thẻ kho', 6, 33)
INSERT INTO tbl_menu VALUES (N'mnKetChuyen', N'Kết chuyển kho', 6, 34)
INSERT INTO tbl_menu VALUES (N'mnBaoCaoHoaDonNhap', N'Báo cáo hoá đơn nhập', 7, 35)
INSERT INTO tbl_menu VALUES (N'mnBaoCaoHoaDonXuat', N'Báo cáo hoá đơn xuất', 7, 36)
INSERT INTO tbl_menu VALUES (N'mnBaoCaoMuaVao', N'Báo cáo mua vào', 7, 37)
INSERT INTO tbl_menu VALUES (N'mnBaoCaoBanRa', N'Báo cáo bán ra', 7, 38)
INSERT INTO tbl_menu VALUES (N'mnBaoCaoNXT', N'Báo cáo nhập xuất tồn', 7, 39)
INSERT INTO tbl_menu VALUES (N'barMuavao', N'Mua vào', 8, 40)
INSERT INTO tbl_menu VALUES (N'barBanRa', N'Bán ra', 8, 41)
INSERT INTO tbl_menu VALUES (N'barHoaDonNhap', N'Hóa đơn nhập', 8, 42)
INSERT INTO tbl_menu VALUES (N'barHoaDonXuat', N'Hóa đơn xuất', 8, 43)
GO

-- Quyền của admin: mọi chức năng.
INSERT INTO tbl_quyen VALUES (N'00001', N'mnCaiDatThamSo', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnDuyetXoaSua', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnNhatKy', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnMoKetNoi', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnBanQuyen', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnPhanQuyen', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnDangXuat', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnDoiMatKhau', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnSaoLuu', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnPhucHoi', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnPhongBan', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnNhanVien', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnNhaCungCap', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnKhachHang', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnNhaSanXuat', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnNuocSanXuat', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnLoai', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnMatHang', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnHangHoaDauKy', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnHoaDonDauKy', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnTienMatDauKy', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnCongNoMuaDauKy', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnCongNoBanDauKy', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnHoaDonNhap', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnHoaDonXuat', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnPhieuThu', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnPhieuChi', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnCongNoMua', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnCongNoBan', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnSoQuyTienMat', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnDoanhThu', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnNhapXuatTon', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnTheKho', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnKetChuyen', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnBaoCaoHoaDonNhap', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnBaoCaoHoaDonXuat', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnBaoCaoMuaVao', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnBaoCaoBanRa', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'mnBaoCaoNXT', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'barMuavao', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'barBanRa', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'barHoaDonNhap', 1)
INSERT INTO tbl_quyen VALUES (N'00001', N'barHoaDonXuat', 1)
GO
