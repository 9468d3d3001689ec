' A maintenance form for the S00T_ChiPhi table. It loads all rows, ordered by MaPhi, into the
' DataTable dtInfo and binds that table to grid g. Edits made in the grid collect in dtInfo as
' pending row changes. Saving first checks each live row's MaPhi, then writes every pending change
' inside one transaction. Closing the form asks the user to confirm when unsaved changes remain.
Imports sg_Controls
Imports sys_ConData.sys_ConData
Imports sg_Sercurity
Imports sys_Utility.sys_Utility
Imports sys_InheritsForm

Public Class S00F_ChiPhi
    Inherits Template_4
#Region "Khai bao thuoc tinh"
    Dim sec As sg_Sercurity.sg_Sercurity
    ''' <summary>
    ''' This table is shared state. GetData replaces it, the grid is bound to it, SaveData writes
    ''' its pending changes, and FormClosing inspects them. It is Nothing until loading succeeds.
    ''' </summary>
    Dim dtInfo As DataTable
    Dim o As sys_ConData.sys_ConData
    ''' <summary>
    ''' The language code is passed to SetFormatGrid and aaSet_Control. FormClosing compares it in
    ''' lowercase with "v" to choose between the V and E message constants.
    ''' </summary>
    Public lg As String = "v"
    Private strUser As String = ""
#End Region
#Region "Su kien mac dinh"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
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
    Private Sub S00F_ChiPhi_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        SaveFormatGrid(g, "S00F_ChiPhi.g")
    End Sub
    ''' <summary>
    ''' Any exception, whether from loading data or from the security setup, closes the form.
    ''' GetData has already shown its own message before rethrowing.
    ''' </summary>
    Private Sub S00F_ChiPhi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' A shortcut key does nothing unless its button is both enabled and visible, so keys cannot
    ''' run actions whose buttons are disabled or hidden.
    ''' </summary>
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F4 Then
            If Me.btnF4.Enabled And btnF4.Visible Then
                Me.btnF4.Focus()
                btnF4_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            If Me.btnF5.Enabled And btnF5.Visible Then
                btnF5_Click(Nothing, Nothing)
            End If
        End If
    End Sub
#End Region
#Region "Su kien chi tiet"
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            g.aaDeleteRowNull()
            Dim strMess As String = ""
            Dim dr As DataRow
            For Each dr In dtInfo.Rows
                ' Deleted rows are skipped because reading their current field values throws. The
                ' first invalid code stops the save before anything is written.
                If dr.RowState <> DataRowState.Deleted And dr.RowState <> DataRowState.Detached Then
                    If KiemTraQuyTacNhapMaChuongTrinh(dr("MaPhi").ToString, strMess) = False Then
                        MsgBox("Mã phí " & strMess, MsgBoxStyle.OkOnly, "Thong Bao")
                        Exit Sub
                    End If
                End If
            Next
            SaveData()
            MsgBox("Lưu thành công!", MsgBoxStyle.OkOnly, "Thông Báo")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub
    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' Row values of 0 or less are ignored, so no deletion is attempted for them.
        If g.Row <= 0 Then Exit Sub
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & g(g.Row, "MaPhi") & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                g.Rows.Remove(g.Row)
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "Ham dung chung"

    Private Sub GetData()
        Try
            Dim strSQL As String = "select * from dbo.S00T_ChiPhi order by MaPhi"
            dtInfo = o.ExecQuery_ReturnTable(strSQL)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The whole write happens in one transaction. On any error it is rolled back and the error is
    ''' rethrown, so btnF4 reports the failure and dtInfo keeps its pending changes.
    ''' </summary>
    Private Sub SaveData()
        Try
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_ChiPhi", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    Private Sub FormatGrid()
        Try
            Call SetFormatGrid(g, "S00F_ChiPhi.g", o, lg)
            Dim i As Integer
            ' The loop starts at column 1. A stored width from 0 to 2 hides the column: a width of
            ' 2 is hidden, a width of 3 stays visible, and negative widths are left alone.
            For i = 1 To g.Cols.Count - 1
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then
                    g.Cols(i).Visible = False
                End If
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
    Private Sub LoadData()
        Try
            GetData()
            ' Redraw is turned off while binding and formatting so the grid does not repaint after
            ' every change.
            g.Redraw = False
            g.DataSource = Me.dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

    Private Sub S00F_ChiPhi_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When nothing was loaded, there is nothing to lose, so no prompt is shown.
        If dtInfo Is Nothing Then Exit Sub
        ' Prompts when any row is not Unchanged (added, modified or deleted).
        If dtInfo.GetChanges() IsNot Nothing Then
            ' Answering No cancels the close. Answering Yes closes the form and discards the
            ' unsaved edits.
            If MessageBox.Show(IIf(lg.ToLower = "v", MsgCloseV, MsgCloseE), IIf(lg.ToLower = "v", MsgTitleV, MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
End Class
