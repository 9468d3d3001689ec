''' <summary>
''' Drives two menu screens through UiTest's helpers: the grid opened by Button20 edits
''' S00T_HinhThucTT names, and the grid opened by Button22 sets a price list for each area and
''' time-slot pair in S00T_LienKetBG. Each test deletes and reinserts rows under its own codes so
''' that it starts from a known state. It then types through the grid's editor and saves with F4.
''' Finally it checks both the recorded message box texts and what the database now holds.
''' </summary>
Public Class PaymentLinkTests
    Inherits UiTest

    ''' <summary>
    ''' Returns the first row from 1 on whose cells match every column/value pair as text, or -1
    ''' when none does. colValue alternates column name and value, so its length must be even; for
    ''' example, ("MaKV","LKT1","MaThoiDiem","LKT2") is checked at k = 0 and k = 2.
    ''' </summary>
    Private Shared Function RowWhere(g As sg_Controls.sg_Grid, ParamArray colValue() As String) As Integer
        For i = 1 To g.Rows.Count - 1
            Dim ok = True
            For k = 0 To colValue.Length - 1 Step 2
                ok = ok AndAlso g(i, colValue(k)).ToString = colValue(k + 1)
            Next
            If ok Then Return i
        Next
        Return -1
    End Function

    Private Shared Sub Type(g As sg_Controls.sg_Grid, row As Integer, col As String, text As String)
        ' The assert makes a read-only column fail here rather than letting the cell silently keep
        ' its value.
        Assert.True(g.StartEditing(row, g.Cols(col).Index))
        g.Editor.Text = text
        ' Starting an edit in another column ends the edit of the typed cell, so the text is in
        ' the grid before the test saves.
        g.StartEditing(row, g.Cols.Fixed)
    End Sub

    Private Shared Function TenOf(code As String) As String
        Return CStr(Sql("select Ten_V from S00T_HinhThucTT where Ma = @p0", code).Rows(0)(0))
    End Function

    <Fact>
    Public Sub HinhThucTT_EditNameAndSave()
        Sql("delete from S00T_HinhThucTT where Ma = @p0", "HTT1")
        Sql("insert into S00T_HinhThucTT (Ma, Ten_V, Ten_E) values (@p0, @p1, @p1)", "HTT1", "Ví thử")
        Dim f = OpenFromMenu("Button20")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        Dim r = RowOf(g, "Ma", "HTT1")
        ' The code column of an existing row must refuse editing.
        Assert.False(g.StartEditing(r, g.Cols("Ma").Index))
        Type(g, r, "Ten_V", "Ví điện tử")
        Press(f, Keys.F4)
        Assert.Contains("Lưu thành công!", Messages)
        Assert.Equal("Ví điện tử", TenOf("HTT1"))
    End Sub

    <Fact>
    Public Sub HinhThucTT_FailedSaveKeepsNothing()
        Sql("delete from S00T_HinhThucTT where Ma in (@p0, @p1)", "HTT2", "HTT3")
        Sql("insert into S00T_HinhThucTT (Ma, Ten_V) values (@p0, @p1), (@p2, @p3)", "HTT2", "Thẻ thử", "HTT3", "Séc thử")
        Dim f = OpenFromMenu("Button20")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        Type(g, RowOf(g, "Ma", "HTT2"), "Ten_V", "Thẻ mới")
        ' Both rows go into one save. The 300-character name makes the save fail, and the asserts
        ' below require HTT2's valid edit to be lost as well.
        Type(g, RowOf(g, "Ma", "HTT3"), "Ten_V", New String("x"c, 300))
        Press(f, Keys.F4)
        Assert.Contains(Messages, Function(m) m.StartsWith("Lưu thất bại!"))
        Assert.Equal("Thẻ thử", TenOf("HTT2"))
        Assert.Equal("Séc thử", TenOf("HTT3"))
    End Sub

    <Fact>
    Public Sub LienKetBG_ChoosePriceListForAreaAndSlot()
        Sql("delete from S00T_LienKetBG where MaKV = @p0 or MaThoiDiem in (@p0, @p1)", "LKT1", "LKT2")
        Sql("delete from S00T_KhuVuc where MaKV = @p0", "LKT1")
        Sql("delete from S00T_ThoiDiem where MaThoiDiem in (@p0, @p1)", "LKT1", "LKT2")
        Sql("delete from S00T_DMBangGia where MaBG = @p0", "LKT1")
        Sql("insert into S00T_KhuVuc (MaKV, TenKV_V, SuDung) values (@p0, @p1, 1)", "LKT1", "Khu LKT")
        Sql("insert into S00T_ThoiDiem (MaThoiDiem, TenThoiDiem_V, GioBD, PhutBD) values (@p0, @p1, 7, 0), (@p2, @p3, 19, 0)",
            "LKT1", "Sáng LKT", "LKT2", "Tối LKT")
        Sql("insert into S00T_DMBangGia (MaBG, TenBG_V, TenBG_E) values (@p0, @p1, @p1)", "LKT1", "Giá LKT")
        Dim f = OpenFromMenu("Button22")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        Dim r = RowWhere(g, "MaKV", "LKT1", "MaThoiDiem", "LKT1")
        ' No link rows were inserted, yet the grid lists the new area with both new slots.
        Assert.True(RowWhere(g, "MaKV", "LKT1", "MaThoiDiem", "LKT2") > 0)
        Assert.False(g.StartEditing(r, g.Cols("TenKV").Index))
        g.StartEditing(r, g.Cols("TenBG").Index)
        Dim cb = CType(g.Editor, ComboBox)
        ' The price list cell is edited through the form's own cboBangGia combo, so choosing an
        ' entry there fills the row.
        Assert.Same(Ctl(Of ComboBox)(f, "cboBangGia"), cb)
        cb.SelectedIndex = cb.FindStringExact("Giá LKT")
        Assert.Equal("Giá LKT", g(r, "TenBG"))
        ' Choosing by name also fills the hidden code column MaBG.
        Assert.Equal("LKT1", g(r, "MaBG"))
        Press(f, Keys.F4)
        Assert.Contains("Lưu thành công!", Messages)
        Dim t = Sql("select MaBG from S00T_LienKetBG where MaKV = @p0 and MaThoiDiem in (@p0, @p1) order by MaThoiDiem", "LKT1", "LKT2")
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal("LKT1", t.Rows(0)("MaBG"))
        ' Ordered by MaThoiDiem, LKT1 comes first and holds the chosen list, while LKT2, left
        ' untouched, is stored with a null MaBG.
        Assert.True(IsDBNull(t.Rows(1)("MaBG")))
    End Sub
End Class
