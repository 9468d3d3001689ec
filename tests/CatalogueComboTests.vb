''' <summary>
''' Tests the catalogue grid screens whose cells use combo-box editors (parent group, printer, start
''' hour and minute), along with their add, delete and save flow. Each test first deletes its own
''' test codes and inserts a row to be deleted. It then opens the screen from its menu button, types
''' a new row on the line past the last row, deletes the prepared row with F5 answered Yes, and
''' saves with F4. Finally it checks the success message and reads the table back. Pick opens a
''' cell's combo editor and selects an item by its exact text; when the item is Nothing it only
''' opens the editor so the list can be inspected.
''' </summary>
Public Class CatalogueComboTests
    Inherits UiTest

    ' Opens the cell's combo editor and picks an item, which goes into the cell.
    Private Shared Function Pick(g As sg_Controls.sg_Grid, row As Integer, col As String, item As String) As ComboBox
        ' StartEditing takes a numeric column index, so the column name is converted to its index
        ' first.
        g.StartEditing(row, g.Cols(col).Index)
        ' The cast expects the column's editor to be a ComboBox; any other editor would throw an
        ' InvalidCastException here.
        Dim cb = CType(g.Editor, ComboBox)
        ' FindStringExact returns -1 when no item matches exactly, and setting -1 leaves nothing
        ' selected, so a misspelt item shows up as a failed assertion later.
        If item IsNot Nothing Then cb.SelectedIndex = cb.FindStringExact(item)
        Return cb
    End Function

    <Fact>
    Public Sub NhomHang_ParentGroupPrinterAndOrderNumber()
        Sql("delete from S00T_NhomHang where MaNhom in (@p0, @p1)", "NHT1", "NHT2")
        Sql("delete from S00T_NhomHangCha where MaNhomCha = @p0", "NHCT1")
        Sql("insert into S00T_NhomHangCha (MaNhomCha, TenNhomCha_V, STTu) values (@p0, @p1, 1)", "NHCT1", "Cha thử NHT")
        ' The row to delete gets the largest order number plus 10, so it lists last; for example,
        ' with a maximum of 40 it gets 50.
        Sql("insert into S00T_NhomHang (MaNhom, TenNhom_V, STTu) values (@p0, @p1, (select coalesce(max(STTu), 0) + 10 from S00T_NhomHang x))", "NHT2", "Nhóm xoá")
        Dim f = OpenFromMenu("Button3")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        Dim last = CInt(g(g.Rows.Count - 1, "STTu"))
        Assert.Equal("NHT2", g(g.Rows.Count - 1, "MaNhom"))
        ' Rows.Count is the index just past the last row, where typing a code starts a new row.
        Dim r = g.Rows.Count
        TypeIn(g, r, "MaNhom", "NHT1")
        TypeIn(g, r, "TenNhom_V", "Nhóm thử")
        ' The order number is never typed; the screen fills it in once the code and name are
        ' entered.
        Assert.Equal(last + 1, CInt(g(r, "STTu")))
        Pick(g, r, "TenNhomCha", "Cha thử NHT")
        Assert.Equal("NHCT1", g(r, "MaNhomCha"))
        ' Passing Nothing opens the printer editor without choosing anything, so the test can
        ' inspect its items.
        Dim printers = Pick(g, r, "MayIn", Nothing)
        ' The editor is the form's own cboPrinter instance, not a copy.
        Assert.Same(Ctl(Of ComboBox)(f, "cboPrinter"), printers)
        Assert.Equal(Drawing.Printing.PrinterSettings.InstalledPrinters.Count, printers.Items.Count)
        DeleteWithF5(f, g, "MaNhom", "NHT2", "Yes")
        ' RowOf returns -1 when the code is not found, so the deleted row has left the grid before
        ' any save.
        Assert.Equal(-1, RowOf(g, "MaNhom", "NHT2"))
        Press(f, Keys.F4)
        Assert.Contains("Lưu thành công!", Messages)
        Dim t = Sql("select MaNhomCha, STTu, TenNhom_V from S00T_NhomHang where MaNhom = @p0", "NHT1")
        Assert.Equal("NHCT1", t.Rows(0)("MaNhomCha"))
        Assert.Equal(last + 1, CInt(t.Rows(0)("STTu")))
        Assert.Equal("Nhóm thử", t.Rows(0)("TenNhom_V"))
        ' An empty result shows the F5 deletion reached the table with the same F4 save.
        Assert.Equal(0, Sql("select * from S00T_NhomHang where MaNhom = @p0", "NHT2").Rows.Count)
    End Sub

    <Fact>
    Public Sub KhuVuc_AddDeleteSave()
        Sql("delete from S00T_KhuVuc where MaKV in (@p0, @p1)", "KVT1", "KVT2")
        Sql("insert into S00T_KhuVuc (MaKV, TenKV_V, STTu, SuDung) values (@p0, @p1, (select coalesce(max(STTu), 0) + 10 from S00T_KhuVuc x), 1)", "KVT2", "Khu xoá")
        Dim f = OpenFromMenu("Button18")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        Dim last = CInt(g(g.Rows.Count - 1, "STTu"))
        Dim r = g.Rows.Count
        TypeIn(g, r, "MaKV", "KVT1")
        TypeIn(g, r, "TenKV_V", "Khu thử")
        ' This screen also edits the printer cell with the form's cboPrinter instance.
        Assert.Same(Ctl(Of ComboBox)(f, "cboPrinter"), Pick(g, r, "MayIn", Nothing))
        DeleteWithF5(f, g, "MaKV", "KVT2", "Yes")
        Press(f, Keys.F4)
        Assert.Contains("Lưu thành công!", Messages)
        Dim t = Sql("select TenKV_V, STTu, SuDung from S00T_KhuVuc where MaKV = @p0", "KVT1")
        Assert.Equal("Khu thử", t.Rows(0)("TenKV_V"))
        Assert.Equal(last + 1, CInt(t.Rows(0)("STTu")))
        ' SuDung is never typed for the new row, yet it is saved as true.
        Assert.True(CBool(t.Rows(0)("SuDung")))
        Assert.Equal(0, Sql("select * from S00T_KhuVuc where MaKV = @p0", "KVT2").Rows.Count)
    End Sub

    <Fact>
    Public Sub ThoiDiem_HourAndMinuteCombos()
        Sql("delete from S00T_ThoiDiem where MaThoiDiem in (@p0, @p1)", "TDT1", "TDT2")
        Sql("insert into S00T_ThoiDiem (MaThoiDiem, TenThoiDiem_V, GioBD, PhutBD) values (@p0, @p1, 6, 0)", "TDT2", "Sáng xoá")
        Dim f = OpenFromMenu("Button21")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        Dim r = g.Rows.Count
        TypeIn(g, r, "MaThoiDiem", "TDT1")
        TypeIn(g, r, "TenThoiDiem_V", "Tối thử")
        Dim hours = Pick(g, r, "GioBD", "18")
        ' FindStringExact found "18" among the 24 hour items.
        Assert.Equal(24, hours.Items.Count)
        Dim minutes = Pick(g, r, "PhutBD", "45")
        Assert.Equal(12, minutes.Items.Count)
        DeleteWithF5(f, g, "MaThoiDiem", "TDT2", "Yes")
        Press(f, Keys.F4)
        Assert.Contains("Lưu thành công!", Messages)
        Dim t = Sql("select TenThoiDiem_V, GioBD, PhutBD from S00T_ThoiDiem where MaThoiDiem = @p0", "TDT1")
        Assert.Equal("Tối thử", t.Rows(0)("TenThoiDiem_V"))
        ' The picked texts are saved as numbers: 18 and 45.
        Assert.Equal(18, CInt(t.Rows(0)("GioBD")))
        Assert.Equal(45, CInt(t.Rows(0)("PhutBD")))
        Assert.Equal(0, Sql("select * from S00T_ThoiDiem where MaThoiDiem = @p0", "TDT2").Rows.Count)
    End Sub

    <Fact>
    Public Sub ThueSuat_AddDeleteSave()
        Sql("delete from S00T_ThueSuat where MaThue in (@p0, @p1)", "TST1", "TST2")
        Sql("insert into S00T_ThueSuat (MaThue, TenThue_V, ThueSuat) values (@p0, @p1, 5)", "TST2", "Thuế xoá")
        Dim f = OpenFromMenu("Button13")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        ' The check uses > 0 because row 0 never holds data, so a found row has an index of 1 or
        ' more.
        Assert.True(RowOf(g, "MaThue", "TST2") > 0)
        Dim r = g.Rows.Count
        TypeIn(g, r, "MaThue", "TST1")
        TypeIn(g, r, "TenThue_V", "Thuế thử")
        TypeIn(g, r, "ThueSuat", "10")
        DeleteWithF5(f, g, "MaThue", "TST2", "Yes")
        Press(f, Keys.F4)
        Assert.Contains("Lưu thành công!", Messages)
        Dim t = Sql("select TenThue_V, ThueSuat from S00T_ThueSuat where MaThue = @p0", "TST1")
        Assert.Equal("Thuế thử", t.Rows(0)("TenThue_V"))
        ' The rate typed as the text "10" is stored as the decimal 10.
        Assert.Equal(10D, CDec(t.Rows(0)("ThueSuat")))
        Assert.Equal(0, Sql("select * from S00T_ThueSuat where MaThue = @p0", "TST2").Rows.Count)
    End Sub

    <Fact>
    Public Sub TyGia_AddDeleteSave()
        Sql("delete from S00T_TyGia where MaTyGia in (@p0, @p1)", "TGT1", "TGT2")
        Sql("insert into S00T_TyGia (MaTyGia, TenTyGia, TyGia, STTu) values (@p0, @p1, 25000, 1)", "TGT2", "Đô xoá")
        Dim f = OpenFromMenu("Button28")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        Dim r = g.Rows.Count
        TypeIn(g, r, "MaTyGia", "TGT1")
        TypeIn(g, r, "TenTyGia", "Tỷ giá thử")
        Assert.Equal(0D, CDec(g(r, "TyGia")))
        DeleteWithF5(f, g, "MaTyGia", "TGT2", "Yes")
        Press(f, Keys.F4)
        Assert.Contains("Lưu thành công!", Messages)
        Dim t = Sql("select TenTyGia, TyGia from S00T_TyGia where MaTyGia = @p0", "TGT1")
        Assert.Equal("Tỷ giá thử", t.Rows(0)("TenTyGia"))
        Assert.Equal(0D, CDec(t.Rows(0)("TyGia")))
        Assert.Equal(0, Sql("select * from S00T_TyGia where MaTyGia = @p0", "TGT2").Rows.Count)
    End Sub
End Class
