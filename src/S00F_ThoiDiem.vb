' A form for editing every row of S00T_ThoiDiem in g and saving the rows back. Load runs LoadData,
' which reads the table into dtInfo, binds it to g, applies the stored grid format and fills the
' hour and minute lists. It then builds a new sec from strUser and applies control texts and
' permissions; any failure closes the form. dtInfo is the shared state: grid edits land in it,
' btnF4 checks every MaThoiDiem and then writes the whole table in one transaction, and
' FormClosing asks before discarding pending changes.
Imports sys_Utility.sys_Utility
#Region " Additional imports "
Imports sg_Sercurity
Imports sys_ConData
Imports sys_ExportExcel
Imports sys_COUNTER
Imports sg_Controls.sg_Grid
#End Region

Public Class S00F_ThoiDiem

#Region " Template Methods Overrides "
#Region " Declare variables "
    Dim sec As sg_Sercurity.sg_Sercurity
    Dim dtInfo As DataTable
    Dim o As sys_ConData.sys_ConData
    ''' <summary>
    ''' The lower-cased value "v" selects the Vietnamese close texts in FormClosing; any other value
    ''' selects the English ones.
    ''' </summary>
    Public lg As String = "v"
    Dim strUser As String = ""

#End Region


    Public Sub New()
        MyBase.New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub

    ''' <summary>
    ''' strUser is set only here, so after the parameterless constructor Load builds sec with an
    ''' empty user.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        MyBase.New()
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub
#End Region

    Private Sub S00F_ThoiDiem_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        SaveFormatGrid(g, "S00F_ThoiDiem.g")
    End Sub

    Private Sub S00F_ThoiDiem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
            ' This replaces the sec passed to the constructor and always uses "v", while
            ' aaSet_Control still receives lg.
            Me.sec = New sg_Sercurity.sg_Sercurity(Me.strUser, "v")
            Me.sec.aaSet_Control(Me, Me.lg)
            Me.sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    'Hàm này  để nhận vào tất cả các tổ hợp phím mà  thao tác trên toàn Form 
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F4 AndAlso (btnF4.Enabled = True And btnF4.Visible = True) Then
            btnF4.Focus()
            btnF4_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F5 AndAlso (btnF5.Enabled = True And btnF5.Visible = True) Then
            btnF5_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            ' Empty rows are dropped before the check, so they are never validated or saved.
            g.aaDeleteRowNull()
            Dim strNotPass As String = ""
            For Each dr As DataRow In Me.dtInfo.Rows
                ' Reading a field of a Deleted row throws, so such rows are skipped.
                If dr.RowState = DataRowState.Deleted OrElse dr.RowState = DataRowState.Detached Then Continue For
                ' The first failing code stops the save entirely; strNotPass holds the reason that
                ' is shown after the prefix.
                If Not KiemTraQuyTacNhapMaChuongTrinh(dr("MaThoiDiem").ToString(), strNotPass) Then
                    MsgBox("Mã thời điểm " & strNotPass, MsgBoxStyle.OkOnly, "Thong Bao")
                    Exit Sub
                End If
            Next

            ' SaveData rethrows, so a failed write ends in the failure message below.
            SaveData()
            MsgBox("Lưu thành công!", MsgBoxStyle.OkOnly, "Thông Báo")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' A row below 1 is not treated as a data row, the same limit StartEdit uses.
        If g.Row <= 0 Then Exit Sub
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & g(g.Row, "MaThoiDiem") & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                ' The removal stays a pending change in dtInfo until the next F4 save.
                g.Rows.Remove(g.Row)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GetData()
        Try
            Dim strQuery As String
            strQuery = "select * from dbo.S00T_ThoiDiem"
            dtInfo = o.ExecQuery_ReturnTable(strQuery)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
            Throw ex
        End Try
    End Sub

    Private Sub SaveData()
        Try
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_ThoiDiem", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand(), dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            ' The rollback discards the partial write, and the rethrow lets btnF4 report the
            ' error.
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub FormatGrid()
        Try
            SetFormatGrid(g, "S00F_ThoiDiem.g", o, Me.lg)
            ' Column 0 is skipped. A width from 0 to 2 hides the column, so width 2 is hidden,
            ' width 3 stays visible, and a negative width is left alone.
            For i As Integer = 1 To g.Cols.Count - 1
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then g.Cols(i).Visible = False
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub

    Private Sub LoadData()
        Try
            GetData()

            ' Redraw stays off while binding and formatting, so the grid paints once.
            g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True


            ' This gives 24 hour items (0 to 23). The minute loop adds 12 items (0, 5, …, 55), so
            ' minutes are picked in steps of five.
            For iH As Integer = 0 To 23
                cboStartH1.Items.Add(iH)
            Next

            For i As Integer = 0 To 55 Step 5
                cboStartM1.Items.Add(i)
            Next
        Catch ex As Exception
            ' The rethrow reaches Load, which closes the form.
            Throw ex
        End Try
    End Sub

    Private Sub S00F_ThoiDiem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any edit, addition or deletion asks first. dtInfo is Nothing when loading failed and Load
        ' closed the form.
        If dtInfo Is Nothing Then Exit Sub
        If dtInfo.GetChanges() IsNot Nothing Then
            If MessageBox.Show(CStr(IIf(lg.ToLower = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE)), CStr(IIf(lg.ToLower = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE)), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then e.Cancel = True
        End If
    End Sub

    Private Sub g_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.StartEdit
        If g.Row < 1 Then Exit Sub
        ' Column names are compared in lower case, so GioBD and PhutBD match whatever their
        ' casing; every other column keeps its default editor.
        Dim strColName As String = g.Cols(g.Col).Name.ToLower
        If strColName = "GioBD".ToLower Then g.Editor = cboStartH1
        If strColName = "PhutBD".ToLower Then g.Editor = cboStartM1
    End Sub

End Class
