-- Tạo bảng cho cơ sở dữ liệu mới.
-- Mọi lệnh insert của chương trình đều theo vị trí (insert into tbl_x values(...)), nên thứ tự cột
-- dưới đây là một phần của giao ước: các cột theo đúng thứ tự giá trị mà chương trình ghi.
-- Cột IDENTITY và các cột chương trình chỉ đọc mà không ghi (mặc định) luôn đứng cuối bảng.
-- Cờ 0/1/2 là int (chương trình so sánh = 1, Val(...), gán 2), không dùng bit.
-- Cột chữ NOT NULL DEFAULT '' và cột số NOT NULL DEFAULT 0 vì chương trình đọc thẳng bằng
-- GetString/GetValue mà không kiểm tra NULL.

CREATE TABLE tbl_confighethong (
    tendv nvarchar(255) NOT NULL DEFAULT '',
    diachidv nvarchar(255) NOT NULL DEFAULT '',
    dienthoaidv nvarchar(255) NOT NULL DEFAULT '',
    diadanh nvarchar(255) NOT NULL DEFAULT '',
    mstdv nvarchar(255) NOT NULL DEFAULT '',
    stkdv nvarchar(255) NOT NULL DEFAULT '',
    tenbanhang nvarchar(255) NOT NULL DEFAULT '',
    tenthutruong nvarchar(255) NOT NULL DEFAULT '',
    taikhoanhd nvarchar(255) NOT NULL DEFAULT '',
    matkhauhd nvarchar(255) NOT NULL DEFAULT '',
    taikhoanph nvarchar(255) NOT NULL DEFAULT '',
    matkhauph nvarchar(255) NOT NULL DEFAULT '',
    chuoiservicepublish nvarchar(500) NOT NULL DEFAULT '',
    chuoiserviceprotalcal nvarchar(500) NOT NULL DEFAULT '',
    chuoiservicebusiness nvarchar(500) NOT NULL DEFAULT '',
    chukyso nvarchar(255) NOT NULL DEFAULT '',
    mauhd nvarchar(255) NOT NULL DEFAULT '',
    khhd nvarchar(255) NOT NULL DEFAULT '',
    duongdanhinhnen nvarchar(500) NOT NULL DEFAULT '',
    fontname nvarchar(255) NOT NULL DEFAULT '',
    fontsize int NOT NULL DEFAULT 9,
    fontnamerp nvarchar(255) NOT NULL DEFAULT '',
    fontsizerp int NOT NULL DEFAULT 9,
    logo nvarchar(500) NOT NULL DEFAULT '',
    colortext nvarchar(50) NOT NULL DEFAULT '',
    colorgrid nvarchar(50) NOT NULL DEFAULT '',
    phantramviewrp int NOT NULL DEFAULT 100,
    sole int NOT NULL DEFAULT 0,
    lenmamh int NOT NULL DEFAULT 5,
    dinhdangvb nvarchar(50) NOT NULL DEFAULT '',
    kieusort nvarchar(50) NOT NULL DEFAULT '',
    pathsaoluu nvarchar(500) NOT NULL DEFAULT '',
    hienmst int NOT NULL DEFAULT 0,
    hienstk int NOT NULL DEFAULT 0,
    hientenbanhang int NOT NULL DEFAULT 0,
    hiententhutruong int NOT NULL DEFAULT 0,
    trukhohang int NOT NULL DEFAULT 0,
    trukhohd int NOT NULL DEFAULT 0,
    nhapsolo int NOT NULL DEFAULT 0,
    nhaphandung int NOT NULL DEFAULT 0,
    chophepnhapngay int NOT NULL DEFAULT 0,
    nhapgia int NOT NULL DEFAULT 0,
    dangnhap int NOT NULL DEFAULT 1,
    tinhsolamtron int NOT NULL DEFAULT 0,
    tinhgiaxuat int NOT NULL DEFAULT 0,
    rangbuottienmat int NOT NULL DEFAULT 0,
    sdhddt int NOT NULL DEFAULT 0,
    vatmd nvarchar(50) NOT NULL DEFAULT '',
    thanhtoanmd nvarchar(50) NOT NULL DEFAULT '',
    trunotheophieu int NOT NULL DEFAULT 0,
    amkho int NOT NULL DEFAULT 0,
    tinhgiabinhquan int NOT NULL DEFAULT 0,
    tinhgiatheotongtien int NOT NULL DEFAULT 0,
    duyetphieu int NOT NULL DEFAULT 0,
    diachimail nvarchar(255) NOT NULL DEFAULT '',
    website nvarchar(255) NOT NULL DEFAULT '',
    tenviettat nvarchar(255) NOT NULL DEFAULT '',
    thangdausd nvarchar(50) NOT NULL DEFAULT '',
    tuadepn nvarchar(255) NOT NULL DEFAULT '',
    tuadepx nvarchar(255) NOT NULL DEFAULT ''
)
GO

CREATE TABLE tbl_nhatky (
    ngayps datetime NULL,
    taikhoan nvarchar(255) NOT NULL DEFAULT '',
    thaotac nvarchar(500) NOT NULL DEFAULT '',
    noidungcu nvarchar(max) NOT NULL DEFAULT '',
    noidungmoi nvarchar(max) NOT NULL DEFAULT ''
)
GO

-- Phân quyền
CREATE TABLE tbl_loaimenu (
    maloai int NOT NULL,
    tenloai nvarchar(255) NOT NULL DEFAULT '',
    stt int NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_menu (
    mamenu nvarchar(50) NOT NULL,
    tenmenu nvarchar(255) NOT NULL DEFAULT '',
    maloai int NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_quyen (
    manv nvarchar(50) NOT NULL DEFAULT '',
    mamenu nvarchar(50) NOT NULL DEFAULT '',
    q int NOT NULL DEFAULT 0
)
GO

-- Danh mục
CREATE TABLE tbl_bophan (
    mabp nvarchar(50) NOT NULL DEFAULT '',
    tenbp nvarchar(255) NOT NULL DEFAULT '',
    macdinh int NOT NULL DEFAULT 0,
    stt int IDENTITY(1,1) NOT NULL
)
GO

-- frmNhanVien ghi 11 giá trị; frmMain (không đăng nhập) ghi 9 giá trị: hoatdong, md lấy mặc định.
CREATE TABLE tbl_nhanvien (
    manv nvarchar(50) NOT NULL DEFAULT '',
    hoten nvarchar(255) NOT NULL DEFAULT '',
    ns int NOT NULL DEFAULT 0,
    gt nvarchar(50) NOT NULL DEFAULT '',
    diachi nvarchar(255) NOT NULL DEFAULT '',
    dienthoai nvarchar(255) NOT NULL DEFAULT '',
    taikhoan nvarchar(255) NOT NULL DEFAULT '',
    matkhau nvarchar(255) NOT NULL DEFAULT '',
    mabp nvarchar(50) NOT NULL DEFAULT '',
    hoatdong int NOT NULL DEFAULT 1,
    md int NOT NULL DEFAULT 0,
    stt int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_khachhang (
    makh nvarchar(50) NOT NULL DEFAULT '',
    tenkh nvarchar(255) NOT NULL DEFAULT '',
    diachi nvarchar(255) NOT NULL DEFAULT '',
    dienthoai nvarchar(255) NOT NULL DEFAULT '',
    fax nvarchar(255) NOT NULL DEFAULT '',
    email nvarchar(255) NOT NULL DEFAULT '',
    mst nvarchar(255) NOT NULL DEFAULT '',
    stk nvarchar(255) NOT NULL DEFAULT '',
    chutk nvarchar(255) NOT NULL DEFAULT '',
    nganhang nvarchar(255) NOT NULL DEFAULT '',
    macdinh int NOT NULL DEFAULT 0,
    stt int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_nhacungcap (
    mancc nvarchar(50) NOT NULL DEFAULT '',
    tenncc nvarchar(255) NOT NULL DEFAULT '',
    diachi nvarchar(255) NOT NULL DEFAULT '',
    dienthoai nvarchar(255) NOT NULL DEFAULT '',
    fax nvarchar(255) NOT NULL DEFAULT '',
    email nvarchar(255) NOT NULL DEFAULT '',
    mst nvarchar(255) NOT NULL DEFAULT '',
    stk nvarchar(255) NOT NULL DEFAULT '',
    chutk nvarchar(255) NOT NULL DEFAULT '',
    nganhang nvarchar(255) NOT NULL DEFAULT '',
    macdinh int NOT NULL DEFAULT 0,
    stt int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_loaihang (
    maloai nvarchar(50) NOT NULL DEFAULT '',
    tenloai nvarchar(255) NOT NULL DEFAULT '',
    dichvu int NOT NULL DEFAULT 0,
    macdinh int NOT NULL DEFAULT 0,
    stt int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_nhasanxuat (
    manhasx nvarchar(50) NOT NULL DEFAULT '',
    tennhasx nvarchar(255) NOT NULL DEFAULT '',
    macdinh int NOT NULL DEFAULT 0,
    stt int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_nuocsanxuat (
    manuocsx nvarchar(50) NOT NULL DEFAULT '',
    tennuocsx nvarchar(255) NOT NULL DEFAULT '',
    macdinh int NOT NULL DEFAULT 0,
    stt int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_xetai (
    maxe nvarchar(50) NOT NULL DEFAULT '',
    tenxe nvarchar(255) NOT NULL DEFAULT '',
    bienso nvarchar(255) NOT NULL DEFAULT '',
    taitrong float NOT NULL DEFAULT 0,
    macdinh int NOT NULL DEFAULT 0,
    stt int IDENTITY(1,1) NOT NULL
)
GO

-- Các insert ghi 12 giá trị. chiphi, gianhap, dvtle, trongluong chỉ được đọc
-- (frmPhieuNhapTra.NhapLieu đọc gianhap bằng GetString, frmTonDauKy/frmTonHĐauky đọc dvtle,
-- frmChonPhieuXuat cộng trongluong) nên đứng sau, có mặc định; dvtle là đơn vị tính dvt của hàng (cột tính).
CREATE TABLE tbl_mathang (
    mamh nvarchar(50) NOT NULL DEFAULT '',
    tenmh nvarchar(255) NOT NULL DEFAULT '',
    hoatchat nvarchar(255) NOT NULL DEFAULT '',
    dvt nvarchar(50) NOT NULL DEFAULT '',
    giamuavao float NOT NULL DEFAULT 0,
    giabanra float NOT NULL DEFAULT 0,
    bh int NOT NULL DEFAULT 0,
    canhbaosl float NOT NULL DEFAULT 0,
    canhbaohd int NOT NULL DEFAULT 0,
    maloai nvarchar(50) NOT NULL DEFAULT '',
    manhasx nvarchar(50) NOT NULL DEFAULT '',
    manuocsx nvarchar(50) NOT NULL DEFAULT '',
    chiphi float NOT NULL DEFAULT 0,
    gianhap nvarchar(50) NOT NULL DEFAULT '0',
    dvtle AS dvt,
    trongluong float NOT NULL DEFAULT 0,
    stt int IDENTITY(1,1) NOT NULL
)
GO

-- Kho hàng hoá. 7 insert ghi 19 giá trị, frmPhieuNhapTra.Luu ghi thêm giavon (giá trị thứ 20).
CREATE TABLE tbl_tonkho (
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    mamh nvarchar(50) NOT NULL DEFAULT '',
    dongia float NOT NULL DEFAULT 0,
    solo nvarchar(255) NOT NULL DEFAULT '',
    handung nvarchar(50) NOT NULL DEFAULT '',
    tondau float NOT NULL DEFAULT 0,
    giatondau float NOT NULL DEFAULT 0,
    tientondau float NOT NULL DEFAULT 0,
    nhap float NOT NULL DEFAULT 0,
    tiennhap float NOT NULL DEFAULT 0,
    xuat float NOT NULL DEFAULT 0,
    tienxuat float NOT NULL DEFAULT 0,
    toncuoi float NOT NULL DEFAULT 0,
    giatoncuoi float NOT NULL DEFAULT 0,
    tientoncuoi float NOT NULL DEFAULT 0,
    choxuat float NOT NULL DEFAULT 0,
    xuattam float NOT NULL DEFAULT 0,
    tonthucte float NOT NULL DEFAULT 0,
    giavon float NOT NULL DEFAULT 0,
    id int IDENTITY(1,1) NOT NULL
)
GO

-- Kho hoá đơn
CREATE TABLE tbl_tonkhohd (
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    mamh nvarchar(50) NOT NULL DEFAULT '',
    dongia float NOT NULL DEFAULT 0,
    tondau float NOT NULL DEFAULT 0,
    giatondau float NOT NULL DEFAULT 0,
    tientondau float NOT NULL DEFAULT 0,
    nhap float NOT NULL DEFAULT 0,
    tiennhap float NOT NULL DEFAULT 0,
    xuat float NOT NULL DEFAULT 0,
    tienxuat float NOT NULL DEFAULT 0,
    toncuoi float NOT NULL DEFAULT 0,
    giatoncuoi float NOT NULL DEFAULT 0,
    tientoncuoi float NOT NULL DEFAULT 0,
    choxuat float NOT NULL DEFAULT 0,
    xuattam float NOT NULL DEFAULT 0,
    tonthucte float NOT NULL DEFAULT 0,
    id int IDENTITY(1,1) NOT NULL
)
GO

-- Phiếu nhập
CREATE TABLE tbl_phieunhap (
    id int NOT NULL DEFAULT 0,
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    tennguoiban nvarchar(255) NOT NULL DEFAULT '',
    mancc nvarchar(50) NOT NULL DEFAULT '',
    httt nvarchar(50) NOT NULL DEFAULT '',
    tongtien float NOT NULL DEFAULT 0,
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    manv nvarchar(50) NOT NULL DEFAULT '',
    truno int NOT NULL DEFAULT 0,
    duyetxoa int NOT NULL DEFAULT 0,
    duyetsua int NOT NULL DEFAULT 0,
    datra float NOT NULL DEFAULT 0,
    conno float NOT NULL DEFAULT 0,
    ghichu nvarchar(max) NOT NULL DEFAULT '',
    vat float NOT NULL DEFAULT 0,
    tienvat float NOT NULL DEFAULT 0,
    tiencovat float NOT NULL DEFAULT 0,
    manvsell nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE tbl_ctpnhap (
    id int NOT NULL DEFAULT 0,
    mamh nvarchar(50) NOT NULL DEFAULT '',
    dvt nvarchar(50) NOT NULL DEFAULT '',
    solo nvarchar(255) NOT NULL DEFAULT '',
    handung nvarchar(50) NOT NULL DEFAULT '',
    sl float NOT NULL DEFAULT 0,
    dg float NOT NULL DEFAULT 0,
    tt float NOT NULL DEFAULT 0,
    km int NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0
)
GO

-- Phiếu xuất
CREATE TABLE tbl_phieuxuat (
    id int NOT NULL DEFAULT 0,
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    tennguoimua nvarchar(255) NOT NULL DEFAULT '',
    makh nvarchar(50) NOT NULL DEFAULT '',
    httt nvarchar(50) NOT NULL DEFAULT '',
    tongtien float NOT NULL DEFAULT 0,
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    manv nvarchar(50) NOT NULL DEFAULT '',
    xuathuy int NOT NULL DEFAULT 0,
    truno int NOT NULL DEFAULT 0,
    duyetxoa int NOT NULL DEFAULT 0,
    duyetsua int NOT NULL DEFAULT 0,
    datra float NOT NULL DEFAULT 0,
    conno float NOT NULL DEFAULT 0,
    ghichu nvarchar(max) NOT NULL DEFAULT '',
    vat float NOT NULL DEFAULT 0,
    tienvat float NOT NULL DEFAULT 0,
    tiencovat float NOT NULL DEFAULT 0,
    manvsell nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE tbl_ctpxuat (
    id int NOT NULL DEFAULT 0,
    mamh nvarchar(50) NOT NULL DEFAULT '',
    dvt nvarchar(50) NOT NULL DEFAULT '',
    serial nvarchar(max) NOT NULL DEFAULT '',
    sl float NOT NULL DEFAULT 0,
    dg float NOT NULL DEFAULT 0,
    tt float NOT NULL DEFAULT 0,
    dv int NOT NULL DEFAULT 0,
    km int NOT NULL DEFAULT 0,
    idtk int NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0,
    sttid int IDENTITY(1,1) NOT NULL
)
GO

-- Phiếu nhập trả (hàng khách hàng trả lại)
CREATE TABLE tbl_phieunhaptra (
    id int NOT NULL DEFAULT 0,
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    makh nvarchar(50) NOT NULL DEFAULT '',
    tongtien float NOT NULL DEFAULT 0,
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    manv nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE tbl_ctpnhaptra (
    id int NOT NULL DEFAULT 0,
    mamh nvarchar(50) NOT NULL DEFAULT '',
    dvt nvarchar(50) NOT NULL DEFAULT '',
    solo nvarchar(255) NOT NULL DEFAULT '',
    handung nvarchar(50) NOT NULL DEFAULT '',
    chiphi float NOT NULL DEFAULT 0,
    dg float NOT NULL DEFAULT 0,
    sl float NOT NULL DEFAULT 0,
    tt float NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0
)
GO

-- Báo giá
CREATE TABLE tbl_baogia (
    id int NOT NULL DEFAULT 0,
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    makh nvarchar(50) NOT NULL DEFAULT '',
    tongtien float NOT NULL DEFAULT 0,
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    ghichu nvarchar(max) NOT NULL DEFAULT ''
)
GO

CREATE TABLE tbl_ctbaogia (
    id int NOT NULL DEFAULT 0,
    mamh nvarchar(50) NOT NULL DEFAULT '',
    dvt nvarchar(50) NOT NULL DEFAULT '',
    serial nvarchar(max) NOT NULL DEFAULT '',
    sl float NOT NULL DEFAULT 0,
    dg float NOT NULL DEFAULT 0,
    tt float NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0
)
GO

-- Phiếu giao hàng
CREATE TABLE tbl_phieugiaohang (
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    maxe nvarchar(50) NOT NULL DEFAULT '',
    taixe nvarchar(255) NOT NULL DEFAULT '',
    nhanvien1 nvarchar(255) NOT NULL DEFAULT '',
    nhanvien2 nvarchar(255) NOT NULL DEFAULT '',
    tongtien float NOT NULL DEFAULT 0,
    trongluong float NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_ctpgiaohang (
    stt int NOT NULL DEFAULT 0,
    sophieugiaohang nvarchar(50) NOT NULL DEFAULT '',
    idphieuxuat int NOT NULL DEFAULT 0,
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    khachhang nvarchar(255) NOT NULL DEFAULT '',
    diachi nvarchar(255) NOT NULL DEFAULT '',
    dienthoai nvarchar(255) NOT NULL DEFAULT '',
    tongtien float NOT NULL DEFAULT 0,
    tl float NOT NULL DEFAULT 0
)
GO

-- Hoá đơn nhập
CREATE TABLE tbl_hoadonnhap (
    id int NOT NULL DEFAULT 0,
    sohd nvarchar(50) NOT NULL DEFAULT '',
    khhd nvarchar(50) NOT NULL DEFAULT '',
    ngayhd datetime NULL,
    ngaynhap datetime NULL,
    tennguoiban nvarchar(255) NOT NULL DEFAULT '',
    mancc nvarchar(50) NOT NULL DEFAULT '',
    httt nvarchar(50) NOT NULL DEFAULT '',
    vat float NOT NULL DEFAULT 0,
    tienchuav float NOT NULL DEFAULT 0,
    tienv float NOT NULL DEFAULT 0,
    tiencov float NOT NULL DEFAULT 0,
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    manv nvarchar(50) NOT NULL DEFAULT '',
    loai int NOT NULL DEFAULT 0,
    ghichu nvarchar(max) NOT NULL DEFAULT ''
)
GO

CREATE TABLE tbl_cthdnhap (
    id int NOT NULL DEFAULT 0,
    mamh nvarchar(50) NOT NULL DEFAULT '',
    dvt nvarchar(50) NOT NULL DEFAULT '',
    sl float NOT NULL DEFAULT 0,
    dg float NOT NULL DEFAULT 0,
    tt float NOT NULL DEFAULT 0,
    km int NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0
)
GO

-- Hoá đơn xuất. Insert ghi 16 giá trị; ngayph, sophieu chỉ được đọc (frmNoKhachHang.LoadDanhSach/.LoadCTTP).
CREATE TABLE tbl_hoadonxuat (
    id int NOT NULL DEFAULT 0,
    sohd nvarchar(50) NOT NULL DEFAULT '',
    khhd nvarchar(50) NOT NULL DEFAULT '',
    ngayhd datetime NULL,
    tennguoimua nvarchar(255) NOT NULL DEFAULT '',
    makh nvarchar(50) NOT NULL DEFAULT '',
    httt nvarchar(50) NOT NULL DEFAULT '',
    vat float NOT NULL DEFAULT 0,
    tienchuav float NOT NULL DEFAULT 0,
    tienv float NOT NULL DEFAULT 0,
    tiencov float NOT NULL DEFAULT 0,
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    manv nvarchar(50) NOT NULL DEFAULT '',
    xoa int NOT NULL DEFAULT 0,
    ghichu nvarchar(max) NOT NULL DEFAULT '',
    ngayph datetime NULL,
    sophieu nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE tbl_cthdxuat (
    id int NOT NULL DEFAULT 0,
    mamh nvarchar(50) NOT NULL DEFAULT '',
    dvt nvarchar(50) NOT NULL DEFAULT '',
    sl float NOT NULL DEFAULT 0,
    dg float NOT NULL DEFAULT 0,
    tt float NOT NULL DEFAULT 0,
    dv int NOT NULL DEFAULT 0,
    km int NOT NULL DEFAULT 0,
    idtk int NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0,
    sttid int IDENTITY(1,1) NOT NULL
)
GO

-- Hoá đơn điện tử. Insert ghi 19 giá trị; sophieu chỉ được đọc (frmNoKhachHang.LoadCTTP).
CREATE TABLE tbl_hoadondientu (
    id int NOT NULL DEFAULT 0,
    sohd nvarchar(50) NOT NULL DEFAULT '',
    khhd nvarchar(50) NOT NULL DEFAULT '',
    ngayhd datetime NULL,
    ngayph datetime NULL,
    tennguoimua nvarchar(255) NOT NULL DEFAULT '',
    makh nvarchar(50) NOT NULL DEFAULT '',
    httt nvarchar(50) NOT NULL DEFAULT '',
    vat float NOT NULL DEFAULT 0,
    tienchuav float NOT NULL DEFAULT 0,
    tienv float NOT NULL DEFAULT 0,
    tiencov float NOT NULL DEFAULT 0,
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    manv nvarchar(50) NOT NULL DEFAULT '',
    thanhtoan int NOT NULL DEFAULT 0,
    phathanh int NOT NULL DEFAULT 0,
    xoa int NOT NULL DEFAULT 0,
    ghichu nvarchar(max) NOT NULL DEFAULT '',
    sophieu nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE tbl_cthddientu (
    id int NOT NULL DEFAULT 0,
    mamh nvarchar(50) NOT NULL DEFAULT '',
    dvt nvarchar(50) NOT NULL DEFAULT '',
    sl float NOT NULL DEFAULT 0,
    dg float NOT NULL DEFAULT 0,
    tt float NOT NULL DEFAULT 0,
    dv int NOT NULL DEFAULT 0,
    km int NOT NULL DEFAULT 0,
    idtk int NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0,
    sttid int IDENTITY(1,1) NOT NULL
)
GO

-- Phiếu thu, phiếu chi
CREATE TABLE tbl_phieuthu (
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    makh nvarchar(50) NOT NULL DEFAULT '',
    noidung nvarchar(max) NOT NULL DEFAULT '',
    sotien float NOT NULL DEFAULT 0,
    soctgoc int NOT NULL DEFAULT 0,
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    truno int NOT NULL DEFAULT 0,
    manv nvarchar(50) NOT NULL DEFAULT '',
    idphieuxuat nvarchar(max) NOT NULL DEFAULT '',
    tiengui int NOT NULL DEFAULT 0,
    duyetxoa int NOT NULL DEFAULT 0,
    duyetsua int NOT NULL DEFAULT 0,
    thukhac int NOT NULL DEFAULT 0,
    strtien nvarchar(max) NOT NULL DEFAULT '',
    stt int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_phieuchi (
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    mancc nvarchar(50) NOT NULL DEFAULT '',
    noidung nvarchar(max) NOT NULL DEFAULT '',
    sotien float NOT NULL DEFAULT 0,
    soctgoc int NOT NULL DEFAULT 0,
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    truno int NOT NULL DEFAULT 0,
    manv nvarchar(50) NOT NULL DEFAULT '',
    idphieunhap nvarchar(max) NOT NULL DEFAULT '',
    tiengui int NOT NULL DEFAULT 0,
    duyetxoa int NOT NULL DEFAULT 0,
    duyetsua int NOT NULL DEFAULT 0,
    chikhac int NOT NULL DEFAULT 0,
    strtien nvarchar(max) NOT NULL DEFAULT '',
    stt int IDENTITY(1,1) NOT NULL
)
GO

-- Duyệt xoá/sửa phiếu
CREATE TABLE tbl_duyetphieunhap (
    idphieu int NOT NULL DEFAULT 0,
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    sotien float NOT NULL DEFAULT 0,
    ngaygui datetime NULL,
    noidungyeucau nvarchar(max) NOT NULL DEFAULT '',
    yeucau int NOT NULL DEFAULT 0,
    duyet int NOT NULL DEFAULT 0,
    id int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_duyetphieuxuat (
    idphieu int NOT NULL DEFAULT 0,
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    sotien float NOT NULL DEFAULT 0,
    ngaygui datetime NULL,
    noidungyeucau nvarchar(max) NOT NULL DEFAULT '',
    yeucau int NOT NULL DEFAULT 0,
    duyet int NOT NULL DEFAULT 0,
    id int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_duyetphieuthu (
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    sotien float NOT NULL DEFAULT 0,
    ngaygui datetime NULL,
    noidungyeucau nvarchar(max) NOT NULL DEFAULT '',
    yeucau int NOT NULL DEFAULT 0,
    duyet int NOT NULL DEFAULT 0,
    id int IDENTITY(1,1) NOT NULL
)
GO

CREATE TABLE tbl_duyetphieuchi (
    sophieu nvarchar(50) NOT NULL DEFAULT '',
    ngaylap datetime NULL,
    sotien float NOT NULL DEFAULT 0,
    ngaygui datetime NULL,
    noidungyeucau nvarchar(max) NOT NULL DEFAULT '',
    yeucau int NOT NULL DEFAULT 0,
    duyet int NOT NULL DEFAULT 0,
    id int IDENTITY(1,1) NOT NULL
)
GO

-- Công nợ
CREATE TABLE tbl_congnoban (
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    makh nvarchar(50) NOT NULL DEFAULT '',
    dauky float NOT NULL DEFAULT 0,
    psno float NOT NULL DEFAULT 0,
    psco float NOT NULL DEFAULT 0,
    cuoiky float NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_ctcnban (
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    ngayps datetime NULL,
    psno float NOT NULL DEFAULT 0,
    psco float NOT NULL DEFAULT 0,
    makh nvarchar(50) NOT NULL DEFAULT '',
    stt int NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_congnomua (
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    mancc nvarchar(50) NOT NULL DEFAULT '',
    dauky float NOT NULL DEFAULT 0,
    psno float NOT NULL DEFAULT 0,
    psco float NOT NULL DEFAULT 0,
    cuoiky float NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_ctcnmua (
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    ngayps datetime NULL,
    psno float NOT NULL DEFAULT 0,
    psco float NOT NULL DEFAULT 0,
    mancc nvarchar(50) NOT NULL DEFAULT '',
    stt int NOT NULL DEFAULT 0
)
GO

-- Sổ quỹ tiền mặt (tiengui = 0 tiền mặt, 1 tiền gửi)
CREATE TABLE tbl_soquytienmat (
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    dauky float NOT NULL DEFAULT 0,
    thu float NOT NULL DEFAULT 0,
    chi float NOT NULL DEFAULT 0,
    cuoiky float NOT NULL DEFAULT 0,
    tiengui int NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_ctsoquy (
    thang int NOT NULL DEFAULT 0,
    nam int NOT NULL DEFAULT 0,
    ngayps datetime NULL,
    thu float NOT NULL DEFAULT 0,
    chi float NOT NULL DEFAULT 0,
    stt int NOT NULL DEFAULT 0
)
GO

-- Bảng tạm cho báo cáo: chương trình xoá hết rồi ghi lại từ lưới, báo cáo đọc theo tên cột.
CREATE TABLE tbl_incongno (
    [Mã số] nvarchar(50) NOT NULL DEFAULT '',
    [Tên nhà cung cấp] nvarchar(255) NOT NULL DEFAULT '',
    [Địa chỉ] nvarchar(255) NOT NULL DEFAULT '',
    [Điện thoại] nvarchar(255) NOT NULL DEFAULT '',
    [Đầu kỳ] float NOT NULL DEFAULT 0,
    [Phát sinh nợ] float NOT NULL DEFAULT 0,
    [Phát sinh có] float NOT NULL DEFAULT 0,
    [Cuối kỳ] float NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_inctcongno (
    [Ngày phát sinh] datetime NULL,
    [Phát sinh nợ] float NOT NULL DEFAULT 0,
    [Phát sinh có] float NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_insoquy (
    ngay datetime NULL,
    sohieu nvarchar(255) NOT NULL DEFAULT '',
    diengiai nvarchar(max) NOT NULL DEFAULT '',
    thu float NOT NULL DEFAULT 0,
    chi float NOT NULL DEFAULT 0,
    ton float NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_inthekho (
    ngay datetime NULL,
    nhap float NOT NULL DEFAULT 0,
    xuat float NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_inketquakinhdoanh (
    mamh nvarchar(50) NOT NULL DEFAULT '',
    tenmh nvarchar(255) NOT NULL DEFAULT '',
    dvt nvarchar(50) NOT NULL DEFAULT '',
    solo nvarchar(255) NOT NULL DEFAULT '',
    handung nvarchar(50) NOT NULL DEFAULT '',
    giavon float NOT NULL DEFAULT 0,
    tienvon float NOT NULL DEFAULT 0,
    slxuat float NOT NULL DEFAULT 0,
    doanhthu float NOT NULL DEFAULT 0,
    lailo float NOT NULL DEFAULT 0,
    dv int NOT NULL DEFAULT 0,
    km int NOT NULL DEFAULT 0,
    idkho int NOT NULL DEFAULT 0
)
GO
