-- The Code/Name lists and VIP-card checks that S00C_DanhMuc calls. Name is in the language lang:
-- 'v' Vietnamese, anything else English. Goods kinds LoaiHH: 0 thành phẩm, 1 hàng hoá, 2 nguyên vật liệu;
-- partner kind bits LoaiKH: 4 customer, 2 supplier, 1 staff.
CREATE OR REPLACE PROCEDURE S00S_GetCodeName_NhomHang(IN lang VARCHAR(10))
  SELECT MaNhom AS Code, IF(lang = 'v', TenNhom_V, TenNhom_E) AS Name FROM S00T_NhomHang ORDER BY STTu, MaNhom;

CREATE OR REPLACE PROCEDURE S00S_GetCodeName_NhomHangCha(IN lang VARCHAR(10))
  SELECT MaNhomCha AS Code, IF(lang = 'v', TenNhomCha_V, TenNhomCha_E) AS Name FROM S00T_NhomHangCha ORDER BY STTu, MaNhomCha;

CREATE OR REPLACE PROCEDURE SYS_GetCodeName_PPTinhGiaVon(IN lang VARCHAR(10))
  SELECT 'TB' AS Code, IF(lang = 'v', 'Bình quân', 'Average') AS Name
  UNION ALL SELECT 'NTXT', IF(lang = 'v', 'Nhập trước xuất trước', 'First in, first out');

CREATE OR REPLACE PROCEDURE S00S_GetCodeNhame_ThueSuat(IN lang VARCHAR(10))
  SELECT MaThue AS Code, IF(lang = 'v', TenThue_V, TenThue_E) AS Name FROM S00T_ThueSuat ORDER BY MaThue;

CREATE OR REPLACE PROCEDURE S00S_GetCodeName_TyGia()
  SELECT MaTyGia AS Code, TenTyGia AS Name FROM S00T_TyGia ORDER BY STTu, MaTyGia;

CREATE OR REPLACE PROCEDURE S00S_GetCodeNhame_NhomKH(IN lang VARCHAR(10))
  SELECT MaNhom AS Code, IF(lang = 'v', TenNhom_V, TenNhom_E) AS Name FROM S00T_NhomKH ORDER BY MaNhom;

CREATE OR REPLACE PROCEDURE S00S_GetCodeNhame_ChiPhi(IN lang VARCHAR(10))
  SELECT MaPhi AS Code, IF(lang = 'v', TenPhi_V, TenPhi_E) AS Name FROM S00T_ChiPhi ORDER BY MaPhi;

CREATE OR REPLACE PROCEDURE S00S_GetCodeNhame_BoPhan(IN lang VARCHAR(10))
  SELECT MaBoPhan AS Code, IF(lang = 'v', TenBoPhan_V, TenBoPhan_E) AS Name FROM S00T_BoPhan ORDER BY MaBoPhan;

CREATE OR REPLACE PROCEDURE S00S_GetCodeNhame_KhoHang(IN lang VARCHAR(10))
  SELECT MaKho AS Code, IF(lang = 'v', TenKho_V, TenKho_E) AS Name FROM S00T_DMKho ORDER BY MaKho;

CREATE OR REPLACE PROCEDURE S00S_GetCodeName_KhoMacDinh(IN lang VARCHAR(10))
  SELECT MaKho AS Code, IF(lang = 'v', TenKho_V, TenKho_E) AS Name FROM S00T_DMKho WHERE KhoMacDinh = 1 ORDER BY MaKho;

CREATE OR REPLACE PROCEDURE S00S_GetCodeName_KhuVuc(IN lang VARCHAR(10))
  SELECT MaKV AS Code, IF(lang = 'v', TenKV_V, TenKV_E) AS Name FROM S00T_KhuVuc ORDER BY STTu, MaKV;

CREATE OR REPLACE PROCEDURE S00S_GetCodeName_BangGia(IN lang VARCHAR(10))
  SELECT MaBG AS Code, IF(lang = 'v', TenBG_V, TenBG_E) AS Name FROM S00T_DMBangGia ORDER BY MaBG;

-- Ma is also the kind (TM cash, NH bank); Loai '' lists all.
CREATE OR REPLACE PROCEDURE S00S_GetCodeName_HinhThucTT(IN lang VARCHAR(10), IN Loai VARCHAR(10))
  SELECT Ma AS Code, IF(lang = 'v', Ten_V, Ten_E) AS Name FROM S00T_HinhThucTT
  WHERE IFNULL(Loai, '') = '' OR Ma = Loai ORDER BY Ma;

-- Goods: all, then by kind.
CREATE OR REPLACE PROCEDURE S00S_GetCodeName_HangHoa(IN lang VARCHAR(10))
  SELECT MaHang AS Code, IF(lang = 'v', TenHang_V, TenHang_E) AS Name FROM S00T_HangHoa ORDER BY MaHang;

CREATE OR REPLACE PROCEDURE S00S_GetCodeName_Mon(IN lang VARCHAR(10))
  SELECT MaHang AS Code, IF(lang = 'v', TenHang_V, TenHang_E) AS Name FROM S00T_HangHoa WHERE LoaiHH = 0 ORDER BY MaHang;

CREATE OR REPLACE PROCEDURE S00S_GetCodeName_NVL(IN lang VARCHAR(10))
  SELECT MaHang AS Code, IF(lang = 'v', TenHang_V, TenHang_E) AS Name FROM S00T_HangHoa WHERE LoaiHH = 2 ORDER BY MaHang;

CREATE OR REPLACE PROCEDURE S00S_GetCodeName_HangHoa_ThanhPham(IN lang VARCHAR(10))
  SELECT MaHang AS Code, IF(lang = 'v', TenHang_V, TenHang_E) AS Name FROM S00T_HangHoa WHERE LoaiHH IN (0, 1) ORDER BY MaHang;

-- Hàng hoá and nguyên vật liệu: the kinds that hold stock (S00F_DKTonKho's opening stock).
CREATE OR REPLACE PROCEDURE S00S_GetCodeName_HangHoa_NVL(IN lang VARCHAR(10))
  SELECT MaHang AS Code, IF(lang = 'v', TenHang_V, TenHang_E) AS Name FROM S00T_HangHoa WHERE LoaiHH IN (1, 2) ORDER BY MaHang;

-- Partners: all, then by kind bit.
CREATE OR REPLACE PROCEDURE S00S_GetCodeNhame_DoiTuong(IN lang VARCHAR(10))
  SELECT MaKH AS Code, IF(lang = 'v', TenKH_V, TenKH_E) AS Name FROM S00T_KhachHang ORDER BY MaKH;

CREATE OR REPLACE PROCEDURE S00S_GetCodeNhame_KhachHang(IN lang VARCHAR(10))
  SELECT MaKH AS Code, IF(lang = 'v', TenKH_V, TenKH_E) AS Name FROM S00T_KhachHang WHERE LoaiKH & 4 <> 0 ORDER BY MaKH;

CREATE OR REPLACE PROCEDURE S00S_GetCodeNhame_NhaCungCap(IN lang VARCHAR(10))
  SELECT MaKH AS Code, IF(lang = 'v', TenKH_V, TenKH_E) AS Name FROM S00T_KhachHang WHERE LoaiKH & 2 <> 0 ORDER BY MaKH;

CREATE OR REPLACE PROCEDURE S00S_GetCodeNhame_NhanVien(IN lang VARCHAR(10))
  SELECT MaKH AS Code, IF(lang = 'v', TenKH_V, TenKH_E) AS Name FROM S00T_KhachHang WHERE LoaiKH & 1 <> 0 ORDER BY MaKH;

-- Fixed lists that no screen edits. PhaiThu is the receivable kind (S00F_DKCongNoCT lists customers for it).
CREATE OR REPLACE PROCEDURE S00S_GetCodeName_LoaiCN(IN lang VARCHAR(10))
  SELECT 'PhaiThu' AS Code, IF(lang = 'v', 'Phải thu', 'Receivable') AS Name
  UNION ALL SELECT 'PhaiTra', IF(lang = 'v', 'Phải trả', 'Payable');

-- Receipt (Thu) and payment (Chi) voucher kinds; Nhom NULL or '' lists both.
CREATE OR REPLACE PROCEDURE S00S_GetCodeName_LoaiPhieuTC(IN lang VARCHAR(10), IN Nhom VARCHAR(10))
  SELECT t.Code, IF(lang = 'v', t.Ten_V, t.Ten_E) AS Name FROM (
    SELECT 'Thu' AS Nhom, 'PT_KH' AS Code, 'Thu tiền khách hàng' AS Ten_V, 'Receipt from customer' AS Ten_E
    UNION ALL SELECT 'Thu', 'PT_KHAC', 'Thu khác', 'Other receipt'
    UNION ALL SELECT 'Chi', 'PC_NCC', 'Trả tiền nhà cung cấp', 'Payment to supplier'
    UNION ALL SELECT 'Chi', 'PC_CP', 'Chi phí', 'Expense'
    UNION ALL SELECT 'Chi', 'PC_KHAC', 'Chi khác', 'Other payment') t
  WHERE IFNULL(Nhom, '') = '' OR t.Nhom = Nhom;

-- Document kinds of a group.
CREATE OR REPLACE PROCEDURE S00S_GetCodeName_LoaiChungTu(IN Nhom VARCHAR(50), IN lang VARCHAR(10))
  SELECT t.Code, IF(lang = 'v', t.Ten_V, t.Ten_E) AS Name FROM (
    SELECT 'Thu' AS Nhom, 'PT' AS Code, 'Phiếu thu' AS Ten_V, 'Receipt voucher' AS Ten_E
    UNION ALL SELECT 'Chi', 'PC', 'Phiếu chi', 'Payment voucher'
    UNION ALL SELECT 'Kho', 'PN', 'Phiếu nhập kho', 'Goods receipt'
    UNION ALL SELECT 'Kho', 'PX', 'Phiếu xuất kho', 'Goods issue'
    UNION ALL SELECT 'Ban', 'HD', 'Hoá đơn bán hàng', 'Sales invoice'
    UNION ALL SELECT 'CongNo', 'CongNoDK', 'Công nợ đầu kỳ', 'Opening debt') t
  WHERE t.Nhom = Nhom;

-- VIP cards: no row for an unknown card.
CREATE OR REPLACE PROCEDURE S00S_LayChietKhau_TheVip(IN MaThe VARCHAR(50))
  SELECT t.ChietKhau FROM S00T_TheVip t WHERE t.MaThe = MaThe;

CREATE OR REPLACE PROCEDURE S00S_KiemTra_TheVip(IN MaThe VARCHAR(50))
  SELECT IF(t.SuDung = 1 AND CURDATE() BETWEEN DATE(t.TuNgay) AND DATE(t.DenNgay), 1, 0) AS KiemTra
  FROM S00T_TheVip t WHERE t.MaThe = MaThe;
