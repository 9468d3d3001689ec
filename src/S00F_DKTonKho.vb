' Keeps opening stock records, one row per item, warehouse and year. The grid shows dtInfo, which
' a stored procedure loads. The entry controls edit one row, drInfo, at a time. Picking a row (F2
' or a double-click) switches to Modify_Mode. btnAdd (F3, or Enter in the note field) validates
' the entry, writes it into drInfo or a new row, and sends every pending change of dtInfo to the
' database in one transaction. It then reloads the table. LoadData must run first, because most
' other handlers read dtInfo.
Imports sys_Utility.sys_Utility
Imports sys_InheritsForm.CStatus_Form
Public Class S00F_DKTonKho

#Region "Khai bao bien"
    Dim sec As sg_Sercurity.sg_Sercurity
    Dim o As sys_ConData.sys_ConData
    ''' <summary>
    ''' Language code, passed to the stored procedure, the grid format and the control setup; "v"
    ''' when none is given.
    ''' </summary>
    Public lg As String = "v"
    Dim strUser As String = ""
    ''' <summary>
    ''' Every loaded row. The grid, the duplicate check, the totals and the name filter all work on
    ''' this table.
    ''' </summary>
    Dim dtInfo As DataTable
    Dim drInfo As DataRow
    ''' <summary>
    ''' New_Mode makes btnAdd insert a new row; Modify_Mode makes it overwrite drInfo, the row picked
    ''' from the grid.
    ''' </summary>
    Dim mode As Status_Form 'Dung cap nhat du lieu
    ''' <summary>
    ''' Grid row to select again after each reload; -1 until the user picks a row.
    ''' </summary>
    Dim rowIndex As Integer = -1
#End Region

#Region "Su kien mac dinh"
    ''' <summary>
    ''' Builds its own data and security objects and leaves the user empty.
    ''' </summary>
    Sub New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub

    ''' <summary>
    ''' Shares the caller's connection and security objects, so both work on the same data access
    ''' object.
    ''' </summary>
    Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub

    Private Sub S00F_DKTonKho_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        ' Saves the column layout under the key that FormatGrid reads back through SetFormatGrid.
        SaveFormatGrid(g, "S00F_DKTonKho.g", o)
    End Sub

    Private Sub S00F_DKTonKho_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadData reports its own errors. A failure in the security setup that follows closes the
        ' form.
        Try
            LoadData(0)
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each shortcut runs only while its button is enabled and visible, so the permissions set at
    ''' load also govern the keys.
    ''' </summary>
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 And btnF2.Enabled And btnF2.Visible Then btnF2_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F4 And btnF4.Enabled And btnF4.Visible Then btnF4.Focus() : btnF4_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F5 And btnF5.Enabled And btnF5.Visible Then btnF5_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F3 And btnAdd.Enabled And btnAdd.Visible Then btnAdd_Click(Nothing, Nothing)
    End Sub

    Private Sub btnF2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF2.Click
        Try
            ' Row 0 is the header row. The row is looked up by ID, not by position, because the
            ' grid may show a filtered view.
            If g.Row <= 0 Then Exit Sub
            rowIndex = g.Row
            mode = Status_Form.Modify_Mode
            For Each dr As DataRow In dtInfo.Rows
                If dr("ID") = g(g.Row, "ID") Then drInfo = dr : Exit For
            Next
            SetControlText()
        Catch ex As Exception
            MsgBox("Lỗi:" + vbCrLf + ex.Message, , "Thong Bao")
        End Try
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
    End Sub


    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Each step waits for the one before it. Validation runs first. A new row is added only in
        ' New_Mode. Mode and entry fields are reset before the save, so a failed save still leaves
        ' the form ready for a fresh entry.
        Try
            Dim aStr As String = CheckDataBeforeSave()
            If aStr <> "" Then
                MsgBox(aStr, , "Thong Bao") : Exit Sub
            End If
            ' Removes the name/year filter, so the whole table, new row included, shows again.
            dtInfo.DefaultView.RowFilter = "1=1"
            If mode = Status_Form.New_Mode Then
                drInfo = dtInfo.NewRow : dtInfo.Rows.Add(drInfo)
            End If
            GetDataControl()
            mode = Status_Form.New_Mode : ClearData()
            SaveData()
            GetData_TonKho()
            txtTongSoLuong.aaText = Sum_Col(dtInfo, "SoLuong")
            txtTongTien.aaText = Sum_Col(dtInfo, "ThanhTien")
        Catch ex As Exception
            MsgBox("Lỗi:" + vbCrLf + ex.Message, , "ThongBao")
        End Try
    End Sub

#End Region

#Region "Su kien ho tro"
    Private Sub btnF5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' The row is deleted in the database only, then the table is reloaded. rowIndex keeps the
        ' selection near the same place.
        If g.Row <= 0 Then Exit Sub
        Try
            rowIndex = g.Row
            If MsgBox("Bạn có chắc muốn xoá: " & g(g.Row, "MaHang") & " ?", MsgBoxStyle.YesNo, "Thong Bao") = MsgBoxResult.Yes Then
                Delete(g(g.Row, "ID"))
                GetData_TonKho()
                MsgBox("Xoá thành công!", , "Thong Bao")
            End If
        Catch ex As Exception
            MsgBox("Xoá thất bại!", , "Thong Bao")
        End Try
    End Sub

    ''' <summary>
    ''' Type 0, used at load, also reads the stock table, sets today's date and year and starts in
    ''' New_Mode. Type 1, from the link label, only refreshes the two code lists and the totals.
    ''' </summary>
    Private Sub LoadData(ByVal Type As Integer)
        Try
            Dim dtHangHoa As DataTable
            Dim objDanhMuc As New S00C_DanhMuc(o, lg)
            dtHangHoa = objDanhMuc.GetCodeName_HangHoa_NVL
            cboMaHang.aaDataSource = dtHangHoa
            If dtHangHoa.Rows.Count > 0 Then cboMaHang.aaSelectIndex = 0

            Dim dtKho As DataTable
            dtKho = objDanhMuc.GetCodeName_KhoHang
            cboMaKho.aaDataSource = dtKho
            If dtKho.Rows.Count > 0 Then cboMaKho.aaSelectIndex = 0
            If Type = 0 Then
                GetData_TonKho()
                dtpNgayNhap.aaValue = Now()
                txtNam.aaText = Now.Year
                mode = Status_Form.New_Mode
            End If
            txtTongSoLuong.aaText = Sum_Col(dtInfo, "SoLuong")
            txtTongTien.aaText = Sum_Col(dtInfo, "ThanhTien")
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." + vbCrLf + ex.Message, , "Thong Bao")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces dtInfo with a fresh table. Errors go on to the caller, which reports them.
    ''' </summary>
    Private Sub GetData_TonKho()
        Try
            o.Add_NewCommand("S00S_GetData_TonKhoDK", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)

            dtInfo = o.ExecCommand_ReturnTable(o.Get_NewCommand)
            ' An edit under way goes on in the reloaded table (a delete reloads it); when its row is
            ' gone, the next save adds a new one.
            If mode = Status_Form.Modify_Mode Then
                Dim found() As DataRow = dtInfo.Select("ID=" & drInfo("ID"))
                If found.Length > 0 Then drInfo = found(0) Else mode = Status_Form.New_Mode
            End If
            ' Drawing is held off while the grid is rebound, then turned back on once it is
            ' formatted.
            g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True

            txtTongSoLuong.aaText = Sum_Col(dtInfo, "SoLuong")
            txtTongTien.aaText = Sum_Col(dtInfo, "ThanhTien")
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Private Sub FormatGrid()
        Try
            ' The saved row is clamped to the last row. For example, rowIndex 6 in a grid of 5
            ' rows selects row 4, while -1 is kept as it is.
            If rowIndex <= g.Rows.Count - 1 Then g.Row = rowIndex Else g.Row = g.Rows.Count - 1
            SetFormatGrid(g, "S00F_DKTonKho.g", o, lg) 'Format lai grid

            Dim i As Integer
            For i = g.Cols.Fixed To g.Cols.Count - 1
                ' Columns whose saved width is 0 to 5 are hidden. For example, width 3 is hidden,
                ' width 6 shows, and a negative width is left alone.
                If g.Cols(i).Width <= 5 And g.Cols(i).Width >= 0 Then g.Cols(i).Visible = False
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới.", , "Thong Bao")
        End Try
    End Sub

    Private Sub GetDataControl()
        ' Copies the entry controls into the row, then adds the two display names so the grid can
        ' show them.
        GetDataFromControl(drInfo, Me)
        drInfo("TenKho") = cboMaKho.aaValueName
        drInfo("TenHang") = cboMaHang.aaValueName
    End Sub

    Private Sub SaveData()
        Try
            o.BeginTransaction()
            ' The SELECT sets the table the adapter update writes to. The update sends every
            ' added, changed or deleted row of dtInfo inside the transaction.
            o.Add_NewCommand("SELECT * FROM S00T_DKTonKho", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            ' The rows that failed are dropped, so a later save does not send them again.
            dtInfo.RejectChanges()
            Throw (ex)
        End Try
    End Sub

    Private Sub SetControlText()
        SetDataToControl(drInfo, Me)
    End Sub

    ''' <summary>
    ''' Only quantity, amount, date and ID are reset. Item, warehouse and year stay as chosen, for
    ''' entering several rows in a row.
    ''' </summary>
    Private Sub ClearData()
        Try
            txtSoLuong.aaText = 0
            txtThanhTien.aaText = 0
            dtpNgayNhap.aaValue = Date.Now
            ' The next entry is a new row, so the edited row's ID must not exclude it from the check.
            txtID.aaText = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works on the database only; dtInfo keeps the row until the caller reloads.
    ''' </summary>
    Private Sub Delete(ByVal ID As Integer)
        Try
            o.BeginTransaction()
            o.Add_NewCommand("delete S00T_DKTonKho where id=" & ID, sys_ConData.sys_ConData.cmdType.Text)
            o.ExecCommand_NoReturn(o.Get_NewCommand)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw (ex)
        End Try
    End Sub

    Private Function CheckDataBeforeSave() As String
        ' Every failed rule adds its message. getIndex remembers the first failed field to focus,
        ' but a duplicate always moves focus to the item list. Example: no warehouse and quantity
        ' 0 give two messages, and focus goes to the warehouse list.
        Dim getStrError As String = ""
        Dim getIndex As Integer = 0
        If cboMaHang.aaValueCode = "" Then
            getStrError = getStrError & "Chưa chọn hàng hoá." & vbCrLf
            If getIndex = 0 Then getIndex = 1
        End If
        If cboMaKho.aaValueCode = "" Then
            getStrError = getStrError & "Chưa chọn kho hàng." & vbCrLf
            If getIndex = 0 Then getIndex = 2
        End If
        ' Zero, a negative or an empty quantity is rejected.
        If Not IsNumeric(txtSoLuong.aaText) OrElse CDbl(txtSoLuong.aaText) <= 0 Then
            getStrError = getStrError & "Số lượng phải lớn hơn 0." & vbCrLf
            If getIndex = 0 Then getIndex = 3
        End If
        ' A duplicate is the same item, warehouse and year under another ID. The row being edited
        ' is left out through its own ID.
        If dtInfo.Select("MaHang='" & cboMaHang.aaValueCode & "' and MaKho='" & cboMaKho.aaValueCode & "' and ID<>'" & txtID.aaText & "' and Nam=" & Val(txtNam.aaText)).Length > 0 Then
            getStrError = getStrError & "Đã tồn tại hàng hoá và kho hàng này trên lưới." & vbCrLf
            getIndex = 1
        End If

        Select Case getIndex
            Case 1
                cboMaHang.Focus()
            Case 2
                cboMaKho.Focus()
            Case 3
                txtSoLuong.Focus()
        End Select

        Return getStrError
    End Function

    Private Sub txtMota_aaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMota.aaKeyDown
        ' Enter in the note field, the last input, saves the entry, as F3 does while the add
        ' button is allowed.
        If e.KeyCode = Keys.Enter And btnAdd.Enabled And btnAdd.Visible Then
            btnAdd_Click(Nothing, Nothing)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Works like F2, but skips deleted or detached rows and puts the cursor on the item list.
    ''' </summary>
    Private Sub g_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles g.DoubleClick
        Try
            If g.Row <= 0 Then Exit Sub
            rowIndex = g.Row
            mode = Status_Form.Modify_Mode
            For Each dr As DataRow In dtInfo.Rows
                If dr.RowState <> DataRowState.Deleted And dr.RowState <> DataRowState.Detached AndAlso dr("ID") = g(g.Row, "ID") Then drInfo = dr : Exit For
            Next
            SetControlText()
            cboMaHang.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs when any of the three search boxes has been validated. It filters the table's default
    ''' view and rebinds the grid.
    ''' </summary>
    Private Sub txtDKL_MaHang_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtDKL_TenHang.Validated, txtDKL_MaHang.Validated, txtDKL_Nam.Validated
        Try
            g.Redraw = False
            ' Year 0, an empty box or text that is no number means no year filter. Quotes are
            ' doubled so that they stay part of the text looked for.
            If Val(txtDKL_Nam.aaText) = 0 Then
                dtInfo.DefaultView.RowFilter = "MaHang like '%" & Replace(txtDKL_MaHang.aaText, "'", "''") & "%' and TenHang like '%" & Replace(txtDKL_TenHang.aaText, "'", "''") & "%'"
            Else
                dtInfo.DefaultView.RowFilter = "MaHang like '%" & Replace(txtDKL_MaHang.aaText, "'", "''") & "%' and TenHang like '%" & Replace(txtDKL_TenHang.aaText, "'", "''") & "%' and Nam = " & Val(txtDKL_Nam.aaText)
            End If
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            g.Redraw = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the item and warehouse lists without touching the entries.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        LoadData(1)
    End Sub
End Class
