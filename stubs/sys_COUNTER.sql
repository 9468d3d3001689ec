-- The counters behind sys_COUNTER.sys_cCounter (stubs/sys_COUNTER.vb): the next code of a key is
-- TienTo followed by GiaTri + 1 padded with zeros to DoDai digits, e.g. KH -> KH00001.
DROP TABLE IF EXISTS SYS_Counter;
CREATE TABLE SYS_Counter (
  MaCounter VARCHAR(50) NOT NULL PRIMARY KEY,
  TienTo VARCHAR(20) NOT NULL DEFAULT '',
  DoDai INT NOT NULL DEFAULT 5,
  GiaTri INT NOT NULL DEFAULT 0
);
INSERT INTO SYS_Counter (MaCounter, TienTo, DoDai, GiaTri) VALUES
  ('KH', 'KH', 5, 0), ('NCC', 'NCC', 5, 0), ('NV', 'NV', 5, 0),
  ('HangHoa', 'HH', 5, 0), ('DoiTac', 'VIP', 5, 0), ('CongNoDK', 'CN', 5, 0);
