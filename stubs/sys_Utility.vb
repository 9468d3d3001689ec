' Stand-in for the maker's library sys_Utility, which can't be had: grid layouts kept as XML files beside the
' program, the code-entry rule, form <-> DataRow binding, column sums and the FormSearch look-up dialog.
Imports System.IO

Namespace sys_Utility
    Public NotInheritable Class sys_Utility
        Private Const DefaultWidth As Integer = 100

        Private Shared Function LayoutFile(ByVal key As String) As String
            Return Path.Combine(Path.Combine(Application.StartupPath, "Layouts"), key & ".xml")
        End Function

        Public Shared Sub SaveFormatGrid(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal key As String, Optional ByVal o As sys_ConData.sys_ConData = Nothing)
            Dim t As New DataTable("Col")
            t.Columns.Add("Name") : t.Columns.Add("Caption") : t.Columns.Add("Width", GetType(Integer))
            For i As Integer = grid.Cols.Fixed To grid.Cols.Count - 1
                With grid.Cols(i)
                    ' A hidden column is kept as width 0 so that the screens hide it again.
                    t.Rows.Add(.Name, .Caption, If(.Visible, .Width, 0))
                End With
            Next
            Directory.CreateDirectory(Path.GetDirectoryName(LayoutFile(key)))
            t.WriteXml(LayoutFile(key), XmlWriteMode.WriteSchema)
        End Sub

        Public Shared Sub SetFormatGrid(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal key As String, ByVal o As sys_ConData.sys_ConData, ByVal lg As String)
            SetFormatGrid(grid, key, lg)
        End Sub

        Public Shared Sub SetFormatGrid(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal key As String, ByVal lg As String)
            Dim t As New DataTable("Col")
            If File.Exists(LayoutFile(key)) Then t.ReadXml(LayoutFile(key))
            For i As Integer = grid.Cols.Fixed To grid.Cols.Count - 1
                With grid.Cols(i)
                    Dim r As DataRow = Nothing
                    For Each s As DataRow In t.Rows
                        If String.Equals(CStr(s("Name")), .Name, StringComparison.OrdinalIgnoreCase) Then r = s : Exit For
                    Next
                    If r IsNot Nothing Then
                        .Width = CInt(r("Width"))
                        If Not IsDBNull(r("Caption")) AndAlso CStr(r("Caption")) <> "" Then .Caption = CStr(r("Caption"))
                    End If
                    If .Width < 0 Then .Width = DefaultWidth
                End With
            Next
        End Sub

        ' The message reads on from the field's name: "Mã bộ phận " & message.
        Public Shared Function KiemTraQuyTacNhapMaChuongTrinh(ByVal code As String, ByRef message As String) As Boolean
            For Each ch As Char In If(code, "")
                If Not ((ch >= "A"c And ch <= "Z"c) Or (ch >= "a"c And ch <= "z"c) Or (ch >= "0"c And ch <= "9"c) Or ch = "_"c Or ch = "-"c Or ch = "."c) Then
                    message = "không được chứa ký tự đặc biệt hay khoảng trắng."
                    Return False
                End If
            Next
            message = ""
            Return True
        End Function

        Public Shared Function DateForSQL(ByVal d As Date) As String
            Return d.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Shared Function Sum_Col(ByVal table As DataTable, ByVal column As String) As Decimal
            Dim s As Decimal = 0
            For Each r As DataRow In table.Rows
                If r.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(r(column)) Then s += CDec(r(column))
            Next
            Return s
        End Function

        Private Shared Function IsEntry(ByVal c As Control) As Boolean
            Return TypeOf c Is sg_Controls.sg_TextBox Or TypeOf c Is sg_Controls.sg_ComboTwoCol Or TypeOf c Is sg_Controls.sg_DateTimePicker Or TypeOf c Is sg_Controls.sg_CheckBox
        End Function

        ' The entry controls of the form, walking into containers; a control's own parts are not entered.
        Private Shared Function EntryControls(ByVal parent As Control, Optional ByVal list As List(Of Control) = Nothing) As List(Of Control)
            If list Is Nothing Then list = New List(Of Control)
            For Each c As Control In parent.Controls
                If IsEntry(c) Then
                    list.Add(c)
                ElseIf c.HasChildren Then
                    EntryControls(c, list)
                End If
            Next
            Return list
        End Function

        ' The column a control is bound to by its name (txt/cbo/dtp/chk + column), or Nothing; Tag "N" is unbound.
        Private Shared Function BoundColumn(ByVal c As Control, ByVal row As DataRow) As DataColumn
            If String.Equals(CStr(c.Tag), "N", StringComparison.OrdinalIgnoreCase) OrElse c.Name.Length <= 3 Then Return Nothing
            If Array.IndexOf(New String() {"txt", "cbo", "dtp", "chk"}, c.Name.Substring(0, 3).ToLower) < 0 Then Return Nothing
            Dim i As Integer = row.Table.Columns.IndexOf(c.Name.Substring(3))
            If i < 0 Then Return Nothing
            Return row.Table.Columns(i)
        End Function

        Public Shared Sub GetDataFromControl(ByVal row As DataRow, ByVal form As Form)
            For Each c As Control In EntryControls(form)
                Dim col As DataColumn = BoundColumn(c, row)
                If col Is Nothing OrElse col.ReadOnly OrElse col.AutoIncrement Then Continue For
                Dim v As Object
                If TypeOf c Is sg_Controls.sg_TextBox Then
                    v = CType(c, sg_Controls.sg_TextBox).aaText
                ElseIf TypeOf c Is sg_Controls.sg_ComboTwoCol Then
                    v = CType(c, sg_Controls.sg_ComboTwoCol).aaValueCode
                ElseIf TypeOf c Is sg_Controls.sg_DateTimePicker Then
                    v = CType(c, sg_Controls.sg_DateTimePicker).aaValue
                Else
                    v = CType(c, sg_Controls.sg_CheckBox).aaChecked
                End If
                If TypeOf v Is String AndAlso CStr(v) = "" AndAlso col.DataType IsNot GetType(String) Then v = DBNull.Value
                row(col) = If(v, DBNull.Value)
            Next
        End Sub

        Public Shared Sub SetDataToControl(ByVal row As DataRow, ByVal form As Form)
            For Each c As Control In EntryControls(form)
                Dim col As DataColumn = BoundColumn(c, row)
                If col Is Nothing Then Continue For
                Dim v As Object = row(col)
                If TypeOf c Is sg_Controls.sg_TextBox Then
                    CType(c, sg_Controls.sg_TextBox).aaText = If(IsDBNull(v), "", CStr(v))
                ElseIf TypeOf c Is sg_Controls.sg_ComboTwoCol Then
                    CType(c, sg_Controls.sg_ComboTwoCol).aaValueCode = If(IsDBNull(v), "", CStr(v))
                ElseIf TypeOf c Is sg_Controls.sg_DateTimePicker Then
                    If Not IsDBNull(v) Then CType(c, sg_Controls.sg_DateTimePicker).aaValue = CDate(v)
                Else
                    CType(c, sg_Controls.sg_CheckBox).aaChecked = Not IsDBNull(v) AndAlso CBool(v)
                End If
            Next
        End Sub

        Public Shared Sub Enable_Control(ByVal enabled As Boolean, ByVal form As Form)
            For Each c As Control In EntryControls(form)
                c.Enabled = enabled
            Next
        End Sub
    End Class

    ' Look-up dialog: the list narrows as the user types; Enter or a double-click picks the current row.
    ' One instance is shown again and again, so closing only hides it. aaFormClose follows any pick:
    ' the caller then drops a typed code that is not in the list.
    Public Class FormSearch
        Inherits Form
        Public Event aaItemSelected(ByVal dr As DataRow, ByVal Multi As Boolean)
        Public Event aaFormClose()
        Private WithEvents txtSearch As New TextBox
        Private WithEvents grdList As New DataGridView
        Private dv As DataView
        Private sCols() As String

        Public Sub New()
            KeyPreview = True : StartPosition = FormStartPosition.CenterParent : Size = New Size(560, 420)
            txtSearch.Dock = DockStyle.Top
            grdList.Dock = DockStyle.Fill : grdList.ReadOnly = True : grdList.AllowUserToAddRows = False
            grdList.SelectionMode = DataGridViewSelectionMode.FullRowSelect : grdList.MultiSelect = False
            grdList.AutoGenerateColumns = False : grdList.RowHeadersVisible = False
            Controls.Add(grdList) : Controls.Add(txtSearch)
        End Sub

        Public Sub A_LoadInfo(ByVal dt As DataTable, ByVal Captions As String, ByVal Widths As String, ByVal Title As String, ByVal sText As String, ByVal Columns As String, ByVal DateFormat As String, ByVal NumberFormat As String)
            Text = Title
            sCols = Columns.Split("|"c)
            Dim cap() As String = Captions.Split("|"c), w() As String = Widths.Split("|"c)
            grdList.DataSource = Nothing : grdList.Columns.Clear()
            For i As Integer = 0 To sCols.Length - 1
                Dim c As New DataGridViewTextBoxColumn
                c.DataPropertyName = sCols(i) : c.Name = sCols(i)
                If i < cap.Length Then c.HeaderText = cap(i)
                If i < w.Length AndAlso IsNumeric(w(i)) Then c.Width = CInt(w(i))
                Dim t As Type = dt.Columns(sCols(i)).DataType
                If t Is GetType(Date) Then
                    c.DefaultCellStyle.Format = DateFormat
                ElseIf t IsNot GetType(String) AndAlso t IsNot GetType(Boolean) Then
                    c.DefaultCellStyle.Format = NumberFormat
                End If
                grdList.Columns.Add(c)
            Next
            dv = New DataView(dt)
            grdList.DataSource = dv
            If txtSearch.Text = sText Then txtSearch_TextChanged(Nothing, Nothing) Else txtSearch.Text = sText
            ActiveControl = txtSearch
            txtSearch.SelectionStart = txtSearch.TextLength
        End Sub

        Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSearch.TextChanged
            If dv Is Nothing Then Return
            Dim s As String = ""
            For Each ch As Char In txtSearch.Text
                ' LIKE wildcards and brackets are taken literally; quotes are doubled.
                s &= If("*%[]".IndexOf(ch) >= 0, "[" & ch & "]", If(ch = "'"c, "''", ch.ToString))
            Next
            Dim f As New List(Of String)
            For Each c As String In sCols
                f.Add("Convert([" & c & "], 'System.String') LIKE '%" & s & "%'")
            Next
            dv.RowFilter = String.Join(" OR ", f.ToArray)
        End Sub

        Private Sub ChonDong()
            Dim i As Integer = If(grdList.CurrentRow Is Nothing, 0, grdList.CurrentRow.Index)
            If dv Is Nothing OrElse i >= dv.Count Then Return
            RaiseEvent aaItemSelected(dv(i).Row, False)
            Close()
        End Sub

        Private Sub FormSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
            If e.KeyCode = Keys.Enter Then
                e.Handled = True : ChonDong()
            ElseIf e.KeyCode = Keys.Escape Then
                e.Handled = True : Close()
            ElseIf txtSearch.Focused AndAlso (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) AndAlso grdList.Rows.Count > 0 Then
                ' The arrows move through the list while the user keeps typing.
                Dim r As Integer = If(grdList.CurrentRow Is Nothing, 0, grdList.CurrentRow.Index) + If(e.KeyCode = Keys.Down, 1, -1)
                grdList.CurrentCell = grdList.Rows(Math.Max(0, Math.Min(r, grdList.Rows.Count - 1))).Cells(0)
                e.Handled = True
            End If
        End Sub

        Private Sub grdList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdList.CellDoubleClick
            If e.RowIndex >= 0 Then ChonDong()
        End Sub

        Private Sub FormSearch_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
            If Not Modal Then e.Cancel = True : Hide()
            RaiseEvent aaFormClose()
        End Sub
    End Class
End Namespace
