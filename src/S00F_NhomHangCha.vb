' A Windows form for editing the parent product group table in a grid bound to the DataTable
' dtInfo. On Load, LoadData reads every row ordered by STTu, binds it to g and applies the saved
' grid format, and then the security object sets up the controls and permissions. Adding and
' deleting rows only changes dtInfo. F4 or the save button checks each live MaNhomCha and then
' writes all pending changes in one transaction. Closing asks for confirmation while dtInfo still
' holds unsaved changes.
Option Strict Off
Imports C1.Win.C1FlexGrid
Public Class S00F_NhomHangCha
    Private sec As sg_Sercurity.sg_Sercurity
    Private dtInfo As DataTable
    Public lg As String = "v"
    Private o As sys_ConData.sys_ConData
    Private strUser As String = ""

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub

    ''' <summary>
    ''' Takes the shared connection and security objects, a language code and the user name, which
    ''' Load later uses to build the security object.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        ' This call is required by the designer.
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub

#Region "Cac su kien hop lop Form"
    Private Sub S00F_NhomHangCha_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(Me.g, "S00F_NhomHangCha.g")
    End Sub
    ''' <summary>
    ''' Any exception from loading or security setup closes the form, including the one GetData
    ''' rethrows after showing its own message.
    ''' </summary>
    Private Sub S00F_NhomHangCha_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call LoadData()
            ' Rebuilds the security object from strUser with the fixed code "v", replacing the one
            ' passed to the constructor.
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)

        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The F4 and F5 keys run their handlers only while the matching button is enabled and visible,
    ''' so a permission that disables or hides a button also blocks its key.
    ''' </summary>
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'Xu ly luu
        If e.KeyCode = Keys.F4 AndAlso btnF4.Enabled And btnF4.Visible Then
            btnF4.Focus()
            btnF4_Click(Nothing, Nothing)
        End If
        'xu ly xoa 
        If e.KeyCode = Keys.F5 AndAlso btnF5.Enabled And btnF5.Visible Then
            btnF5_Click(Nothing, Nothing)
        End If
    End Sub

#End Region

#Region "Cac su kien cua grid"
    ''' <summary>
    ''' The save stops at the first live row whose code fails the check and shows strKQ, before
    ''' anything is written. A failed save leaves dtInfo's pending changes in place.
    ''' </summary>
    Private Sub btnF4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            'Xoa cac dong trong trong luoi
            g.aaDeleteRowNull()
            'Kiem tra quy tac ngam
            Dim strKQ As String = ""
            For Each dr As DataRow In dtInfo.Rows
                If Not dr.RowState = DataRowState.Deleted And Not dr.RowState = DataRowState.Detached Then
                    If Not sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(dr("MaNhomCha").ToString(), strKQ) Then
                        MsgBox("Mã nhóm  " & strKQ, , "Thong Bao")
                        Exit Sub
                    End If
                End If
            Next
            'Cap nhat vao du lieu
            SaveData()
            MsgBox("Lưu thành công!", , "Thông Báo")
        Catch ex As Exception
            'cap nhat that bai
            MsgBox("Lưu thất bại!" & vbCrLf & ex.Message, , "Thông Báo")
        End Try
    End Sub
    Private Sub btnF5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' Row 0 is the header, so nothing is deleted when no data row is selected.
        If g.Row <= 0 Then Exit Sub
        Try
            Dim ms As MsgBoxResult = MsgBox("Bạn có chắc muốn xoá: " & g.Item(g.Row, "MaNhomCha") & " ?", MsgBoxStyle.YesNo, "Thông báo")
            If ms = MsgBoxResult.Yes Then
                ' Removing the grid row only marks the bound row in dtInfo; the database changes
                ' at the next save.
                g.Rows.Remove(g.Row)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Cac ham giao tiep voi csdl"
    ''' <summary>
    ''' Replaces dtInfo with a fresh table. A failure is reported here and rethrown so Load closes
    ''' the form.
    ''' </summary>
    Private Sub GetData()
        Try
            'Khai bao cau truy van
            Dim strSQL As String = "select * from dbo.S00T_NhomHangCha order by STTu"
            'Dua du lieu vao lưới
            dtInfo = o.ExecQuery_ReturnTable(strSQL)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." + vbCrLf + ex.Message, , "Thông Báo")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' UpdateTable writes dtInfo's added, changed and deleted rows using the command built from
    ''' this SELECT. Any error rolls back the whole transaction and is rethrown to btnF4_Click.
    ''' </summary>
    Private Sub SaveData()
        Try
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_NhomHangCha", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Errors are shown but not rethrown, so the grid stays usable without its saved format.
    ''' </summary>
    Private Sub FormatGrid()
        Try
            'Lay dinh dang grid
            sys_Utility.sys_Utility.SetFormatGrid(Me.g, "S00F_NhomHangCha.g", o, lg)
            'Xet cac cot co width <3 thi an
            Dim i As Integer
            ' Starts at 1 to skip column 0. A column with width 0, 1 or 2 is hidden, while a width
            ' of -1 leaves it visible.
            For i = 1 To g.Cols.Count - 1
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then g.Cols(i).Visible = False
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." + vbCrLf + ex.Message, , "Thông Báo")
        End Try
    End Sub
    Private Sub LoadData()
        Try
            'load du lieu
            GetData()
            ' Drawing is paused while binding and formatting, and turned back on afterwards.
            g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

    Private Sub S00F_NhomHangCha_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Asks before closing when a row was added, changed or deleted. dtInfo is Nothing when
        ' loading failed and Load closed the form.
        If dtInfo Is Nothing Then Exit Sub
        If dtInfo.GetChanges() IsNot Nothing Then
            If MessageBox.Show(IIf(lg.ToLower() = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), IIf(lg.ToLower() = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub g_AfterAddRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.AfterAddRow
        Try
            If g.Row > 1 Then
                ' A new row takes the row above's STTu plus one, so after 7 it gets 8 and after an
                ' empty one 1. Row 1 is the first data row and gets 1.
                g.Item(g.Row, "STTu") = Val(g.Item(g.Row - 1, "STTu").ToString) + 1
            Else
                g.Item(g.Row, "STTu") = 1
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
