Imports sg_Controls

''' <summary>
''' Opens partner record forms (Button1, 25, 27) and lists (Button7, 24, 26) from the menu. Checks
''' counter codes, required fields, kinds, list filtering, export and reuse of an open record
''' window.
''' </summary>
Public Class PartnerTests
    Inherits UiTest

    Private Shared Function Txt(f As Form, name As String) As sg_TextBox
        Return Ctl(Of sg_TextBox)(f, name)
    End Function

    Private Shared Function Partner(code As String) As DataTable
        Return Sql("select * from S00T_KhachHang where MaKH = @p0", code)
    End Function

    Private Shared Sub AddPartner(code As String, name As String, kind As Integer)
        ' @p1 fills both name columns, NgayTao is the current time, and kind is stored as LoaiKH.
        Sql("insert into S00T_KhachHang (MaKH, TenKH_V, TenKH_E, NgayTao, SuDung, LoaiKH) values (@p0, @p1, @p1, @p2, 1, @p3)",
            code, name, Date.Now, kind)
    End Sub

    ' Opens a partner list from the menu, searching by code in its filter dialog.
    Private Function OpenList(button As String, code As String) As Form
        ' The handler is set before OpenFromMenu so it can answer the filter dialog: it types the
        ' code into txtMaKH and clicks btnNhan.
        OnDialog(Of S00F_DKL_KhachHang)(Sub(d)
                                            Txt(d, "txtMaKH").aaText = code
                                            Ctl(Of Button)(d, "btnNhan").PerformClick()
                                        End Sub)
        Return OpenFromMenu(button)
    End Function

    Private Shared Function Shown(list As Form) As String()
        Dim g = Ctl(Of sg_Grid)(list, "g")
        ' Data rows start at 1, so this returns the codes of all shown rows, in grid order.
        Return Enumerable.Range(1, g.Rows.Count - 1).Select(Function(i) CStr(g(i, "MaKH"))).ToArray()
    End Function

    Private Shared Sub SelectRow(list As Form, code As String)
        Dim g = Ctl(Of sg_Grid)(list, "g")
        g.Row = RowOf(g, "MaKH", code)
    End Sub

    <Fact>
    Public Sub CreatesCustomerSupplierAndStaffWithTheirCounterCodes()
        Sql("delete from S00T_KhachHang where TenKH_V like @p0", "PTT1%")
        ' aaGetCounter gives the code the form shows before a save, and a different value after
        ' one.
        Dim counter As New sys_COUNTER.sys_cCounter
        ' Each tuple holds the button, the counter key and the expected LoaiKH: KH gives 4, NCC 2
        ' and NV 1.
        For Each kv In {Tuple.Create("Button1", "KH", 4), Tuple.Create("Button25", "NCC", 2), Tuple.Create("Button27", "NV", 1)}
            Dim before = counter.aaGetCounter(kv.Item2)
            Dim f = OpenFromMenu(kv.Item1)
            Dim code = Txt(f, "txtMaKH")
            Assert.Equal(before, code.aaText)
            Assert.False(code.Enabled)
            Txt(f, "txtTenKH_V").aaText = "PTT1 " & kv.Item2
            Txt(f, "txtDienThoai").aaText = "0901234567"
            Press(f, Keys.F4)
            Assert.Equal("Lưu thành công!", Messages.Last())
            ' The box keeps the saved code after F4 while the counter has moved on, so the next
            ' new partner gets a new code.
            Assert.Equal(before, code.aaText)
            Assert.NotEqual(before, counter.aaGetCounter(kv.Item2))
            Dim r = Partner(before).Rows(0)
            Assert.Equal("PTT1 " & kv.Item2, r("TenKH_V"))
            Assert.Equal("0901234567", r("DienThoai"))
            Assert.Equal(kv.Item3, CInt(r("LoaiKH")))
            f.Close()
            Pump()
        Next
        ' Removes the created partners; the counters stay advanced.
        Sql("delete from S00T_KhachHang where TenKH_V like @p0", "PTT1%")
    End Sub

    <Fact>
    Public Sub ViewsEditsAndDeletesAPartner()
        Sql("delete from S00T_KhachHang where MaKH like @p0", "KHT_P2%")
        AddPartner("KHT_P2", "PTT2 cũ", 4)
        Dim list = OpenList("Button7", "KHT_P2")
        SelectRow(list, "KHT_P2")
        Press(list, Keys.F2)
        ' F2 on the list opened the record form, and Find picks it from the open forms.
        Dim f = Find(Of S00F_KhachHang)()
        Assert.Equal("KHT_P2", Txt(f, "txtMaKH").aaText)
        Assert.Equal("PTT2 cũ", Txt(f, "txtTenKH_V").aaText)
        Assert.True(Ctl(Of sg_CheckBox)(f, "chkKH").aaChecked)
        Assert.False(Txt(f, "txtTenKH_V").Enabled)
        ' A record opened from the list is read-only, and btnF4 stays disabled until F2 is pressed
        ' on the form.
        Assert.False(Ctl(Of Button)(f, "btnF4").Enabled)

        Press(f, Keys.F2)
        Assert.True(Txt(f, "txtTenKH_V").Enabled)
        ' Editing unlocks the name but never the code.
        Assert.False(Txt(f, "txtMaKH").Enabled)
        Txt(f, "txtTenKH_V").aaText = "PTT2 mới"
        Press(f, Keys.F4)
        Assert.Equal("Lưu thành công!", Messages.Last())
        Dim r = Partner("KHT_P2").Rows(0)
        Assert.Equal("PTT2 mới", r("TenKH_V"))
        ' Saving the edit keeps LoaiKH at 4 and locks the name again.
        Assert.Equal(4, CInt(r("LoaiKH")))
        Assert.False(Txt(f, "txtTenKH_V").Enabled)

        Answer("No")
        ' No keeps the partner and the form. Yes then deletes it and hides the form.
        Press(f, Keys.F5)
        Assert.Equal("Bạn có chắc muốn xoá: KHT_P2 ?", Messages.Last())
        Assert.Equal(1, Partner("KHT_P2").Rows.Count)
        Assert.True(f.Visible)
        Answer("Yes")
        Press(f, Keys.F5)
        Assert.Equal("Xoá thành công!", Messages.Last())
        Assert.Equal(0, Partner("KHT_P2").Rows.Count)
        Assert.False(f.Visible)
    End Sub

    ' The name is required; without an NV counter the user types the code, which is required and follows the code
    ' rule, and a code already used fails and leaves the stored partner as it was.
    <Fact>
    Public Sub RequiredFieldsCodeRuleAndUsedCode()
        Sql("delete from S00T_KhachHang where MaKH like @p0", "KHT_P3%")
        AddPartner("KHT_P3A", "PTT3 cũ", 1)
        Dim counter As New sys_COUNTER.sys_cCounter
        Dim before = counter.aaGetCounter("KH")
        Dim f = OpenFromMenu("Button1")
        ' On an empty new form only the missing name is reported, since the code came from the KH
        ' counter. The counter does not advance.
        Press(f, Keys.F4)
        Assert.Equal("Chưa nhập tên khách." & vbCrLf, Messages.Last())
        Assert.Equal(0, Partner(before).Rows.Count)
        Assert.Equal(before, counter.aaGetCounter("KH"))
        f.Close()
        Pump()

        ' The NV counter row is copied whole so Finally can put it back. The four-parameter insert
        ' there needs the row to have exactly four values in column order.
        Dim ct = Sql("select * from SYS_Counter where MaCounter = @p0", "NV").Rows(0).ItemArray
        Sql("delete from SYS_Counter where MaCounter = @p0", "NV")
        Try
            f = OpenFromMenu("Button27")
            Dim code = Txt(f, "txtMaKH")
            Assert.True(code.Enabled)
            Assert.Equal("", code.aaText)
            Press(f, Keys.F4)
            Assert.Equal("Chưa nhập mã khách." & vbCrLf & "Chưa nhập tên khách." & vbCrLf, Messages.Last())
            ' A space breaks the code rule, and nothing is saved.
            code.aaText = "KHT_P3 B"
            Txt(f, "txtTenKH_V").aaText = "PTT3 mới"
            Press(f, Keys.F4)
            Assert.Equal("Mã khách không được chứa ký tự đặc biệt hay khoảng trắng." & vbCrLf, Messages.Last())
            Assert.Equal(0, Partner("KHT_P3 B").Rows.Count)

            ' KHT_P3A already exists with LoaiKH 1. The save fails and the stored name stays as it
            ' was.
            code.aaText = "KHT_P3A"
            Press(f, Keys.F4)
            Assert.StartsWith("Lưu thất bại!", Messages.Last())
            Assert.Equal("PTT3 cũ", Partner("KHT_P3A").Rows(0)("TenKH_V"))

            code.aaText = "KHT_P3B"
            Press(f, Keys.F4)
            Assert.Equal("Lưu thành công!", Messages.Last())
            ' A staff partner saved from Button27 gets LoaiKH 1.
            Assert.Equal(1, CInt(Partner("KHT_P3B").Rows(0)("LoaiKH")))
        Finally
            Sql("insert into SYS_Counter values (@p0, @p1, @p2, @p3)", ct)
        End Try
    End Sub

    <Fact>
    Public Sub ListShowsTheMenusKindQuickFiltersAndOpensWithF2()
        Sql("delete from S00T_KhachHang where MaKH like @p0", "KHT_L%")
        AddPartner("KHT_L1", "PTT4 một", 4)
        AddPartner("KHT_L2", "PTT4 hai", 2)
        AddPartner("KHT_L3", "PTT4 ba", 1)
        AddPartner("KHT_L4", "PTT4 bốn", 6)
        ' Button24 shows kinds 2 and 6, Button26 kind 1 and Button7 kinds 4 and 6, so kind 6
        ' appears in both the supplier and customer lists.
        Assert.Equal({"KHT_L2", "KHT_L4"}, Shown(OpenList("Button24", "KHT_L")))
        Assert.Equal({"KHT_L3"}, Shown(OpenList("Button26", "KHT_L")))
        Dim list = OpenList("Button7", "KHT_L")
        Assert.Equal({"KHT_L1", "KHT_L4"}, Shown(list))

        Dim quick = Txt(list, "txtTenKH")
        quick.aaText = "bốn"
        For Each m In {"OnEnter", "OnValidated"}
            ' OnEnter and OnValidated are protected Control members, so they are called through
            ' reflection to run the quick filter as a focus change would.
            GetType(Control).GetMethod(m, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(quick, {EventArgs.Empty})
        Next
        Assert.Equal({"KHT_L4"}, Shown(list))

        ' Row 1 is the first data row, here the only one, KHT_L4.
        Ctl(Of sg_Grid)(list, "g").Row = 1
        Press(list, Keys.F2)
        Dim f = Find(Of S00F_KhachHang)()
        Assert.Equal("KHT_L4", Txt(f, "txtMaKH").aaText)
        ' Kind 6 opens with chkKH and chkNCC checked and chkNV clear.
        Assert.True(Ctl(Of sg_CheckBox)(f, "chkKH").aaChecked)
        Assert.True(Ctl(Of sg_CheckBox)(f, "chkNCC").aaChecked)
        Assert.False(Ctl(Of sg_CheckBox)(f, "chkNV").aaChecked)
    End Sub

    <Fact>
    Public Sub ListExportsWithF8()
        Sql("delete from S00T_KhachHang where MaKH like @p0", "KHT_X%")
        For i = 1 To 3
            AddPartner("KHT_X" & i, "PTT5 " & i, 4)
        Next
        Dim list = OpenList("Button7", "KHT_X")
        Press(list, Keys.F8)
        ' F8 must show no message, not even an error, before the file is read.
        Assert.Empty(Messages)
        Dim company = Sql("select CompanyName, CompanyAddress, Tel from S00T_CongTy order by ID limit 1").Rows(0)
        ' ReadExport's bytes are opened as an .xls workbook with NPOI's HSSF reader, and only the
        ' first sheet is checked.
        Dim sh = New NPOI.HSSF.UserModel.HSSFWorkbook(New IO.MemoryStream(ReadExport())).GetSheetAt(0)
        For i = 0 To 2
            ' The first three sheet rows hold the name, address and phone of the lowest-ID
            ' S00T_CongTy row, in column 0.
            Assert.Equal(CStr(company(i)), sh.GetRow(i).GetCell(0).StringCellValue)
        Next
        For i = 1 To 3
            ' Data starts at zero-based sheet row 14, one row per partner: running number as text,
            ' then code, then name. For example, KHT_X2 is on row 15 with "2".
            Assert.Equal(i.ToString, sh.GetRow(13 + i).GetCell(0).StringCellValue)
            Assert.Equal("KHT_X" & i, sh.GetRow(13 + i).GetCell(1).StringCellValue)
            Assert.Equal("PTT5 " & i, sh.GetRow(13 + i).GetCell(2).StringCellValue)
        Next
        ' Row 17, after the third partner, must be missing or have no code, and ?. keeps a missing
        ' row from throwing.
        Assert.Equal("", Convert.ToString(sh.GetRow(17)?.GetCell(1)))
    End Sub

    <Fact>
    Public Sub CancelledFilterClosesTheList()
        ' Clicking btnBoQua in the filter dialog must leave no visible S00F_BK_KhachHang.
        OnDialog(Of S00F_DKL_KhachHang)(Sub(d) Ctl(Of Button)(d, "btnBoQua").PerformClick())
        OpenFromMenu("Button7")
        Assert.DoesNotContain(Application.OpenForms.OfType(Of S00F_BK_KhachHang)(), Function(l) l.Visible)
    End Sub

    ' After another window closed, F2 again finds the open record window, with no error and no
    ' second window (Xvfb has no window manager, so that it comes to the front can't be seen here).
    <Fact>
    Public Sub SecondF2AfterAnotherWindowClosedActivatesTheSameRecord()
        Sql("delete from S00T_KhachHang where MaKH like @p0", "KHT_F%")
        AddPartner("KHT_F1", "PTT6 một", 4)
        ' Another window is opened first and closed after the record form appears. This is the
        ' case the second F2 has to handle.
        Dim bophan = OpenFromMenu("Button10")
        Dim list = OpenList("Button7", "KHT_F")
        SelectRow(list, "KHT_F1")
        Press(list, Keys.F2)
        Dim f = Find(Of S00F_KhachHang)()
        bophan.Close()
        Pump()
        Press(list, Keys.F2)
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("Lỗi"))
        ' Single throws if there are two record forms, and Same checks it is the one the first F2
        ' opened.
        Assert.Same(f, Application.OpenForms.OfType(Of S00F_KhachHang)().Single())
    End Sub
End Class
