''' <summary>
''' Shows every row of table S00T_HinhThucTT, ordered by Ma, in grid g for editing and writes the
''' edits back in one transaction. Load runs LoadData (GetData, then binding, then FormatGrid) and
''' then applies control texts and permissions; any failure there closes the form. dtInfo is the
''' shared state: it is bound to the grid, saved by SaveData through the F4 button or key, and
''' checked for unsaved changes on closing.
''' </summary>
Public Class S00F_HinhThucTT
    Dim sec As sg_Sercurity.sg_Sercurity
    Dim dtInfo As DataTable
    Dim o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        MyBase.New()
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub

    Private Sub S00F_HinhThucTT_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_HinhThucTT.g")
    End Sub

    Private Sub S00F_HinhThucTT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LoadData()
            ' The security object given to the constructor is replaced here with one built from
            ' strUser and "v".
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The shortcut only acts when the button is both enabled and visible, so hiding or
        ' disabling the button also blocks F4.
        If e.KeyCode = Keys.F4 AndAlso btnF4.Enabled And btnF4.Visible Then
            btnF4.Focus()
            Call btnF4_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            ' Grid cleanup runs before SaveData so it happens before the table is written.
            g.aaDeleteRowNull()
            SaveData()
            MsgBox("Lưu thành công!", MsgBoxStyle.OkOnly, "Thông Báo")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GetData()
        Dim strSQL As String
        Try
            strSQL = "select * from S00T_HinhThucTT order by Ma"
            dtInfo = o.ExecQuery_ReturnTable(strSQL)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
            ' Rethrown after the message so that LoadData and then Load close the form.
            Throw ex
        End Try
    End Sub
    Private Sub SaveData()
        Try
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_HinhThucTT", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()

        Catch ex As Exception
            ' Any failure undoes the whole update and is rethrown so btnF4_Click shows the failure
            ' message.
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub FormatGrid()
        Try
            sys_Utility.sys_Utility.SetFormatGrid(Me.g, "S00F_HinhThucTT.g", o, lg)

            'Ẩn những cột có độ rộng từ 0 đến <3
            For i As Integer = 1 To g.Cols.Count - 1
                ' Columns of width 0, 1 or 2 are hidden, and a width of 3 stays visible; column 0
                ' is never checked because the loop starts at 1.
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then
                    g.Cols(i).Visible = False
                End If
            Next
            g.Cols("Ma").AllowEditing = False

        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

    Private Sub LoadData()
        Try
            GetData()
            ' Repainting is off while binding and formatting, and turned back on only if both
            ' succeed.
            g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub S00F_HinhThucTT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The table is Nothing when loading failed, so there is nothing to prompt about.
        If dtInfo Is Nothing Then Exit Sub
        ' Added, edited or deleted rows trigger the prompt.
        If dtInfo.GetChanges() IsNot Nothing Then
            If MessageBox.Show(IIf(lg.ToLower = "v", MsgCloseV, MsgCloseE), IIf(lg.ToLower = "v", MsgTitleV, MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                ' Answering No keeps the form open; Yes closes it without saving.
                e.Cancel = True
            End If
        End If
    End Sub
End Class
