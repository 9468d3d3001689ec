' Shows the tax-rate table in an editable grid, deletes rows with F5, and saves every change with
' F4. The form loads its data first, then applies security and language settings to the controls.
' The table in dtInfo is shared across loading, saving and closing: loading fills it, edits change
' its rows, saving writes them back, and closing checks it for unsaved changes. Any failure while
' loading closes the form.
Imports sg_Controls
Public Class S00F_ThueSuat
    Inherits sys_InheritsForm.Template_4
#Region "Hai bao cao"
    Private sec As sg_Sercurity.sg_Sercurity
    ''' <summary>
    ''' Bound as the grid's data source, so it holds the rows that SaveData writes and FormClosing
    ''' checks for pending changes.
    ''' </summary>
    Dim dtInfo As System.Data.DataTable
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
#End Region
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub
    Sub New(ByVal objData As sys_ConData.sys_ConData _
          , ByVal objSec As sg_Sercurity.sg_Sercurity _
          , ByVal strLang As String _
          , ByVal User As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub

#Region "sinh viên thêm sự kiện"
    ' sự kiện bắt form check user lưu định dạng lưới
    Private Sub S00F_ThueSuat_aaSaveFormatGrids(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) Handles MyBase.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_ThueSuat.g")
    End Sub
    ' sự kiện form load
    Private Sub S00F_ThueSuat_Load(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Loading runs before security is applied. An exception from either step closes the
            ' form, and GetData has already shown its own message.
            LoadData()
            ' Replaces whatever security object the constructor received, built from strUser with
            ' a fixed "v" argument. The control text then follows lg.
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    ' sự kiện phím tắt
    Private Sub MyFrom_KeyDown(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Shortcuts work only while the button is both enabled and visible, so hiding or disabling
        ' a button also turns off its key.
        If e.KeyCode = Keys.F4 AndAlso (btnF4.Enabled And btnF4.Visible) Then
            btnF4.Focus()
            btnF4_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F5 AndAlso (btnF5.Enabled And btnF5.Visible) Then
            btnF5_Click(Nothing, Nothing)
        End If
    End Sub
    ' sự kiện lưu data
    Private Sub btnF4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            g.aaDeleteRowNull()

            Dim strMess As String = ""
            For Each r As DataRow In dtInfo.Rows
                ' A deleted row's fields cannot be read, so deleted and detached rows are skipped
                ' here.
                If r.RowState <> DataRowState.Deleted And r.RowState <> DataRowState.Detached Then
                    If Not sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(r("MaThue").ToString _
                                                                           , strMess) Then
                        MsgBox("Mã thuế " & strMess, , "Thong Bao")
                        ' The first code that fails the rule stops the whole save, so nothing is
                        ' written.
                        Exit Sub
                    End If
                End If
            Next
            SaveData()
            MsgBox("Lưu thành công!", , "Thông Báo")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" & vbCrLf & ex.Message, , "Thông Báo")
        End Try
    End Sub
    ' sự kiện xóa
    Private Sub btnF5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' The method returns at once when the current row index is 0 or below.
        If g.Row <= 0 Then
            Exit Sub
        End If
        ' An error from the prompt or the removal is swallowed, so the key press then does nothing
        ' visible.
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & g(g.Row, "MaThue") & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                g.Rows.Remove(g.Row)
            End If

        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Load data"
    ' sự kiện load data
    Private Sub GetData()
        Try
            Dim strSQL As String = "select * from dbo.S00T_ThueSuat order by MaThue"
            Me.dtInfo = o.ExecQuery_ReturnTable(strSQL)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, , "Thông Báo")
            ' Rethrown so LoadData passes it up and the form Load handler closes the form.
            Throw ex
        End Try
    End Sub
    ' sự kiện lưu
    Private Sub SaveData()
        Try
            o.BeginTransaction()
            ' UpdateTable gets a select-all command on the same table along with dtInfo, and it
            ' runs inside the transaction.
            o.Add_NewCommand("SELECT * FROM S00T_ThueSuat", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            ' On failure the transaction is rolled back and the error rethrown, so btnF4 shows the
            ' failure message.
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    ' sự kiện định dạng lưới
    Private Sub FormatGrid()
        Try
            sys_Utility.sys_Utility.SetFormatGrid(g, "S00F_ThueSuat.g", o, lg)
            ' Starts at column 1. Widths 0 to 2 are hidden: width 2 is hidden, width 3 stays
            ' visible, and a negative width is left unchanged.
            For i As Integer = 1 To g.Cols.Count - 1
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then
                    g.Cols(i).Visible = False
                End If
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbCrLf & ex.Message, , "Thông Báo")
        End Try
    End Sub
    ' sự kiện load danh sách vào lưới
    Private Sub LoadData()
        Try
            GetData()

            ' Redrawing is paused while binding and formatting, and turned back on afterwards.
            g.Redraw = False
            g.DataSource = Me.dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

    Private Sub S00F_ThueSuat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts when any row is added, modified or deleted.
        If dtInfo IsNot Nothing AndAlso dtInfo.GetChanges() IsNot Nothing Then
            ' Vietnamese text is used when lg is "v" in any letter case, English otherwise.
            ' Answering No cancels the close, and Yes closes without saving.
            If MessageBox.Show(IIf(lg.ToLower = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), _
                               IIf(lg.ToLower = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

End Class
