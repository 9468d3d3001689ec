-- The VIP card list behind S00F_BK_TheVip, filtered by S00F_DKL_TheVip's criteria.
-- Dates come as text yyyyMMdd (sys_Utility.DateForSQL); an empty text means any.
DROP PROCEDURE IF EXISTS S00S_GetList_TheVip;
DELIMITER //
CREATE PROCEDURE S00S_GetList_TheVip(IN TuNgay VARCHAR(20), IN DenNgay VARCHAR(20), IN MaThe VARCHAR(50),
  IN TenThe VARCHAR(255), IN TenChuThe VARCHAR(255), IN DienThoai VARCHAR(50), IN SuDung BOOLEAN, IN lang VARCHAR(10))
BEGIN
  -- Columns are qualified with t. because the parameters carry the same names.
  SELECT t.MaThe, t.TenThe, t.TenChuThe, t.DienThoai, t.DiaChi, t.NgayTao, t.TuNgay, t.DenNgay, t.ChietKhau, t.SuDung, t.MoTa
  FROM S00T_TheVip t
  WHERE DATE(t.NgayTao) BETWEEN STR_TO_DATE(TuNgay, '%Y%m%d') AND STR_TO_DATE(DenNgay, '%Y%m%d')
    AND (MaThe = '' OR t.MaThe LIKE CONCAT('%', MaThe, '%'))
    AND (TenThe = '' OR t.TenThe LIKE CONCAT('%', TenThe, '%'))
    AND (TenChuThe = '' OR t.TenChuThe LIKE CONCAT('%', TenChuThe, '%'))
    AND (DienThoai = '' OR t.DienThoai LIKE CONCAT('%', DienThoai, '%'))
    AND t.SuDung = SuDung
  ORDER BY t.MaThe;
END //
DELIMITER ;
