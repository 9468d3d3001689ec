Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: drives the program's forms on the test's thread, answers the message boxes
''' that they show (recording what the user is told), handles modal windows and closes every window afterwards.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of String)
    Private ReadOnly dialogs As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private WithEvents answerer As New Timer With {.Interval = 50}

    Shared Sub New()
        ' Under the test host the program's folder (Application.StartupPath) is the host's: the Excel template
        ' that the build puts beside the program goes there too.
        Dim template = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BaoCao", "Excels", "DanhMucBanHang.xls")
        Dim target = IO.Path.Combine(Application.StartupPath, "BaoCao", "Excels", "DanhMucBanHang.xls")
        If Not IO.File.Exists(target) Then
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
            IO.File.Copy(template, target)
        End If
    End Sub

    Protected Sub New()
        answerer.Start()
    End Sub

    ''' <summary>The buttons to press on the next message boxes, in order ("Yes", "No", "OK"); OK or the first button otherwise.</summary>
    Protected Sub Answer(ParamArray buttons() As String)
        For Each b In buttons : answers.Enqueue(b) : Next
    End Sub

    ''' <summary>What to do in the next window of type T once it is shown (fill it, press its buttons).</summary>
    Protected Sub OnDialog(Of T As Form)(action As Action(Of T))
        dialogs.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) action(CType(f, T))))
    End Sub

    Private Sub answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
            Dim i = dialogs.FindIndex(Function(d) d.Key Is f.GetType())
            If i < 0 Then Continue For
            Dim handler = dialogs(i).Value
            dialogs.RemoveAt(i)
            handler.Invoke(f)
        Next
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
            Dim wanted = If(answers.Count > 0, answers.Dequeue(), "OK")
            Dim buttons = f.Controls.OfType(Of Button)().ToList()
            Dim b = If(buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = wanted), buttons(0))
            b.PerformClick()
        Next
    End Sub

    ''' <summary>Lets the windows handle what is pending.</summary>
    Protected Shared Sub Pump()
        For i = 1 To 5 : Application.DoEvents() : Next
    End Sub

    ''' <summary>Opens the menu and clicks one of its buttons, as a user does; returns the window that opened.</summary>
    Protected Function OpenFromMenu(button As String) As Form
        Dim menu As New S00F_Danhmuc
        menu.Show()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        CType(menu.Controls.Find(button, True)(0), Button).PerformClick()
        Pump()
        Return Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) Not before.Contains(f))
    End Function

    Protected Shared Function Ctl(Of T As Control)(form As Control, name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Protected Shared Function Find(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>Presses a key on the form, which sees it first (KeyPreview), or on a control.</summary>
    Protected Shared Sub Press(target As Control, key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {New KeyEventArgs(key)})
        Pump()
    End Sub

    ''' <summary>Runs SQL through the program's own data layer; @p0, @p1 ... take the values.</summary>
    Protected Shared Function Sql(text As String, ParamArray values() As Object) As DataTable
        Dim o As New sys_ConData.sys_ConData
        o.Add_NewCommand(text, sys_ConData.sys_ConData.cmdType.Text)
        For i = 0 To values.Length - 1
            o.Add_MyParametersCommand("@p" & i, SqlDbType.NVarChar, values(i))
        Next
        Return o.ExecCommand_ReturnTable(o.Get_NewCommand)
    End Function

    ''' <summary>Runs action while the table can't be read (it is renamed meanwhile).</summary>
    Protected Shared Sub WithoutTable(table As String, action As Action)
        Sql("rename table " & table & " to " & table & "_off")
        Try
            action()
        Finally
            Sql("rename table " & table & "_off to " & table)
        End Try
    End Sub

    ''' <summary>Forgets the window handlers that were not used.</summary>
    Protected Sub ClearDialogs()
        dialogs.Clear()
    End Sub

    ''' <summary>Types into a cell as the user does: the new-row line (row = g.Rows.Count) first adds a row.</summary>
    Protected Shared Sub TypeIn(g As sg_Controls.sg_Grid, row As Integer, col As String, text As String)
        g.StartEditing(row, g.Cols(col).Index)
        g.Editor.Text = text
    End Sub

    ''' <summary>The first data row whose cell in col shows value.</summary>
    Protected Shared Function RowOf(g As sg_Controls.sg_Grid, col As String, value As Object) As Integer
        For i = 1 To g.Rows.Count - 1
            If Convert.ToString(g(i, col)) = Convert.ToString(value) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Selects the row, answers the question and presses F5.</summary>
    Protected Sub DeleteWithF5(f As Form, g As sg_Controls.sg_Grid, col As String, code As String, reply As String)
        g.Row = RowOf(g, col, code)
        Answer(reply)
        Press(f, Keys.F5)
        Assert.Contains("Bạn có chắc muốn xoá: " & code & " ?", Messages)
    End Sub

    ''' <summary>The last number used of an automatic-code key, as the program's counter table holds it.</summary>
    Protected Shared Function Counter(key As String) As Integer
        Return CInt(Sql("select GiaTri from SYS_Counter where MaCounter = @p0", key).Rows(0)(0))
    End Function

    ''' <summary>The exported list, read while the export may still hold it open; empty when there is none.</summary>
    Protected Shared Function ReadExport() As Byte()
        Dim file = IO.Path.Combine(Application.StartupPath, "BaoCao", "Excels", "Data", "DanhMucBanHang.xls")
        If Not IO.File.Exists(file) Then Return New Byte() {}
        Using fs As New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite), ms As New IO.MemoryStream
            fs.CopyTo(ms)
            Return ms.ToArray()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogs.Clear()
        For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            answers.Clear()
            Answer("Yes")
            f.Close()
            Pump()
        Next
        answerer.Stop()
        answerer.Dispose()
    End Sub
End Class
