Imports System.IO
Imports System.Reflection
Imports sg_Controls

Public Class GoodsTests
    Inherits UiTest

    ' Raises a control's On<name> handler, as the user's key, link click or leaving the box does.
    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        ' Looks up On<name> on the control's runtime type, public or not, taking exactly the
        ' event-args type; for example "KeyDown" with KeyEventArgs finds OnKeyDown. A name with no
        ' such method leaves GetMethod returning Nothing, so Invoke throws.
        c.GetType().GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public,
                              Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        ' Lets messages posted by the handler run before the test checks their effects.
        Pump()
    End Sub

    Private Shared Sub ClickLink(form As Form, name As String)
        Dim l = Ctl(Of LinkLabel)(form, name)
        ' The link's name is passed as the failure message, so a disabled link is identified.
        Assert.True(l.Enabled, name)
        ' The event args carry the label's first link, the one a user click would report.
        Raise(l, "LinkClicked", New LinkLabelLinkClickedEventArgs(l.Links(0)))
    End Sub

    Private Shared Sub Goods(code As String, name As String, group As String, kind As Integer)
        ' @p1 fills both name columns, and the unit "Cái", passed fifth, fills @p4; the arguments
        ' fill the parameters in the order given.
        Sql("insert into S00T_HangHoa (MaHang, TenHang_V, TenHang_E, DVT, NhomHang, NgayTao, SuDung, LoaiHH) values (@p0, @p1, @p1, @p4, @p2, now(), 1, @p3)", code, name, group, kind, "Cái")
    End Sub

    Private Shared Sub Group(code As String, name As String)
        ' Deleting first lets the insert run again on a rerun without a duplicate code.
        Sql("delete from S00T_NhomHang where MaNhom = @p0", code)
        Sql("insert into S00T_NhomHang (MaNhom, TenNhom_V, TenNhom_E, STTu) values (@p0, @p1, @p1, 1)", code, name)
    End Sub

    Private Shared Sub DropGoods(pattern As String)
        ' Quick-order rows are removed before the goods they belong to.
        Sql("delete from S00T_HangHoa_GoiMonNhanh where MaHang like @p0", pattern)
        ' Names are matched as well as codes, because goods saved under a counter-made code such
        ' as HH00042 carry only the test prefix in their name.
        Sql("delete from S00T_HangHoa where MaHang like @p0 or TenHang_V like @p0", pattern)
    End Sub

    <Fact>
    Public Sub GoodsCreateWithCounterEditDelete()
        DropGoods("GTC%")
        Group("GTCN", "Nhóm GTC")
        ' The counter is read before the screen opens; the proposed code is "HH" plus n + 1 padded
        ' to five digits, so n = 41 gives HH00042.
        Dim n = Counter("HangHoa")
        Dim f = OpenFromMenu("Button2")
        Dim code = Ctl(Of sg_TextBox)(f, "txtMaHang")
        Assert.Equal("HH" & (n + 1).ToString("00000"), code.aaText)
        ' When the counter makes the code, the code box is disabled.
        Assert.False(code.Enabled)
        ClickLink(f, "LnkGoiMonNhanh")
        ' The quick-order link refuses to work until the goods have been saved once.
        Assert.Equal("Hàng hóa chưa được tạo, không thể tạo gọi món nhanh được.", Messages.Last())

        Ctl(Of sg_TextBox)(f, "txtTenHang_V").aaText = "GTC Cà phê"
        Ctl(Of sg_TextBox)(f, "txtDVT").aaText = "Ly"
        Ctl(Of sg_ComboTwoCol)(f, "cboNhomHang").aaValueCode = "GTCN"
        Ctl(Of RadioButton)(f, "radHangHoa").PerformClick()
        Press(f, Keys.F4)
        Assert.Equal("Lưu thành công!", Messages.Last())
        Dim saved = Sql("select MaHang, DVT, NhomHang, LoaiHH from S00T_HangHoa where TenHang_V = @p0", "GTC Cà phê")
        Assert.Equal(1, saved.Rows.Count)
        Assert.Equal(code.aaText, saved.Rows(0)("MaHang"))
        ' The radHangHoa choice is saved as LoaiHH 1.
        Assert.Equal({"Ly", "GTCN", "1"}, {saved.Rows(0)("DVT"), saved.Rows(0)("NhomHang"), saved.Rows(0)("LoaiHH").ToString()})
        ' The counter moves on by one on save, matching the code that was proposed.
        Assert.Equal(n + 1, Counter("HangHoa"))

        ' F2 puts the saved record back into editing before the name is changed.
        Press(f, Keys.F2)
        Ctl(Of sg_TextBox)(f, "txtTenHang_V").aaText = "GTC Cà phê sữa"
        Press(f, Keys.F4)
        Assert.Equal("GTC Cà phê sữa", Sql("select TenHang_V from S00T_HangHoa where MaHang = @p0", code.aaText).Rows(0)(0))

        ' The answer is queued before F5, which asks for confirmation; No leaves the record in the
        ' table.
        Answer("No")
        Press(f, Keys.F5)
        Assert.Equal("Bạn có chắc muốn xoá: " & code.aaText & " ?", Messages.Last())
        Assert.Equal(1, Sql("select 1 from S00T_HangHoa where MaHang = @p0", code.aaText).Rows.Count)
        Answer("Yes")
        Press(f, Keys.F5)
        Assert.Equal("Xoá thành công!", Messages.Last())
        Assert.Equal(0, Sql("select 1 from S00T_HangHoa where MaHang = @p0", code.aaText).Rows.Count)
        ' After a successful delete the screen hides itself.
        Assert.False(f.Visible)
    End Sub

    ' Without a HangHoa counter the user types the code: it is checked by the code rule with the required
    ' fields, a duplicate fails the save, and a good one is kept as typed.
    <Fact>
    Public Sub GoodsTypedCodeRequiredFieldsAndDuplicate()
        DropGoods("GTK%")
        Group("GTKN", "Nhóm GTK")
        Goods("GTK_DUP", "GTK có rồi", "GTKN", 1)
        ' Renaming the HangHoa counter row makes the screen expect a typed code; the Finally block
        ' renames it back even when an assertion fails.
        Sql("update SYS_Counter set MaCounter = @p0 where MaCounter = @p1", "GTK_HangHoa", "HangHoa")
        Try
            Dim f = OpenFromMenu("Button2")
            Dim code = Ctl(Of sg_TextBox)(f, "txtMaHang")
            Assert.True(code.Enabled)
            code.aaText = "GTK 1"
            Ctl(Of sg_ComboTwoCol)(f, "cboNhomHang").aaValueCode = ""
            Press(f, Keys.F4)
            ' All problems are reported in one message, in this order, each line ending with CrLf:
            ' bad code, name, unit, group.
            Assert.Equal("Mã hàng không được chứa ký tự đặc biệt hay khoảng trắng." & vbCrLf & "Chưa nhập tên hàng hoá." & vbCrLf &
                         "Chưa nhập đơn vị tính." & vbCrLf & "Chưa nhập nhóm hàng." & vbCrLf, Messages.Last())

            code.aaText = "GTK_DUP"
            Ctl(Of sg_TextBox)(f, "txtTenHang_V").aaText = "GTK Trà"
            Ctl(Of sg_TextBox)(f, "txtDVT").aaText = "Ly"
            Ctl(Of sg_ComboTwoCol)(f, "cboNhomHang").aaValueCode = "GTKN"
            Press(f, Keys.F4)
            Assert.StartsWith("Lưu thất bại!", Messages.Last())
            ' The failed save leaves the row that already held the code unchanged.
            Assert.Equal("GTK có rồi", Sql("select TenHang_V from S00T_HangHoa where MaHang = @p0", "GTK_DUP").Rows(0)(0))

            code.aaText = "GTK_2"
            Press(f, Keys.F4)
            Assert.Equal("Lưu thành công!", Messages.Last())
            Assert.Equal("GTK Trà", Sql("select TenHang_V from S00T_HangHoa where MaHang = @p0", "GTK_2").Rows(0)(0))
        Finally
            Sql("update SYS_Counter set MaCounter = @p0 where MaCounter = @p1", "HangHoa", "GTK_HangHoa")
        End Try
    End Sub

    ' The quick-order set of a finished product: opened from its record (as the goods list opens it), a part
    ' of a code and Enter looks the goods up; the product itself is not offered, and F4 saves the set.
    <Fact>
    Public Sub QuickOrderSetWithLookUp()
        DropGoods("GTQ%")
        Group("GTQN", "Nhóm GTQ")
        Goods("GTQ_TP", "GTQ Combo", "GTQN", 0)
        Goods("GTQ_MON1", "GTQ Bánh", "GTQN", 1)
        Goods("GTQ_MON2", "GTQ Nước", "GTQN", 0)
        ' The form is built directly with the product's code, rather than opened from a menu.
        Dim f As New S00F_HangHoa("GTQ_TP", New sys_ConData.sys_ConData, New sg_Sercurity.sg_Sercurity, "v", "admin")
        f.Show()
        Pump()
        Press(f, Keys.F2)
        Dim listed = -1, picked As Object() = Nothing, own As Object() = Nothing, title = "", err As Exception = Nothing
        ' The set's window is modal: its steps run from its message loop, where the look-up and message boxes are answered.
        OnDialog(Of S00F_GoiMonNhanh)(Sub(d) d.BeginInvoke(New MethodInvoker(
            Sub()
                ' Finally always closes the dialog, so the modal loop started by the link click
                ' ends and the test does not hang on a failure.
                Try
                    ' r is the set's new-row line.
                    Dim g = Ctl(Of sg_Grid)(d, "g"), r = g.Rows.Count
                    title = Ctl(Of Label)(d, "lblMaHang").Text
                    ' The handler for the look-up dialog is registered before the Enter that opens
                    ' it.
                    OnDialog(Of sys_Utility.FormSearch)(
                        Sub(s)
                            listed = s.Controls.OfType(Of DataGridView)().Single().Rows.Count
                            s.Controls.OfType(Of TextBox)().Single().Text = "GTQ_MON2"
                            Press(s, Keys.Enter)
                        End Sub)
                    g.StartEditing(r, g.Cols("MaMon").Index)
                    g.Editor.Text = "GTQ_MO"
                    Raise(g.Editor, "KeyDown", New KeyEventArgs(Keys.Enter))
                    ' This captures the code, name and default quantity (expected "1"), plus
                    ' whether the cursor moved on to SoLuong (expected True).
                    picked = {g(r, "MaMon"), g(r, "TenMon"), g(r, "SoLuong"), g.Col = g.Cols("SoLuong").Index}
                    ' A quantity entered stays when the row is edited again.
                    g(r, "SoLuong") = 3
                    g.StartEditing(r, g.Cols("MaMon").Index)

                    OnDialog(Of sys_Utility.FormSearch)(Sub(s) Press(s, Keys.Escape))
                    g.StartEditing(r + 1, g.Cols("MaMon").Index)
                    g.Editor.Text = "GTQ_TP"
                    Raise(g.Editor, "KeyDown", New KeyEventArgs(Keys.Enter))
                    own = {g(r + 1, "MaMon"), g(r + 1, "TenMon")}
                    d.btnF4.PerformClick()
                Catch ex As Exception
                    err = ex
                Finally
                    d.Close()
                End Try
            End Sub)))
        ' Clicking the link opens the modal dialog; the callback above runs in its loop and closes
        ' it, which returns control here.
        ClickLink(f, "LnkGoiMonNhanh")
        If err IsNot Nothing Then Throw err
        Assert.Equal("GTQ_TP", title)
        Assert.Equal(2, listed)
        Assert.Equal({"GTQ_MON2", "GTQ Nước", "1", "True"}, picked.Select(Function(x) x.ToString()).ToArray())
        Assert.Equal({"", ""}, own.Select(Function(x) x.ToString()).ToArray())
        Assert.Equal("Lưu thành công!", Messages.Last())
        Dim saved = Sql("select MaMon, SoLuong from S00T_HangHoa_GoiMonNhanh where MaHang = @p0", "GTQ_TP")
        Assert.Equal(1, saved.Rows.Count)
        Assert.Equal("GTQ_MON2", saved.Rows(0)("MaMon"))
        Assert.Equal(3D, CDec(saved.Rows(0)("SoLuong")))
    End Sub

    ''' <summary>
    ''' Registers the answer for the list's filter dialog: a code to search for, the raw-material
    ''' checkbox, then OK.
    ''' </summary>
    Private Sub Search(code As String, Optional rawMaterials As Boolean = True)
        OnDialog(Of S00F_DKL_HangHoa)(
            Sub(d)
                Ctl(Of sg_TextBox)(d, "txtMaHang").aaText = code
                Ctl(Of sg_CheckBox)(d, "chkNVL").aaChecked = rawMaterials
                Ctl(Of Button)(d, "btnNhan").PerformClick()
            End Sub)
    End Sub

    ' Each row of the list: a goods code, or [group, caption, total] for a subtotal row.
    Private Shared Function Lines(g As sg_Grid) As String()
        ' Row 0 is skipped. A node row reads "[group caption total]", for example "[GTLN1 GTL Nhóm
        ' một 2]"; any other row reads as its goods code.
        Return Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) If(g.Rows(r).IsNode,
            "[" & CStr(g(r, "NhomHang")) & " " & CStr(g(r, "TenHang")) & " " & CStr(g(r, "Num")) & "]", CStr(g(r, "MaHang")))).ToArray()
    End Function

    <Fact>
    Public Sub GoodsListSearchGroupsQuickFilterF2Export()
        DropGoods("GTL%")
        Group("GTLN1", "GTL Nhóm một") : Group("GTLN2", "GTL Nhóm hai")
        Goods("GTL_A1", "GTL Bia", "GTLN1", 0)
        Goods("GTL_A2", "GTL Rượu", "GTLN1", 1)
        Goods("GTL_B1", "GTL Cơm", "GTLN2", 0)
        Goods("GTL_C1", "GTL Gạo", "GTLN2", 2)
        Search("GTL_", False)
        Dim f = OpenFromMenu("Button8")
        Dim g = Ctl(Of sg_Grid)(f, "g")
        Assert.Equal({"[GTLN1 GTL Nhóm một 2]", "GTL_A1", "GTL_A2", "[GTLN2 GTL Nhóm hai 1]", "GTL_B1"}, Lines(g))

        Dim quick = Ctl(Of sg_TextBox)(f, "txtMaHang")
        ' Focus goes to the quick-filter box and then back to the grid; leaving the box applies
        ' "A2", and the group total drops from 2 to 1.
        quick.Focus()
        quick.aaText = "A2"
        g.Focus()
        Pump()
        Assert.Equal({"[GTLN1 GTL Nhóm một 1]", "GTL_A2"}, Lines(g))

        g.Row = 1
        Press(f, Keys.F2)
        ' F2 on row 1, a group row, opens no goods form; row 2 holds GTL_A2.
        Assert.Null(Find(Of S00F_HangHoa)())
        g.Row = 2
        Press(f, Keys.F2)
        Dim h = Find(Of S00F_HangHoa)()
        Assert.Equal({"GTL_A2", "GTL Rượu"}, {Ctl(Of sg_TextBox)(h, "txtMaHang").aaText, Ctl(Of sg_TextBox)(h, "txtTenHang_V").aaText})
        ' GTL_A2 was stored with kind 1, which shows as radHangHoa checked.
        Assert.True(Ctl(Of RadioButton)(h, "radHangHoa").Checked)
        h.Close()

        Press(f, Keys.F8)
        Dim company = Sql("select CompanyName, CompanyAddress, Tel from S00T_CongTy order by ID limit 1").Rows(0)
        ' The export file's bytes are read as an .xls workbook through NPOI's HSSF reader.
        Dim sh = New NPOI.HSSF.UserModel.HSSFWorkbook(New MemoryStream(ReadExport())).GetSheetAt(0)
        Dim text = Function(r As Integer, c As Integer) sh.GetRow(r).GetCell(c).ToString()
        ' The first three rows of column 0 hold the name, address and phone from the S00T_CongTy
        ' row with the lowest ID.
        Assert.Equal({CStr(company(0)), CStr(company(1)), CStr(company(2))}, {text(0, 0), text(1, 0), text(2, 0)})
        ' Goods start at row 14; column 0 numbers them 1–3 across both groups, and column 2 holds
        ' the code, with no group rows between them.
        Assert.Equal({"1 GTL_A1", "2 GTL_A2", "3 GTL_B1"}, {14, 15, 16}.Select(Function(r) text(r, 0) & " " & text(r, 2)).ToArray())
        Assert.Empty(Messages)
    End Sub

    ' A cancelled filter closes the list; an export of an empty list writes nothing, and one whose company
    ' details can't be read says why, also before any export was made.
    <Fact>
    Public Sub GoodsListCancelAndEmptyExport()
        ' Cancelling the filter dialog leaves no goods list visible.
        OnDialog(Of S00F_DKL_HangHoa)(Sub(d) Ctl(Of Button)(d, "btnBoQua").PerformClick())
        OpenFromMenu("Button8")
        Assert.DoesNotContain(Application.OpenForms.OfType(Of S00F_BK_HangHoa)(), Function(x) x.Visible)

        Search("GTE_NONE")
        Dim f = OpenFromMenu("Button8")
        ' A count of 1 means only row 0 remains, so the search matched no goods.
        Assert.Equal(1, Ctl(Of sg_Grid)(f, "g").Rows.Count)
        Dim before = ReadExport()
        Press(f, Keys.F8)
        ' Exporting an empty list leaves the export file byte for byte the same.
        Assert.Equal(before, ReadExport())
        Assert.Empty(Messages)
        ' Sets the module's shared field tmp back to Nothing, as it is before any export, so the
        ' next F8 reads the company table.
        GetType(S00F_Danhmuc).Assembly.GetType("S00_DanhMuc.S00M_DanhMuc").GetField("tmp").SetValue(Nothing, Nothing)
        WithoutTable("S00T_CongTy", Sub() Press(f, Keys.F8))
        ' With the company table unavailable, F8 shows exactly one message beginning "Lỗi: ".
        Assert.StartsWith("Lỗi: ", Messages.Single())
    End Sub
End Class
