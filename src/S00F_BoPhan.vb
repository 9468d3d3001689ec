' Shows the rows of S00T_BoPhan in grid g, lets the user edit and delete them, and writes the
' changes back to the database. Load fetches the rows into dtInfo, binds and formats the grid,
' then applies security settings; any failure there closes the form. F4 checks the MaBoPhan of
' each live row before SaveData writes dtInfo in one transaction. dtInfo is the state shared by
' loading, saving, deleting and the unsaved-changes prompt on closing.
Imports sys_Utility.sys_Utility

Imports sys_ConData
Imports sg_Sercurity
Imports S00_DanhMuc.S00M_DanhMuc


Public Class S00F_BoPhan
    Dim sec As sg_Sercurity.sg_Sercurity
    Dim dtInfo As DataTable
    Dim o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""

    Public Sub New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub
    ''' <summary>
    ''' strUser is set only by this constructor, so a form built with the parameterless one passes
    ''' an empty user to the security setup in Load.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)

        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub

    Private Sub S00F_BoPhan_aaSaveFormatGrids(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles MyBase.aaSaveFormatGrids
        SaveFormatGrid(g, "S00F_BoPhan.g")

    End Sub

    Private Sub S00F_BoPhan_Load(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles MyBase.Load


        Try
            'Get Data
            LoadData()

            ' The security object given to the constructor is replaced here by one built from
            ' strUser with a fixed "v".
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyEventArgs) _
                               Handles Me.KeyDown
        ' A shortcut acts only while its button is enabled and visible, so a key cannot do what
        ' the button itself would not allow.
        If e.KeyCode = Keys.F4 AndAlso (btnF4.Enabled And btnF4.Visible) Then
            btnF4.Focus()
            Call btnF4_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.F5 AndAlso (btnF5.Enabled And btnF5.Visible) Then
            Call btnF5_Click(Nothing, Nothing)

        End If
    End Sub

    Private Sub btnF4_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles btnF4.Click
        Try
            ' Empty rows are removed first so they do not fail the code check below.
            g.aaDeleteRowNull()
            Dim sms As String

            sms = ""
            Dim r As DataRow
            For Each r In dtInfo.Rows
                ' Deleted and detached rows are skipped because reading fields of a deleted row
                ' throws. The first invalid code shows the reason returned in sms and stops, so
                ' nothing is saved.
                If Not r.RowState = DataRowState.Deleted And Not r.RowState = DataRowState.Detached Then
                    If KiemTraQuyTacNhapMaChuongTrinh(r("MaBoPhan").ToString, sms) = False Then
                        MsgBox("Mã bộ phận " + sms, MsgBoxStyle.OkOnly, "Thong Bao")
                        Exit Sub
                    End If
                End If
            Next


            SaveData()

            MsgBox("Lưu thành công!", MsgBoxStyle.OkOnly, "Thông Báo")

        Catch ex As Exception
            ' On failure the edits remain in dtInfo, so the user can correct them and save again.
            MsgBox("Lưu thất bại!" + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub
    Private Sub btnF5_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles btnF5.Click
        ' A row index of 0 or less is treated as no data row selected. Removing a row changes only
        ' the grid and its bound table; the database changes on the next F4 save.
        If g.Row <= 0 Then Exit Sub
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & g(g.Row, "MaBoPhan") & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                g.Rows.Remove(g.Row)
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub GetData()
        Try

            Dim sSQL As String
            sSQL = "select * from dbo.S00T_BoPhan order by MaBoPhan"
            dtInfo = o.ExecQuery_ReturnTable(sSQL)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
            ' The error is rethrown after the message so that Load closes the form.
            Throw ex

        End Try
    End Sub
    Private Sub SaveData()
        Try
            ' Begin, update and commit run together; any error rolls back and is rethrown to
            ' btnF4_Click, which reports it.
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_BoPhan", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    Private Sub FormatGrid()
        Try
            SetFormatGrid(g, "S00F_BoPhan.g", o, lg)

            Dim i As Integer
            ' Column 0 is skipped. A width from 0 to 2 hides the column: width 2 is hidden, while
            ' widths of 3 or -1 stay visible.
            For i = 1 To g.Cols.Count - 1
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then
                    g.Cols(i).Visible = False
                End If
            Next

        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub

    Private Sub LoadData()
        Try
            'Get Data
            Call GetData()

            ' Redraw is off while binding and formatting. If an error occurs, it stays off, but
            ' Load then closes the form.
            g.Redraw = False
            g.DataSource = dtInfo


            Call FormatGrid()


            g.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub S00F_BoPhan_FormClosing(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                        Handles Me.FormClosing
        ' dtInfo is Nothing when loading failed and Load closed the form, so there is nothing to
        ' compare. The table is untouched when no row was added, changed or deleted.
        If dtInfo Is Nothing Then Return
        'Neu bang du lieu cu tren luoi khong thay doi thi thoat luon
        If dtInfo.GetChanges() IsNot Nothing Then
            ' The language code is compared case-insensitively: "v" or "V" picks the Vietnamese
            ' texts, any other value the English ones. Answering No keeps the form open; Yes
            ' closes it and discards the unsaved edits.
            If MessageBox.Show(IIf(lg.ToLower = "v", MsgCloseV, MsgCloseE), _
                               IIf(lg.ToLower = "v", MsgTitleV, MsgTitleE), _
                               MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

                e.Cancel = True
            End If
        Else
            ' With no pending changes the form closes without asking.
            Return
        End If
    End Sub
End Class
