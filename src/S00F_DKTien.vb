' Lets the user maintain the rows of table S00T_DKTien, each holding a MaHTTToan code, a year
' (Nam) and an amount, through a grid and a set of input controls. A stored procedure fills
' dtInfo, which is bound to grid g. Editing copies the chosen row (drInfo) into the controls.
' Saving copies the controls back into drInfo, or into a new row, then writes the whole table in
' one transaction and reloads it. The mode, drInfo and rowIndex fields carry the edit state
' between the grid handlers, the save path and the reload.
Imports sys_ConData
Public Class S00F_DKTien
    Private sec As sg_Sercurity.sg_Sercurity
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
    Private dtInfo As DataTable
    Private drInfo As DataRow
    ''' <summary>
    ''' In New_Mode a save appends a new row; in Modify_Mode it writes into drInfo. It is set to
    ''' New_Mode at load and after each save, and to Modify_Mode by F2 or a double-click.
    ''' </summary>
    Private mode As sys_InheritsForm.CStatus_Form.Status_Form
    ''' <summary>
    ''' The grid row to reselect after a reload. It starts at -1, which FormatGrid passes to g.Row
    ''' unchanged because -1 is never above Rows.Count - 1.
    ''' </summary>
    Private rowIndex As Integer = -1
    ''' <summary>
    ''' Creates its own data and security objects, so strUser stays empty.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"

    End Sub
    ''' <summary>
    ''' Uses the caller's data connection and security objects instead of creating new ones.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        MyBase.New()
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub
#Region "Auto Teamplate"
    ''' <summary>
    ''' Stores the grid layout under the key "S00F_DKTien.g", the same key FormatGrid reads back.
    ''' </summary>
    Private Sub S00F_DKTien_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_DKTien.g", o)
    End Sub

    ''' <summary>
    ''' LoadData catches its own errors, so only a failure in the two security calls reaches this
    ''' handler and closes the form.
    ''' </summary>
    Private Sub S00F_DKTien_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData(0)
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' F2 edits, F4 calls btnF4_Click, F5 deletes and F3 saves. Each key works only while its
    ''' button is both enabled and visible, so the keys follow the same state as the buttons.
    ''' </summary>
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            If btnF2.Enabled And btnF2.Visible Then
                btnF2_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            If btnF4.Enabled And btnF4.Visible Then
                btnF4.Focus()
                btnF4_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            If btnF5.Enabled And btnF5.Visible Then
                btnF5_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            If Me.btnAdd.Enabled And Me.btnAdd.Visible Then
                btnAdd_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Grid rows at or below 0 are ignored. The dtInfo row with the selected ID becomes drInfo, and
    ''' its values are shown in the controls.
    ''' </summary>
    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
        Dim dr As DataRow
        Try
            If g.Row <= 0 Then
                Exit Sub
            End If
            rowIndex = g.Row
            mode = sys_InheritsForm.CStatus_Form.Status_Form.Modify_Mode
            For Each dr In dtInfo.Rows
                If dr.Item("ID") = g.Item(g.Row, "ID") Then
                    drInfo = dr
                    Exit For
                End If
            Next
            SetControlText()

        Catch ex As Exception
            MsgBox("Lỗi:" & vbCrLf & ex.Message, , "Thong Bao")
        End Try

    End Sub
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
    End Sub
    ''' <summary>
    ''' The new row is added before GetDataControl runs so the control values land in it. The mode
    ''' is reset and the inputs are cleared before the write, and the table is then reloaded from
    ''' the database.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try
            Dim mess As String = CheckDataBeforeSave()
            If mess <> "" Then
                MsgBox(mess, , "Thong Bao")
                Exit Sub
            End If
            ' "1=1" matches every row, which removes any year filter set by txtDKL_Nam_Validated.
            dtInfo.DefaultView.RowFilter = "1=1"
            If mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode Then
                drInfo = dtInfo.NewRow
                dtInfo.Rows.Add(drInfo)
            End If
            GetDataControl()
            mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode
            ClearData()
            SaveData()
            GetData_DKTien()
        Catch ex As Exception
            MsgBox("Lỗi:" & vbCrLf & ex.Message, , "ThongBao")
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation using the row's MaHTTToan, then deletes it by ID and reloads. Any
    ''' failure shows only a generic failure message.
    ''' </summary>
    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        If g.Row <= 0 Then Exit Sub
        Try
            dtInfo.DefaultView.RowFilter = "1=1"
            rowIndex = g.Row
            If MsgBox("Bạn có chắc muốn xoá: " & g.Item(g.Row, "MaHTTToan") & " ?", MsgBoxStyle.YesNo, "Thong Bao") = MsgBoxResult.Yes Then
                Delete(g.Item(g.Row, "ID"))
                GetData_DKTien()
                MsgBox("Xoá thành công!", , "Thong Bao")
            End If
        Catch ex As Exception
            MsgBox("Xoá thất bại!", , "Thong Bao")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Type 0, used at load, also fills the grid, sets the date and year to today and starts in
    ''' New_Mode. Type 1 only refreshes the combo list.
    ''' </summary>
    Private Sub LoadData(ByVal Type As Integer)
        Try
            Dim dt As DataTable
            Dim Obj As New S00C_DanhMuc(o, lg)
            dt = CType(Obj.GetCodeName_HinhThucTT, DataTable)
            Me.cboMaHTTToan.aaDataSource = dt
            If Type = 0 Then
                GetData_DKTien()
                Me.dtpNgayNhap.aaValue = Now
                Me.txtNam.aaText = Now.Year
                mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode
            End If

        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, , "Thong Bao")
        End Try
    End Sub
    ''' <summary>
    ''' Errors are rethrown, so the load, save and delete handlers show them.
    ''' </summary>
    Private Sub GetData_DKTien()
        Try
            o.Add_NewCommand("S00S_GetData_DKTien", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            dtInfo = o.ExecCommand_ReturnTable(o.Get_NewCommand)
            ' An edit under way goes on in the reloaded table (a delete reloads it); when its row is
            ' gone, the next save adds a new one.
            If mode = sys_InheritsForm.CStatus_Form.Status_Form.Modify_Mode Then
                Dim found() As DataRow = dtInfo.Select("ID=" & drInfo.Item("ID"))
                If found.Length > 0 Then drInfo = found(0) Else mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode
            End If
            ' Drawing stays off while the grid is rebound and formatted.
            g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The saved row is clamped to the last row; for example, rowIndex 7 with 5 rows gives g.Row =
    ''' 4. The stored layout is applied, then columns from 0 to 5 wide are hidden.
    ''' </summary>
    Private Sub FormatGrid()
        Dim i As Integer
        Try
            If rowIndex <= g.Rows.Count - 1 Then
                g.Row = rowIndex
            Else
                g.Row = g.Rows.Count - 1
            End If
            sys_Utility.sys_Utility.SetFormatGrid(g, "S00F_DKTien.g", o, lg)
            For i = g.Cols.Fixed To g.Cols.Count - 1
                If g.Cols(i).Width <= 5 And g.Cols(i).Width >= 0 Then
                    g.Cols(i).Visible = False
                End If
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới.", , "Thong Bao")
        End Try
    End Sub
    ''' <summary>
    ''' After the general copy from the controls, TenHTTToan is set from the combo's displayed name.
    ''' </summary>
    Private Sub GetDataControl()
        sys_Utility.sys_Utility.GetDataFromControl(drInfo, Me)
        drInfo("TenHTTToan") = cboMaHTTToan.aaValueName
    End Sub
    Private Sub SaveData()
        Try
            ' All inserts, updates and deletes in dtInfo go in one transaction. On failure it
            ' rolls back, drops the rows that failed so a later save does not send them again, and
            ' rethrows, so the caller shows the error.
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_DKTien", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            dtInfo.RejectChanges()
            Throw ex
        End Try
    End Sub

    Private Sub SetControlText()
        sys_Utility.sys_Utility.SetDataToControl(drInfo, Me)
    End Sub
    ''' <summary>
    ''' The combo, year and note keep their values for the next entry. Any error here is ignored.
    ''' </summary>
    Private Sub ClearData()
        Try
            Me.txtGiaTri.aaText = 0
            Me.dtpNgayNhap.aaValue = Date.Now
            ' The next entry is a new row, so the edited row's ID must not exclude it from the check.
            Me.txtID.aaText = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs a single delete in its own transaction and rethrows on failure, so btnF5_Click reports
    ''' it.
    ''' </summary>
    Private Sub Delete(ByVal ID As Integer)
        Try
            o.BeginTransaction()
            o.Add_NewCommand("delete S00T_DKTien where id=" & ID, sys_ConData.sys_ConData.cmdType.Text)
            o.ExecCommand_NoReturn(o.Get_NewCommand)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Messages accumulate. pos records the first failing field to focus, but a duplicate always
    ''' moves focus to the combo. For example, a missing amount plus a duplicate gives both messages
    ''' and focuses the combo.
    ''' </summary>
    Private Function CheckDataBeforeSave() As String
        Dim Mes As String = ""
        Dim pos As Integer = 0
        If cboMaHTTToan.aaValueCode = "" Then
            Mes &= "Chưa chọn hình thức" & vbCrLf
            If pos = 0 Then pos = 1
        End If

        ' Zero, a negative or an empty amount is rejected.
        If Not IsNumeric(txtGiaTri.aaText) OrElse CDbl(txtGiaTri.aaText) <= 0 Then
            Mes &= "Số tiền phải lớn hơn 0." & vbCrLf
            If pos = 0 Then pos = 2
        End If
        ' A duplicate is another row with the same code and year; the year goes through Val, so
        ' non-numeric text counts as 0. When row ID 12 is being edited, it is excluded from its
        ' own check.
        Dim rows() As DataRow = dtInfo.Select("MaHTTToan='" & cboMaHTTToan.aaValueCode & "' and ID<>'" & txtID.aaText & "' and Nam=" & Val(txtNam.aaText))

        If rows.Length > 0 Then
            Mes &= "Đã tồn tại hình thức này trên lưới." & vbCrLf
            pos = 1
        End If

        Select Case pos
            Case 1
                cboMaHTTToan.Focus()
            Case 2
                txtGiaTri.Focus()

        End Select
        Return Mes
    End Function

    Private Sub txtMota_aaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMota.aaKeyDown
        ' Enter in the note field saves, as F3 does while the add button is allowed.
        If e.KeyCode = Keys.Enter And btnAdd.Enabled And btnAdd.Visible Then
            btnAdd_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Works like btnF2_Click but skips deleted and detached rows, moves focus to the combo and
    ''' silently ignores errors.
    ''' </summary>
    Private Sub g_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles g.DoubleClick
        Try
            If g.Row <= 0 Then Exit Sub
            rowIndex = g.Row
            mode = sys_InheritsForm.CStatus_Form.Status_Form.Modify_Mode
            For Each dr As DataRow In dtInfo.Rows
                If dr.RowState <> DataRowState.Deleted And dr.RowState <> DataRowState.Detached Then
                    If dr.Item("ID") = g.Item(g.Row, "ID") Then
                        drInfo = dr
                        Exit For
                    End If
                End If
            Next
            SetControlText()
            cboMaHTTToan.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Filters the grid to the year entered. A value of 0 leaves the current filter unchanged, and
    ''' non-numeric text throws in CDbl, which is ignored here.
    ''' </summary>
    Private Sub txtDKL_Nam_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDKL_Nam.Validated
        Try
            If CDbl(txtDKL_Nam.aaText) = 0 Then
            Else
                dtInfo.DefaultView.RowFilter = "Nam = " & CDec(txtDKL_Nam.aaText)
                g.Redraw = False
                g.DataSource = dtInfo
                FormatGrid()
                g.Redraw = True

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refreshes only the combo list, leaving the grid and the edit state as they are.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        LoadData(1)
    End Sub
End Class
