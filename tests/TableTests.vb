Imports sg_Controls

Public Class TableTests
    Inherits UiTest

    ' A fresh area of the test's own, with no tables.
    Private Shared Sub MakeArea(code As String)
        ' Tables are deleted before their area, so both deletes succeed when an earlier run left
        ' rows behind.
        Sql("delete from S00T_Ban where MaKV = @p0", code)
        Sql("delete from S00T_KhuVuc where MaKV = @p0", code)
        Sql("insert into S00T_KhuVuc (MaKV, TenKV_V, TenKV_E, STTu, SuDung) values (@p0, @p1, @p1, 99, 1)", code, "Khu " & code)
    End Sub

    Private Shared Function Tables(area As String) As String
        ' Returns the area's table codes in code order, joined by commas. An area with no tables
        ' gives the empty string.
        Return String.Join(",", Sql("select MaBan from S00T_Ban where MaKV = @p0 order by MaBan", area).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Function

    Private Function OpenTables(area As String) As S00F_Ban
        Dim f = CType(OpenFromMenu("Button19"), S00F_Ban)
        Ctl(Of sg_ComboTwoCol)(f, "cboMaKV").aaValueCode = area
        Return f
    End Function

    ' Makes the cell that shows the table code current, as a click on it does.
    Private Shared Sub PickTable(f As S00F_Ban, code As String)
        Dim g = Ctl(Of sg_Grid)(f, "gTable")
        For r = 1 To g.Rows.Count - 1
            ' Only columns from 3 on are searched, and node rows are skipped, so only cells
            ' holding table codes can match.
            For c = 3 To g.Cols.Count - 1
                ' Setting Row and Col makes that cell current, which is what F5 acts on.
                If Not g.Rows(r).IsNode AndAlso Convert.ToString(g(r, c)) = code Then g.Row = r : g.Col = c : Return
            Next
        Next
        ' Throwing makes a missing code fail the test here instead of deleting the wrong table.
        Throw New Exception("No cell shows " & code)
    End Sub

    <Fact>
    Public Sub AddsTablesByHandAndByRangeThenDeletesThem()
        MakeArea("KVT_B1")
        Dim f = OpenTables("KVT_B1")
        Ctl(Of sg_TextBox)(f, "txtMaBan").aaText = "BT01"
        Ctl(Of Button)(f, "btnThemBan").PerformClick()
        Ctl(Of sg_TextBox)(f, "txtKyHieu").aaText = "BR"
        Ctl(Of sg_TextBox)(f, "txtChieuDai").aaText = "3"
        Ctl(Of sg_TextBox)(f, "txtTuSo").aaText = "8"
        Ctl(Of sg_TextBox)(f, "txtDenSo").aaText = "12"
        ' Prefix BR, length 3, numbers 8 to 12: each number is padded to three digits, giving
        ' BR008 through BR012.
        Ctl(Of Button)(f, "btnTaoTuDong").PerformClick()
        Assert.Equal("BR008,BR009,BR010,BR011,BR012,BT01", Tables("KVT_B1"))
        Dim g = Ctl(Of sg_Grid)(f, "gTable")
        Dim rows = Enumerable.Range(1, g.Rows.Count - 1).Where(Function(r) Not g.Rows(r).IsNode AndAlso CStr(g(r, "MaKV")) = "KVT_B1").ToList()
        Assert.Equal(2, rows.Count)
        Assert.Equal("BR012", g(rows(0), "Col5"))
        ' The six codes are laid out in order: BR012, the fifth, sits in Col5 of the first row,
        ' and BT01, the sixth, in Col1 of the second.
        Assert.Equal("BT01", g(rows(1), "Col1"))

        ' The answer is queued before the key press, because the question box is answered by the
        ' base class's timer.
        Answer("Yes")
        PickTable(f, "BR010")
        Press(f, Keys.F5)
        Assert.Equal("BR008,BR009,BR011,BR012,BT01", Tables("KVT_B1"))
        Answer("Yes")
        Ctl(Of Button)(f, "btnXoaALL").PerformClick()
        Assert.Equal("", Tables("KVT_B1"))
        ' One question and one confirmation are shown for each delete, in the order the deletes
        ' were made.
        Assert.Equal({"Bạn có chắc muốn xoá: BR010 ?", "Xoá thành công", "Bạn có chắc muốn xoá tất cả các bàn thuộc khu vực: KVT_B1 ?", "Xoá thành công"}, Messages)
    End Sub

    <Fact>
    Public Sub RefusesBadCodesDuplicatesAndMissingAreaAndKeepsTablesOnNo()
        MakeArea("KVT_B2")
        Dim f = OpenTables("KVT_B2")
        Dim code = Ctl(Of sg_TextBox)(f, "txtMaBan"), add = Ctl(Of Button)(f, "btnThemBan"), range = Ctl(Of Button)(f, "btnTaoTuDong")
        ' The first click has no code at all, and the next ones try a space, then a new code, then
        ' the same code again.
        add.PerformClick()
        code.aaText = "B T1"
        add.PerformClick()
        code.aaText = "BT1"
        add.PerformClick()
        code.aaText = "BT1"
        add.PerformClick()
        Ctl(Of sg_TextBox)(f, "txtKyHieu").aaText = "BT"
        Ctl(Of sg_TextBox)(f, "txtChieuDai").aaText = "0"
        Ctl(Of sg_TextBox)(f, "txtTuSo").aaText = "1"
        Ctl(Of sg_TextBox)(f, "txtDenSo").aaText = "2"
        ' With length 0 there is no padding, so the first code is BT1, which already exists. The
        ' range reports it, and BT2 is not created either.
        range.PerformClick()
        Ctl(Of sg_TextBox)(f, "txtKyHieu").aaText = "B#"
        range.PerformClick()
        Assert.Equal({"Bạn chưa nhập mã bàn", "Mã bàn không được chứa ký tự đặc biệt hay khoảng trắng.",
                      "Bàn BT1 tại khu vực KVT_B2 đã được tạo", "Bàn BT1 tại khu vực KVT_B2 đã được tạo",
                      "Mã bàn không được chứa ký tự đặc biệt hay khoảng trắng."}, Messages)
        ' Only the one valid manual add was stored.
        Assert.Equal("BT1", Tables("KVT_B2"))

        Messages.Clear()
        Dim area = Ctl(Of sg_ComboTwoCol)(f, "cboMaKV")
        ' A bound combo keeps its first row on the first -1 (as in .NET), so it is set twice.
        area.aaSelectIndex = -1
        area.aaSelectIndex = -1
        Assert.Equal("", area.aaValueCode)
        code.aaText = "BT2"
        add.PerformClick()
        range.PerformClick()
        ' Both the single add and the range add refuse to run without an area.
        Assert.Equal({"Bạn chưa chọn khu vực" & vbCrLf, "Bạn chưa chọn khu vực" & vbCrLf}, Messages)

        area.aaValueCode = "KVT_B2"
        ' Two answers are queued: No for the F5 question and No for the delete-all question.
        Answer("No", "No")
        PickTable(f, "BT1")
        Press(f, Keys.F5)
        Ctl(Of Button)(f, "btnXoaALL").PerformClick()
        Assert.Equal("BT1", Tables("KVT_B2"))
        ' Four messages are recorded: the two area messages above plus the two questions answered
        ' No.
        Assert.Equal(4, Messages.Count)
    End Sub

    <Fact>
    Public Sub SavedGridLayoutComesBack()
        Dim file = IO.Path.Combine(Application.StartupPath, "Layouts", "S00F_Ban.gTable.xml")
        ' The layout file is removed first, so the caption can only come back from this test's
        ' F11.
        IO.File.Delete(file)
        MakeArea("KVT_B3")
        Sql("insert into S00T_Ban (MaKV, MaBan) values (@p0, @p1)", "KVT_B3", "BL1")
        Try
            Dim f = OpenTables("KVT_B3")
            Ctl(Of sg_Grid)(f, "gTable").Cols("Col2").Caption = "Bàn thứ hai"
            ' F11 stores the grid layout, and the reopened form reads it back.
            Press(f, Keys.F11)
            f.Close()
            Pump()
            f = OpenTables("KVT_B3")
            Assert.Equal("Bàn thứ hai", Ctl(Of sg_Grid)(f, "gTable").Cols("Col2").Caption)
        Finally
            ' Removing the file in Finally keeps the renamed caption out of later tests even when
            ' an assert fails.
            IO.File.Delete(file)
        End Try
    End Sub
End Class
