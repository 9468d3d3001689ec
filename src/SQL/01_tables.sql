-- Tables of the catalogue module and the seed data its screens need (MariaDB, database dbo).
-- Names come in pairs _V (Vietnamese) / _E (English); columns no screen fills are nullable.
SET NAMES utf8mb4;

CREATE TABLE S00T_BoPhan (MaBoPhan VARCHAR(50) NOT NULL PRIMARY KEY, TenBoPhan_V VARCHAR(255), TenBoPhan_E VARCHAR(255)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_ChiPhi (MaPhi VARCHAR(50) NOT NULL PRIMARY KEY, TenPhi_V VARCHAR(255), TenPhi_E VARCHAR(255)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_NhomHangCha (MaNhomCha VARCHAR(50) NOT NULL PRIMARY KEY, TenNhomCha_V VARCHAR(255), TenNhomCha_E VARCHAR(255),
  STTu INT
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- No TenNhomCha here: S00F_NhomHang's query adds it from S00T_NhomHangCha.
CREATE TABLE S00T_NhomHang (MaNhom VARCHAR(50) NOT NULL PRIMARY KEY, TenNhom_V VARCHAR(255), TenNhom_E VARCHAR(255),
  MaNhomCha VARCHAR(50), STTu INT, MayIn VARCHAR(255)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_NhomKH (MaNhom VARCHAR(50) NOT NULL PRIMARY KEY, TenNhom_V VARCHAR(255), TenNhom_E VARCHAR(255)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_DMKho (MaKho VARCHAR(50) NOT NULL PRIMARY KEY, TenKho_V VARCHAR(255), TenKho_E VARCHAR(255), KhoMacDinh BOOLEAN
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_KhuVuc (MaKV VARCHAR(50) NOT NULL PRIMARY KEY, TenKV_V VARCHAR(255), TenKV_E VARCHAR(255), STTu INT,
  SuDung BOOLEAN, MayIn VARCHAR(255)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_ThueSuat (MaThue VARCHAR(50) NOT NULL PRIMARY KEY, TenThue_V VARCHAR(255), TenThue_E VARCHAR(255),
  ThueSuat DECIMAL(18,4)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_TyGia (MaTyGia VARCHAR(50) NOT NULL PRIMARY KEY, TenTyGia VARCHAR(255), TyGia DECIMAL(18,4), STTu INT
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_ThoiDiem (MaThoiDiem VARCHAR(50) NOT NULL PRIMARY KEY, TenThoiDiem_V VARCHAR(255), TenThoiDiem_E VARCHAR(255),
  GioBD INT, PhutBD INT
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Fixed rows (the screen only edits names): Ma is also the kind, TM cash and NH bank.
CREATE TABLE S00T_HinhThucTT (Ma VARCHAR(50) NOT NULL PRIMARY KEY, Ten_V VARCHAR(255), Ten_E VARCHAR(255)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_LienKetBG (MaKV VARCHAR(50) NOT NULL, MaThoiDiem VARCHAR(50) NOT NULL, MaBG VARCHAR(50),
  PRIMARY KEY (MaKV, MaThoiDiem)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_DMBangGia (MaBG VARCHAR(50) NOT NULL PRIMARY KEY, TenBG_V VARCHAR(255), TenBG_E VARCHAR(255)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- One DOUBLE price column per MaBG of S00T_DMBangGia is added by CF00S_CreatePriceList.
CREATE TABLE S00T_BangGia (MaHang VARCHAR(50) NOT NULL PRIMARY KEY
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Hours and minutes are kept as the combos' string codes, which LoadData selects by SelectedValue.
CREATE TABLE S00T_ChuongTrinhGioVang (Ma VARCHAR(50) NOT NULL PRIMARY KEY, TuNgay DATETIME, DenNgay DATETIME,
  GioBatDau VARCHAR(2), PhutBatDau VARCHAR(2), GioKetThuc VARCHAR(2), PhutKetThuc VARCHAR(2), SoPhutSom INT, SoPhutTre INT, SuDung BOOLEAN,
  MaBG VARCHAR(50), Thu02 BOOLEAN, Thu03 BOOLEAN, Thu04 BOOLEAN, Thu05 BOOLEAN, Thu06 BOOLEAN, Thu07 BOOLEAN,
  ChuNhat BOOLEAN
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- LoaiHH: 0 thành phẩm, 1 hàng hoá, 2 nguyên vật liệu.
CREATE TABLE S00T_HangHoa (MaHang VARCHAR(50) NOT NULL PRIMARY KEY, MaHang2 VARCHAR(50), TenHang_V VARCHAR(255),
  TenHang_E VARCHAR(255), DVT VARCHAR(50), NhomHang VARCHAR(50), CachTinhGiaVon VARCHAR(50), NgayTao DATETIME,
  SuDung BOOLEAN, TinhTonKho BOOLEAN, HienThi BOOLEAN, STTu INT, LoaiHH INT NOT NULL
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_HangHoa_GoiMonNhanh (MaHang VARCHAR(50) NOT NULL, MaMon VARCHAR(50) NOT NULL, SoLuong DECIMAL(18,4),
  PRIMARY KEY (MaHang, MaMon)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- LoaiKH is a bit sum: 1 staff, 2 supplier, 4 customer.
CREATE TABLE S00T_KhachHang (MaKH VARCHAR(50) NOT NULL PRIMARY KEY, TenKH_V VARCHAR(255), TenKH_E VARCHAR(255),
  DiaChi VARCHAR(255), DienThoai VARCHAR(50), Fax VARCHAR(50), Email VARCHAR(255), MST VARCHAR(50), MoTa VARCHAR(1000),
  NhomKH VARCHAR(50), MaBoPhan VARCHAR(50), NgayTao DATETIME, SinhNhat DATETIME, SuDung BOOLEAN,
  ChiTieuDoanhSo DECIMAL(18,4), LoaiKH INT NOT NULL
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_TheVip (MaThe VARCHAR(50) NOT NULL PRIMARY KEY, TenThe VARCHAR(255), TenChuThe VARCHAR(255),
  DienThoai VARCHAR(50), DiaChi VARCHAR(255), MoTa VARCHAR(1000), NgayTao DATETIME, SinhNhat DATETIME, TuNgay DATETIME,
  DenNgay DATETIME, ChietKhau DECIMAL(18,4), SuDung BOOLEAN
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_Ban (MaKV VARCHAR(50) NOT NULL, MaBan VARCHAR(50) NOT NULL, PRIMARY KEY (MaKV, MaBan)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_DKTonKho (ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, MaHang VARCHAR(50), MaKho VARCHAR(50),
  NgayNhap DATETIME, SoLuong DECIMAL(18,4), ThanhTien DECIMAL(18,4), Mota VARCHAR(1000), Nam INT
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_DKCongNoCT (ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, LoaiCN VARCHAR(50), MaCT VARCHAR(50),
  MaKH VARCHAR(50), NgayNhap DATETIME, SoTien DECIMAL(18,4), Mota VARCHAR(1000), Nam INT
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_DKTien (ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, MaHTTToan VARCHAR(50), GiaTri DECIMAL(18,4),
  NgayNhap DATETIME, Mota VARCHAR(1000), Nam INT
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Hourly prices: one row per time slot of S00T_ThoiDiem (created by the procedures that read them).
CREATE TABLE S00T_ThietLapTienGioNgayThuong (MaThoiDiem VARCHAR(50) NOT NULL PRIMARY KEY, GiaBan DECIMAL(18,4),
  SuDung BOOLEAN
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_ThietLapTienGioNgayLe_CuoiTuan (MaThoiDiem VARCHAR(50) NOT NULL PRIMARY KEY, GiaBan DECIMAL(18,4),
  SuDung BOOLEAN, ThuBay BOOLEAN, ChuNhat BOOLEAN, NgayLe BOOLEAN
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_ThietLapNgayLe (NgayLe DATETIME(6) NOT NULL PRIMARY KEY, GhiChu VARCHAR(255)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Settings read by S00S_GetThamSoHeThong and S00F_KiemTraTinhTienGio(), and the company for Company_Info.
CREATE TABLE S00T_ThamSoHeThong (MaThamSo VARCHAR(50) NOT NULL PRIMARY KEY, GiaTri VARCHAR(255), MoTa VARCHAR(255)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE S00T_CongTy (ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, CompanyName VARCHAR(255), CompanyAddress VARCHAR(255),
  Tel VARCHAR(50)
) DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

INSERT INTO S00T_HinhThucTT (Ma, Ten_V, Ten_E) VALUES ('TM', 'Tiền mặt', 'Cash'), ('NH', 'Ngân hàng', 'Bank');

INSERT INTO S00T_ThamSoHeThong (MaThamSo, GiaTri, MoTa) VALUES
  ('FormatDate', 'dd/MM/yyyy', 'Định dạng ngày'),
  ('FormatNumExcel', '#,##0.##', 'Định dạng số khi xuất Excel'),
  ('FormatNumReport', '#,##0.##', 'Định dạng số trên báo cáo'),
  ('TinhTienGio', '0', 'Tính tiền giờ (1 có, 0 không)');

INSERT INTO S00T_CongTy (CompanyName, CompanyAddress, Tel) VALUES ('Tên công ty', 'Địa chỉ công ty', '');
