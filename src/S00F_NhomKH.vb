' Edits the rows of table S00T_NhomKH in grid g. On load, the rows are read ordered by MaNhom into
' dtInfo, bound to the grid, laid out from the saved format, and then permissions are applied. F4
' checks every live row's MaNhom and writes all pending changes in one transaction. F5 removes the
' current row after confirmation. Changes build up in dtInfo until saved, and closing with unsaved
' changes asks first.
Imports C1.Win.C1FlexGrid


Public Class S00F_NhomKH

#Region "Khai bao"
    Private sec As sg_Sercurity.sg_Sercurity
    ''' <summary>
    ''' The same DataTable instance is bound to g and later passed to UpdateTable, so grid edits are
    ''' recorded as row states that the save sends.
    ''' </summary>
    Private dtInfo As DataTable
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Khoi tao cac doi tuong nguoi dung
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Khoi tao cac doi tuong nguoi dung
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
#End Region
    ' Sửa lại kích thước các lưới
    Private Sub S00F_NhomKH_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_NhomKH.g")
    End Sub
    Private Sub S00F_NhomKH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            LoadData()
            ' Phân quyền
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' A shortcut runs only when its button is both enabled and visible, so a button that
        ' permissions disable or hide also blocks its key.
        If e.KeyCode = Keys.F4 And btnF4.Enabled And btnF4.Visible Then
            btnF4.Focus()
            btnF4_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.F5 And btnF5.Enabled And btnF5.Visible Then
            btnF5_Click(Nothing, Nothing)
        End If
    End Sub
#Region "Event click"
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            ' Blank rows are dropped first so that empty new lines do not fail the code check
            ' below.
            g.aaDeleteRowNull()
            Dim strTemp As String = ""
            For Each dr As DataRow In dtInfo.Rows
                ' Deleted rows are skipped because reading a field of a deleted DataRow throws.
                If Not (dr.RowState = DataRowState.Deleted) And Not (dr.RowState = DataRowState.Detached) Then
                    ' The check fills strTemp with the reason for failure. The first failing row
                    ' stops the save before anything is written.
                    If sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(dr("MaNhom").ToString, strTemp) = False Then
                        MsgBox("Mã nhóm " & strTemp, MsgBoxStyle.OkOnly, "Thong Bao")
                        Return
                    End If
                End If
            Next
            SaveData()
            MsgBox("Lưu thành công!", MsgBoxStyle.OkOnly, "Thông Báo")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' Row 0 is the grid's header row and -1 means no row is selected, so neither can be
        ' removed.
        If g.Row <= 0 Then Return
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & g(g.Row, "MaNhom") & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                ' The row leaves dtInfo only. The database changes only when F4 saves, and the
                ' close prompt catches an unsaved removal.
                g.Rows.Remove(g.Row)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "data"
    Private Sub GetData()
        Try
            Dim sSQL As String
            sSQL = "select * from dbo.S00T_NhomKH order by MaNhom"
            dtInfo = o.ExecQuery_ReturnTable(sSQL)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
            Throw ex
        End Try
    End Sub
    Private Sub SaveData()
        Try
            o.BeginTransaction()
            ' UpdateTable gets this SELECT together with dtInfo. On failure the transaction is
            ' rolled back and the exception rethrown so that F4 reports the failure.
            o.Add_NewCommand("SELECT * FROM S00T_NhomKH", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    Private Sub FormatGrid()
        Dim i%
        Try
            ' Format lưới
            sys_Utility.sys_Utility.SetFormatGrid(g, "S00F_NhomKH.g", o, lg)
            ' Ẩn các cột có độ rộng nhỏ hơn 3
            For i = 1 To g.Cols.Count - 1
                ' Widths of 0 to 2 hide a column. For example, width 2 is hidden and width 3 is
                ' shown, while a negative width such as -1 stays visible.
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then
                    g.Cols(i).Visible = False
                End If
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub

    Private Sub LoadData()
        Try
            GetData()
            ' Redraw stays off while binding and formatting so the grid repaints once rather than
            ' on every change.
            g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region

    Private Sub S00F_NhomKH_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If dtInfo Is Nothing Then Return
        ' Any add, edit or delete makes the close prompt appear.
        If dtInfo.GetChanges() IsNot Nothing Then
            If MessageBox.Show(IIf(lg.ToLower = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), IIf(lg.ToLower = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
End Class
