''' <summary>
''' Checks the code-to-name lists and single lookups of S00C_DanhMuc against rows this test class
''' inserts, each with an LPT code so they can be deleted at the start of the next run. Inserts go
''' through Ins, which builds one positional parameter per value. Each list result goes through
''' List, which makes a code-to-name dictionary, or through Codes, which makes a sorted code array.
''' Filtered lists are compared only on their LPT codes, because other rows may be in the tables.
''' </summary>
Public Class ListProviderTests
    Inherits UiTest

    ''' <summary>
    ''' Shared by all tests here. The assertions show that "v" makes the lists return the _V name
    ''' column, and a second instance built with "e" returns the _E column.
    ''' </summary>
    Private ReadOnly dm As New S00C_DanhMuc(New sys_ConData.sys_ConData, "v")

    Private Shared Function List(t As Object) As Dictionary(Of String, String)
        ' Expects a DataTable with Code and Name columns. ToDictionary throws on a duplicate code
        ' and CStr throws on a DBNull code, so either fails the test; a DBNull name becomes "".
        Return CType(t, DataTable).Rows.Cast(Of DataRow)().ToDictionary(Function(r) CStr(r("Code")), Function(r) r("Name").ToString())
    End Function

    ' The codes of a list, sorted; only this test's (LPT...) when mine.
    Private Shared Function Codes(t As Object, Optional mine As Boolean = False) As String()
        ' When mine is False every code passes. Or, unlike OrElse, still evaluates StartsWith.
        ' Ordinal order puts "PhaiThu" before "PhaiTra" because 'h' sorts before 'r'.
        Return List(t).Keys.Where(Function(c) Not mine Or c.StartsWith("LPT")).OrderBy(Function(c) c, StringComparer.Ordinal).ToArray()
    End Function

    Private Shared Sub Ins(table As String, ParamArray values() As Object)
        ' Builds one placeholder per value; three values give "values (@p0, @p1, @p2)". When table
        ' carries no column list, the values must follow the table's column order.
        Sql("insert into " & table & " values (" & String.Join(", ", values.Select(Function(v, i) "@p" & i)) & ")", values)
    End Sub

    <Fact>
    Public Sub CodeNameListsReturnTheirRows()
        For Each t In {"S00T_BoPhan:MaBoPhan", "S00T_ChiPhi:MaPhi", "S00T_NhomKH:MaNhom", "S00T_DMKho:MaKho", "S00T_ThueSuat:MaThue",
                       "S00T_TyGia:MaTyGia", "S00T_NhomHang:MaNhom", "S00T_NhomHangCha:MaNhomCha", "S00T_KhuVuc:MaKV",
                       "S00T_DMBangGia:MaBG", "S00T_HinhThucTT:Ma", "S00T_HangHoa:MaHang", "S00T_KhachHang:MaKH"}
            ' Each entry is table:key column, and the LIKE clears every LPT row left by earlier
            ' runs.
            Sql("delete from " & t.Split(":"c)(0) & " where " & t.Split(":"c)(1) & " like @p0", "LPT%")
        Next
        Ins("S00T_BoPhan", "LPT_BP", "Bộ phận LPT", "Dept LPT")
        Ins("S00T_ChiPhi", "LPT_CP", "Chi phí LPT", "Cost LPT")
        Ins("S00T_NhomKH", "LPT_NKH", "Nhóm KH LPT", "Group LPT")
        Ins("S00T_DMKho", "LPT_KHO", "Kho LPT", "Store LPT", 0)
        Ins("S00T_ThueSuat", "LPT_TS", "Thuế LPT", "Tax LPT", 5)
        Ins("S00T_TyGia", "LPT_TG", "Tỷ giá LPT", 1, 1)
        Ins("S00T_NhomHangCha", "LPT_NHC", "Nhóm cha LPT", "Parent LPT", 1)
        Ins("S00T_NhomHang (MaNhom, TenNhom_V, TenNhom_E, MaNhomCha, STTu)", "LPT_NH", "Nhóm LPT", "Goods LPT", "LPT_NHC", 1)
        Ins("S00T_KhuVuc (MaKV, TenKV_V, TenKV_E, STTu, SuDung)", "LPT_KV", "Khu LPT", "Area LPT", 1, 1)
        Ins("S00T_DMBangGia", "LPT_BG", "Bảng giá LPT", "Prices LPT")
        Ins("S00T_HinhThucTT", "LPT_HT", "Thẻ LPT", "Card LPT")
        ' Pairs are code:LoaiHH. The asserts below show 0 listed by Mon, 2 listed by NVL, and 1 in
        ' both combined lists.
        For Each h In {"LPT_TP:0", "LPT_HH:1", "LPT_NVL:2"}
            Ins("S00T_HangHoa (MaHang, TenHang_V, LoaiHH)", h.Split(":"c)(0), "Hàng LPT", CInt(h.Split(":"c)(1)))
        Next
        ' Pairs are code:LoaiKH. The asserts show 6 in both the customer and supplier lists, 4
        ' only as customer, 2 only as supplier, and 1 as staff.
        For Each k In {"LPT_KH:4", "LPT_NCC:2", "LPT_NV:1", "LPT_KHNCC:6"}
            Ins("S00T_KhachHang (MaKH, TenKH_V, LoaiKH)", k.Split(":"c)(0), "Khách LPT", CInt(k.Split(":"c)(1)))
        Next
        Try
            Assert.Equal("Bộ phận LPT", List(dm.GetCodeName_BoPhan)("LPT_BP"))
            Assert.Equal("Dept LPT", List(New S00C_DanhMuc(New sys_ConData.sys_ConData, "e").GetCodeName_BoPhan)("LPT_BP"))
            Assert.Equal("Chi phí LPT", List(dm.GetCodeName_ChiPhi)("LPT_CP"))
            Assert.Equal("Nhóm KH LPT", List(dm.GetCodeName_NhomKH)("LPT_NKH"))
            Assert.Equal("Kho LPT", List(dm.GetCodeName_KhoHang)("LPT_KHO"))
            ' The store was inserted with 0 as its last value, the KhoMacDinh column in other
            ' tests, so GetCodeName_KhoMacDinh must leave it out.
            Assert.False(List(dm.GetCodeName_KhoMacDinh).ContainsKey("LPT_KHO"))
            Assert.Equal("Thuế LPT", List(dm.GetCodeName_ThueSuat)("LPT_TS"))
            Assert.Equal("Tỷ giá LPT", List(dm.GetCodeName_TyGia)("LPT_TG"))
            Assert.Equal("Nhóm cha LPT", List(dm.GetCodeName_NhomHangCha)("LPT_NHC"))
            Assert.Equal("Nhóm LPT", List(dm.GetCodeName_NhomHang)("LPT_NH"))
            Assert.Equal("Khu LPT", List(dm.GetCodeName_KhuVuc)("LPT_KV"))
            Assert.Equal("Bảng giá LPT", List(dm.GetCodeName_BangGia)("LPT_BG"))

            Assert.Equal({"LPT_HH", "LPT_NVL", "LPT_TP"}, Codes(dm.GetCodeName_HangHoa, True))
            Assert.Equal({"LPT_TP"}, Codes(dm.GetCodeName_Mon, True))
            Assert.Equal({"LPT_NVL"}, Codes(dm.GetCodeName_NVL, True))
            Assert.Equal({"LPT_HH", "LPT_TP"}, Codes(dm.GetCodeName_HangHoa_ThanhPham, True))
            Assert.Equal({"LPT_HH", "LPT_NVL"}, Codes(dm.GetCodeName_HangHoa_NVL, True))

            Assert.Equal({"LPT_KH", "LPT_KHNCC", "LPT_NCC", "LPT_NV"}, Codes(dm.GetCodeName_DoiTuong, True))
            Assert.Equal({"LPT_KH", "LPT_KHNCC"}, Codes(dm.GetCodeName_KhachHang, True))
            Assert.Equal({"LPT_KHNCC", "LPT_NCC"}, Codes(dm.GetCodeName_NhaCungCap, True))
            Assert.Equal({"LPT_NV"}, Codes(dm.GetCodeName_NhanVien, True))
            Assert.Equal("Khách LPT", List(dm.GetCodeName_KhachHang)("LPT_KH"))

            ' Except keeps only expected codes that are missing from the list, so extra rows don't
            ' fail this. NH and TM must already be in the table.
            Assert.Empty({"LPT_HT", "NH", "TM"}.Except(Codes(dm.GetCodeName_HinhThucTT)))
            Assert.Equal({"TM"}, Codes(dm.GetCodeName_HinhThucTT_TM))
            Assert.Equal({"NH"}, Codes(dm.GetCodeName_HinhThucTT_NH))

            ' These lists are compared whole, without the LPT filter, so each must return exactly
            ' these codes.
            Assert.Equal({"NTXT", "TB"}, Codes(dm.GetCodeName_PPTinhGiaVon))
            Assert.Equal({"PhaiThu", "PhaiTra"}, Codes(dm.GetCodeName_LoaiCN))
            Assert.Equal({"PC_CP", "PC_KHAC", "PC_NCC", "PT_KH", "PT_KHAC"}, Codes(dm.GetCodeName_LoaiPhieuTC))
            Assert.Equal({"PT_KH", "PT_KHAC"}, Codes(dm.GetCodeName_LoaiPhieuThu))
            Assert.Equal({"PC_CP", "PC_KHAC", "PC_NCC"}, Codes(dm.GetCodeName_LoaiPhieuChi))
            Assert.Equal({"PN", "PX"}, Codes(dm.GetCodeName_LoaiChungTu("Kho")))
        Finally
            Sql("delete from S00T_DMBangGia where MaBG = @p0", "LPT_BG")
            Sql("delete from S00T_HinhThucTT where Ma = @p0", "LPT_HT")
        End Try
    End Sub

    <Fact>
    Public Sub VipCardDiscountAndValidity()
        Sql("delete from S00T_TheVip where MaThe like @p0", "LPT%")
        Dim today = Date.Today
        Dim card = "S00T_TheVip (MaThe, TuNgay, DenNgay, ChietKhau, SuDung)"
        ' The code carries an apostrophe, and both lookups must still find it. This card is in
        ' date, with SuDung 1 and ChietKhau 15.
        Ins(card, "LPT'V1", today.AddDays(-1), today.AddDays(1), 15, 1)
        ' The card expired a month ago, yet LayChietKhau_TheVip still returns its 20, while
        ' KiemTra_TheVip returns 0.
        Ins(card, "LPT_HET", today.AddMonths(-2), today.AddMonths(-1), 20, 1)
        ' The card is in date but has SuDung 0, which KiemTra_TheVip must reject.
        Ins(card, "LPT_KSD", today.AddDays(-1), today.AddDays(1), 25, 0)
        Assert.Equal(15.0, dm.LayChietKhau_TheVip("LPT'V1"))
        Assert.Equal(1, dm.KiemTra_TheVip("LPT'V1"))
        Assert.Equal(20.0, dm.LayChietKhau_TheVip("LPT_HET"))
        Assert.Equal(0, dm.KiemTra_TheVip("LPT_HET"))
        Assert.Equal(0, dm.KiemTra_TheVip("LPT_KSD"))
        ' An unknown card gives 0 from both methods rather than an exception.
        Assert.Equal(0.0, dm.LayChietKhau_TheVip("LPT_KHONGCO"))
        Assert.Equal(0, dm.KiemTra_TheVip("LPT_KHONGCO"))
    End Sub

    <Fact>
    Public Sub SettingAndPartnerInfo()
        Sql("delete from S00T_ThamSoHeThong where MaThamSo = @p0", "LPT_TS")
        Sql("delete from S00T_KhachHang where MaKH = @p0", "LPT'KH")
        Ins("S00T_ThamSoHeThong", "LPT_TS", "dd.MM.yy", "LPT")
        Ins("S00T_KhachHang (MaKH, TenKH_V, DienThoai, LoaiKH)", "LPT'KH", "Khách LPT", "0901", 4)
        Assert.Equal("dd.MM.yy", dm.GetThamSoHeThong("LPT_TS"))
        ' A missing key may give Nothing or "", and both pass.
        Assert.True(String.IsNullOrEmpty(dm.GetThamSoHeThong("LPT_KHONGCO")))
        Dim kh = dm.GetDataInfo_KhachHang("LPT'KH")
        Assert.Equal(1, kh.Rows.Count)
        Assert.Equal("Khách LPT", kh.Rows(0)("TenKH_V"))
        Assert.Equal("0901", kh.Rows(0)("DienThoai"))
        ' The quoted code LPT'KH above returns its single row, and an unknown code returns an
        ' empty table.
        Assert.Equal(0, dm.GetDataInfo_KhachHang("LPT_KHONGCO").Rows.Count)
    End Sub
End Class
