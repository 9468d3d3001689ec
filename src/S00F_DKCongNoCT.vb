' Maintains the rows of table S00T_DKCongNoCT for the debt type picked in cboLoaiCN, showing them
' in grid g and letting the user add, edit, delete and filter them. GetData_CongNoCT loads dtInfo
' through a stored procedure, binds it to the grid and takes the next code from the "CongNoDK"
' counter. F2 or a double-click puts the matching row in drInfo, switches to Modify_Mode and fills
' the controls. btnAdd validates the inputs, adds a row when in New_Mode, copies the controls into
' drInfo and saves all of dtInfo in one transaction, then clears the inputs and reloads. The
' handlers share dtInfo, drInfo, mode, sdCT and rowIndex, so a reload must follow every save or
' delete.
Imports System.Data.SqlClient
Imports sys_InheritsForm
Imports sys_InheritsForm.CStatus_Form
Public Class S00F_DKCongNoCT
    Inherits sys_InheritsForm.Template_4
    Dim sec As sg_Sercurity.sg_Sercurity
    Dim o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
    Dim dtInfo As DataTable
    ''' <summary>
    ''' The row the controls write into: the grid row picked for editing, or a row added to dtInfo
    ''' just before a save.
    ''' </summary>
    Dim drInfo As DataRow
    ''' <summary>
    ''' New_Mode makes the next save add a row; Modify_Mode makes it write into drInfo. LoadData(0)
    ''' and each successful save set it back to New_Mode.
    ''' </summary>
    Dim mode As CStatus_Form.Status_Form
    Dim fCT As sys_COUNTER.sys_cCounter
    ''' <summary>
    ''' True when GetCongTo returned a code. Only then is txtMaCT locked and does a new-row save
    ''' advance the counter.
    ''' </summary>
    Dim sdCT As Boolean = False
    ''' <summary>
    ''' Grid row to select again after a reload. FormatGrid uses it, or the last row when it is past
    ''' the end.
    ''' </summary>
    Dim rowIndex As Integer = -1

    ''' <summary>
    ''' This overload creates its own connection and security objects, and strUser stays empty.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
        fCT = New sys_COUNTER.sys_cCounter
    End Sub
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
        fCT = New sys_COUNTER.sys_cCounter
    End Sub
    Private Sub S00F_DKCongNoCT_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_DKCongNoCT.g", o)
    End Sub

    ''' <summary>
    ''' LoadData(0) fills the type list and the grid before the language and permissions are
    ''' applied. Any exception here closes the form.
    ''' </summary>
    Private Sub S00F_DKCongNoCT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData(0)
            cboLoaiCN.Focus()
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each key works only while its button is enabled and visible, so the permissions set on the
    ''' buttons also govern the shortcuts. F3 is mapped to btnAdd.
    ''' </summary>
    Private Sub MyFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 Then
            If btnF2.Enabled And btnF2.Visible = True Then btnF2_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F4 Then
            If btnF4.Enabled And btnF4.Visible = True Then
                btnF4.Focus()
                btnF4_Click(Nothing, Nothing)
            End If
        End If

        If e.KeyCode = Keys.F5 Then
            If btnF5.Enabled And btnF5.Visible = True Then btnF5_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F3 Then
            If btnAdd.Enabled And btnAdd.Visible = True Then btnAdd_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnF2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF2.Click
        Try
            ' A row index of 0 or less means no data row is picked.
            If g.Row <= 0 Then Exit Sub
            rowIndex = g.Row
            mode = Status_Form.Modify_Mode
            ' The grid may be filtered, so its row index need not match dtInfo. The row is found
            ' by its ID instead.
            For Each v As DataRow In dtInfo.Rows
                If v.Item("ID") = g.Item(g.Row, "ID") Then
                    drInfo = v
                    Exit For
                End If
            Next
            SetControlText()
        Catch ex As Exception
            MsgBox("Lỗi:" & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

    Private Sub btnF4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF4.Click

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' Every failed check adds a line to the message, and any message stops the save.
            Dim mes As String = CheckDataBeforeSave()
            If mes <> "" Then MsgBox(mes, MsgBoxStyle.OkOnly, "Thong Bao") : Exit Sub
            dtInfo.DefaultView.RowFilter = "1=1"
            ' In New_Mode a row is added to dtInfo before the values are copied, so the save sends
            ' it as a new row.
            If mode = Status_Form.New_Mode Then
                drInfo = dtInfo.NewRow()
                dtInfo.Rows.Add(drInfo)
            End If
            GetDataControl()
            SaveData()
            ' After a successful save the form goes back to adding. The inputs are cleared, and
            ' the reload fetches the next code.
            mode = Status_Form.New_Mode
            ClearData()
            GetData_CongNoCT()
        Catch ex As Exception
            MsgBox("Lỗi:" & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "ThongBao")
        End Try
    End Sub

    Private Sub btnF5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF5.Click
        If g.Row <= 0 Then Exit Sub
        Try
            rowIndex = g.Row
            If MsgBox("Bạn có chắc muốn xoá chứng từ: " & g.Item(g.Row, "MaCT") & " ?", _
                     MsgBoxStyle.YesNo, "Thong Bao") = MsgBoxResult.Yes Then
                ' The row is deleted by ID straight in the database and not in dtInfo. The reload
                ' then brings the grid in line.
                Delete(g.Item(g.Row, "ID"))
                GetData_CongNoCT()
                MsgBox("Xoá thành công!", MsgBoxStyle.OkOnly, "Thong Bao")
            End If
        Catch ex As Exception
            MsgBox("Xoá thất bại!", MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the "CongNoDK" counter without advancing it. Only TangCongTo advances it, and SaveData
    ''' calls that after the table update and before the commit.
    ''' </summary>
    Private Function GetCongTo() As String
        Return fCT.aaGetCounter("CongNoDK")
    End Function
    Private Sub TangCongTo()
        fCT.aaGhiTangCounter("CongNoDK")
    End Sub

    ''' <summary>
    ''' Type 0 is the first load: it also fills the grid, sets the date and year to today and starts
    ''' in New_Mode. Type 1 refreshes only the type list.
    ''' </summary>
    Private Sub LoadData(ByVal Type As Integer)
        Try
            Dim db_S00 As New S00_DanhMuc.S00C_DanhMuc(o, lg)
            Dim dtCN As DataTable
            dtCN = db_S00.GetCodeName_LoaiCN
            cboLoaiCN.aaDataSource = dtCN
            If Type = 0 Then
                GetData_CongNoCT()
                dtpNgayNhap.aaValue = Now
                txtNam.aaText = Now.Year
                mode = Status_Form.New_Mode
            End If
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

    Private Sub GetData_CongNoCT()
        Try
            o.Add_NewCommand("S00S_GetData_CongNoCT", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            o.Add_MyParametersCommand("@LoaiCN", SqlDbType.NVarChar, cboLoaiCN.aaValueCode)
            dtInfo = o.ExecCommand_ReturnTable(o.Get_NewCommand)
            ' Redraw is off while the grid is rebound and formatted, so it repaints once at the
            ' end.
            g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
            ' Each reload offers the current counter value as the code. When the counter gives
            ' one, the box is locked against typing.
            txtMaCT.aaText = GetCongTo()
            If txtMaCT.aaText <> "" Then 'lấy số công tơ thành công
                txtMaCT.Enabled = False
                sdCT = True
            Else
                txtMaCT.Enabled = True
                sdCT = False
            End If
            ' An edit under way goes on in the reloaded table with its own code (a delete reloads it);
            ' when its row is gone, as after another debt type, the next save adds a new one.
            If mode = Status_Form.Modify_Mode Then
                Dim found() As DataRow = dtInfo.Select("ID=" & drInfo.Item("ID"))
                If found.Length > 0 Then drInfo = found(0) : txtMaCT.aaText = drInfo.Item("MaCT") Else mode = Status_Form.New_Mode
            End If
        Catch ex As Exception
            ' Rethrown so that the calling handler shows the message.
            Throw ex
        End Try
    End Sub

    Private Sub FormatGrid()
        Try
            ' Example: rowIndex 7 with a grid of 5 rows (Count 5) selects row 4.
            If rowIndex <= g.Rows.Count - 1 Then
                g.Row = rowIndex
            Else
                g.Row = g.Rows.Count - 1
            End If
            sys_Utility.sys_Utility.SetFormatGrid(Me.g, "S00F_DKCongNoCT.g", o, lg)
            Dim i As Integer
            ' Columns whose saved width is 0 to 5 are hidden. A width of 3 is hidden, and a width
            ' of 6 stays visible.
            For i = g.Cols.Fixed To g.Cols.Count - 1
                If (g.Cols(i).Width <= 5 And g.Cols(i).Width >= 0) Then g.Cols(i).Visible = False
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới.", MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

    Private Sub GetDataControl()
        sys_Utility.sys_Utility.GetDataFromControl(drInfo, Me)
        ' TenKH is taken from the name shown in cboMaKH and not from a control of its own.
        drInfo.Item("TenKH") = cboMaKH.aaValueName
    End Sub

    Private Sub SaveData()
        Try
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_DKCongNoCT", sys_ConData.sys_ConData.cmdType.Text)
            ' The whole dtInfo is passed, so every pending change in it goes to the table, not
            ' only drInfo.
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            ' Only a new row numbered from the counter advances it. Edits and hand-typed codes
            ' leave it unchanged.
            If mode = Status_Form.New_Mode And sdCT = True Then TangCongTo()
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            ' The rows that failed are dropped, so a later save does not send them again.
            dtInfo.RejectChanges()
            ' Rethrown so that btnAdd reports the error and skips clearing and reloading.
            Throw ex
        End Try
    End Sub

    Private Sub SetControlText()
        sys_Utility.sys_Utility.SetDataToControl(drInfo, Me)
    End Sub

    ''' <summary>
    ''' cboLoaiCN and txtNam are kept, so entries made one after another share the debt type and the
    ''' year. Errors here are ignored.
    ''' </summary>
    Private Sub ClearData()
        Try
            txtSoTien.aaText = 0
            txtMota.aaText = ""
            cboMaKH.aaValueCode = ""
            dtpNgayNhap.aaValue = Date.Now
            ' The next entry is a new row, so the edited row's ID must not exclude it from the check.
            txtID.aaText = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Delete(ByVal ID As Integer)
        Try
            o.BeginTransaction()
            ' The delete runs in its own transaction. A failure rolls back and rethrows to btnF5,
            ' which reports that the delete failed.
            o.Add_NewCommand("delete S00T_DKCongNoCT where id=" & ID, sys_ConData.sys_ConData.cmdType.Text)
            o.ExecCommand_NoReturn(o.Get_NewCommand)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' All checks run and their messages are joined. focusField keeps the first failing field in
    ''' the order type, code, customer, amount. Example: an empty code and an amount of 0 give two
    ''' lines, and focus goes to txtMaCT.
    ''' </summary>
    Private Function CheckDataBeforeSave() As String
        Dim mes As String = ""
        Dim focusField As Integer = 0
        If cboLoaiCN.aaValueCode = "" Then
            mes = "Chưa chọn loại công nợ." & vbNewLine
            If focusField = 0 Then focusField = 1
        End If
        If txtMaCT.aaText = "" Then
            mes &= "Chưa nhập mã chứng từ." & vbNewLine
            If focusField = 0 Then focusField = 2
        End If
        Dim fiel_err As String = ""
        ' fiel_err receives the text the rule check reports, which is added after "Mã chứng từ".
        If Not sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(txtMaCT.aaText, fiel_err) Then
            mes &= "Mã chứng từ " & fiel_err & vbNewLine
            If focusField = 0 Then focusField = 2
        End If
        If cboMaKH.aaValueCode = "" Then
            mes &= "Chưa chọn khách hàng" & vbNewLine
            If focusField = 0 Then focusField = 3
        End If
        ' Zero, a negative or an empty amount is rejected.
        If Not IsNumeric(txtSoTien.aaText) OrElse CDbl(txtSoTien.aaText) <= 0 Then
            mes &= "Số tiền phải lớn hơn 0." & vbNewLine
            If focusField = 0 Then focusField = 4
        End If
        ' A duplicate is the same code, customer and year under a different ID. DataTable.Select
        ' ignores the grid filter, so every loaded row is checked. Example: editing row ID 12
        ' without changing its code finds only row 12, which ID<>'12' leaves out. The check then
        ' moves focus to cboLoaiCN.
        If dtInfo.Select("MaCT='" & Replace(txtMaCT.aaText, "'", "''") & "' and MaKH='" & cboMaKH.aaValueCode & _
                         "' and ID<>'" & txtID.aaText & "' and Nam=" & Val(txtNam.aaText)).Length > 0 Then
            mes &= "Đã tồn tại chứng từ này trên lưới." & vbNewLine
            focusField = 1
        End If

        Select Case focusField
            Case 1 : cboLoaiCN.Focus()
            Case 2 : txtMaCT.Focus()
            Case 3 : cboMaKH.Focus()
            Case 4 : txtSoTien.Focus()
        End Select

        Return mes
    End Function

    ''' <summary>
    ''' Works like F2 but skips deleted or detached rows, whose items cannot be read, and moves
    ''' focus to txtMaCT. Errors are ignored silently.
    ''' </summary>
    Private Sub g_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles g.DoubleClick
        Try
            If g.Row <= 0 Then Exit Sub
            rowIndex = g.Row
            mode = Status_Form.Modify_Mode
            For Each v As DataRow In dtInfo.Rows
                If v.RowState <> DataRowState.Deleted And v.RowState <> DataRowState.Detached Then
                    If v.Item("ID") = g.Item(g.Row, "ID") Then
                        drInfo = v
                        Exit For
                    End If
                End If
            Next
            SetControlText()
            txtMaCT.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtMota_aaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMota.aaKeyDown
        ' Enter in the note field saves the line, as F3 does while the add button is allowed, and
        ' returns to the code field for the next entry.
        If e.KeyCode = Keys.Enter And btnAdd.Enabled And btnAdd.Visible Then
            btnAdd_Click(Nothing, Nothing)
            txtMaCT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs when any of the four search boxes is left. The filter narrows dtInfo.DefaultView, which
    ''' is what the grid shows. Example: "A'B" in txtDKL_MaCT becomes MaCT like '%A''B%', and "12x"
    ''' in txtDKL_Nam adds Nam = 12.
    ''' </summary>
    Private Sub txtDKL_MaCT_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDKL_MaCT.Validated, txtDKL_MaKH.Validated, txtDKL_TenKH.Validated, txtDKL_Nam.Validated
        Try
            g.Redraw = False
            ' A year of 0, an empty box or text that is no number means no year filter. Quotes are
            ' doubled so that they stay part of the text looked for.
            If Val(txtDKL_Nam.aaText) = 0 Then
                dtInfo.DefaultView.RowFilter = "MaCT like '%" & Replace(txtDKL_MaCT.aaText, "'", "''") & "%' and MaKH like '%" & Replace(txtDKL_MaKH.aaText, "'", "''") & "%' and TenKH like '%" & Replace(txtDKL_TenKH.aaText, "'", "''") & "%'"
            Else
                dtInfo.DefaultView.RowFilter = "MaCT like '%" & Replace(txtDKL_MaCT.aaText, "'", "''") & "%' and MaKH like '%" & Replace(txtDKL_MaKH.aaText, "'", "''") & "%' and TenKH like '%" & Replace(txtDKL_TenKH.aaText, "'", "''") & "%' and Nam = " & Val(txtDKL_Nam.aaText)
            End If
            ' Rebinding and FormatGrid apply the saved column format again and select rowIndex
            ' again.
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            g.Redraw = True
        End Try
    End Sub

    Private Sub cboLoaiCN_aaItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLoaiCN.aaItemChanged
        Try
            Dim TB As DataTable
            Dim db_S00 As New S00_DanhMuc.S00C_DanhMuc(o, lg)
            ' Only "PhaiThu" loads GetCodeName_KhachHang into cboMaKH. Any other value, including
            ' an empty one, loads GetCodeName_NhaCungCap. The grid is then reloaded for the new
            ' type.
            If cboLoaiCN.aaValueCode = "PhaiThu" Then
                TB = db_S00.GetCodeName_KhachHang
            Else
                TB = db_S00.GetCodeName_NhaCungCap
            End If
            cboMaKH.aaDataSource = TB

            GetData_CongNoCT()
        Catch ex As Exception
            MsgBox("Lỗi:" & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "ThongBao")
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Refreshes only the type list. The grid, the mode and the typed values stay as they are.
        LoadData(1)
    End Sub
End Class
