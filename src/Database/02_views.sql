-- Các view mà chương trình và báo cáo đọc (SELECT * FROM v...). Tên cột là tên mà lưới,
-- báo cáo và điều kiện WHERE/ORDER BY của chương trình dùng.

-- Nhập xuất tồn kho hàng hoá. Lưới đọc theo vị trí 0..22 (frmNhapXuatTon, frmThongKeNhapXuatTon):
-- 5..17 định dạng n0, cộng tổng cột 7, 9, 11, 13 (tiền), cột 14 là [Tồn TT] (sửa được),
-- ẩn 18..22 (16..22 ở form thống kê). Điều kiện lọc theo [Tháng], [Năm], [Tồn cuối], [Tồn đầu];
-- sắp xếp theo [Tên hàng], id.
CREATE VIEW vNhapXuatTon AS
SELECT tk.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], mh.dvt AS [ĐVT], tk.solo AS [Số lô], tk.handung AS [Hạn dùng],
    tk.dongia AS [Giá nhập], tk.tondau AS [Tồn đầu], tk.tientondau AS [Tiền tồn đầu],
    tk.nhap AS [Nhập], tk.tiennhap AS [Tiền nhập], tk.xuat AS [Xuất], tk.tienxuat AS [Tiền xuất],
    tk.toncuoi AS [Tồn cuối], tk.tientoncuoi AS [Tiền tồn cuối], tk.tonthucte AS [Tồn TT],
    tk.toncuoi + tk.xuattam - tk.choxuat AS [Tồn kho], tk.choxuat AS [Chờ xuất], tk.xuattam AS [Xuất tạm],
    mh.canhbaosl AS [CBSL], mh.canhbaohd AS [CBHD], tk.thang AS [Tháng], tk.nam AS [Năm], tk.id AS id
FROM tbl_tonkho AS tk INNER JOIN tbl_mathang AS mh ON tk.mamh = mh.mamh
GO

-- Nhập xuất tồn kho hoá đơn: như trên, không có [Số lô], [Hạn dùng], CBHD (20 cột, 0..19):
-- 3..14 định dạng n0, cộng tổng cột 5, 7, 9, 11, cột 12 là [Tồn TT], ẩn 16..19.
CREATE VIEW vNhapXuatTonhd AS
SELECT tk.mamh AS [Mã hàng], mh.tenmh AS [Tên hàng], mh.dvt AS [ĐVT],
    tk.dongia AS [Giá nhập], tk.tondau AS [Tồn đầu], tk.tientondau AS [Tiền tồn đầu],
    tk.nhap AS [Nhập], tk.tiennhap AS [Tiền nhập], tk.xuat AS [Xuất], tk.tienxuat AS [Tiền xuất],
    tk.toncuoi AS [Tồn cuối], tk.tientoncuoi AS [Tiền tồn cuối], tk.tonthucte AS [Tồn TT],
    tk.toncuoi + tk.xuattam - tk.choxuat AS [Tồn kho], tk.choxuat AS [Chờ xuất], tk.xuattam AS [Xuất tạm],
    mh.canhbaosl AS [CBSL], tk.thang AS [Tháng], tk.nam AS [Năm], tk.id AS id
FROM tbl_tonkhohd AS tk INNER JOIN tbl_mathang AS mh ON tk.mamh = mh.mamh
GO

-- In phiếu nhập (rpPhieuNhap, rpPhieuNhapA5): một dòng cho mỗi mặt hàng của phiếu.
CREATE VIEW vPhieuNhap AS
SELECT p.id, p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], ncc.tenncc AS [Đơn vị], ncc.mst, ncc.diachi AS [Địa chỉ],
    ncc.stk AS [Số TK], p.tongtien AS [Tổng tiền], ct.mamh AS [Mã MH], mh.tenmh AS [Tên MH], ct.dvt AS [ĐVT],
    ct.solo AS [Số lô], ct.handung AS [Hạn dùng], ct.sl, ct.km AS [KM], ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.stt
FROM tbl_phieunhap AS p INNER JOIN tbl_ctpnhap AS ct ON p.id = ct.id
    INNER JOIN tbl_mathang AS mh ON ct.mamh = mh.mamh
    LEFT JOIN tbl_nhacungcap AS ncc ON p.mancc = ncc.mancc
GO

-- In phiếu nhập trả (rpPhieuNhapTra, rpPhieuNhapTraA5): hàng khách hàng trả lại.
CREATE VIEW vPhieuNhapTra AS
SELECT p.id, p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.tenkh AS [Đơn vị], kh.mst, kh.diachi AS [Địa chỉ],
    kh.stk AS [Số TK], p.tongtien AS [Tổng tiền], ct.mamh AS [Mã MH], mh.tenmh AS [Tên MH], ct.dvt AS [ĐVT],
    ct.solo AS [Số lô], ct.handung AS [Hạn dùng], ct.chiphi AS [Chi phí], ct.sl, ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.stt
FROM tbl_phieunhaptra AS p INNER JOIN tbl_ctpnhaptra AS ct ON p.id = ct.id
    INNER JOIN tbl_mathang AS mh ON ct.mamh = mh.mamh
    LEFT JOIN tbl_khachhang AS kh ON p.makh = kh.makh
GO

-- In phiếu xuất và phiếu giao hàng (rpPhieuxuat, rpPhieuxuatA5, rpPhieugiaoHang, rpPhieuGiaoHangA5).
CREATE VIEW vPhieuXuat AS
SELECT ct.id, ct.stt, ct.mamh AS [Mã MH], mh.tenmh AS [Tên MH], ct.dvt AS [ĐVT], ct.sl, ct.dg AS [Đơn giá],
    ct.tt AS [Thành tiền], ct.km AS [KM], ct.dv AS [DV], mh.bh AS [Bảo hành], ct.serial AS [Serial number]
FROM tbl_ctpxuat AS ct INNER JOIN tbl_mathang AS mh ON ct.mamh = mh.mamh
GO

-- In hoá đơn nhập (rpHoaDonNhap).
CREATE VIEW vHoaDonNhap AS
SELECT hd.id, hd.sohd AS [Số HĐ], hd.khhd AS [KHHĐ], hd.ngayhd AS [Ngày HĐ], ncc.tenncc AS [Đơn vị], ncc.mst,
    ncc.diachi AS [Địa chỉ], hd.httt AS [Hình thức TT], ncc.stk AS [Số TK], ct.mamh AS [Mã MH], mh.tenmh AS [Tên MH],
    ct.dvt AS [ĐVT], ct.sl, ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.stt, hd.vat,
    hd.tienv AS [Tiền Vat], hd.tienchuav AS [Tiền chưa Vat], hd.tiencov AS [Tiền có Vat]
FROM tbl_hoadonnhap AS hd INNER JOIN tbl_cthdnhap AS ct ON hd.id = ct.id
    INNER JOIN tbl_mathang AS mh ON ct.mamh = mh.mamh
    LEFT JOIN tbl_nhacungcap AS ncc ON hd.mancc = ncc.mancc
GO

-- In hoá đơn xuất (rpHoaDonXuat, lọc theo [ID] trong báo cáo).
CREATE VIEW vHoaDonXuat AS
SELECT hd.sohd AS [Số HĐ], hd.khhd AS [KHHĐ], hd.ngayhd AS [Ngày HĐ], hd.tennguoimua AS [Người mua], kh.tenkh AS [Đơn vị],
    kh.mst, kh.diachi AS [Địa chỉ], hd.httt AS [Hình thức TT], kh.stk AS [Số TK], ct.mamh AS [Mã MH], mh.tenmh AS [Tên MH],
    ct.dvt AS [ĐVT], ct.sl, ct.dg AS [Đơn giá], ct.tt AS [Thành tiền], ct.stt, hd.vat,
    hd.tienv AS [Tiền Vat], hd.tienchuav AS [Tiền chưa Vat], hd.tiencov AS [Tiền có Vat], hd.id
FROM tbl_hoadonxuat AS hd INNER JOIN tbl_cthdxuat AS ct ON hd.id = ct.id
    INNER JOIN tbl_mathang AS mh ON ct.mamh = mh.mamh
    LEFT JOIN tbl_khachhang AS kh ON hd.makh = kh.makh
GO

-- Công nợ bán đầu kỳ theo tháng (rpNoKhachHangDK).
CREATE VIEW vNoKhachHangDK AS
SELECT cn.thang, cn.nam, cn.makh, kh.tenkh, kh.diachi, kh.dienthoai, cn.dauky, cn.psno, cn.psco, cn.cuoiky
FROM tbl_congnoban AS cn INNER JOIN tbl_khachhang AS kh ON cn.makh = kh.makh
GO

-- Công nợ mua đầu kỳ theo tháng (rpNoNhaCungCapDK).
CREATE VIEW vNoNhaCungCapDK AS
SELECT cn.thang, cn.nam, cn.mancc, ncc.tenncc, ncc.diachi, ncc.dienthoai, cn.dauky, cn.psno, cn.psco, cn.cuoiky
FROM tbl_congnomua AS cn INNER JOIN tbl_nhacungcap AS ncc ON cn.mancc = ncc.mancc
GO

-- Nguồn dữ liệu thiết kế của rpPhieuThu, rpPhieuChi (và bản Thuong).
CREATE VIEW vInPhieuThu AS
SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.tenkh AS [Người nộp], kh.diachi AS [Địa chỉ],
    p.noidung AS [Nội dung], p.sotien AS [Số tiền], p.soctgoc AS [Số CT Gốc]
FROM tbl_phieuthu AS p LEFT JOIN tbl_khachhang AS kh ON p.makh = kh.makh
GO
