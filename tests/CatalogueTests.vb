Imports System.Reflection

Public Class CatalogueTests
    Inherits UiTest

    ' Menu button, table, code and name columns, and how the code-rule message begins, for each screen.
    Private Shared ReadOnly Screens As String()() = {
        New String() {"Button10", "S00T_BoPhan", "MaBoPhan", "TenBoPhan_V", "Mã bộ phận "},
        New String() {"Button11", "S00T_ChiPhi", "MaPhi", "TenPhi_V", "Mã phí "},
        New String() {"Button12", "S00T_DMKho", "MaKho", "TenKho_V", "Mã kho "},
        New String() {"Button14", "S00T_NhomKH", "MaNhom", "TenNhom_V", "Mã nhóm "},
        New String() {"Button23", "S00T_NhomHangCha", "MaNhomCha", "TenNhomCha_V", "Mã nhóm  "}}

    ' Adds a row on the new-row line with its code and name; returns its row.
    Private Shared Function AddRow(g As sg_Controls.sg_Grid, s As String(), code As String, name As String) As Integer
        Dim r = g.Rows.Count
        TypeIn(g, r, s(2), code)
        TypeIn(g, r, s(3), name)
        Return r
    End Function

    Private Shared Sub Clean(s As String(), ParamArray codes() As String)
        For Each c In codes
            Sql("delete from " & s(1) & " where " & s(2) & " = @p0", c)
        Next
    End Sub

    Private Shared Function NameIn(s As String(), code As String) As Object
        Dim t = Sql("select " & s(3) & " from " & s(1) & " where " & s(2) & " = @p0", code)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    ' Lists a row made beforehand (last in order with order), adds one, deletes the first with F5 (Yes)
    ' and saves with F4.
    Private Sub AddDeleteSave(s As String(), added As String, deleted As String, Optional order As Boolean = False)
        Clean(s, added, deleted)
        Sql("insert into " & s(1) & " (" & s(2) & ", " & s(3) & If(order, ", STTu", "") & ") select @p0, @p1" &
            If(order, ", coalesce(max(STTu), 0) + 10 from " & s(1), ""), deleted, "Xoá " & deleted)
        Dim f = OpenFromMenu(s(0))
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        Assert.Equal("Xoá " & deleted, g(RowOf(g, s(2), deleted), s(3)))
        Dim r = AddRow(g, s, added, "Thử " & added)
        Dim stt = If(order, CInt(g(r - 1, "STTu")) + 1, 0)
        If order Then Assert.Equal(stt, CInt(g(r, "STTu")))
        DeleteWithF5(f, g, s(2), deleted, "Yes")
        Assert.Equal(-1, RowOf(g, s(2), deleted))
        Press(f, Keys.F4)
        Assert.Contains("Lưu thành công!", Messages)
        Assert.Equal("Thử " & added, NameIn(s, added))
        Assert.Null(NameIn(s, deleted))
        If order Then Assert.Equal(stt, CInt(Sql("select STTu from S00T_NhomHangCha where MaNhomCha = @p0", added).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub BoPhan_AddDeleteSave()
        AddDeleteSave(Screens(0), "BPT1", "BPT2")
    End Sub

    ' F4 typed while the name is still in the cell editor reaches the screen, which ends the edit and saves.
    <Fact>
    Public Sub BoPhan_F4TypedInTheCellEditorSaves()
        Dim s = Screens(0)
        Clean(s, "BPT3")
        Dim g = Ctl(Of sg_Controls.sg_Grid)(OpenFromMenu(s(0)), "g")
        AddRow(g, s, "BPT3", "Kế toán")
        Dim ed = g.Editor
        ed.Focus()
        ' As the message loop hands a key on: the focused control pre-processes it, then its window procedure runs.
        Dim m = Message.Create(ed.Handle, &H100, New IntPtr(Keys.F4), IntPtr.Zero)
        If Not ed.PreProcessMessage(m) Then GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ed, {m})
        Pump()
        Assert.Contains("Lưu thành công!", Messages)
        Assert.Equal("Kế toán", NameIn(s, "BPT3"))
    End Sub

    <Fact>
    Public Sub ChiPhi_AddDeleteSave()
        AddDeleteSave(Screens(1), "CPT1", "CPT2")
    End Sub

    <Fact>
    Public Sub NhomKH_AddDeleteSave()
        AddDeleteSave(Screens(3), "NKT1", "NKT2")
    End Sub

    <Fact>
    Public Sub NhomHangCha_AddDeleteSaveWithOrderNumber()
        AddDeleteSave(Screens(4), "NCT1", "NCT2", True)
    End Sub

    <Fact>
    Public Sub DMKho_OneDefaultWarehouseAtATime()
        Dim s = Screens(2)
        Clean(s, "KHOT1", "KHOT2", "KHOT3")
        Sql("insert into S00T_DMKho (MaKho, TenKho_V, KhoMacDinh) values (@p0, @p1, 1), (@p2, @p3, 0)", "KHOT2", "Kho mặc định", "KHOT3", "Xoá KHOT3")
        Dim f = OpenFromMenu(s(0))
        Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
        Assert.True(CBool(g(RowOf(g, "MaKho", "KHOT2"), "KhoMacDinh")))
        Dim r = AddRow(g, s, "KHOT1", "Kho thử")
        Assert.False(CBool(g(r, "KhoMacDinh")))
        ' The user ticks the new warehouse's box: the tick goes in, then the grid's Click.
        g.Row = r
        g.Col = g.Cols("KhoMacDinh").Index
        g(r, "KhoMacDinh") = True
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {EventArgs.Empty})
        Assert.False(CBool(g(RowOf(g, "MaKho", "KHOT2"), "KhoMacDinh")))
        DeleteWithF5(f, g, "MaKho", "KHOT3", "Yes")
        Press(f, Keys.F4)
        Assert.Contains("Lưu thành công!", Messages)
        Dim t = Sql("select MaKho from S00T_DMKho where KhoMacDinh = 1")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("KHOT1", t.Rows(0)(0))
        Assert.Null(NameIn(s, "KHOT3"))
    End Sub

    ' A code with a space or a sign is refused with the screen's message; nothing is saved (neither the
    ' good new row nor the deletion).
    <Fact>
    Public Sub CodeRule_RefusesBadCodeAndSavesNothing()
        For Each s In Screens
            Dim bad = If(s(0) = "Button10" Or s(0) = "Button12", "AB C", "Mã!")
            Clean(s, "QTT1", "QTT2", bad)
            Sql("insert into " & s(1) & " (" & s(2) & ", " & s(3) & ") values (@p0, @p1)", "QTT2", "Giữ")
            Dim f = OpenFromMenu(s(0))
            Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
            AddRow(g, s, "QTT1", "Tốt")
            AddRow(g, s, bad, "Xấu")
            DeleteWithF5(f, g, s(2), "QTT2", "Yes")
            Messages.Clear()
            Press(f, Keys.F4)
            Assert.Equal({s(4) & "không được chứa ký tự đặc biệt hay khoảng trắng."}, Messages.ToArray())
            Assert.Null(NameIn(s, "QTT1"))
            Assert.Null(NameIn(s, bad))
            Assert.Equal("Giữ", NameIn(s, "QTT2"))
            Answer("Yes")
            f.Close()
            Pump()
        Next
    End Sub

    ' A code already in the table (saved by someone else since the screen opened) fails the save and
    ' rolls it back whole; once the code is changed, the next save goes through.
    <Fact>
    Public Sub DuplicateCode_FailsAndRollsBack()
        For Each s In Screens
            Clean(s, "TRT1", "TRT2", "TRT3")
            Dim f = OpenFromMenu(s(0))
            Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
            AddRow(g, s, "TRT1", "Mới 1")
            Dim r = AddRow(g, s, "TRT2", "Mới 2")
            Sql("insert into " & s(1) & " (" & s(2) & ", " & s(3) & ") values (@p0, @p1)", "TRT2", "Có trước")
            Messages.Clear()
            Press(f, Keys.F4)
            Assert.Single(Messages)
            Assert.StartsWith("Lưu thất bại!" & vbCrLf, Messages(0))
            Assert.Null(NameIn(s, "TRT1"))
            Assert.Equal("Có trước", NameIn(s, "TRT2"))
            TypeIn(g, r, s(2), "TRT3")
            Press(f, Keys.F4)
            Assert.Equal("Lưu thành công!", Messages.Last())
            Assert.Equal("Mới 1", NameIn(s, "TRT1"))
            Assert.Equal("Mới 2", NameIn(s, "TRT3"))
            f.Close()
            Pump()
        Next
    End Sub

    ' A screen whose data can't be read says so once and closes; the partner list's filter does the same and the
    ' list, which then runs no search, closes too.
    <Fact>
    Public Sub DataThatCantBeReadClosesTheScreen()
        Dim noData = "Không lấy được dữ liệu." & vbCrLf
        For Each s In {({"Button18", "S00T_KhuVuc", noData}), ({"Button22", "S00T_LienKetBG", noData}), ({"Button3", "S00T_NhomHang", noData}),
                       ({"Button23", "S00T_NhomHangCha", noData}), ({"Button21", "S00T_ThoiDiem", noData}), ({"Button19", "S00T_Ban", noData}),
                       ({"Button7", "S00T_NhomKH", "Lỗi: " & vbCrLf})}
            Messages.Clear()
            WithoutTable(s(1), Sub() OpenFromMenu(s(0)))
            Assert.StartsWith(s(2), Messages.Single())
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) x.Visible AndAlso Not TypeOf x Is S00F_Danhmuc)
        Next
    End Sub

    ' F5 answered No keeps the row, on the grid and through the next save.
    <Fact>
    Public Sub DeleteAnsweredNo_KeepsRow()
        For Each s In Screens
            Clean(s, "KNT1")
            Sql("insert into " & s(1) & " (" & s(2) & ", " & s(3) & ") values (@p0, @p1)", "KNT1", "Giữ lại")
            Dim f = OpenFromMenu(s(0))
            Dim g = Ctl(Of sg_Controls.sg_Grid)(f, "g")
            Dim n = g.Rows.Count
            DeleteWithF5(f, g, s(2), "KNT1", "No")
            Assert.Equal(n, g.Rows.Count)
            Assert.True(RowOf(g, s(2), "KNT1") > 0)
            Press(f, Keys.F4)
            Assert.Equal("Lưu thành công!", Messages.Last())
            Assert.Equal("Giữ lại", NameIn(s, "KNT1"))
            f.Close()
            Pump()
        Next
    End Sub
End Class
