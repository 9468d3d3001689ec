-- Procedures and the function that the screens and S00M_DanhMuc call themselves (MariaDB).
-- Parameters are named as the callers name them; lang 'v' gives Vietnamese names, anything else English.
-- Columns are qualified with an alias because a parameter hides a column of the same name.
SET NAMES utf8mb4;
DELIMITER $$

CREATE OR REPLACE FUNCTION S00F_KiemTraTinhTienGio() RETURNS INT READS SQL DATA
BEGIN
  RETURN IFNULL((SELECT CAST(t.GiaTri AS SIGNED) FROM S00T_ThamSoHeThong t WHERE t.MaThamSo = 'TinhTienGio'), 0);
END$$

CREATE OR REPLACE PROCEDURE S00S_GetThamSoHeThong(IN MaThamSo VARCHAR(50))
BEGIN
  SELECT t.GiaTri FROM S00T_ThamSoHeThong t WHERE t.MaThamSo = MaThamSo;
END$$

CREATE OR REPLACE PROCEDURE Company_Info()
BEGIN
  SELECT c.CompanyName, c.CompanyAddress, c.Tel FROM S00T_CongTy c ORDER BY c.ID LIMIT 1;
END$$

-- Goods list of S00F_BK_HangHoa: the grid groups on column 1 (NhomHang), shows its tree in column 3
-- (TenHang) and sums column 11 (Num). LoaiHH is a list such as '0|2|'; empty texts match anything.
CREATE OR REPLACE PROCEDURE S00S_GetList_HangHoa(IN MaHang VARCHAR(50), IN TenHang VARCHAR(255), IN NhomHang VARCHAR(50),
  IN LoaiHH VARCHAR(50), IN TuNgay VARCHAR(20), IN DenNgay VARCHAR(20), IN SuDung BOOLEAN, IN lang VARCHAR(10), IN Type INT)
BEGIN
  SELECT h.NhomHang, h.MaHang, IF(lang = 'v', h.TenHang_V, h.TenHang_E) AS TenHang, h.DVT, h.MaHang2,
    IF(lang = 'v', n.TenNhom_V, n.TenNhom_E) AS TenNhom,
    CASE h.LoaiHH WHEN 0 THEN IF(lang = 'v', 'Thành phẩm', 'Finished goods') WHEN 1 THEN IF(lang = 'v', 'Hàng hoá', 'Goods')
      ELSE IF(lang = 'v', 'Nguyên vật liệu', 'Raw materials') END AS TenLoaiHH,
    h.CachTinhGiaVon, h.NgayTao, h.SuDung, 1 AS Num
  FROM S00T_HangHoa h LEFT JOIN S00T_NhomHang n ON n.MaNhom = h.NhomHang
  WHERE (MaHang = '' OR h.MaHang LIKE CONCAT('%', MaHang, '%'))
    AND (TenHang = '' OR IF(lang = 'v', h.TenHang_V, h.TenHang_E) LIKE CONCAT('%', TenHang, '%'))
    AND (NhomHang = '' OR h.NhomHang = NhomHang)
    AND (LoaiHH = '' OR LOCATE(CONCAT('|', h.LoaiHH, '|'), CONCAT('|', LoaiHH)) > 0)
    AND (TuNgay = '' OR DATE(h.NgayTao) >= CAST(TuNgay AS DATE))
    AND (DenNgay = '' OR DATE(h.NgayTao) <= CAST(DenNgay AS DATE))
    AND h.SuDung = SuDung
  ORDER BY n.STTu, h.NhomHang, h.STTu, h.MaHang;
END$$

-- Partner list of S00F_BK_KhachHang. LoaiKH is a bit sum (1 staff, 2 supplier, 4 customer); 0 matches any.
CREATE OR REPLACE PROCEDURE S00S_GetList_KhachHang(IN TuNgay VARCHAR(20), IN DenNgay VARCHAR(20), IN MaKH VARCHAR(50),
  IN TenKH VARCHAR(255), IN NhomKH VARCHAR(50), IN LoaiKH INT, IN SuDung BOOLEAN, IN lang VARCHAR(10), IN Type INT)
BEGIN
  SELECT k.MaKH, k.TenKH_V, k.TenKH_E, IF(lang = 'v', n.TenNhom_V, n.TenNhom_E) AS TenNhom, k.DiaChi, k.DienThoai, k.Fax,
    k.Email, k.MST, IF(lang = 'v', b.TenBoPhan_V, b.TenBoPhan_E) AS TenBoPhan, k.NgayTao, k.SinhNhat, k.ChiTieuDoanhSo,
    k.SuDung, k.MoTa
  FROM S00T_KhachHang k LEFT JOIN S00T_NhomKH n ON n.MaNhom = k.NhomKH LEFT JOIN S00T_BoPhan b ON b.MaBoPhan = k.MaBoPhan
  WHERE (MaKH = '' OR k.MaKH LIKE CONCAT('%', MaKH, '%'))
    AND (TenKH = '' OR IF(lang = 'v', k.TenKH_V, k.TenKH_E) LIKE CONCAT('%', TenKH, '%'))
    AND (NhomKH = '' OR k.NhomKH = NhomKH)
    AND (LoaiKH = 0 OR (k.LoaiKH & LoaiKH) <> 0)
    AND (TuNgay = '' OR DATE(k.NgayTao) >= CAST(TuNgay AS DATE))
    AND (DenNgay = '' OR DATE(k.NgayTao) <= CAST(DenNgay AS DATE))
    AND k.SuDung = SuDung
  ORDER BY k.MaKH;
END$$

-- Tables of every area (saved back through SELECT * FROM S00T_Ban), in the areas' display order.
CREATE OR REPLACE PROCEDURE S00S_GetData_Ban(IN lang VARCHAR(10))
BEGIN
  SELECT b.MaKV, b.MaBan, IF(lang = 'v', k.TenKV_V, k.TenKV_E) AS TenKV
  FROM S00T_Ban b LEFT JOIN S00T_KhuVuc k ON k.MaKV = b.MaKV
  ORDER BY k.STTu, b.MaKV, b.MaBan;
END$$

-- Adds a DOUBLE column to S00T_BangGia for each price list code that has none (a name, not a value).
CREATE OR REPLACE PROCEDURE CF00S_CreatePriceList()
BEGIN
  DECLARE done INT DEFAULT 0;
  DECLARE ma VARCHAR(50);
  DECLARE cur CURSOR FOR SELECT d.MaBG FROM S00T_DMBangGia d WHERE NOT EXISTS (SELECT 1 FROM information_schema.COLUMNS c
    WHERE c.TABLE_SCHEMA = DATABASE() AND c.TABLE_NAME = 'S00T_BangGia' AND c.COLUMN_NAME = d.MaBG);
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
  OPEN cur;
  l: LOOP
    FETCH cur INTO ma;
    IF done THEN LEAVE l; END IF;
    SET @sql = CONCAT('ALTER TABLE S00T_BangGia ADD COLUMN `', REPLACE(ma, '`', '``'), '` DOUBLE NULL');
    PREPARE st FROM @sql;
    EXECUTE st;
    DEALLOCATE PREPARE st;
  END LOOP;
  CLOSE cur;
END$$

-- Price grid of S00F_BangGia: MaNhom, TenNhom, MaHang, TenHang, then every price column of S00T_BangGia
-- (grouped on grid column 2). The missing item rows are created first, as the grid only edits rows.
-- The select list is built from S00T_BangGia's column names; lang goes in as a parameter.
CREATE OR REPLACE PROCEDURE S00S_GetData_BangGia(IN lang VARCHAR(10))
BEGIN
  INSERT INTO S00T_BangGia (MaHang) SELECT h.MaHang FROM S00T_HangHoa h
    WHERE NOT EXISTS (SELECT 1 FROM S00T_BangGia b WHERE b.MaHang = h.MaHang);
  SELECT GROUP_CONCAT(', b.`', REPLACE(c.COLUMN_NAME, '`', '``'), '`' ORDER BY c.ORDINAL_POSITION SEPARATOR '') INTO @cols
    FROM information_schema.COLUMNS c
    WHERE c.TABLE_SCHEMA = DATABASE() AND c.TABLE_NAME = 'S00T_BangGia' AND c.COLUMN_NAME <> 'MaHang';
  SET @sql = CONCAT('SELECT h.NhomHang AS MaNhom, IF(?, n.TenNhom_V, n.TenNhom_E) AS TenNhom, b.MaHang, ',
    'IF(?, h.TenHang_V, h.TenHang_E) AS TenHang', IFNULL(@cols, ''),
    ' FROM S00T_BangGia b JOIN S00T_HangHoa h ON h.MaHang = b.MaHang LEFT JOIN S00T_NhomHang n ON n.MaNhom = h.NhomHang',
    ' ORDER BY n.STTu, h.NhomHang, h.STTu, b.MaHang');
  PREPARE st FROM @sql;
  EXECUTE st USING lang = 'v', lang = 'v';
  DEALLOCATE PREPARE st;
END$$

CREATE OR REPLACE PROCEDURE S00S_GetCodeNameBangGiaGioVang(IN lang VARCHAR(10))
BEGIN
  SELECT d.MaBG AS Code, IF(lang = 'v', d.TenBG_V, d.TenBG_E) AS Name FROM S00T_DMBangGia d ORDER BY d.MaBG;
END$$

-- Price list per area and time slot: the missing (area, slot) rows are created first (the grid only edits).
CREATE OR REPLACE PROCEDURE S00S_GetItemDataLienKet(IN lang VARCHAR(10))
BEGIN
  INSERT INTO S00T_LienKetBG (MaKV, MaThoiDiem) SELECT k.MaKV, t.MaThoiDiem FROM S00T_KhuVuc k CROSS JOIN S00T_ThoiDiem t
    WHERE NOT EXISTS (SELECT 1 FROM S00T_LienKetBG l WHERE l.MaKV = k.MaKV AND l.MaThoiDiem = t.MaThoiDiem);
  SELECT l.MaKV, IF(lang = 'v', k.TenKV_V, k.TenKV_E) AS TenKV, l.MaThoiDiem,
    IF(lang = 'v', t.TenThoiDiem_V, t.TenThoiDiem_E) AS TenThoiDiem, l.MaBG, IF(lang = 'v', d.TenBG_V, d.TenBG_E) AS TenBG
  FROM S00T_LienKetBG l JOIN S00T_KhuVuc k ON k.MaKV = l.MaKV JOIN S00T_ThoiDiem t ON t.MaThoiDiem = l.MaThoiDiem
    LEFT JOIN S00T_DMBangGia d ON d.MaBG = l.MaBG
  ORDER BY k.STTu, l.MaKV, t.GioBD, t.PhutBD, l.MaThoiDiem;
END$$

CREATE OR REPLACE PROCEDURE S00S_GetData_GoiMonNhanh(IN MaHang VARCHAR(50), IN lang VARCHAR(10))
BEGIN
  SELECT g.MaHang, g.MaMon, g.SoLuong, IF(lang = 'v', h.TenHang_V, h.TenHang_E) AS TenMon
  FROM S00T_HangHoa_GoiMonNhanh g LEFT JOIN S00T_HangHoa h ON h.MaHang = g.MaMon
  WHERE g.MaHang = MaHang
  ORDER BY g.MaMon;
END$$

CREATE OR REPLACE PROCEDURE S00S_GetData_TonKhoDK(IN lang VARCHAR(10))
BEGIN
  SELECT t.ID, t.MaHang, IF(lang = 'v', h.TenHang_V, h.TenHang_E) AS TenHang, t.MaKho,
    IF(lang = 'v', k.TenKho_V, k.TenKho_E) AS TenKho, t.NgayNhap, t.SoLuong, t.ThanhTien, t.Mota, t.Nam
  FROM S00T_DKTonKho t LEFT JOIN S00T_HangHoa h ON h.MaHang = t.MaHang LEFT JOIN S00T_DMKho k ON k.MaKho = t.MaKho
  ORDER BY t.ID;
END$$

CREATE OR REPLACE PROCEDURE S00S_GetData_CongNoCT(IN lang VARCHAR(10), IN LoaiCN VARCHAR(50))
BEGIN
  SELECT t.ID, t.LoaiCN, t.MaCT, t.MaKH, IF(lang = 'v', k.TenKH_V, k.TenKH_E) AS TenKH, t.NgayNhap, t.SoTien, t.Mota, t.Nam
  FROM S00T_DKCongNoCT t LEFT JOIN S00T_KhachHang k ON k.MaKH = t.MaKH
  WHERE t.LoaiCN = LoaiCN
  ORDER BY t.ID;
END$$

CREATE OR REPLACE PROCEDURE S00S_GetData_DKTien(IN lang VARCHAR(10))
BEGIN
  SELECT t.ID, t.MaHTTToan, IF(lang = 'v', h.Ten_V, h.Ten_E) AS TenHTTToan, t.GiaTri, t.NgayNhap, t.Mota, t.Nam
  FROM S00T_DKTien t LEFT JOIN S00T_HinhThucTT h ON h.Ma = t.MaHTTToan
  ORDER BY t.ID;
END$$

-- Hourly prices, one row per time slot: the missing rows are created first (the grids only edit).
CREATE OR REPLACE PROCEDURE S00S_GetDataTienGio_NgayThuong(IN lang VARCHAR(10))
BEGIN
  INSERT INTO S00T_ThietLapTienGioNgayThuong (MaThoiDiem, GiaBan, SuDung) SELECT t.MaThoiDiem, 0, 0 FROM S00T_ThoiDiem t
    WHERE NOT EXISTS (SELECT 1 FROM S00T_ThietLapTienGioNgayThuong g WHERE g.MaThoiDiem = t.MaThoiDiem);
  SELECT g.MaThoiDiem, IF(lang = 'v', t.TenThoiDiem_V, t.TenThoiDiem_E) AS TenThoiDiem, t.GioBD, t.PhutBD, g.GiaBan, g.SuDung
  FROM S00T_ThietLapTienGioNgayThuong g JOIN S00T_ThoiDiem t ON t.MaThoiDiem = g.MaThoiDiem
  ORDER BY t.GioBD, t.PhutBD, g.MaThoiDiem;
END$$

CREATE OR REPLACE PROCEDURE S00S_GetDataTienGio_NgayLe(IN lang VARCHAR(10))
BEGIN
  INSERT INTO S00T_ThietLapTienGioNgayLe_CuoiTuan (MaThoiDiem, GiaBan, SuDung, ThuBay, ChuNhat, NgayLe)
    SELECT t.MaThoiDiem, 0, 0, 0, 0, 0 FROM S00T_ThoiDiem t
    WHERE NOT EXISTS (SELECT 1 FROM S00T_ThietLapTienGioNgayLe_CuoiTuan g WHERE g.MaThoiDiem = t.MaThoiDiem);
  SELECT g.MaThoiDiem, IF(lang = 'v', t.TenThoiDiem_V, t.TenThoiDiem_E) AS TenThoiDiem, t.GioBD, t.PhutBD, g.GiaBan, g.SuDung,
    g.ThuBay, g.ChuNhat, g.NgayLe
  FROM S00T_ThietLapTienGioNgayLe_CuoiTuan g JOIN S00T_ThoiDiem t ON t.MaThoiDiem = g.MaThoiDiem
  ORDER BY t.GioBD, t.PhutBD, g.MaThoiDiem;
END$$

DELIMITER ;
