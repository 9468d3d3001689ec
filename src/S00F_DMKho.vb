''' <summary>
''' Shows every row of table S00T_DMKho in grid g for editing and writes the edits back to the
''' database. Load reads the table into dtInfo, binds it to g, applies the saved column layout, then
''' applies security and permissions. F4 checks each live MaKho and saves all pending changes in one
''' transaction. F5 removes the current row after confirmation. dtInfo is shared by loading, saving
''' and the close prompt, so it must be loaded before the others run.
''' </summary>
Public Class S00F_DMKho
    Inherits sys_InheritsForm.Template_4

    Private sec As sg_Sercurity.sg_Sercurity

    Private dtInfo As DataTable
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Private strUser As String = ""

    Public Sub New()
        InitializeComponent()
        ' This constructor gives no user name, so strUser stays empty.
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub

    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub

    Private Sub S00F_DMKho_aaSaveFormatGrids(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(Me.g, "S00F_DMKho.g")
    End Sub

#Region " EVENT FORM "

    Private Sub S00F_DMKho_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
            ' Replaces the sec object passed to the constructor with one built from strUser and a
            ' fixed "v", while lg is still used for control setup. Any failure here or in LoadData
            ' closes the form.
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F4 Then
            ' The key acts only when the button is enabled and visible, so whatever disables or
            ' hides the button also blocks its shortcut.
            If btnF4.Enabled And btnF4.Visible Then
                btnF4.Focus()
                btnF4_Click(Nothing, Nothing)
            End If
        End If

        If e.KeyCode = Keys.F5 Then
            If btnF5.Enabled And btnF5.Visible Then
                Call btnF5_Click(Nothing, Nothing)
            End If
        End If

    End Sub

#End Region

#Region "BUTTON EVENT"

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            g.aaDeleteRowNull()
            Dim strMaLoi As String = ""
            For Each dr As DataRow In dtInfo.Rows
                ' Deleted rows are skipped because reading their fields throws. The first bad code
                ' stops the loop, and nothing is saved.
                If dr.RowState <> DataRowState.Deleted And dr.RowState <> DataRowState.Detached Then
                    If Not sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(dr("MaKho").ToString(), strMaLoi) Then
                        MsgBox("Mã kho " & strMaLoi, MsgBoxStyle.OkOnly, "Thong Bao")
                        Exit Sub
                    End If
                End If
            Next
            SaveData()
            MsgBox("Lưu thành công!", MsgBoxStyle.OkOnly, "Thông Báo")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' A value of 0 or less means no data row is selected, or the header row is current.
        If g.Row <= 0 Then Exit Sub
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & g.Item(g.Row, "MaKho") & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                ' Only SaveData writes to the database, so a removal is stored only by a later F4
                ' save. Errors here are ignored silently.
                g.Rows.Remove(g.Row)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "FUNCTION"

    Private Sub GetData()
        Try
            Dim strSql As String = "select * from dbo.S00T_DMKho order by MaKho"
            dtInfo = o.ExecQuery_ReturnTable(strSql)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
            Throw ex
        End Try
    End Sub

    Private Sub SaveData()
        Try
            o.BeginTransaction()
            ' The SELECT gives UpdateTable the table's shape. All inserts, updates and deletes in
            ' dtInfo commit together. On any failure the transaction is rolled back and the error
            ' is rethrown, so btnF4 reports it.
            o.Add_NewCommand("SELECT * FROM S00T_DMKho", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub FormatGrid()
        Try
            sys_Utility.sys_Utility.SetFormatGrid(g, "S00F_DMKho.g", o, lg)
            ' Starts at column 1 to skip column 0. A saved width of 0 to 2 hides the column, for
            ' example 2. A negative width such as -1 leaves it visible.
            For i As Integer = 1 To g.Cols.Count - 1
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then
                    g.Cols(i).Visible = False
                End If
            Next

        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
#End Region

#Region "PROCEDURE"

    Private Sub LoadData()
        Try
            GetData()
            ' Redraw stays off during binding and formatting. If an error occurs, the rethrow
            ' leads Load to close the form.
            g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "GRID EVENT"

    Private Sub g_AfterAddRow(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.AfterAddRow
        ' New rows get an explicit False for KhoMacDinh instead of an empty value.
        g.Item(g.Row, "KhoMacDinh") = False
    End Sub

    Private Sub g_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles g.Click
        ' Clicking in the KhoMacDinh column clears the flag on every other data row, so at most
        ' one row keeps it. For example, with row 2 True, clicking row 3 sets rows 1 and 2 to
        ' False.
        If g.Cols(g.Col).Name.ToLower = "KhoMacDinh".ToLower Then
            For i As Integer = g.Rows.Fixed To g.Rows.Count - 1
                If i <> g.Row Then
                    g.Item(i, "KhoMacDinh") = False
                End If
            Next
        End If
    End Sub

    Private Sub S00F_DMKho_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Prompts when any row is not Unchanged. If dtInfo is Nothing, the exception is
            ' swallowed and the form closes without asking.
            If dtInfo.GetChanges() IsNot Nothing Then
                ' The text language follows lg, compared case-insensitively. Answering No keeps
                ' the form open. Answering Yes closes it and drops the changes.
                If MessageBox.Show(IIf(Me.lg.ToLower = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), IIf(Me.lg.ToLower = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
