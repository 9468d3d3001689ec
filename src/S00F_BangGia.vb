' A form for maintaining price tables in two tabs. On load, LoadData binds the S00T_DMBangGia rows
' to gCol, builds the hour and minute pickers, and copies the first S00T_ChuongTrinhGioVang row
' into the editing controls. Selecting tab 1 loads the price list through a stored procedure into
' gPrice, where rows can be filtered, adjusted in bulk or exported to Excel. btnF4 (or the F4 key)
' saves whichever tab is active inside one transaction. Every query goes through the shared o
' object in the same order: Add_NewCommand, then any Add_MyParametersCommand, then execution with
' Get_NewCommand.
Imports C1.Win.C1FlexGrid

Public Class S00F_BangGia
    Dim sec As sg_Sercurity.sg_Sercurity
    Dim o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
    ''' <summary>
    ''' dtPriceCol backs gCol and also supplies the column captions of gPrice. dtPriceList backs
    ''' gPrice. dtGioVang holds at most one row, because its query uses top 1. dtBangGiaGioVang
    ''' feeds cboBangGiaGioVang.
    ''' </summary>
    Dim dtPriceCol, dtPriceList, dtGioVang, dtBangGiaGioVang As DataTable

    ''' <summary>
    ''' Builds its own data and security objects; strUser stays empty.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub

    ''' <summary>
    ''' Uses the caller's connection and security objects, so commands and transactions run on the
    ''' caller's o.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        MyBase.New()
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub

    ''' <summary>
    ''' Saves the layout only for the grid on the active tab, under the same key that SetFormatGrid
    ''' later reads back.
    ''' </summary>
    Private Sub S00F_BangGia_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        If tabBangGia.SelectedIndex = 0 Then
            sys_Utility.sys_Utility.SaveFormatGrid(gCol, "S00F_BangGia.gCol")
        ElseIf tabBangGia.SelectedIndex = 1 Then
            sys_Utility.sys_Utility.SaveFormatGrid(gPrice, "S00F_BangGia.gPrice")
        End If
    End Sub

    ''' <summary>
    ''' If any step of loading fails, the form closes without showing the error.
    ''' </summary>
    Private Sub S00F_BangGia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
            sec.aaSet_Control(Me, lg)
            ' Stays hidden until tab 1 is selected, which shows it.
            txtDishID.Visible = False
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F4 Then
            ' Moving focus to the button first takes focus off the control being edited, so its
            ' pending value is applied before the save reads it.
            If btnF4.Enabled = True And btnF4.Visible = True Then
                btnF4.Focus()
                btnF4_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads every column of S00T_DMBangGia into dtPriceCol. PriceCol_Save later writes this whole
    ''' table back.
    ''' </summary>
    Public Sub GetDataPriceCol()
        Try
            Dim sql As String
            sql = "Select * from S00T_DMBangGia"
            o.Add_NewCommand(sql)
            dtPriceCol = o.ExecCommand_ReturnTable(o.Get_NewCommand)


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns a fresh table rather than storing it; tabBangGia_SelectedIndexChanged assigns the
    ''' result to dtPriceList.
    ''' </summary>
    Public Function GetDataPriceList() As DataTable
        Try
            Dim dt As DataTable
            o.Add_NewCommand("S00S_GetData_BangGia", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            dt = o.ExecCommand_ReturnTable(o.Get_NewCommand)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub GetCodeNameBangGiaGioVang()
        Try
            o.Add_NewCommand("S00S_GetCodeNameBangGiaGioVang", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            dtBangGiaGioVang = o.ExecCommand_ReturnTable(o.Get_NewCommand)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The Code values are MaBG keys. btnDieuChinh uses the selected Code directly as a gPrice
    ''' column name.
    ''' </summary>
    Private Function GetCodeName_BangGia() As DataTable
        Try
            o.Add_NewCommand("Select Code = MaBG ,Name = TenBG_V from S00T_DMBangGia")
            Dim dt As DataTable = o.ExecCommand_ReturnTable(o.Get_NewCommand)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Only the first row is read. When the table is empty, btnF4 creates a row instead.
    ''' </summary>
    Private Sub GetDataGioVang()
        Try
            o.Add_NewCommand("Select top 1 * from S00T_ChuongTrinhGioVang")
            dtGioVang = o.ExecCommand_ReturnTable(o.Get_NewCommand)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes pending dtPriceList changes to S00T_BangGia; any failure rolls back the transaction
    ''' and rethrows to btnF4.
    ''' </summary>
    Public Sub PriceList_Save()
        Try
            o.BeginTransaction()
            o.Add_NewCommand("Select * from S00T_BangGia")
            o.UpdateTable(o.Get_NewCommand, dtPriceList)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs in one transaction, in this order: clear the table, reinsert every row from dtPriceCol,
    ''' run CF00S_CreatePriceList, then write dtGioVang. A failure at any step also undoes the
    ''' delete.
    ''' </summary>
    Public Sub PriceCol_Save()
        Try
            o.BeginTransaction()

            ' Deleting everything first only works because btnF4 marks every dtPriceCol row as
            ' Added, so UpdateTable inserts the full set again.
            o.Add_NewCommand("Delete from S00T_DMBangGia")
            o.ExecCommand_NoReturn(o.Get_NewCommand)
            o.Add_NewCommand("Select * from S00T_DMBangGia")
            o.UpdateTable(o.Get_NewCommand, dtPriceCol)

            o.Add_NewCommand("CF00S_CreatePriceList", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.ExecCommand_NoReturn(o.Get_NewCommand)

            o.Add_NewCommand("Select * from S00T_ChuongTrinhGioVang")
            o.UpdateTable(o.Get_NewCommand, dtGioVang)


            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub LoadData()
        Try
            GetDataPriceCol()
            ' Redraw is off while binding and formatting so the grid repaints once at the end.
            gCol.Redraw = False
            gCol.DataSource = dtPriceCol
            Me.formatgridgCol()
            gCol.Redraw = True


            Dim dt, dt1 As DataTable
            Dim r, r2 As DataRow
            ' Each combo box gets its own table. Two ComboBoxes bound to the same DataTable would
            ' share one binding position, so the start and end selections would move together.
            dt = New DataTable
            dt1 = New DataTable

            dt.Columns.Add("Code")
            dt.Columns.Add("Name")

            dt1.Columns.Add("Code")
            dt1.Columns.Add("Name")

            ' Hours 0 to 23, stored as strings, with Code and Name equal.
            For i As Integer = 0 To 23
                r = dt.NewRow
                r("Code") = i.ToString
                r("Name") = i.ToString
                dt.Rows.Add(r)

                r2 = dt1.NewRow
                r2("Code") = i.ToString
                r2("Name") = i.ToString
                dt1.Rows.Add(r2)

            Next

            cboGioBatDau.DataSource = dt
            cboGioBatDau.DisplayMember = "Name"
            cboGioBatDau.ValueMember = "Code"

            cboGioKetThuc.DataSource = dt1
            cboGioKetThuc.DisplayMember = "Name"
            cboGioKetThuc.ValueMember = "Code"

            Dim dt2, dt3 As DataTable
            Dim r3, r4 As DataRow
            dt2 = New DataTable
            dt3 = New DataTable

            dt2.Columns.Add("Code")
            dt2.Columns.Add("Name")

            dt3.Columns.Add("Code")
            dt3.Columns.Add("Name")

            ' Minutes 0, 5, 10 … 55, which gives twelve entries.
            For i As Integer = 0 To 55 Step 5
                r3 = dt2.NewRow
                r3("Code") = i.ToString
                r3("Name") = i.ToString
                dt2.Rows.Add(r3)

                r4 = dt3.NewRow
                r4("Code") = i.ToString
                r4("Name") = i.ToString
                dt3.Rows.Add(r4)

            Next

            cboPhutBatDau.DataSource = dt2
            cboPhutBatDau.ValueMember = "Code"
            cboPhutBatDau.DisplayMember = "Name"


            cboPhutKetThuc.DataSource = dt3
            cboPhutKetThuc.ValueMember = "Code"
            cboPhutKetThuc.DisplayMember = "Name"

            Dim r6 As DataRow

            Me.GetCodeNameBangGiaGioVang()
            ' A blank first entry with Code "" lets the user choose no table, so MaBG may be saved
            ' as an empty string.
            r6 = dtBangGiaGioVang.NewRow
            r6("Code") = ""
            r6("Name") = ""
            dtBangGiaGioVang.Rows.InsertAt(r6, 0)
            cboBangGiaGioVang.aaDataSource = dtBangGiaGioVang


            GetDataGioVang()
            ' With no saved row, the controls keep their designer defaults.
            If dtGioVang.Rows.Count > 0 Then

                ' A null value in any of these columns makes the conversion throw, and Load then
                ' closes the form.
                dtpTuNgay.aaValue = CDate(dtGioVang.Rows(0).Item("TuNgay"))
                dtpDenNgay.aaValue = CDate(dtGioVang.Rows(0).Item("DenNgay"))
                cboGioBatDau.SelectedValue = dtGioVang.Rows(0).Item("GioBatDau")
                cboPhutBatDau.SelectedValue = dtGioVang.Rows(0).Item("PhutBatDau")
                cboGioKetThuc.SelectedValue = dtGioVang.Rows(0).Item("GioKetThuc")
                cboPhutKetThuc.SelectedValue = dtGioVang.Rows(0).Item("PhutKetThuc")

                txtSoPhutSom.aaText = CStr(dtGioVang.Rows(0).Item("SoPhutSom"))
                txtSoPhutTre.aaText = CStr(dtGioVang.Rows(0).Item("SoPhutTre"))
                chkSuDung.aaChecked = CBool(dtGioVang.Rows(0).Item("SuDung"))
                chkThu02.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu02"))
                chkThu03.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu03"))
                chkThu04.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu04"))
                chkThu05.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu05"))
                chkThu06.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu06"))
                chkThu07.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu07"))
                chkChuNhat.aaChecked = CBool(dtGioVang.Rows(0).Item("ChuNhat"))

                cboBangGiaGioVang.aaValueCode = dtGioVang.Rows(0).Item("MaBG")

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub formatgridgCol()
        Try
            ' MaBG is locked because it is the generated key that also names a gPrice column.
            gCol.Cols("MaBG").AllowEditing = False
            ' The saved layout is applied only while tab 0 is active.
            If tabBangGia.SelectedIndex = 0 Then
                sys_Utility.sys_Utility.SetFormatGrid(gCol, "S00F_BangGia.gCol", "v")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Arranges gPrice as a one-level tree. Format_TH depends on the node rows that
    ''' gPrice_AfterDataRefresh inserts when the data source is assigned.
    ''' </summary>
    Private Sub formatgridgPrice()
        Try

            gPrice.ExtendLastCol = True
            gPrice.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Simple
            gPrice.Tree.Column = 1

            gPrice.Styles.Normal.Border.Style = BorderStyleEnum.Raised
            gPrice.Styles.Normal.Trimming = StringTrimming.EllipsisCharacter
            ' định dạng dòng tổng ()
            Dim cs As C1.Win.C1FlexGrid.CellStyle
            ' Subtotal0 is the style of the level-0 node rows created by the Subtotal call.
            cs = gPrice.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Subtotal0)
            cs.BackColor = Color.FromArgb(228, 219, 193)
            cs.ForeColor = Color.Black
            cs.Font = New Font("tahoma", 10, FontStyle.Bold, GraphicsUnit.Point)
            gPrice.Redraw = False
            gPrice.Cols.Fixed = 1

            ' Runs while Redraw is off, so the per-row style changes don't repaint one by one.
            Format_TH(gPrice)

            ' Clears the current row selection.
            gPrice.Row = -1


            gPrice.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

            ' Lets the node rows merge their cells.
            gPrice.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes
            gPrice.Redraw = True


            gPrice.Cols("MaHang").AllowEditing = False
            gPrice.Cols("TenHang").AllowEditing = False
            gPrice.Cols("MaNhom").AllowEditing = False
            gPrice.Cols("TenNhom").AllowEditing = False
            If tabBangGia.SelectedIndex = 1 Then
                Try
                    ' Layout errors are ignored, so the grid is still shown with default widths.
                    sys_Utility.sys_Utility.SetFormatGrid(gPrice, "S00F_BangGia.gPrice", "v")
                Catch ex As Exception
                End Try

            End If

            ' Double columns get thousands separators, for example 1234567.5 shows as 1,234,567.5.
            ' A column 0 to 5 pixels wide is hidden, so a saved layout can hide a column by
            ' shrinking it. Width -1 means the default width and is excluded by the >= 0 test.
            For i As Integer = 0 To gPrice.Cols.Count - 1
                If gPrice.Cols(i).DataType Is GetType(Double) Then
                    gPrice.Cols(i).Format = "##,##0.##"
                End If
                If gPrice.Cols(i).Width <= 5 And gPrice.Cols(i).Width >= 0 Then
                    gPrice.Cols(i).Visible = False
                End If
            Next
            Try
                ' Sets each price column's header from MaBG to TenBG_V using the in-memory
                ' dtPriceCol. If one MaBG has no matching column, the exception ends the loop, and
                ' the remaining captions keep their codes.
                For i As Integer = 0 To dtPriceCol.Rows.Count - 1
                    gPrice.Cols.Item(dtPriceCol.Rows(i).Item("MaBG")).Caption = dtPriceCol.Rows(i).Item("TenBG_V")
                Next
            Catch ex As Exception

            End Try
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' For each level-0 node row, locks the row and walks the rows below it up to the next level-0
    ''' node, copying each one's TenNhom into the node's MaNhom. The last row wins: with a node at
    ''' row 3, data in rows 4 to 6 and the next node at row 7, row 3's MaNhom ends up as row 6's
    ''' TenNhom.
    ''' </summary>
    Private Sub Format_TH(ByVal g As sg_Controls.sg_Grid)
        For Each row As Row In g.Rows

            If row.IsNode() AndAlso row.Node.Level = 0 Then
                row.AllowEditing = False
                row.Style.ForeColor = Color.Black
                For r As Integer = row.Index + 1 To g.Rows.Count - 1
                    Dim nr As Row
                    nr = g.Rows(r)
                    If (nr.IsNode() AndAlso nr.Node.Level = 0) Then
                        Exit For
                    End If

                    row("MaNhom") = nr("TenNhom")

                Next

            End If

        Next

    End Sub

    Private Sub gPrice_AfterDataRefresh(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles gPrice.AfterDataRefresh
        ' With no aggregate, this inserts one level-0 node row wherever the value in column 2
        ' changes, captioned with that value. The totalOn argument is 8.
        gPrice.Subtotal(AggregateEnum.None, 0, 2, 8, "{0}")
        ' Expands the tree to show the level-1 rows under each node.
        gPrice.Tree.Show(1)
    End Sub

    Private Sub tabBangGia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabBangGia.SelectedIndexChanged
        ' The price list is read again from the database every time tab 1 is selected, so unsaved
        ' edits in the previous dtPriceList are lost.
        If tabBangGia.SelectedIndex = 1 Then
            dtPriceList = GetDataPriceList()
            gPrice.Redraw = False
            gPrice.DataSource = dtPriceList
            Me.formatgridgPrice()
            gPrice.Redraw = True
            txtDishID.Visible = True
            cboBangGia.aaDataSource = GetCodeName_BangGia()
        End If

    End Sub

    Private Sub txtDishID_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDishID.Validated
        Try
            gPrice.Redraw = False
            ' Doubling single quotes keeps the text inside the RowFilter string literal; for
            ' example O'Neil becomes 'O''Neil'. Empty text gives like '%%', which keeps every row
            ' with non-null values.
            Dim strFind As String = txtDishID.aaText.Replace("'", "''")
            dtPriceList.DefaultView.RowFilter = "MaHang like '%" & strFind & "%' or TenHang like '%" & strFind & "%' "
            gPrice.Redraw = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the next MaBG by finding the largest number that follows a leading "gia" (any case).
    ''' For example, Gia1, Gia3 and Gia10 give STTMax 10 and a new code of Gia11. A code such as
    ''' GiaX makes CInt throw.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            Dim R As DataRow
            Dim STTMax As Integer
            Dim iSTT As Integer
            STTMax = 0
            iSTT = 0
            For i As Integer = 0 To dtPriceCol.Rows.Count - 1
                If (dtPriceCol.Rows(i).Item("MaBG").ToString.Length > 3) AndAlso (Not dtPriceCol.Rows(i).RowState = DataRowState.Deleted) And (Not dtPriceCol.Rows(i).RowState = DataRowState.Detached) Then

                    If dtPriceCol.Rows(i).Item("MaBG").ToString.Substring(0, 3).ToLower = "gia" Then

                        iSTT = CInt(dtPriceCol.Rows(i).Item("MaBG").ToString.Substring(3, dtPriceCol.Rows(i).Item("MaBG").ToString.Length - 3))

                        If STTMax < iSTT Then
                            STTMax = iSTT
                        End If
                    End If
                End If
            Next
            R = dtPriceCol.NewRow
            R("MaBG") = "Gia" & CStr(STTMax + 1)
            R("TenBG_V") = "Gia" & CStr(STTMax + 1)
            R("TenBG_E") = "Gia" & CStr(STTMax + 1)

            dtPriceCol.Rows.Add(R)
            ' Makes the new row Unchanged. btnF4 marks all rows Added again before saving.
            dtPriceCol.AcceptChanges()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            If tabBangGia.SelectedIndex = 0 Then
                ' With no selection, the last row is used.
                If gCol.Row = -1 Then
                    gCol.Row = gCol.Rows.Count - 1
                End If

                ' Row 0 is the fixed header row, so nothing is removed.
                If gCol.Row = 0 Then Exit Sub
                ' Removes the bound row. AcceptChanges then drops it from dtPriceCol entirely, so
                ' the delete-and-reinsert save leaves it out.
                gCol.Rows.Remove(gCol.Row)
                dtPriceCol.AcceptChanges()

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim R As DataRow
        Try
            If tabBangGia.SelectedIndex = 0 Then

                ' SetAdded works only on Unchanged rows, so AcceptChanges must run first. Every
                ' row then becomes an insert for PriceCol_Save.
                dtPriceCol.AcceptChanges()
                For Each R In dtPriceCol.Rows
                    R.SetAdded()
                Next
                ' Updates the single existing row in place. Otherwise it creates one with code
                ' GV001 and every weekday enabled.
                If dtGioVang.Rows.Count > 0 Then
                    dtGioVang.Rows(0).Item("TuNgay") = dtpTuNgay.aaValue
                    dtGioVang.Rows(0).Item("DenNgay") = dtpDenNgay.aaValue
                    dtGioVang.Rows(0).Item("GioBatDau") = cboGioBatDau.SelectedValue
                    dtGioVang.Rows(0).Item("PhutBatDau") = cboPhutBatDau.SelectedValue
                    dtGioVang.Rows(0).Item("GioKetThuc") = cboGioKetThuc.SelectedValue
                    dtGioVang.Rows(0).Item("PhutKetThuc") = cboPhutKetThuc.SelectedValue
                    dtGioVang.Rows(0).Item("SoPhutSom") = txtSoPhutSom.aaText
                    dtGioVang.Rows(0).Item("SoPhutTre") = txtSoPhutTre.aaText
                    dtGioVang.Rows(0).Item("SuDung") = chkSuDung.aaChecked
                    dtGioVang.Rows(0).Item("MaBG") = cboBangGiaGioVang.aaValueCode
                    dtGioVang.Rows(0).Item("Thu02") = chkThu02.aaChecked
                    dtGioVang.Rows(0).Item("Thu03") = chkThu03.aaChecked
                    dtGioVang.Rows(0).Item("Thu04") = chkThu04.aaChecked
                    dtGioVang.Rows(0).Item("Thu05") = chkThu05.aaChecked
                    dtGioVang.Rows(0).Item("Thu06") = chkThu06.aaChecked
                    dtGioVang.Rows(0).Item("Thu07") = chkThu07.aaChecked
                    dtGioVang.Rows(0).Item("ChuNhat") = chkChuNhat.aaChecked
                Else

                    Dim r5 As DataRow
                    r5 = dtGioVang.NewRow
                    ' The table was empty, so Rows(0) in the lines below is this new row, and the
                    ' checkboxes are refreshed to show all days on.
                    dtGioVang.Rows.Add(r5)
                    r5.Item("Ma") = "GV001"
                    r5.Item("TuNgay") = dtpTuNgay.aaValue
                    r5.Item("DenNgay") = dtpDenNgay.aaValue
                    r5.Item("GioBatDau") = cboGioBatDau.SelectedValue
                    r5.Item("PhutBatDau") = cboPhutBatDau.SelectedValue
                    r5.Item("GioKetThuc") = cboGioKetThuc.SelectedValue
                    r5.Item("PhutKetThuc") = cboPhutKetThuc.SelectedValue
                    r5.Item("SoPhutSom") = txtSoPhutSom.aaText
                    r5.Item("SoPhutTre") = txtSoPhutTre.aaText
                    r5.Item("SuDung") = chkSuDung.aaChecked
                    r5.Item("MaBG") = cboBangGiaGioVang.aaValueCode
                    r5.Item("Thu02") = True
                    r5.Item("Thu03") = True
                    r5.Item("Thu04") = True
                    r5.Item("Thu05") = True
                    r5.Item("Thu06") = True
                    r5.Item("Thu07") = True
                    r5.Item("ChuNhat") = True
                    chkThu02.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu02"))
                    chkThu03.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu03"))
                    chkThu04.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu04"))
                    chkThu05.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu05"))
                    chkThu06.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu06"))
                    chkThu07.aaChecked = CBool(dtGioVang.Rows(0).Item("Thu07"))
                    chkChuNhat.aaChecked = CBool(dtGioVang.Rows(0).Item("ChuNhat"))


                End If

                Call PriceCol_Save()
                MessageBox.Show("Lưu thành công !", "RalneTix", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ElseIf tabBangGia.SelectedIndex = 1 Then
                Call PriceList_Save()
                MessageBox.Show("Lưu thành công !", "RalneTix", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Any save error is shown to the user and not rethrown.
            MessageBox.Show("Lỗi:" & ex.Message)
        End Try
    End Sub

    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF8.Click
        Try
            ' Export does nothing on tab 0.
            If tabBangGia.SelectedIndex = 0 Then
            ElseIf tabBangGia.SelectedIndex = 1 Then
                Dim dt As DataTable
                ' An empty or missing table means there is nothing to export.
                dt = gPrice.DataSource
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
                Dim file As New SaveFileDialog
                file.FilterIndex = 1
                file.Filter = "File Excel Excel|*.xls"
                file.DefaultExt = "xls"
                If file.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                Dim sheetname As String = "BangGia"
                Me.Cursor = Cursors.WaitCursor
                ' Writes the grid as displayed, including fixed header cells, to the chosen .xls
                ' file.
                gPrice.SaveExcel(file.FileName, sheetname, FileFlags.IncludeFixedCells)
                MessageBox.Show("Đã xuất excel ra đường dẫn:" & file.FileName)
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' The cursor is restored on failure as well.
            Me.Cursor = Cursors.Default
            MessageBox.Show("Lỗi:" & ex.Message, "Thong Bao", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Changes every gPrice row that has a MaHang value, in the price column named by cboBangGia's
    ''' code. A null price counts as 0. For 200000 with value 10: increase % gives 220000, decrease
    ''' % gives 180000, increase amount gives 200010. Changes live in dtPriceList until saved with
    ''' F4.
    ''' </summary>
    Private Sub btnDieuChinh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDieuChinh.Click
        Try
            Dim i, j, K, L As Integer
            ' Does nothing when no table is selected or the value is 0 or empty.
            If cboBangGia.aaValueCode = "" Then Exit Sub
            ' A negative value is accepted, so increasing by -10 percent lowers prices.
            If Not IsNumeric(txtGiaTri.aaText) OrElse CDbl(txtGiaTri.aaText) = 0 Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            ' If no option button is checked, no row changes.
            If radTangPhanTram.Checked = True Then
                For i = gPrice.Rows.Fixed To gPrice.Rows.Count - 1
                    If gPrice(i, "MaHang") <> "" Then
                        ' Adds txtGiaTri percent of the current price to the current price.
                        gPrice.Item(i, cboBangGia.aaValueCode) = CDbl(IIf(IsDBNull(gPrice.Item(i, cboBangGia.aaValueCode)), 0, gPrice.Item(i, cboBangGia.aaValueCode))) + CDbl(IIf(IsDBNull(gPrice.Item(i, cboBangGia.aaValueCode)), 0, gPrice.Item(i, cboBangGia.aaValueCode))) * CDbl(txtGiaTri.aaText) / 100
                    End If
                Next
            ElseIf radGiamPhanTram.Checked = True Then
                For L = gPrice.Rows.Fixed To gPrice.Rows.Count - 1
                    If gPrice(L, "MaHang") <> "" Then
                        ' Subtracts txtGiaTri percent of the current price from the current price.
                        gPrice.Item(L, cboBangGia.aaValueCode) = CDbl(IIf(IsDBNull(gPrice.Item(L, cboBangGia.aaValueCode)), 0, gPrice.Item(L, cboBangGia.aaValueCode))) - CDbl(IIf(IsDBNull(gPrice.Item(L, cboBangGia.aaValueCode)), 0, gPrice.Item(L, cboBangGia.aaValueCode))) * CDbl(txtGiaTri.aaText) / 100
                    End If
                Next

            ElseIf radTangTien.Checked = True Then
                For j = gPrice.Rows.Fixed To gPrice.Rows.Count - 1
                    If gPrice(j, "MaHang") <> "" Then
                        ' Adds the fixed amount from txtGiaTri.
                        gPrice.Item(j, cboBangGia.aaValueCode) = CDbl(IIf(IsDBNull(gPrice.Item(j, cboBangGia.aaValueCode)), 0, gPrice.Item(j, cboBangGia.aaValueCode))) + CDbl(txtGiaTri.aaText)
                    End If
                Next

            ElseIf radGiamTien.Checked = True Then
                For K = gPrice.Rows.Fixed To gPrice.Rows.Count - 1
                    If gPrice(K, "MaHang") <> "" Then
                        ' Subtracts the fixed amount from txtGiaTri.
                        gPrice.Item(K, cboBangGia.aaValueCode) = CDbl(IIf(IsDBNull(gPrice.Item(K, cboBangGia.aaValueCode)), 0, gPrice.Item(K, cboBangGia.aaValueCode))) - CDbl(txtGiaTri.aaText)
                    End If
                Next
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' The cursor is restored before the error is rethrown.
            Me.Cursor = Cursors.Default
            Throw ex
        End Try
    End Sub

End Class
