''' <summary>
''' Loads every row of dbo.S00T_TyGia, ordered by STTu, into the DataTable dtInfo and binds it to
''' grid g for editing. Rows are added in the grid, removed with F5 after a prompt, and saved with
''' F4: each live row's MaTyGia is checked, then all changes are written in one transaction. dtInfo
''' is the shared state, since grid edits change it, SaveData writes it and FormClosing reads its
''' pending changes. On Load the data is loaded before the security objects are set up, and any
''' failure there closes the form.
''' </summary>
Public Class S00F_TyGia
    '------------------------------------------------------
    Private sec As sg_Sercurity.sg_Sercurity
    Private dtInfo As DataTable
    Private o As sys_ConData.sys_ConData

    '------------------------------------------------------
#Region " Phần Ngôn Ngữ: Cần phải có khi làm form mới ..."
    ''' <summary>
    ''' In FormClosing, lg is lower-cased and compared with "v" to choose between the V and E
    ''' message texts.
    ''' </summary>
    Public lg As String = "v"
    Private strUser As String = ""
    ''' <summary>
    ''' With no arguments the form builds its own data and security objects, and strUser stays
    ''' empty.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub
    ''' <summary>
    ''' The caller's data object is reused, so SaveData's transaction runs on objData.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub
#End Region
    '------------------------------------------------------
    '------------------------------------------------------
    '------------------------------------------------------
#Region " Sự kiện của from:  ..."
    Private Sub S00F_TyGia_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.aaSaveFormatGrids
        '***Lưu grid ra xml
        sys_Utility.sys_Utility.SaveFormatGrid(Me.g, "S00F_TyGia.g")
    End Sub
    Private Sub S00F_TyGia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
            '******************************************************************************
            ' Xây dựng bảo mật và phân quyền
            '******************************************************************************
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            ' Xây dựng bảo mật và phân quyền
            Call sec.aaSet_Control(Me, Me.lg)
            ' Xây dựng bảo mật và phân quyền
            Call sec.aaSetPermission(Me)
            '******************************************************************************
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '***Nếm F4 --> Ghi 
        If e.KeyCode = Keys.F4 AndAlso btnF4.Enabled And btnF4.Visible Then
            btnF4.Focus()
            btnF4_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.F5 AndAlso btnF5.Enabled And btnF5.Visible Then
            btnF5_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub btnF4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF4.Click
        'Ghi dữ liệu
        Try
            g.aaDeleteRowNull()
            '***Check Quy tac nhap ma***
            Dim strMess As String = ""
            ' Deleted and detached rows are skipped because their current values cannot be read.
            ' The loop stops at the first rejected code, so nothing is saved until every remaining
            ' code passes.
            For Each dr As DataRow In dtInfo.Rows
                If dr.RowState <> DataRowState.Deleted And dr.RowState <> DataRowState.Detached Then

                    If Not sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(dr("MaTyGia").ToString, strMess) Then
                        MsgBox("Mã tỷ giá " & strMess, MsgBoxStyle.OkOnly, "Thong Bao")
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
    Private Sub btnF5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' Row values of 0 or below (the header row, or no selection) have no code to delete, so
        ' the method returns.
        If g.Row <= 0 Then Exit Sub
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & g(g.Row, "MaTyGia") & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                ' Removing the row from the bound grid removes it from dtInfo. The deletion
                ' reaches the database only when F4 saves.
                g.Rows.Remove(g.Row)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
    '------------------------------------------------------
    '------------------------------------------------------
    '------------------------------------------------------
#Region " Các hàm..."
    Private Sub GetData()
        Try
            Dim strSQL As String
            strSQL = "select * from dbo.S00T_TyGia order by STTu"
            dtInfo = o.ExecQuery_ReturnTable(strSQL)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
            ' The error is shown here and then rethrown, so LoadData and the Load handler stop,
            ' and the form closes.
            Throw ex
        End Try
    End Sub
    Private Sub SaveData()
        Try
            o.BeginTransaction()
            ' The SELECT command and dtInfo go to UpdateTable inside one transaction. If any step
            ' fails the work is rolled back and the error is rethrown to btnF4_Click, which
            ' reports the failure.
            o.Add_NewCommand("SELECT * FROM S00T_TyGia", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    Private Sub FormatGrid()
        Try
            sys_Utility.sys_Utility.SetFormatGrid(Me.g, "S00F_TyGia.g", o, lg)
            Dim i As Integer
            ' Column 0 is skipped. Saved widths from 0 to 2 hide a column: a width of 2 is hidden,
            ' 3 is shown, and a negative width stays visible.
            For i = 1 To g.Cols.Count - 1
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then g.Cols(i).Visible = False
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
    Private Sub LoadData()
        Try
            GetData()
            ' Drawing is paused while the grid is bound and formatted and resumed afterwards.
            Me.g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub g_AfterAddRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.AfterAddRow
        ' Each new row starts with Tygia set to 0.
        g(g.Row, "Tygia") = 0
    End Sub
    Private Sub S00F_TyGia_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any added, changed or deleted row makes the user confirm, and No cancels the close.
            If dtInfo.GetChanges() IsNot Nothing Then
                ' lg picks the Vietnamese or English text for both the message and the title.
                If MessageBox.Show(IIf(lg.ToLower = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), _
                    IIf(lg.ToLower = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), _
                    System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
