Imports System.Reflection
Imports sg_Controls

Public Class PriceTests
    Inherits UiTest

    ' Mono shows a FileDialog as a DialogForm whose owner is the dialog: types the name and saves, or cancels (Nothing).
    Private Shared Sub AnswerFileDialog(fileName As String)
        ' The dialog is modal, so the caller's click does not return until it closes. The timer
        ' ticks inside the dialog's own message loop and answers it from there.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "DialogForm")
                If d Is Nothing Then Return
                ' Disposing the timer on the first dialog found makes the answer happen once.
                t.Dispose()
                Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
                Dim dlg = d.GetType().GetField("owner", flags).GetValue(d)
                ' Each control is read from a private field declared on FileDialog, looked up by
                ' name on the dialog object taken from the owner field.
                Dim part = Function(name As String) CType(GetType(FileDialog).GetField(name, flags).GetValue(dlg), Control)
                ' A Nothing name presses cancel and types nothing.
                If fileName Is Nothing Then CType(part("cancelButton"), Button).PerformClick() : Return
                part("fileNameComboBox").Text = fileName
                CType(part("openSaveButton"), Button).PerformClick()
            End Sub
        t.Start()
    End Sub

    ' A price list (with its price column) and an item of the test's own, the item with no prices yet.
    Private Shared Sub MakeListAndItem(list As String, item As String)
        Sql("delete from S00T_DMBangGia where MaBG = @p0", list)
        Sql("insert into S00T_DMBangGia (MaBG, TenBG_V, TenBG_E) values (@p0, @p1, @p1)", list, "Giá " & list)
        Sql("call CF00S_CreatePriceList()")
        ' Prices are deleted before the item they belong to, leaving the item with no price row.
        Sql("delete from S00T_BangGia where MaHang = @p0", item)
        Sql("delete from S00T_HangHoa where MaHang = @p0", item)
        Sql("insert into S00T_HangHoa (MaHang, TenHang_V, TenHang_E, SuDung, LoaiHH) values (@p0, @p1, @p1, 1, 1)", item, "Hàng " & item)
    End Sub

    Private Function OpenPrices() As Form
        Dim f = OpenFromMenu("Button4")
        Ctl(Of TabControl)(f, "tabBangGia").SelectedIndex = 1
        ' Pumping lets the tab change finish before the test reads the price grid on that tab.
        Pump()
        Return f
    End Function

    <Fact>
    Public Sub AddsPriceListAndGoldenHourProgramAndShowsThemAgain()
        Const name = "Bảng giá PGT1"
        Sql("delete from S00T_DMBangGia where TenBG_V = @p0", name)
        Sql("delete from S00T_ChuongTrinhGioVang")
        Dim f = OpenFromMenu("Button4")
        Ctl(Of Button)(f, "btnThem").PerformClick()
        Dim gCol = Ctl(Of sg_Grid)(f, "gCol")
        ' btnThem appends the new list as the last row of gCol; its generated MaBG is kept to
        ' check the saved row and column later.
        Dim code = CStr(gCol(gCol.Rows.Count - 1, "MaBG"))
        Assert.StartsWith("Gia", code)
        gCol(gCol.Rows.Count - 1, "TenBG_V") = name
        ' VB date literals are month/day/year, which the yyyy-MM-dd check further down relies on.
        Ctl(Of sg_DateTimePicker)(f, "dtpTuNgay").aaValue = #1/5/2026#
        Ctl(Of sg_DateTimePicker)(f, "dtpDenNgay").aaValue = #2/5/2026#
        Ctl(Of ComboBox)(f, "cboGioBatDau").SelectedValue = "17"
        Ctl(Of ComboBox)(f, "cboPhutBatDau").SelectedValue = "30"
        Ctl(Of ComboBox)(f, "cboGioKetThuc").SelectedValue = "19"
        Ctl(Of ComboBox)(f, "cboPhutKetThuc").SelectedValue = "45"
        Ctl(Of sg_TextBox)(f, "txtSoPhutSom").aaText = "10"
        Ctl(Of sg_TextBox)(f, "txtSoPhutTre").aaText = "5"
        Ctl(Of sg_CheckBox)(f, "chkSuDung").aaChecked = True
        Ctl(Of sg_CheckBox)(f, "chkThu03").aaChecked = False
        Press(f, Keys.F4)
        ' The program's first save turns every weekday on.
        Assert.True(Ctl(Of sg_CheckBox)(f, "chkThu03").aaChecked)
        Assert.True(CBool(Sql("select Thu03 from S00T_ChuongTrinhGioVang").Rows(0)(0)))
        ' After the first save, unchecked days stay unchecked, so Thu03 and ChuNhat end up False
        ' in the stored row.
        Ctl(Of sg_CheckBox)(f, "chkThu03").aaChecked = False
        Ctl(Of sg_CheckBox)(f, "chkChuNhat").aaChecked = False
        Press(f, Keys.F4)
        ' Exact equality also proves that no other message box appeared during the two saves.
        Assert.Equal({"Lưu thành công !", "Lưu thành công !"}, Messages)
        Assert.Equal(code, Sql("select MaBG from S00T_DMBangGia where TenBG_V = @p0", name).Rows(0)(0))
        ' A column named after the new list code must now exist in S00T_BangGia.
        Assert.Equal(1, Sql("select 1 from information_schema.COLUMNS where TABLE_SCHEMA = DATABASE() and TABLE_NAME = 'S00T_BangGia' and COLUMN_NAME = @p0", code).Rows.Count)
        Dim p = Sql("select * from S00T_ChuongTrinhGioVang").Rows.Cast(Of DataRow)().Single()
        Dim days = String.Join("/", {"Thu02", "Thu03", "Thu04", "Thu05", "Thu06", "Thu07", "ChuNhat"}.Select(Function(c) CBool(p(c)).ToString))
        ' All stored fields are compared as one string, so a failure shows every value at once;
        ' GV001 is the code the program gives this first program.
        Assert.Equal("GV001 2026-01-05 2026-02-05 17:30 19:45 10/5 True True/False/True/True/True/True/False",
                     String.Join(" ", p("Ma"), CDate(p("TuNgay")).ToString("yyyy-MM-dd"), CDate(p("DenNgay")).ToString("yyyy-MM-dd"), p("GioBatDau") & ":" & p("PhutBatDau"),
                                 p("GioKetThuc") & ":" & p("PhutKetThuc"), p("SoPhutSom") & "/" & p("SoPhutTre"), CBool(p("SuDung")), days))

        f.Close()
        Pump()
        ' Reopening the form proves the values are loaded back from the database, not kept in the
        ' controls.
        f = OpenFromMenu("Button4")
        Assert.Equal({"17", "30", "19", "45", "10", "5"}, {CStr(Ctl(Of ComboBox)(f, "cboGioBatDau").SelectedValue), CStr(Ctl(Of ComboBox)(f, "cboPhutBatDau").SelectedValue),
                     CStr(Ctl(Of ComboBox)(f, "cboGioKetThuc").SelectedValue), CStr(Ctl(Of ComboBox)(f, "cboPhutKetThuc").SelectedValue),
                     Ctl(Of sg_TextBox)(f, "txtSoPhutSom").aaText, Ctl(Of sg_TextBox)(f, "txtSoPhutTre").aaText})
        Assert.Equal({True, False, True, True, True, True, False}, {"chkThu02", "chkThu03", "chkThu04", "chkThu05", "chkThu06", "chkThu07", "chkChuNhat"}.Select(Function(c) Ctl(Of sg_CheckBox)(f, c).aaChecked))
        ' Only the date part is compared, so any time of day the picker holds does not matter.
        Assert.Equal(#2/5/2026#, Ctl(Of sg_DateTimePicker)(f, "dtpDenNgay").aaValue.Date)
        Sql("delete from S00T_DMBangGia where TenBG_V = @p0", name)
    End Sub

    <Fact>
    Public Sub EditsAdjustsSavesAndExportsPrices()
        MakeListAndItem("PGT2", "HGT2")
        Dim f = OpenPrices()
        Dim g = Ctl(Of sg_Grid)(f, "gPrice")
        Dim r = Enumerable.Range(1, g.Rows.Count - 1).First(Function(i) Convert.ToString(g(i, "MaHang")) = "HGT2")
        g(r, "PGT2") = 50000
        Ctl(Of sg_ComboTwoCol)(f, "cboBangGia").aaValueCode = "PGT2"
        Ctl(Of sg_TextBox)(f, "txtGiaTri").aaText = "10"
        Ctl(Of RadioButton)(f, "radTangPhanTram").Checked = True
        Ctl(Of Button)(f, "btnDieuChinh").PerformClick()
        ' A 10 percent increase on 50000 gives 50000 × 1.1 = 55000.
        Assert.Equal(55000.0, CDbl(g(r, "PGT2")))
        ' An empty value adjusts nothing.
        Ctl(Of sg_TextBox)(f, "txtGiaTri").aaText = ""
        Ctl(Of Button)(f, "btnDieuChinh").PerformClick()
        Assert.Equal(55000.0, CDbl(g(r, "PGT2")))
        Press(f, Keys.F4)
        ' The value is read back from the column named after the list, PGT2.
        Assert.Equal(55000.0, CDbl(Sql("select PGT2 from S00T_BangGia where MaHang = @p0", "HGT2").Rows(0)(0)))

        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "PGT2_banggia.xls")
        ' Any leftover file is removed first, so the file read below can only come from this
        ' export.
        IO.File.Delete(file)
        ' This must be armed before the click, because PerformClick blocks until the save dialog
        ' is closed.
        AnswerFileDialog(file)
        Ctl(Of Button)(f, "btnF8").PerformClick()
        Assert.Equal({"Lưu thành công !", "Đã xuất excel ra đường dẫn:" & file}, Messages)
        Using fs = IO.File.OpenRead(file)
            Dim sh = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheet("BangGia")
            ' The column is found by its header, which is the list name MakeListAndItem gave ("Giá
            ' " & list).
            Dim col = sh.GetRow(0).Cells.First(Function(c) c.ToString() = "Giá PGT2").ColumnIndex
            ' The item's row is whichever row has any cell showing its code.
            Dim row = Enumerable.Range(1, sh.LastRowNum).Select(Function(i) sh.GetRow(i)).First(Function(x) x.Cells.Any(Function(c) c.ToString() = "HGT2"))
            Assert.Equal(55000.0, row.GetCell(col).NumericCellValue)
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub FailedSaveRollsBackAndCancelledExportWritesNothing()
        MakeListAndItem("AGT3", "HGT3")
        ' Snapshots every list as code=name in code order, so the whole table can be compared
        ' before and after.
        Dim lists = Function() String.Join(",", Sql("select MaBG, TenBG_V from S00T_DMBangGia order by MaBG").Rows.Cast(Of DataRow)().Select(Function(x) x(0) & "=" & x(1)))
        Dim before = lists()
        Dim f = OpenFromMenu("Button4")
        ' The list is deleted and written again: a name too long for the first row fails the whole save.
        Ctl(Of sg_Grid)(f, "gCol")(1, "TenBG_V") = New String("x"c, 300)
        Press(f, Keys.F4)
        ' Exactly one message is shown, and it starts with "Lỗi:".
        Assert.StartsWith("Lỗi:", Messages.Single())
        Assert.Equal(before, lists())
        ' AGT3 was present before the failed save and is still there afterwards, so the delete the
        ' save does first was rolled back.
        Assert.Contains("AGT3=Giá AGT3", before)
        f.Close()
        Pump()

        ' The failed save's message is cleared so that the empty check below covers only the
        ' export.
        Messages.Clear()
        f = OpenPrices()
        AnswerFileDialog(Nothing)
        Ctl(Of Button)(f, "btnF8").PerformClick()
        ' Cancelling the file dialog shows no message at all.
        Assert.Empty(Messages)
    End Sub
End Class
