' Maintains the list of table codes (MaBan) for each area (MaKV) in S00T_Ban. dtInfo holds the
' rows loaded by GetData. Adding one code or a generated range appends rows to dtInfo, SaveData
' writes them in a transaction, then GetData reloads and SetupGridAreaAndTable rebuilds the grid.
' Deletes go straight to the database through SQL and are followed by the same reload and rebuild.
' The grid does not show dtInfo directly: MergeData_Area reshapes it into rows of up to five codes
' per area, and the grid's subtotal tree groups those rows under one node per area.
Imports sys_InheritsForm
Imports sg_Sercurity
Imports sys_ConData
Imports sys_COUNTER
Imports sys_Utility.sys_Utility
Imports C1.Win.C1FlexGrid
Public Class S00F_Ban
    Inherits Template_4
    Dim sec As sg_Sercurity.sg_Sercurity
    ''' <summary>
    ''' Flat rows from the last GetData, read through columns MaKV, TenKV and MaBan; it also carries
    ''' rows added but not yet saved, which the duplicate check and FormClosing both look at.
    ''' </summary>
    Dim dtInfo As DataTable
    Dim drInfo As DataRow
    Dim o As sys_ConData.sys_ConData
    ''' <summary>
    ''' Language code passed to the queries and grid formatting; FormClosing picks the V message
    ''' texts when it is "v" in any case, and the E texts otherwise.
    ''' </summary>
    Public lg As String = "v"
    Dim strUser As String = ""
    Dim dtGrid As DataTable
    ''' <summary>
    ''' Area list read through columns Code and Name; it fills cboMaKV and fixes which areas appear
    ''' in the grid and in what order.
    ''' </summary>
    Dim dtKhuVuc As DataTable
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub

    ''' <summary>
    ''' Keeps the caller's connection object, so the saves and deletes here run on it; the security
    ''' object passed in is replaced in Load.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, _
                   ByVal strLang As String, _
                   ByVal User As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub

    Private Sub S00F_Ban_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        ' Saves the grid layout under the key S00F_Ban.gTable, the same key SetupGridAreaAndTable
        ' reads back.
        SaveFormatGrid(Me.gTable, "S00F_Ban.gTable")
    End Sub

    Private Sub S00F_Ban_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Lay Du lieu kieu combo
            LoadData()

            ' Permissions are applied after LoadData, so the grid and combo are already filled;
            ' this new object, built from strUser and a fixed "v", takes over from the one set by
            ' the constructor. Any failure in loading or setup closes the form.
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyDown
        ' F5 acts as the delete button only while that button is enabled and visible, so the
        ' permission settings also govern the key.
        If e.KeyCode = Keys.F5 Then
            If btnF5.Enabled And btnF5.Visible Then
                btnF5_Click(Nothing, Nothing)
            End If
        End If
    End Sub

#Region "Buttons Functions"

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' Row 0 is the fixed header, so a row of zero or below means nothing is selected.
        If gTable.Row <= 0 Then Exit Sub
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & gTable(gTable.Row, gTable.Col) & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                ' The code deleted is whatever the current cell holds, paired with that grid row's
                ' MaKV; on an area node row, MaKV holds the area name copied in by
                ' SetupGridAreaAndTable.
                Delete(gTable(gTable.Row, gTable.Col), gTable(gTable.Row, "MaKV"))
                MsgBox("Xoá thành công", MsgBoxStyle.OkOnly, "Thong Bao")
                ' The delete bypasses dtInfo, so the table and grid are reloaded from the database
                ' to show the result.
                GetData()
                SetupGridAreaAndTable()
            End If
        Catch ex As Exception
            MsgBox("Lỗi: " & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub


#End Region


    Private Sub gTable_AfterDataRefresh(ByVal sender As Object, _
                              ByVal e As System.ComponentModel.ListChangedEventArgs) _
                              Handles gTable.AfterDataRefresh
        ' Adds a level-0 node row above each group of rows that share the value in grid column 2,
        ' captioned with that value, then displays the tree down to level 1.
        gTable.Subtotal(AggregateEnum.None, 0, 2, 8, "{0}")
        gTable.Tree.Show(1)
    End Sub

    Private Sub S00F_Ban_FormClosing(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                       Handles Me.FormClosing

        ' dtInfo is Nothing when loading failed and Load closed the form. Otherwise any added,
        ' changed or deleted row triggers the prompt.
        If dtInfo Is Nothing Then Exit Sub
        If dtInfo.GetChanges() IsNot Nothing Then
            If MessageBox.Show(IIf(lg.ToLower = "v", MsgCloseV, MsgCloseE), IIf(lg.ToLower = "v", MsgTitleV, MsgTitleE), _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnThemBan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThemBan.Click
        Try
            ' Checks run in order: area chosen, code entered, code rule, then duplicate; the first
            ' failure shows its message and stops before anything is added.
            Dim strMsg As String = CheckBeforeToSave()
            If strMsg <> "" Then
                MsgBox(strMsg, MsgBoxStyle.OkOnly, "Thong Bao")
                Exit Sub
            End If

            If txtMaBan.aaText = "" Then
                MsgBox("Bạn chưa nhập mã bàn", MsgBoxStyle.OkOnly, "Thong Bao")
                txtMaBan.Focus()
                Exit Sub
            Else
                'Định dạng nhập mã chương trình
                Dim sError As String = ""
                If KiemTraQuyTacNhapMaChuongTrinh(txtMaBan.aaText, sError) = False Then
                    MsgBox("Mã bàn " & sError, MsgBoxStyle.OkOnly, "Thong Bao")
                    txtMaBan.Focus()
                    Exit Sub
                End If
            End If

            ' Only rows already in dtInfo are searched, so the check covers what the last GetData
            ' loaded plus any unsaved rows.
            strMsg = KiemTraTrungKhoa(txtMaBan.aaText, cboMaKV.aaValueCode)
            If strMsg <> "" Then
                MsgBox(strMsg, MsgBoxStyle.OkOnly, "Thong Bao")
                Exit Sub
            Else
                ' TenKV is taken from the combo so the new row carries the area name, as loaded
                ' rows do.
                drInfo = dtInfo.NewRow
                drInfo("MaKV") = cboMaKV.aaValueCode
                drInfo("TenKV") = cboMaKV.aaValueName
                drInfo("MaBan") = txtMaBan.aaText
                dtInfo.Rows.Add(drInfo)
            End If
            ' Save, then reload: GetData replaces dtInfo, so no pending row carries over into the
            ' next add.
            SaveData()
            GetData()
            SetupGridAreaAndTable()
            txtMaBan.Focus()
            txtMaBan.aaText = ""
        Catch ex As Exception
            MsgBox("Lỗi: " & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

    Private Sub txtMaBan_aaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaBan.aaKeyDown
        ' Enter adds the table while the add button is allowed.
        If e.KeyCode = Keys.Enter And btnThemBan.Enabled And btnThemBan.Visible Then
            btnThemBan.Focus()
            btnThemBan_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnTaoTuDong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaoTuDong.Click
        Try
            Dim strMsg As String = CheckBeforeToSave()
            If strMsg <> "" Then
                MsgBox(strMsg, MsgBoxStyle.OkOnly, "Thong Bao")
                Exit Sub
            End If

            ' TaoTuDongBan either adds the whole range or rejects all changes and adds none of it;
            ' a conversion error from an empty or non-numeric field reaches the catch below.
            TaoTuDongBan()
            SaveData()
            GetData()
            SetupGridAreaAndTable()
        Catch ex As Exception
            MsgBox("Lỗi: " & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

    Private Sub btnXoaALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoaALL.Click
        Try
            If MsgBox("Bạn có chắc muốn xoá tất cả các bàn thuộc khu vực: " & cboMaKV.aaValueCode & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                ' Removes every table of the selected area in one statement; the area itself
                ' remains and still shows as a node with no codes.
                DeleteALL(cboMaKV.aaValueCode)
                MsgBox("Xoá thành công", MsgBoxStyle.OkOnly, "Thong Bao")
                GetData()
                SetupGridAreaAndTable()
            End If
        Catch ex As Exception
            MsgBox("Lỗi: " & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

#Region "*** Table Handling ***"

    Private Sub GetData()
        Dim sSQL As String
        Try
            ' Single quotes in lg are doubled so the value stays one string literal.
            sSQL = "exec S00S_GetData_Ban '" & Replace(lg, "'", "''") & "'"
            dtInfo = o.ExecQuery_ReturnTable(sSQL)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & ControlChars.NewLine & ex.Message, _
                MsgBoxStyle.OkOnly, "Thông Báo")
            ' Rethrown after the message so LoadData and the button handlers stop instead of going
            ' on with an old or missing table.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the pending rows of dtInfo in one transaction. On any failure it rolls back, drops
    ''' the pending rows and rethrows, so the caller shows the error.
    ''' </summary>
    Private Sub SaveData()
        Try
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_Ban", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            ' The rows that failed are dropped, so a later save does not send them again.
            dtInfo.RejectChanges()
            Throw ex
        End Try
    End Sub

    Private Sub Delete(ByVal MaBan As String, ByVal MaKV As String)
        Try
            o.BeginTransaction()
            ' Both keys are used because the same table code can exist in several areas; quotes
            ' are doubled, and the N prefix keeps Unicode codes intact.
            o.Add_NewCommand("delete S00T_Ban where MaBan=N'" & Replace(MaBan, "'", "''") & "' and MaKV=N'" & Replace(MaKV, "'", "''") & "'", sys_ConData.sys_ConData.cmdType.Text)
            o.ExecCommand_NoReturn(o.Get_NewCommand)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub DeleteALL(ByVal MaKV As String)
        Try
            o.BeginTransaction()
            o.Add_NewCommand("delete S00T_Ban where MaKV=N'" & Replace(MaKV, "'", "''") & "'", sys_ConData.sys_ConData.cmdType.Text)
            o.ExecCommand_NoReturn(o.Get_NewCommand)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub FormatGrid()
        Try
            SetFormatGrid(gTable, "S00F_Ban.g", o, lg)

            For i As Integer = 1 To gTable.Cols.Count - 1
                ' Columns saved with a width from 0 to 2 are treated as hidden.
                If gTable.Cols(i).Width >= 0 And gTable.Cols(i).Width < 3 Then gTable.Cols(i).Visible = False
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & ControlChars.NewLine & ex.Message, _
                MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub

    Private Sub LoadData()
        Try
            'Get Data to dtInfo
            GetData()

            Dim objCtr As New S00C_DanhMuc(o, lg)
            ' Areas must be loaded before SetupGridAreaAndTable, which builds one group per row of
            ' dtKhuVuc.
            dtKhuVuc = objCtr.GetCodeName_KhuVuc()
            cboMaKV.aaDataSource = dtKhuVuc

            ' Tao va dinh dang luoi
            SetupGridAreaAndTable()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Sub SetupGridAreaAndTable()
        Try
            Dim rSum As Row
            Dim cs As C1.Win.C1FlexGrid.CellStyle

            ' Binding the reshaped table raises AfterDataRefresh, which adds the area node rows
            ' that the steps below depend on.
            gTable.DataSource = MergeData_Area(dtInfo, dtKhuVuc)
            gTable.SelectionMode = SelectionModeEnum.Cell
            gTable.ExtendLastCol = True
            gTable.Tree.Style = TreeStyleFlags.Simple
            gTable.Tree.Column = 1

            gTable.Styles.Normal.Border.Style = C1.Win.C1FlexGrid.BorderStyleEnum.Raised
            gTable.Styles.Normal.Trimming = StringTrimming.EllipsisCharacter

            cs = gTable.Styles(CellStyleEnum.Subtotal0)

            cs.BackColor = Color.FromArgb(228, 219, 193)
            cs.ForeColor = Color.Black
            cs.Font = New Font("tahoma", 10, FontStyle.Bold, GraphicsUnit.Point)

            ' Drawing is suspended while many rows and columns are formatted, and resumed further
            ' down.
            gTable.Redraw = False

            Try
                SetFormatGrid(gTable, "S00F_Ban.gTable", lg)

                ' So thu tu: bat dau = 2
                For i As Integer = 2 To gTable.Rows.Count - 1
                    gTable(i, 0) = i - 1
                Next

                For i As Integer = 1 To gTable.Cols.Count - 1
                    ' A width from 0 to 2 is set to exactly 0, so these columns take no space.
                    If gTable.Cols(i).Width >= 0 And gTable.Cols(i).Width < 3 Then gTable.Cols(i).Width = 0
                Next

            Catch ex As Exception
                MsgBox("Không lấy được định dạng lưới:" & ex.Message, MsgBoxStyle.OkOnly)
            End Try

            For Each rSum In gTable.Rows
                If rSum.IsNode = True Then

                    ' For each area node, copies the TenKV of each following row into the node's
                    ' MaKV cell, up to the next level-0 node. The node then shows the area name;
                    ' all rows of one area share that name, so the last write gives the same
                    ' result.
                    If rSum.Node.Level = 0 Then
                        For rCount As Integer = rSum.Index + 1 To gTable.Rows.Count - 1
                            Dim rowc As Row = gTable.Rows(rCount)
                            If rowc.IsNode AndAlso rowc.Node.Level = 0 Then Exit For
                            rSum("MaKV") = rowc("TenKV")
                        Next rCount
                    End If

                End If
            Next rSum

            ' -1 leaves no current row, so F5 does nothing until a cell is picked.
            gTable.Row = -1

            'Hide  Sort
            gTable.AllowSorting = AllowSortingEnum.None
            ' TenKV is hidden because its text now appears on the node rows.
            gTable.Cols("TenKV").Visible = False

            ' Merging on nodes lets the node row's name spread across the empty code cells.
            Me.gTable.AllowMerging = AllowMergingEnum.Nodes

            For i As Integer = 0 To gTable.Cols.Count - 1
                gTable.Cols(i).AllowMerging = True
            Next
            For i As Integer = 0 To gTable.Rows.Count - 1
                gTable.Rows(i).AllowMerging = True
            Next

            ' Columns from 2 on hold table codes and get equal widths; column 1, the tree column,
            ' is narrowed to 15 after redrawing resumes.
            For i As Integer = 2 To gTable.Cols.Count - 1
                gTable.Cols(i).Width = 50
            Next

            For i As Integer = 0 To gTable.Rows.Count - 1
                gTable.Rows(i).Height = 30
            Next

            gTable.Redraw = True

            gTable.Cols(1).Width = 15
            gTable.Cols(0).Visible = False
            gTable.Rows(0).Visible = False

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reshapes the flat list into rows of up to five codes. Col1 to Col5 are column indexes 2 to
    ''' 6, so i counts from 2, and a new row for the same area starts when i reaches 7. Example: an
    ''' area with 7 tables gives one row with the first five codes and a second row with the last
    ''' two. An area with none still gets one row holding only MaKV and TenKV.
    ''' </summary>
    Function MergeData_Area(ByVal dtTable As DataTable, ByVal dtArea As DataTable) As DataTable
        Try
            Dim i, j As Integer
            Dim rowt, drRow As DataRow
            Dim dt As New DataTable
            Dim dataRows() As DataRow

            dt.Columns.Add("MaKV")
            dt.Columns.Add("TenKV")
            dt.Columns.Add("Col1")
            dt.Columns.Add("Col2")
            dt.Columns.Add("Col3")
            dt.Columns.Add("Col4")
            dt.Columns.Add("Col5")

            i = 2

            For Each rowt In dtArea.Rows
                ' Only tables whose MaKV matches this area code are taken; tables of areas not
                ' listed in dtArea are left out of the grid.
                dataRows = dtTable.Select("MaKV='" & rowt("Code") & "'")
                i = 2
                drRow = dt.NewRow()
                ' The row is added before it is filled; the same DataRow object is then filled, so
                ' later assignments still land in dt.
                dt.Rows.Add(drRow)
                drRow("MaKV") = rowt("Code")
                drRow("TenKV") = rowt("Name")
                For j = 0 To dataRows.Length - 1
                    If i = 7 And j < dataRows.Length Then
                        i = 2
                        drRow = dt.NewRow()
                        dt.Rows.Add(drRow)
                        drRow("MaKV") = rowt("Code")
                        drRow("TenKV") = rowt("Name")
                    End If
                    drRow(i) = dataRows(j)("MaBan")
                    i += 1
                Next
            Next

            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "*** Methods - Methods for Insert/Update/Delete handling ***"

    Private Function CheckBeforeToSave() As String
        ' Returns an empty string when an area is chosen; otherwise it returns a message ending in
        ' a newline and moves focus to the combo.
        CheckBeforeToSave = ""

        'Nhap CboMaKV
        If cboMaKV.aaValueCode = "" Then
            CheckBeforeToSave &= "Bạn chưa chọn khu vực" & ControlChars.NewLine
            cboMaKV.Focus()
            Exit Function
        End If

    End Function


    Private Function KiemTraTrungKhoa(ByVal MaBan As String, ByVal MaKV As String) As String
        KiemTraTrungKhoa = ""
        ' The code and area are compared as text in dtInfo's filter expression, so only exact
        ' matches count as duplicates.
        Dim rowData() As DataRow = dtInfo.Select("MaBan='" + MaBan + "' and MaKV='" + MaKV + "'")
        If rowData.Length > 0 Then
            KiemTraTrungKhoa = "Bàn " + MaBan + " tại khu vực " + MaKV + " đã được tạo"
        End If
    End Function

    Private Sub TaoTuDongBan()
        Dim mS As String
        Dim i As Integer
        ' CType on an empty or non-numeric field throws before any row is added.
        Dim _chieudai As Integer = CType(txtChieuDai.aaText, Integer)
        Dim _TuSo As Integer = CType(txtTuSo.aaText, Integer)
        Dim _DenSo As Integer = CType(txtDenSo.aaText, Integer)
        Dim sError As String = ""
        ' If TuSo is greater than DenSo, the loop does not run and nothing is added.
        For i = _TuSo To _DenSo
            mS = CType(i, String)
            ' Pads with leading zeros to ChieuDai digits, then adds the KyHieu prefix. Example:
            ' TuSo 8, DenSo 11, ChieuDai 3 and KyHieu "B" give B008, B009, B010 and B011; a number
            ' already longer than ChieuDai is kept whole.
            If mS.Length < _chieudai Then
                For K As Integer = mS.Length + 1 To _chieudai Step 1
                    mS = "0" + mS
                Next
            End If
            mS = txtKyHieu.aaText + mS

            'Định dạng nhập mã chương trình
            If KiemTraQuyTacNhapMaChuongTrinh(mS, sError) = False Then
                MsgBox("Mã bàn " & sError, MsgBoxStyle.OkOnly, "Thong Bao")
                txtKyHieu.Focus()
                ' None of the range is kept, so the caller's save writes nothing.
                dtInfo.RejectChanges()
                Exit Sub
            End If

            Dim sMsg As String = KiemTraTrungKhoa(mS, cboMaKV.aaValueCode)
            If sMsg <> "" Then
                MsgBox(sMsg, MsgBoxStyle.OkOnly, "Thong Bao")
                ' A duplicate anywhere in the range also drops the codes added earlier in this
                ' loop.
                dtInfo.RejectChanges()
                Exit Sub
            Else
                drInfo = dtInfo.NewRow
                drInfo("MaKV") = cboMaKV.aaValueCode
                drInfo("TenKV") = cboMaKV.aaValueName
                drInfo("MaBan") = mS
                dtInfo.Rows.Add(drInfo)
            End If
        Next
    End Sub


#End Region
End Class
