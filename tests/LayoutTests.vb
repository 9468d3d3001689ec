Imports System.IO

''' <summary>
''' Opens screens from the menu against the database reached through Sql, and checks what survives
''' closing and reopening them.
''' </summary>
Public Class LayoutTests
    Inherits UiTest

    <Fact>
    Public Sub F11LayoutComesBackWhenTheScreenOpensAgain()
        Dim layout = Path.Combine(Application.StartupPath, "Layouts", "S00F_ThueSuat.g.xml")
        ' The layout file may not exist yet. Nothing here tells the Finally block to delete
        ' whatever F11 writes rather than restore earlier bytes.
        Dim saved As Byte() = If(File.Exists(layout), File.ReadAllBytes(layout), Nothing)
        ' The delete runs before the insert so the test can run again after an earlier run left
        ' the LOT1 row behind.
        Sql("delete from S00T_ThueSuat where MaThue = @p0", "LOT1")
        Sql("insert into S00T_ThueSuat (MaThue, TenThue_V, ThueSuat) values (@p0, @p1, 5)", "LOT1", "Thuế bố cục")
        Try
            Dim f = OpenFromMenu("Button13")
            Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
            ' The column starts visible, so the later Visible False can only come from the width
            ' of 2 set below coming back through the saved layout.
            Assert.True(g.Cols("TenThue_E").Visible)
            ' TenThue_V's width is set on the grid's own column, as when the user drags its border.
            g.Controls.OfType(Of DataGridView)().First().Columns(g.Cols("TenThue_V").Index).Width = 234
            g.Cols("TenThue_E").Width = 2
            ' F11 is the key whose saved layout the reopened screen must show.
            Press(f, Keys.F11)
            f.Close()
            ' Disposal is checked only after Pump, so the reopen below gets a new form rather than
            ' the old one.
            Pump()
            Assert.True(f.IsDisposed)
            g = Ctl(Of sg_Controls.sg_Grid)(OpenFromMenu("Button13"), "g")
            Assert.Equal(234, g.Cols("TenThue_V").Width)
            Assert.False(g.Cols("TenThue_E").Visible)
        Finally
            ' Restores the layout file, or removes it if there was none, so later tests open this
            ' screen with the layout it had before.
            If saved Is Nothing Then File.Delete(layout) Else File.WriteAllBytes(layout, saved)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingWithUnsavedChangesAsksAndNoKeepsItOpen()
        Sql("delete from S00T_KhuVuc where MaKV = @p0", "KVL1")
        Sql("insert into S00T_KhuVuc (MaKV, TenKV_V, STTu, SuDung) values (@p0, @p1, 1, 1)", "KVL1", "Khu cũ")
        Dim f = OpenFromMenu("Button18")
        Press(f, Keys.Escape)
        Assert.True(f.IsDisposed)
        Assert.Empty(Messages)
        f = OpenFromMenu("Button18")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        For i = 1 To g.Rows.Count - 1
            If g(i, "MaKV").ToString = "KVL1" Then g(i, "TenKV_V") = "Khu mới"
        Next
        Answer("No")
        Press(f, Keys.Escape)
        Assert.Equal({"Dữ liệu đã thay đổi, bạn có muốn thoát không ?"}, Messages)
        Assert.False(f.IsDisposed)
        Assert.True(f.Visible)
        Answer("Yes")
        f.Close()
        Pump()
        Assert.True(f.IsDisposed)
        Assert.Equal("Khu cũ", Sql("select TenKV_V from S00T_KhuVuc where MaKV = @p0", "KVL1").Rows(0)(0))
    End Sub
End Class
