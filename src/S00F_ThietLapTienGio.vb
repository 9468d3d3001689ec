' This form lets the user edit three tables and save them back: weekday rates in grid g, holiday
' and weekend rates in g2, and a list of holiday dates in g3. On load, LoadData fills each
' DataTable field and binds it as its grid's DataSource, so edits in a grid change the rows of the
' matching table. The user can add dates to g3 with F3. F4, by key or button, saves the tables for
' the selected tab. Grid layouts are saved per tab and restored when the grids are formatted.
Imports sg_Controls
Imports sys_InheritsForm
Imports sys_Utility
Imports sg_Sercurity
Public Class S00F_ThietLapTienGio
    Dim sec As sg_Sercurity.sg_Sercurity
    ''' <summary>
    ''' One shared connection object serves every query and save. Each command is built in steps on
    ''' it: Add_NewCommand, then any parameters, then Get_NewCommand to run it.
    ''' </summary>
    Dim o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
    ''' <summary>
    ''' These tables are bound straight to g, g2 and g3, so their pending row changes are what the
    ''' save methods write.
    ''' </summary>
    Private dtTienGioNgayThuong, dtTienGioNgayLe, dtNgayLe As DataTable
    ''' <summary>
    ''' Creates its own connection and security objects and fixes the language to "v". The other
    ''' constructor reuses the caller's objects and also sets the user.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        o = New sys_ConData.sys_ConData

        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub
    Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)

        ' This call is required by the designer.
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub
    ''' <summary>
    ''' Only the grids on the selected tab get their layout saved. Index 1 covers both g2 and g3,
    ''' and any other index saves nothing.
    ''' </summary>
    Private Sub S00F_ThietLapTienGio_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        If tabThietLapTienGio.SelectedIndex = 0 Then
            sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_ThietLapTienGio.g")
        ElseIf tabThietLapTienGio.SelectedIndex = 1 Then
            sys_Utility.sys_Utility.SaveFormatGrid(g2, "S00F_ThietLapTienGio.g2")
            sys_Utility.sys_Utility.SaveFormatGrid(g3, "S00F_ThietLapTienGio.g3")
        End If
    End Sub
    ''' <summary>
    ''' Any failure while loading closes the form without a message. aaSet_Control runs after
    ''' LoadData, so the grids are already bound when it applies.
    ''' </summary>
    Private Sub S00F_ThietLapTienGio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LoadData()
            sec.aaSet_Control(Me, lg)
            btnF4.Focus()
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The F4 key runs the save only when btnF4 is both enabled and visible.
        If e.KeyCode = Keys.F4 Then
            If btnF4.Enabled And btnF4.Visible Then
                btnF4.Focus()
                btnF4_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    Public Sub GetDataThietLapTienGioNgayThuong()
        Try
            o.Add_NewCommand("S00S_GetDataTienGio_NgayThuong", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            ' The stored procedure gets the form language as @lang.
            dtTienGioNgayThuong = o.ExecCommand_ReturnTable(o.Get_NewCommand)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub TienGioNgayThuong_Save()
        Try
            o.BeginTransaction()

            ' This SELECT names the target table for UpdateTable, which writes
            ' dtTienGioNgayThuong's pending changes inside the transaction.
            o.Add_NewCommand("Select * from S00T_ThietLapTienGioNgayThuong", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtTienGioNgayThuong)
            o.CommitTransaction()

        Catch ex As Exception
            ' The transaction is rolled back before rethrowing, so btnF4_Click shows the error and
            ' nothing is half saved.
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    Private Sub GetDataThietLapTienGioNgayLe()
        Try
            o.Add_NewCommand("S00S_GetDataTienGio_NgayLe", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            dtTienGioNgayLe = o.ExecCommand_ReturnTable(o.Get_NewCommand)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetDataNgayLe()
        ' Style 112 turns each date into yyyyMMdd text. That text sorts the same as the dates, so
        ' the list comes back oldest first.
        o.Add_NewCommand("Select * from S00T_ThietLapNgayLe order by convert(varchar(8),NgayLe,112) asc", sys_ConData.sys_ConData.cmdType.Text)
        dtNgayLe = o.ExecCommand_ReturnTable(o.Get_NewCommand)
    End Sub
    Private Sub TienGioNgayLe_Save()
        Try
            ' Both tables are written in one transaction, so a failure on the date list also
            ' undoes the rate changes.
            o.BeginTransaction()

            o.Add_NewCommand("Select * from S00T_ThietLapTienGioNgayLe_CuoiTuan", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtTienGioNgayLe)
            o.Add_NewCommand("Select * from S00T_ThietLapNgayLe", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtNgayLe)

            o.CommitTransaction()

        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    Private Sub LoadData()
        Try

            ' The date picker starts at the current date.
            dtpNgayLe.aaValue = Date.Now

            GetDataThietLapTienGioNgayThuong()
            ' Redraw stays off while binding and formatting so the grid paints once at the end.
            g.Redraw = False
            g.DataSource = dtTienGioNgayThuong
            formatgridNgayThuong()
            g.Redraw = True

            GetDataThietLapTienGioNgayLe()
            g2.Redraw = False
            g2.DataSource = dtTienGioNgayLe
            formatgridNgayLe()
            g2.Redraw = True

            GetDataNgayLe()
            g3.Redraw = False
            g3.DataSource = dtNgayLe
            formatgridListNgayLe()
            g3.Redraw = True


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub formatgridNgayThuong()
        Try
            ' Editing is off while the saved layout is applied. A missing or bad layout is
            ' ignored, and the grid keeps its default columns.
            g.AllowEditing = False
            Try
                sys_Utility.sys_Utility.SetFormatGrid(g, "S00F_ThietLapTienGio.g", "v")
            Catch ex As Exception

            End Try

            g.AllowEditing = True
            Dim i As Integer
            ' The loop starts at Cols.Fixed, which skips the fixed columns. Names are compared in
            ' lower case, so "giaban" or "GIABAN" also becomes editable.
            For i = g.Cols.Fixed To g.Cols.Count - 1
                If g.Cols(i).Name.ToLower = "GiaBan".ToLower Or g.Cols(i).Name.ToLower = "SuDung".ToLower Then
                    g.Cols(i).AllowEditing = True
                Else
                    g.Cols(i).AllowEditing = False
                End If
                ' A column narrower than 5, for example width 0 in a saved layout, is hidden.
                If g.Cols(i).Width < 5 Then
                    g.Cols(i).Visible = False
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub formatgridNgayLe()
        Try
            g2.AllowEditing = False
            Try
                sys_Utility.sys_Utility.SetFormatGrid(g2, "S00F_ThietLapTienGio.g2", "v")
            Catch ex As Exception

            End Try

            g2.AllowEditing = True
            Dim i As Integer
            For i = g2.Cols.Fixed To g2.Cols.Count - 1
                ' On g2, the columns GiaBan, SuDung, ThuBay, ChuNhat and NgayLe are editable, and
                ' all others are read-only.
                If g2.Cols(i).Name.ToLower = "GiaBan".ToLower Or g2.Cols(i).Name.ToLower = "SuDung".ToLower _
                Or g2.Cols(i).Name.ToLower = "ThuBay".ToLower Or g2.Cols(i).Name.ToLower = "ChuNhat".ToLower Or g2.Cols(i).Name.ToLower = "NgayLe".ToLower Then
                    g2.Cols(i).AllowEditing = True
                Else
                    g2.Cols(i).AllowEditing = False
                End If
                If g2.Cols(i).Width < 5 Then
                    g2.Cols(i).Visible = False
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub formatgridListNgayLe()
        Try
            ' Rows can be deleted from g3. They stay in dtNgayLe as Deleted rows until
            ' TienGioNgayLe_Save writes them.
            g3.AllowEditing = False : g3.AllowDelete = True
            Try
                sys_Utility.sys_Utility.SetFormatGrid(g3, "S00F_ThietLapTienGio.g3", "v")
            Catch ex As Exception

            End Try

            g3.AllowEditing = True
            Dim i As Integer
            For i = g3.Cols.Fixed To g3.Cols.Count - 1
                ' Only the GhiChu column is editable, so a date already in the list can't be
                ' changed, only deleted.
                If g3.Cols(i).Name.ToLower = "GhiChu".ToLower Then
                    g3.Cols(i).AllowEditing = True
                Else
                    g3.Cols(i).AllowEditing = False
                End If
                If g3.Cols(i).Width < 5 Then
                    g3.Cols(i).Visible = False
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Try
            ' A picker value of 19000101 is treated as no date chosen.
            If Format(dtpNgayLe.aaValue, "yyyyMMdd") = "19000101" Then
                MessageBox.Show("Bạn chưa chọn ngày lễ.", "Contoso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim rowThem, rowView As DataRow
            For Each rowView In dtNgayLe.Rows
                ' Deleted and detached rows are skipped. Reading fields of a Deleted row throws,
                ' and those dates shouldn't block adding the same date again.
                If rowView.RowState <> DataRowState.Deleted And rowView.RowState <> DataRowState.Detached Then
                    ' Dates are compared as yyyyMMdd text, so two values on the same day with
                    ' different times count as duplicates.
                    If Format(dtpNgayLe.aaValue, "yyyyMMdd") = Format(rowView("NgayLe"), "yyyyMMdd") Then
                        MessageBox.Show("Ngày lễ chọn đã tồn tại.", "Contoso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            Next
            ' The new row sets only NgayLe. It reaches the database only when F4 is pressed on the
            ' holiday tab.
            rowThem = dtNgayLe.NewRow()
            rowThem("NgayLe") = dtpNgayLe.aaValue
            dtNgayLe.Rows.Add(rowThem)

        Catch ex As Exception
            MessageBox.Show("Lỗi:" & ex.Message, "Contoso", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            ' Tab 0 saves the weekday table. Any other tab index saves the holiday rates and the
            ' date list together.
            If tabThietLapTienGio.SelectedIndex = 0 Then
                TienGioNgayThuong_Save()
            Else
                TienGioNgayLe_Save()
            End If
            ' The success message appears only if the save didn't throw. Errors go to the catch
            ' below.
            MessageBox.Show("Lưu thành công!", "Contoso", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Lỗi:" & ex.Message, "Contoso", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
