''' <summary>
''' Drives the three opening-balance screens: Button5 (S00T_DKTonKho, goods per store), Button6
''' (S00T_DKCongNoCT, partner documents with a counter code) and Button15 (S00T_DKTien, per payment
''' method). Each goes through add, edit with F2 and delete with F5, and the test checks database
''' rows, footer totals and the CongNoDK counter. MakeGoods, MakePartner and MakeMethod delete a
''' code's balance rows, then its master row, then insert the master row afresh, so each run starts
''' from the same data. To edit, PressOn selects a row and presses F2, after which btnAdd saves onto
''' that row. F5 deletes according to the reply set with Answer.
''' </summary>
Public Class OpeningBalanceTests
    Inherits UiTest

    Private Shared Function Box(f As Form, name As String) As sg_Controls.sg_TextBox
        Return Ctl(Of sg_Controls.sg_TextBox)(f, name)
    End Function

    Private Shared Function Combo(f As Form, name As String) As sg_Controls.sg_ComboTwoCol
        Return Ctl(Of sg_Controls.sg_ComboTwoCol)(f, name)
    End Function

    ''' <summary>
    ''' btnAdd both inserts a new entry and saves an edit begun with F2; the tests below rely on
    ''' both.
    ''' </summary>
    Private Shared Sub Add(f As Form)
        Ctl(Of Button)(f, "btnAdd").PerformClick()
    End Sub

    ' Selects the row of the given ID and presses F2 (edit) or F5 (delete).
    Private Shared Sub PressOn(f As Form, id As Object, key As Keys)
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        ' The row RowOf finds by ID becomes the grid's current row, which the key then acts on.
        g.Row = RowOf(g, "ID", id)
        Press(f, key)
    End Sub

    Private Shared Sub MakeGoods(code As String)
        Sql("delete from S00T_DKTonKho where MaHang = @p0", code)
        Sql("delete from S00T_HangHoa where MaHang = @p0", code)
        Sql("delete from S00T_DMKho where MaKho = @p0", code)
        ' The store gets the same code with KhoMacDinh 0, so a test can pass one code to both
        ' combos.
        Sql("insert into S00T_HangHoa (MaHang, TenHang_V, LoaiHH, SuDung) values (@p0, @p1, 1, 1)", code, "Hàng " & code)
        Sql("insert into S00T_DMKho (MaKho, TenKho_V, KhoMacDinh) values (@p0, @p1, 0)", code, "Kho " & code)
    End Sub

    Private Shared Sub MakePartner(code As String, kind As Integer)
        Sql("delete from S00T_DKCongNoCT where MaKH = @p0", code)
        Sql("delete from S00T_KhachHang where MaKH = @p0", code)
        ' kind is LoaiKH. The tests use 4 and 2, and the customer combo on PhaiThu accepts 4 but
        ' refuses 2.
        Sql("insert into S00T_KhachHang (MaKH, TenKH_V, LoaiKH, SuDung) values (@p0, @p1, @p2, 1)", code, "Đối tác " & code, kind)
    End Sub

    Private Shared Sub MakeMethod(code As String)
        Sql("delete from S00T_DKTien where MaHTTToan = @p0", code)
        Sql("delete from S00T_HinhThucTT where Ma = @p0", code)
        Sql("insert into S00T_HinhThucTT (Ma, Ten_V) values (@p0, @p1)", code, "Hình thức " & code)
    End Sub

    <Fact>
    Public Sub TonKho_AddEditDeleteWithSums()
        MakeGoods("TKT1")
        Sql("delete from S00T_DMKho where MaKho = @p0", "TKT1B")
        Sql("insert into S00T_DMKho (MaKho, TenKho_V, KhoMacDinh) values (@p0, @p1, 0)", "TKT1B", "Kho TKT1B")
        Dim f = OpenFromMenu("Button5")
        Dim sl = Box(f, "txtTongSoLuong"), tien = Box(f, "txtTongTien")
        ' Totals are read before adding, so the checks hold whatever rows are already shown. For
        ' example, a footer starting at 12 must read 17 after adding 5.
        Dim sl0 = CDec(sl.aaText), tien0 = CDec(tien.aaText)
        Combo(f, "cboMaHang").aaValueCode = "TKT1"
        Combo(f, "cboMaKho").aaValueCode = "TKT1"
        Box(f, "txtSoLuong").aaText = "5"
        Box(f, "txtThanhTien").aaText = "1000"
        Add(f)
        Dim t = Sql("select ID, MaKho, SoLuong, ThanhTien, Nam from S00T_DKTonKho where MaHang = @p0", "TKT1")
        Assert.Equal("TKT1", t.Rows(0)("MaKho"))
        Assert.Equal(5D, CDec(t.Rows(0)("SoLuong")))
        ' Nam gets the current year even though no year is set on the form.
        Assert.Equal(Now.Year, CInt(t.Rows(0)("Nam")))
        Assert.Equal(sl0 + 5, CDec(sl.aaText))
        Assert.Equal(tien0 + 1000, CDec(tien.aaText))
        Dim id = t.Rows(0)("ID")
        ' F2 loads the row back into the boxes, and the ThanhTien check shows the 1000 came back.
        PressOn(f, id, Keys.F2)
        Assert.Equal("1000", Box(f, "txtThanhTien").aaText)
        Box(f, "txtSoLuong").aaText = "8"
        ' Saving after F2 updates the same row: there is still one row with the same ID. The
        ' footer moves from sl0 + 5 to sl0 + 8.
        Add(f)
        t = Sql("select ID, SoLuong from S00T_DKTonKho where MaHang = @p0", "TKT1")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal(id, t.Rows(0)("ID"))
        Assert.Equal(8D, CDec(t.Rows(0)("SoLuong")))
        Assert.Equal(sl0 + 8, CDec(sl.aaText))
        ' A different store with the same goods is a new key, so this add inserts a second row,
        ' and 8 + 2 makes the footer sl0 + 10.
        Combo(f, "cboMaKho").aaValueCode = "TKT1B"
        Box(f, "txtSoLuong").aaText = "2"
        Add(f)
        Assert.Equal(2, Sql("select ID from S00T_DKTonKho where MaHang = @p0", "TKT1").Rows.Count)
        Assert.Equal(sl0 + 10, CDec(sl.aaText))
        ' The first F5 gets No. Its prompt, naming the goods code, is recorded, and both rows
        ' stay.
        Answer("No")
        PressOn(f, id, Keys.F5)
        Assert.Contains("Bạn có chắc muốn xoá: TKT1 ?", Messages)
        Assert.Equal(2, Sql("select ID from S00T_DKTonKho where MaHang = @p0", "TKT1").Rows.Count)
        Answer("Yes")
        PressOn(f, id, Keys.F5)
        Assert.Contains("Xoá thành công!", Messages)
        Assert.Equal(0, Sql("select ID from S00T_DKTonKho where ID = @p0", id).Rows.Count)
        ' After the 8 is deleted only the 2 in TKT1B remains. The money total is back at tien0, so
        ' the TKT1B row added nothing to it.
        Assert.Equal(sl0 + 2, CDec(sl.aaText))
        Assert.Equal(tien0, CDec(tien.aaText))
    End Sub

    <Fact>
    Public Sub CongNoCT_AddEditDeleteWithCounter()
        MakePartner("CNT1", 4)
        MakePartner("CNT2", 2)
        Dim f = OpenFromMenu("Button6")
        Dim ct = Box(f, "txtMaCT"), kh = Combo(f, "cboMaKH")
        ' The type starts on PhaiThu and the document code box is locked, so the code comes from
        ' the form.
        Assert.Equal("PhaiThu", Combo(f, "cboLoaiCN").aaValueCode)
        Assert.False(ct.Enabled)
        ' code is the document code shown before any save, and n is the CongNoDK counter. An add
        ' must store code and raise the counter by one; an edit must do neither.
        Dim code = ct.aaText, n = Counter("CongNoDK")
        kh.aaValueCode = "CNT2"
        ' CNT2 has kind 2, which the PhaiThu combo refuses, leaving it empty. CNT1, with kind 4,
        ' is accepted.
        Assert.Equal("", kh.aaValueCode)
        kh.aaValueCode = "CNT1"
        Box(f, "txtSoTien").aaText = "2000000"
        Add(f)
        Dim t = Sql("select ID, LoaiCN, MaCT, SoTien, Nam from S00T_DKCongNoCT where MaKH = @p0", "CNT1")
        Assert.Equal("PhaiThu", t.Rows(0)("LoaiCN"))
        Assert.Equal(code, t.Rows(0)("MaCT"))
        Assert.Equal(2000000D, CDec(t.Rows(0)("SoTien")))
        Assert.Equal(Now.Year, CInt(t.Rows(0)("Nam")))
        Assert.Equal(n + 1, Counter("CongNoDK"))
        ' After the add, the box already shows a different code for the next document.
        Assert.NotEqual(code, ct.aaText)
        Dim id = t.Rows(0)("ID")
        PressOn(f, id, Keys.F2)
        ' F2 brings back the saved document's own code. The save below keeps it and leaves the
        ' counter at n + 1.
        Assert.Equal(code, ct.aaText)
        Box(f, "txtSoTien").aaText = "2500000"
        Add(f)
        t = Sql("select ID, MaCT, SoTien from S00T_DKCongNoCT where MaKH = @p0", "CNT1")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal(code, t.Rows(0)("MaCT"))
        Assert.Equal(2500000D, CDec(t.Rows(0)("SoTien")))
        Assert.Equal(n + 1, Counter("CongNoDK"))
        Answer("Yes")
        PressOn(f, id, Keys.F5)
        ' This delete prompt names the document code, not the partner.
        Assert.Contains("Bạn có chắc muốn xoá chứng từ: " & code & " ?", Messages)
        Assert.Contains("Xoá thành công!", Messages)
        Assert.Equal(0, Sql("select ID from S00T_DKCongNoCT where MaKH = @p0", "CNT1").Rows.Count)
        ' On PhaiTra the kind-2 partner CNT2 is accepted, and the stored row records PhaiTra.
        Combo(f, "cboLoaiCN").aaValueCode = "PhaiTra"
        kh.aaValueCode = "CNT2"
        Assert.Equal("CNT2", kh.aaValueCode)
        Box(f, "txtSoTien").aaText = "300000"
        Add(f)
        Assert.Equal("PhaiTra", Sql("select LoaiCN from S00T_DKCongNoCT where MaKH = @p0", "CNT2").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DKTien_AddEditDelete()
        MakeMethod("DKT1")
        Dim f = OpenFromMenu("Button15")
        Combo(f, "cboMaHTTToan").aaValueCode = "DKT1"
        Box(f, "txtGiaTri").aaText = "500000"
        Box(f, "txtMota").aaText = "Quỹ đầu kỳ"
        Add(f)
        Dim t = Sql("select ID, GiaTri, Mota, Nam from S00T_DKTien where MaHTTToan = @p0", "DKT1")
        Assert.Equal(500000D, CDec(t.Rows(0)("GiaTri")))
        Assert.Equal("Quỹ đầu kỳ", t.Rows(0)("Mota"))
        Assert.Equal(Now.Year, CInt(t.Rows(0)("Nam")))
        Dim id = t.Rows(0)("ID")
        PressOn(f, id, Keys.F2)
        Box(f, "txtGiaTri").aaText = "650000"
        Add(f)
        t = Sql("select ID, GiaTri from S00T_DKTien where MaHTTToan = @p0", "DKT1")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal(650000D, CDec(t.Rows(0)("GiaTri")))
        ' The replies are used in order: the first F5 gets No and the row stays, and the second
        ' gets Yes and deletes it.
        Answer("No", "Yes")
        PressOn(f, id, Keys.F5)
        Assert.Equal(1, Sql("select ID from S00T_DKTien where MaHTTToan = @p0", "DKT1").Rows.Count)
        PressOn(f, id, Keys.F5)
        Assert.Contains("Bạn có chắc muốn xoá: DKT1 ?", Messages)
        Assert.Contains("Xoá thành công!", Messages)
        Assert.Equal(0, Sql("select ID from S00T_DKTien where MaHTTToan = @p0", "DKT1").Rows.Count)
    End Sub

    ' Each screen refuses a second entry of the same key in a year, and a zero amount (cleared after a save).
    <Fact>
    Public Sub OpeningBalances_RefuseDuplicatesAndZeroAmounts()
        MakeGoods("TKT2")
        Dim f = OpenFromMenu("Button5")
        Combo(f, "cboMaHang").aaValueCode = "TKT2"
        Combo(f, "cboMaKho").aaValueCode = "TKT2"
        Box(f, "txtSoLuong").aaText = "3"
        Add(f)
        ' The second Add repeats the goods and store just saved. Its message has two parts, each
        ' ending in vbCrLf: one about the quantity and one about the key.
        Add(f)
        Assert.Contains("Số lượng phải lớn hơn 0." & vbCrLf & "Đã tồn tại hàng hoá và kho hàng này trên lưới." & vbCrLf, Messages)
        Assert.Equal(1, Sql("select ID from S00T_DKTonKho where MaHang = @p0", "TKT2").Rows.Count)
        RefusedAfterEdit(f, "S00T_DKTonKho", "MaHang", "TKT2", "txtSoLuong", "Đã tồn tại hàng hoá và kho hàng này trên lưới.")

        MakePartner("CNT3", 4)
        f = OpenFromMenu("Button6")
        ' The code the form shows is read before a row with that code is inserted directly, so the
        ' form's next save collides with an existing document.
        Dim code = Box(f, "txtMaCT").aaText, n = Counter("CongNoDK")
        Sql("insert into S00T_DKCongNoCT (LoaiCN, MaCT, MaKH, SoTien, Nam) values (@p0, @p1, @p2, 1000, @p3)", "PhaiThu", code, "CNT3", Now.Year)
        Combo(f, "cboLoaiCN").aaValueCode = "PhaiTra"
        Combo(f, "cboLoaiCN").aaValueCode = "PhaiThu"
        Combo(f, "cboMaKH").aaValueCode = "CNT3"
        Box(f, "txtSoTien").aaText = "500"
        Add(f)
        Assert.Contains("Đã tồn tại chứng từ này trên lưới." & vbCrLf, Messages)
        Assert.Equal(1, Sql("select ID from S00T_DKCongNoCT where MaKH = @p0", "CNT3").Rows.Count)
        ' The refused save adds no row and leaves the CongNoDK counter at n.
        Assert.Equal(n, Counter("CongNoDK"))

        MakeMethod("DKT2")
        f = OpenFromMenu("Button15")
        Combo(f, "cboMaHTTToan").aaValueCode = "DKT2"
        Box(f, "txtGiaTri").aaText = "100"
        Add(f)
        Add(f)
        Assert.Contains("Số tiền phải lớn hơn 0." & vbCrLf & "Đã tồn tại hình thức này trên lưới." & vbCrLf, Messages)
        RefusedAfterEdit(f, "S00T_DKTien", "MaHTTToan", "DKT2", "txtGiaTri", "Đã tồn tại hình thức này trên lưới.")
    End Sub

    ' Once an edit of the row of code is saved, a new entry of the same key is refused as well.
    Private Sub RefusedAfterEdit(f As Form, table As String, key As String, code As String, amount As String, message As String)
        ' rows is a lambda so each call queries the table again, after the saves have run.
        Dim rows = Function() Sql("select ID from " & table & " where " & key & " = @p0", code).Rows
        ' The existing row is loaded with F2 and saved unchanged. A fresh entry for the same key
        ' with amount 4 is then tried.
        PressOn(f, rows()(0)(0), Keys.F2)
        Add(f)
        Box(f, amount).aaText = "4"
        Add(f)
        ' Amount 4 is above zero, so only the duplicate part of the message is expected.
        Assert.Equal(message & vbCrLf, Messages.Last())
        ' Neither the unchanged edit nor the refused entry added a row.
        Assert.Equal(1, rows().Count)
    End Sub

    ' F2 on one row, F5 (Yes) on another, then the edit is saved: it reaches the row picked, which keeps its ID.
    Private Sub EditAfterDelete(button As String, table As String, key As String, a As String, b As String, amount As String)
        ' Returns the whole table, so callers read the ID from Rows(0)(0), or Rows.Count after a
        ' delete.
        Dim ids = Function(k As String) Sql("select ID from " & table & " where " & key & " = @p0", k)
        Dim idA = ids(a).Rows(0)(0)
        Dim f = OpenFromMenu(button)
        PressOn(f, idA, Keys.F2)
        Answer("Yes")
        ' B is deleted with Yes while A is still loaded for editing.
        PressOn(f, ids(b).Rows(0)(0), Keys.F5)
        Box(f, amount).aaText = "777"
        Add(f)
        Assert.Equal(0, ids(b).Rows.Count)
        ' Substring(3) drops "txt" to get the column name: txtSoLuong gives SoLuong, and txtGiaTri
        ' gives GiaTri.
        Dim t = Sql("select ID, " & amount.Substring(3) & " from " & table & " where " & key & " = @p0", a)
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal(idA, t.Rows(0)(0))
        ' The 777 reached A under its original ID, and B stays deleted.
        Assert.Equal(777D, CDec(t.Rows(0)(1)))
    End Sub

    <Fact>
    Public Sub EditGoesOnAfterAnotherRowIsDeleted()
        For Each c In {"TKT3", "TKT4"}
            MakeGoods(c)
            ' @p0 fills both MaHang and MaKho, matching the same-code store MakeGoods made.
            Sql("insert into S00T_DKTonKho (MaHang, MaKho, SoLuong, Nam) values (@p0, @p0, 1, @p1)", c, Now.Year)
        Next
        EditAfterDelete("Button5", "S00T_DKTonKho", "MaHang", "TKT3", "TKT4", "txtSoLuong")
        For Each c In {"CNT4", "CNT5"}
            MakePartner(c, 4)
            ' @p1 fills both MaCT and MaKH, so the document code equals the partner code. The
            ' check after the edit shows MaCT is kept.
            Sql("insert into S00T_DKCongNoCT (LoaiCN, MaCT, MaKH, SoTien, Nam) values (@p0, @p1, @p1, 1, @p2)", "PhaiThu", c, Now.Year)
        Next
        EditAfterDelete("Button6", "S00T_DKCongNoCT", "MaKH", "CNT4", "CNT5", "txtSoTien")
        Assert.Equal("CNT4", Sql("select MaCT from S00T_DKCongNoCT where MaKH = @p0", "CNT4").Rows(0)(0))
        For Each c In {"DKT3", "DKT4"}
            MakeMethod(c)
            Sql("insert into S00T_DKTien (MaHTTToan, GiaTri, Nam) values (@p0, 1, @p1)", c, Now.Year)
        Next
        EditAfterDelete("Button15", "S00T_DKTien", "MaHTTToan", "DKT3", "DKT4", "txtGiaTri")
    End Sub

    ' A save the database refuses (a note too long) is not sent again with the next one.
    <Fact>
    Public Sub CongNoCT_FailedSaveIsNotSentAgain()
        MakePartner("CNT6", 4)
        Dim f = OpenFromMenu("Button6")
        Combo(f, "cboMaKH").aaValueCode = "CNT6"
        Box(f, "txtSoTien").aaText = "100"
        Box(f, "txtMota").aaText = New String("x"c, 1001)
        Add(f)
        Assert.StartsWith("Lỗi:", Messages.Last())
        Box(f, "txtMota").aaText = "Ghi chú"
        ' This save must write only its own entry: exactly one CNT6 row, holding the short note.
        Add(f)
        Dim t = Sql("select Mota from S00T_DKCongNoCT where MaKH = @p0", "CNT6")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("Ghi chú", t.Rows(0)(0))
    End Sub

    ' Types into a footer filter box and leaves it, as the user does.
    Private Shared Sub Filter(f As Form, g As Control, name As String, text As String)
        ' Focus comes first, then the text, then focus moves to the grid, so the box goes through
        ' its enter and leave handling as when the user types.
        Box(f, name).Focus()
        Box(f, name).aaText = text
        g.Focus()
        Pump()
    End Sub

    ' The footer filters take an empty year and a quote and the grid is drawn again; Enter in the note saves
    ' only while the add button is allowed.
    <Fact>
    Public Sub FiltersAndEnterInTheNote()
        MakeGoods("TKT5")
        MakeGoods("TKT6")
        Sql("insert into S00T_DKTonKho (MaHang, MaKho, SoLuong, Nam) values (@p0, @p0, 1, @p1)", "TKT5", Now.Year)
        Dim f = OpenFromMenu("Button5")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        ' An empty year must not break filtering. With it, the code filter alone decides the rows.
        Filter(f, g, "txtDKL_Nam", "")
        Filter(f, g, "txtDKL_MaHang", "TKT5")
        ' Redraw True shows grid drawing was switched back on after refiltering.
        Assert.True(g.Redraw)
        ' Data rows start at 1 in these tests, so Range(1, Count - 1) covers every data row.
        Assert.Equal({"TKT5"}, Enumerable.Range(1, g.Rows.Count - 1).Select(Function(i) CStr(g(i, "MaHang"))).ToArray())
        ' With btnAdd disabled, Enter in the note must not save, so no TKT6 row is written.
        Ctl(Of Button)(f, "btnAdd").Enabled = False
        Combo(f, "cboMaHang").aaValueCode = "TKT6"
        Combo(f, "cboMaKho").aaValueCode = "TKT6"
        Box(f, "txtSoLuong").aaText = "2"
        ' Enter goes to the inner TextBox of the sg_TextBox, the control that receives keys.
        Press(Box(f, "txtMota").Controls.OfType(Of TextBox)().First(), Keys.Enter)
        Assert.Equal(0, Sql("select ID from S00T_DKTonKho where MaHang = @p0", "TKT6").Rows.Count)

        f = OpenFromMenu("Button6")
        g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        ' A code filter containing an apostrophe must still refilter and leave the grid drawing.
        Filter(f, g, "txtDKL_MaCT", "O'")
        Assert.True(g.Redraw)
    End Sub
End Class
