Imports System.Reflection
Imports sg_Controls

''' <summary>
''' Tests the hourly price screen: weekday prices on grid g, weekend and holiday prices on g2 and
''' the holiday list on g3, each saved with F4.
''' </summary>
Public Class HourlyPriceTests
    Inherits UiTest

    ' A time slot of this test's own; the screen's procedures add its price rows.
    Private Shared Sub NewSlot(code As String)
        ' Price rows are deleted before their slot, so the slot's row can then be removed and
        ' added again.
        Sql("delete from S00T_ThietLapTienGioNgayThuong where MaThoiDiem = @p0", code)
        Sql("delete from S00T_ThietLapTienGioNgayLe_CuoiTuan where MaThoiDiem = @p0", code)
        Sql("delete from S00T_ThoiDiem where MaThoiDiem = @p0", code)
        ' The values are positional: code, two captions, then a start time of 23:59.
        Sql("insert into S00T_ThoiDiem values (@p0, @p1, @p2, 23, 59)", code, "Khung " & code, "Slot " & code)
    End Sub

    Private Shared Function Holidays(d As Date) As Integer
        ' Counts holidays from d up to, but not including, the next day, so a stored time of day
        ' still counts.
        Return Sql("select * from S00T_ThietLapNgayLe where NgayLe >= @p0 and NgayLe < @p1", d, d.AddDays(1)).Rows.Count
    End Function

    Private Function OpenWeekendTab() As Form
        Dim f = OpenFromMenu("Button30")
        ' Tab index 1 holds the weekend grid g2, the holiday list g3 and the date picker.
        Ctl(Of TabControl)(f, "tabThietLapTienGio").SelectedIndex = 1
        Pump()
        Return f
    End Function

    <Fact>
    Public Sub WeekdayPricesAreSaved()
        NewSlot("TGT1")
        Dim f = OpenFromMenu("Button30")
        Dim g = Ctl(Of sg_Grid)(f, "g")
        Dim r = RowOf(g, "MaThoiDiem", "TGT1")
        Assert.Equal("Khung TGT1", g(r, "TenThoiDiem"))
        ' A new slot is listed with a price of 0; only the price column is editable.
        Assert.Equal(0D, CDec(g(r, "GiaBan")))
        Assert.True(g.Cols("GiaBan").AllowEditing)
        Assert.False(g.Cols("TenThoiDiem").AllowEditing)
        g(r, "GiaBan") = 25000
        g(r, "SuDung") = True
        Press(f, Keys.F4)
        Assert.Equal("Lưu thành công!", Messages.Last())
        Dim row = Sql("select * from S00T_ThietLapTienGioNgayThuong where MaThoiDiem = @p0", "TGT1").Rows(0)
        Assert.Equal(25000D, CDec(row("GiaBan")))
        Assert.True(CBool(row("SuDung")))
    End Sub

    <Fact>
    Public Sub WeekendAndHolidayPricesWithHolidayList()
        NewSlot("TGT2")
        Dim day As New Date(2099, 9, 2)
        ' Clearing the day first means the add below is not refused as already existing.
        Sql("delete from S00T_ThietLapNgayLe where NgayLe >= @p0 and NgayLe < @p1", day, day.AddDays(1))
        Dim f = OpenWeekendTab()
        Dim g2 = Ctl(Of sg_Grid)(f, "g2"), g3 = Ctl(Of sg_Grid)(f, "g3")
        Dim r = RowOf(g2, "MaThoiDiem", "TGT2")
        g2(r, "GiaBan") = 40000
        g2(r, "SuDung") = True
        g2(r, "ThuBay") = True
        g2(r, "ChuNhat") = True
        Dim n = g3.Rows.Count
        Dim dtp = Ctl(Of sg_DateTimePicker)(f, "dtpNgayLe"), add = Ctl(Of Button)(f, "btnF3")
        ' The date 1900-01-01 is refused as no date chosen.
        dtp.aaValue = New Date(1900, 1, 1)
        add.PerformClick()
        Assert.Equal("Bạn chưa chọn ngày lễ.", Messages.Last())
        dtp.aaValue = day
        add.PerformClick()
        Assert.Equal(n + 1, g3.Rows.Count)
        ' The same day at 10:00 is refused as a duplicate, and the list stays one row longer.
        dtp.aaValue = day.AddHours(10)
        add.PerformClick()
        Assert.Equal("Ngày lễ chọn đã tồn tại.", Messages.Last())
        Assert.Equal(n + 1, g3.Rows.Count)
        Press(f, Keys.F4)
        Assert.Equal("Lưu thành công!", Messages.Last())
        Assert.Equal(1, Holidays(day))
        Dim row = Sql("select * from S00T_ThietLapTienGioNgayLe_CuoiTuan where MaThoiDiem = @p0", "TGT2").Rows(0)
        Assert.Equal(40000D, CDec(row("GiaBan")))
        ' The holiday flag stays false because it was never ticked.
        Assert.Equal({True, True, True, False}, {CBool(row("SuDung")), CBool(row("ThuBay")), CBool(row("ChuNhat")), CBool(row("NgayLe"))})
        ' The slot also has a weekday price row at 0, although only the weekend price was set.
        Assert.Equal(0D, CDec(Sql("select GiaBan from S00T_ThietLapTienGioNgayThuong where MaThoiDiem = @p0", "TGT2").Rows(0)(0)))
    End Sub

    ' A holiday deleted from the list goes on save; a failed save (a holiday stored meanwhile) keeps the prices too.
    <Fact>
    Public Sub HolidayDeleteAndFailedSaveRollsBack()
        NewSlot("TGT3")
        Dim day As New Date(2099, 9, 10)
        ' Both this day and the next are cleared, since both are added below.
        Sql("delete from S00T_ThietLapNgayLe where NgayLe >= @p0 and NgayLe < @p1", day, day.AddDays(2))
        Sql("insert into S00T_ThietLapNgayLe values (@p0, @p1)", day, "TGT3")
        Dim f = OpenWeekendTab()
        Dim g2 = Ctl(Of sg_Grid)(f, "g2"), g3 = Ctl(Of sg_Grid)(f, "g3")
        g3.Row = RowOf(g3, "NgayLe", day)
        Dim v = g3.Controls.OfType(Of DataGridView)().First()
        ' Runs the inner DataGridView's Delete key handling on the selected holiday, as a key
        ' press would.
        GetType(DataGridView).GetMethod("ProcessDataGridViewKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(v, {New KeyEventArgs(Keys.Delete)})
        Dim r = RowOf(g2, "MaThoiDiem", "TGT3")
        g2(r, "GiaBan") = 70000
        Press(f, Keys.F4)
        Assert.Equal("Lưu thành công!", Messages.Last())
        Assert.Equal(0, Holidays(day))

        Ctl(Of sg_DateTimePicker)(f, "dtpNgayLe").aaValue = day.AddDays(1)
        Ctl(Of Button)(f, "btnF3").PerformClick()
        ' The next day goes into the table behind the screen's back, so saving it from g3 fails.
        Sql("insert into S00T_ThietLapNgayLe values (@p0, @p1)", day.AddDays(1), "TGT3")
        g2(r, "GiaBan") = 80000
        Press(f, Keys.F4)
        Assert.StartsWith("Lỗi:", Messages.Last())
        ' The failed save keeps the earlier price of 70000, so the price change was rolled back
        ' with it.
        Assert.Equal(70000D, CDec(Sql("select GiaBan from S00T_ThietLapTienGioNgayLe_CuoiTuan where MaThoiDiem = @p0", "TGT3").Rows(0)(0)))
    End Sub
End Class
