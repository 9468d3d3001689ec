Imports sg_Controls

Public Class VipTests
    Inherits UiTest

    Private Shared Function Txt(f As Form, name As String) As sg_TextBox
        Return Ctl(Of sg_TextBox)(f, name)
    End Function

    Private Shared Function Card(code As String) As DataTable
        ' Returns every column of the card. When the code is absent the table is empty rather than
        ' an error.
        Return Sql("select * from S00T_TheVip where MaThe = @p0", code)
    End Function

    Private Shared Sub AddCard(code As String, name As String, used As Boolean)
        ' Creation, start and end dates all take the same current time, and every card gets a
        ' ChietKhau of 5.
        Sql("insert into S00T_TheVip (MaThe, TenThe, NgayTao, TuNgay, DenNgay, ChietKhau, SuDung) values (@p0, @p1, @p2, @p2, @p2, 5, @p3)",
            code, name, Date.Now, used)
    End Sub

    <Fact>
    Public Sub CreateEditAndDeleteACard()
        ' Cards are cleared by name prefix, because their codes come from the counter and differ
        ' between runs.
        Sql("delete from S00T_TheVip where TenThe like @p0", "VIPT1%")
        Dim before = Counter("DoiTac")
        Dim f = OpenFromMenu("Button16")
        Dim code = Txt(f, "txtMaThe")
        ' While a DoiTac counter exists, the code box is disabled and the code is generated on
        ' save.
        Assert.False(code.Enabled)
        Txt(f, "txtTenThe").aaText = "VIPT1 thẻ vàng"
        Txt(f, "txtTenChuThe").aaText = "Nguyễn Văn A"
        Txt(f, "txtChietKhau").aaText = "10"
        Press(f, Keys.F4)
        Assert.Equal("Lưu thành công!", Messages.Last())
        Assert.Equal(before + 1, Counter("DoiTac"))
        ' The code is VIP followed by the new counter value padded to five digits; for example, a
        ' counter of 41 before the save gives VIP00042.
        Assert.Equal("VIP" & (before + 1).ToString("00000"), code.aaText)
        Dim r = Card(code.aaText).Rows(0)
        Assert.Equal("VIPT1 thẻ vàng", r("TenThe"))
        Assert.Equal("Nguyễn Văn A", r("TenChuThe"))
        Assert.Equal(10D, CDec(r("ChietKhau")))
        Assert.True(CBool(r("SuDung")))

        ' F2 reopens the saved card for editing, and the second save updates it without drawing
        ' another number, as the counter check below shows.
        Press(f, Keys.F2)
        Txt(f, "txtTenThe").aaText = "VIPT1 thẻ bạc"
        Press(f, Keys.F4)
        Assert.Equal("Lưu thành công!", Messages.Last())
        Assert.Equal("VIPT1 thẻ bạc", Card(code.aaText).Rows(0)("TenThe"))
        Assert.Equal(before + 1, Counter("DoiTac"))

        Answer("Yes")
        Press(f, Keys.F5)
        Assert.Equal("Xoá thành công!", Messages.Last())
        Assert.Equal(0, Card(code.aaText).Rows.Count)
        ' After a confirmed delete, the form is no longer visible.
        Assert.False(f.Visible)
    End Sub

    ' Without a DoiTac counter the user types the code: it is required and follows the code rule, a code
    ' already used fails and leaves the stored card as it was, and the save can then be retried.
    <Fact>
    Public Sub TypedCodeChecksDuplicateAndConfirm()
        Sql("delete from S00T_TheVip where MaThe like @p0", "VIPT2%")
        AddCard("VIPT2A", "VIPT2 cũ", True)
        ' The whole counter row is kept and passed back as a ParamArray in Finally, which fills
        ' @p0 to @p3 in the row's column order.
        Dim ct = Sql("select * from SYS_Counter where MaCounter = @p0", "DoiTac").Rows(0).ItemArray
        Sql("delete from SYS_Counter where MaCounter = @p0", "DoiTac")
        Try
            Dim f = OpenFromMenu("Button16")
            Dim code = Txt(f, "txtMaThe")
            ' With no counter row, the code box is enabled and starts empty.
            Assert.True(code.Enabled)
            Assert.Equal("", code.aaText)
            Txt(f, "txtTenThe").aaText = "VIPT2 mới"
            Press(f, Keys.F4)
            Assert.StartsWith("Chưa nhập mã thẻ.", Messages.Last())
            code.aaText = "VIPT2 B"
            Press(f, Keys.F4)
            Assert.StartsWith("Mã thẻ không được chứa ký tự đặc biệt hay khoảng trắng.", Messages.Last())
            ' The code containing a space is refused before anything is written.
            Assert.Equal(0, Card("VIPT2 B").Rows.Count)

            code.aaText = "VIPT2A"
            Press(f, Keys.F4)
            Assert.StartsWith("Lưu thất bại!", Messages.Last())
            ' The duplicate code fails, and the existing card's name is unchanged.
            Assert.Equal("VIPT2 cũ", Card("VIPT2A").Rows(0)("TenThe"))

            code.aaText = "VIPT2B"
            Press(f, Keys.F4)
            Assert.Equal("Lưu thành công!", Messages.Last())
            ' After the failure, the same form saves when given a free code.
            Assert.Equal("VIPT2 mới", Card("VIPT2B").Rows(0)("TenThe"))

            Answer("No")
            Press(f, Keys.F5)
            Assert.Equal("Bạn có chắc muốn xoá: VIPT2B ?", Messages.Last())
            Assert.Equal(1, Card("VIPT2B").Rows.Count)
            ' Answering No leaves both the card and the form in place.
            Assert.True(f.Visible)
        Finally
            Sql("insert into SYS_Counter values (@p0, @p1, @p2, @p3)", ct)
        End Try
    End Sub

    <Fact>
    Public Sub CardListFindsByFilterAndOpensWithF2()
        Sql("delete from S00T_TheVip where MaThe like @p0", "VIPT3%")
        AddCard("VIPT3A", "VIPT3 một", True)
        AddCard("VIPT3B", "VIPT3 hai", True)
        AddCard("VIPT3C", "VIPT3 ba", False)
        ' The filter window appears while the list is opening, so its handler must be registered
        ' before the menu click.
        OnDialog(Of S00F_DKL_TheVip)(Sub(d)
                                         Txt(d, "txtMaThe").aaText = "VIPT3"
                                         Ctl(Of Button)(d, "btnNhan").PerformClick()
                                     End Sub)
        Dim list = OpenFromMenu("Button17")
        Dim g = Ctl(Of sg_Grid)(list, "g")
        Dim shown = Function() Enumerable.Range(1, g.Rows.Count - 1).Select(Function(i) CStr(g(i, "MaThe"))).ToArray()
        ' VIPT3C, the card added with SuDung False, is left out by the first filter. Unchecking
        ' chkSuDung in the later filter brings it in.
        Assert.Equal({"VIPT3A", "VIPT3B"}, shown())

        Press(list, Keys.F6)
        ' F6 shows the filter window again, and Find returns the most recently opened one.
        Dim dkl = Find(Of S00F_DKL_TheVip)()
        Txt(dkl, "txtTenThe").aaText = "VIPT3 ba"
        Ctl(Of sg_CheckBox)(dkl, "chkSuDung").aaChecked = False
        Ctl(Of Button)(dkl, "btnNhan").PerformClick()
        Pump()
        Assert.Equal({"VIPT3C"}, shown())

        g.Row = 1
        ' F2 on the current row opens that card in the card form.
        Press(list, Keys.F2)
        Dim f = Find(Of S00F_TheVip)()
        Assert.Equal("VIPT3C", Txt(f, "txtMaThe").aaText)
        Assert.Equal("VIPT3 ba", Txt(f, "txtTenThe").aaText)
        Assert.False(Ctl(Of sg_CheckBox)(f, "chkSuDung").aaChecked)
        Assert.False(Ctl(Of Button)(f, "btnF4").Enabled)
        ' The card opens read-only: save is disabled until F2 is pressed.
        Assert.True(Ctl(Of Button)(f, "btnF2").Enabled)
    End Sub

    ' Bỏ qua or the title bar on the list's first filter closes the list; on a later one (F6) Bỏ qua keeps
    ' the rows shown.
    <Fact>
    Public Sub CancelledFilter()
        Sql("delete from S00T_TheVip where MaThe like @p0", "VIPT4%")
        AddCard("VIPT4A", "VIPT4 một", True)
        OnDialog(Of S00F_DKL_TheVip)(Sub(d) Ctl(Of Button)(d, "btnBoQua").PerformClick())
        OpenFromMenu("Button17")
        ' Neither cancelling nor closing the first filter leaves a visible list.
        Assert.DoesNotContain(Application.OpenForms.OfType(Of S00F_BK_TheVip)(), Function(x) x.Visible)
        OnDialog(Of S00F_DKL_TheVip)(Sub(d) d.Close())
        OpenFromMenu("Button17")
        Assert.DoesNotContain(Application.OpenForms.OfType(Of S00F_BK_TheVip)(), Function(x) x.Visible)

        OnDialog(Of S00F_DKL_TheVip)(Sub(d)
                                         Txt(d, "txtMaThe").aaText = "VIPT4"
                                         Ctl(Of Button)(d, "btnNhan").PerformClick()
                                     End Sub)
        Dim list = OpenFromMenu("Button17")
        Dim g = Ctl(Of sg_Grid)(list, "g")
        ' Two rows are the header plus the single VIPT4 card.
        Assert.Equal(2, g.Rows.Count)
        Press(list, Keys.F6)
        Dim dkl = Find(Of S00F_DKL_TheVip)()
        Txt(dkl, "txtMaThe").aaText = "VIPT_KHONGCO"
        Ctl(Of Button)(dkl, "btnBoQua").PerformClick()
        Pump()
        Assert.True(list.Visible)
        Assert.Equal("VIPT4A", g(1, "MaThe"))
        ' Bỏ qua discards the typed filter, which matches no card, and the list keeps its one row.
        Assert.Equal(2, g.Rows.Count)
    End Sub
End Class
