' Lists goods in a C1FlexGrid grouped by product group with per-group totals, and exports the same
' query to an Excel template. Each constructor opens the S00F_DKL_HangHoa filter dialog modally,
' and that dialog's event stores the criteria and loads the grid before Load runs. GetList is the
' single query path: Type 0 fills dtFind for the grid and Type 1 fills dtExcel for the export.
' FormatGrid must run after each rebind or filter so the saved layout, subtotals and group
' captions are rebuilt.
Imports C1.Win.C1FlexGrid
Public Class S00F_BK_HangHoa
    ''' <summary>
    ''' WithEvents means assigning a new dialog here, as btnF6 does, moves the Handles binding to
    ''' that instance.
    ''' </summary>
    Private WithEvents aaEventFinding As S00F_DKL_HangHoa
    Dim sec As sg_Sercurity.sg_Sercurity
    Dim o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
    Dim strMaHang As String, strLoaiHH As String, strTenHang As String, strNhomHang As String
    Dim dTuNgay As Date, dDenNgay As Date, bSuDung As Boolean
    Dim dtFind As DataTable
    Dim fClose As Boolean = False
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
        o = New sys_ConData.sys_ConData
        ' The filter dialog is shown modally inside the constructor, so its event has already
        ' loaded the data or set fClose by the time Load runs.
        aaEventFinding = New S00F_DKL_HangHoa(o, sec, lg)
        aaEventFinding.ShowDialog()
    End Sub
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        sec = objSec
        lg = strLang
        o = objData
        strUser = User
        aaEventFinding = New S00F_DKL_HangHoa(o, sec, lg)
        aaEventFinding.ShowDialog()
    End Sub

    Private Sub S00F_BK_HangHoa_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        ' Uses the same layout key that FormatGrid passes to SetFormatGrid, so a saved layout is
        ' what the next FormatGrid call loads.
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_BK_HangHoa.g")
    End Sub

    Private Sub S00F_BK_HangHoa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Phan quyen su dung
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
            ' fClose was set while the constructor's ShowDialog ran, when the dialog raised its
            ' event with bFind = 1.
            If fClose Then
                Me.Close()
            End If
            If objDanhMuc Is Nothing Then
                objDanhMuc = New S00C_DanhMuc(o, lg)
            End If
            FormatDate = objDanhMuc.GetThamSoHeThong("FormatDate")
            FormatNumExcel = objDanhMuc.GetThamSoHeThong("FormatNumExcel")
            formatNumReport = objDanhMuc.GetThamSoHeThong("FormatNumReport")
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Function keys act as their buttons only when the button is both enabled and visible, so
        ' permissions applied in Load also cover the shortcuts.
        If e.KeyCode = Keys.F2 Then If btnF2.Enabled And btnF2.Visible Then btnF2_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F3 Then If btnF3.Enabled And btnF3.Visible Then btnF3_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F6 Then If btnF6.Enabled And btnF6.Visible Then btnF6_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F7 Then If btnF7.Enabled And btnF7.Visible Then btnF7_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F8 Then If btnF8.Enabled And btnF8.Visible Then btnF8_Click(Nothing, Nothing)
    End Sub

    Private Sub btnF7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF7.Click

    End Sub

    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF8.Click
        Try
            Me.GetList(1)
            dtCompany = GetCompanyInfo()
            ' GetList(1) throws on a query error, which goes to the outer Catch; an empty result
            ' just returns before Excel is started.
            If dtExcel.Rows.Count = 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            strFile = Application.StartupPath & "\BaoCao\Excels\Data\DanhMucBanHang.xls"
            strTemplate = Application.StartupPath & "\BaoCao\Excels\DanhMucBanHang.xls"
            'Khoi tao file va mo sheets
            Dim iRowBegin As Integer = 0
            tmp = New sys_ExportExcel.sys_ExportExcel(FormatNumExcel, FormatDate, True)
            oExcel = New Excel.ApplicationClass
            tmp.CreateTemplate(strFile, strTemplate, oExcel, wBook, wSheets, 1)

            ' Dinh nghia vi tri cot dau tien , cot truoc cot thoi gian
            Const ColBegin As Integer = 1
            iRowBegin = 14
            ' With 5 rows, 3 rows are inserted from row 15 and data fills rows 14 to 18; with 2 or
            ' fewer rows nothing is inserted.
            If dtExcel.Rows.Count > 2 Then
                tmp.InsertRow(oExcel, wBook, wSheets, iRowBegin + 1, dtExcel.Rows.Count - 2, 1)
            End If
            For i As Integer = 0 To dtExcel.Rows.Count - 1
                ' Column 0 gets the 1-based ordinal and the next call writes the whole DataRow
                ' from column 1.
                tmp.XuatDuLieu(oExcel, wBook, wSheets, (i + 1).ToString, iRowBegin, 0, -1, -1, False, False, 10, sys_ExportExcel.sys_ExportExcel.isTextAlign.AlignLeft, 1, False, 1)
                tmp.XuatDuLieu(oExcel, wBook, wSheets, dtExcel.Rows(i), iRowBegin, 1, -1, -1, False, False, 10, sys_ExportExcel.sys_ExportExcel.isTextAlign.AlignLeft, 1, False, 1)
                iRowBegin += 1
            Next
            If dtCompany.Rows.Count > 0 Then
                ' Company name, address and phone go to rows 0, 1 and 2 as the report header.
                tmp.XuatDuLieu(oExcel, wBook, wSheets, dtCompany.Rows(0).Item("CompanyName"), 0, ColBegin - 1, 0, 1, , , , sys_ExportExcel.sys_ExportExcel.isTextAlign.AlignLeft, , True)
                tmp.XuatDuLieu(oExcel, wBook, wSheets, dtCompany.Rows(0).Item("CompanyAddress"), 1, ColBegin - 1, 1, 1, , , , sys_ExportExcel.sys_ExportExcel.isTextAlign.AlignCenter, , True)
                tmp.XuatDuLieu(oExcel, wBook, wSheets, dtCompany.Rows(0).Item("Tel"), 2, ColBegin - 1, 2, 1, , , , sys_ExportExcel.sys_ExportExcel.isTextAlign.AlignCenter, , True)
            End If
            ' Excel is released before the data folder is cleared, and a failure to delete those
            ' files is swallowed so the export still ends normally.
            tmp.CreateTemplate_Destroy(oExcel, wBook, wSheets)
            Try
                tmp.DeleteAllFileExcel(Application.StartupPath & "\BaoCao\Excels\Data\")
            Catch ex As Exception

            End Try
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Excel is also released on error so no instance is left running; before the first
            ' export there is none.
            If tmp IsNot Nothing Then tmp.CreateTemplate_Destroy(oExcel, wBook, wSheets)
            MessageBox.Show("Lỗi: " & vbCrLf & ex.Message, "Thong Bao", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
        Try
            ' Subtotal rows have an empty MaHang, so this test also blocks opening a goods form
            ' from them.
            If g.Item(g.Row, "MaHang") = "" Then Exit Sub
            Dim f As New S00F_HangHoa(g.Item(g.Row, "MaHang").ToString, o, sec, lg, strUser)
            CheckFormIsLoad(f)
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Try
            Dim f As New S00F_HangHoa(o, sec, lg, strUser)
            CheckFormIsLoad(f)
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
    Private Sub btnF6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF6.Click
        ' Mode 2 is passed to the dialog constructor. Because the field is WithEvents, this new
        ' dialog's event still reaches aaEventFinding_aaEventFinding, so a new search reloads this
        ' form.
        aaEventFinding = New S00F_DKL_HangHoa(2, o, sec, lg)
        CheckFormIsLoad(aaEventFinding)
    End Sub
    Private Sub aaEventFinding_aaEventFinding(ByVal MaHang As String, ByVal LoaiHH As String, _
                        ByVal TenHang As String, ByVal NhomHang As String, ByVal TuNgay As Date, ByVal DenNgay As Date, _
                            ByVal SuDung As Boolean, ByVal bFind As Integer) Handles aaEventFinding.aaEventFinding
        If bFind = 1 Then
            fClose = True
        End If
        ' For bFind = 0 the criteria are stored in fields because GetList reads them from there,
        ' not from parameters.
        If bFind = 0 Then
            Try
                fClose = False
                Me.strMaHang = MaHang
                Me.strLoaiHH = LoaiHH
                Me.strTenHang = TenHang
                Me.strNhomHang = NhomHang
                Me.dTuNgay = TuNgay
                Me.dDenNgay = DenNgay
                Me.bSuDung = SuDung
                GetList()
                g.Redraw = False
                g.DataSource = dtFind
                FormatGrid()
                g.Redraw = True
                If dtFind.Rows.Count > 0 Then
                    ' Puts the editor on row 1, the first row under the header, only when the
                    ' query returned rows.
                    g.StartEditing(1, 1)
                End If
            Catch ex As Exception
                ' GetList has already shown its own message before rethrowing, so the form just
                ' closes here.
                Me.Close()
            End Try
        End If
    End Sub
    Private Sub GetList(Optional ByVal Type As Integer = 0)
        Try
            'Lay ds tu database
            o.Add_NewCommand("S00S_GetList_HangHoa", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@MaHang", SqlDbType.NVarChar, strMaHang)
            o.Add_MyParametersCommand("@TenHang", SqlDbType.NVarChar, strTenHang)
            o.Add_MyParametersCommand("@NhomHang", SqlDbType.NVarChar, strNhomHang)
            o.Add_MyParametersCommand("@LoaiHH", SqlDbType.NVarChar, strLoaiHH)
            o.Add_MyParametersCommand("@TuNgay", SqlDbType.NVarChar, sys_Utility.sys_Utility.DateForSQL(dTuNgay))
            o.Add_MyParametersCommand("@DenNgay", SqlDbType.NVarChar, sys_Utility.sys_Utility.DateForSQL(dDenNgay))
            o.Add_MyParametersCommand("@SuDung", SqlDbType.Bit, bSuDung)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            o.Add_MyParametersCommand("@Type", SqlDbType.Int, Type)
            ' Type 0 feeds the grid and Type 1 feeds the Excel export. Both run the same procedure
            ' with @Type passed through.
            If Type = 0 Then
                dtFind = o.ExecCommand_ReturnTable(o.Get_NewCommand)
            ElseIf Type = 1 Then
                dtExcel = o.ExecCommand_ReturnTable(o.Get_NewCommand)
            End If
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, MsgBoxStyle.OkCancel, "Thong Bao")
            ' Rethrows so callers can react: the search handler closes the form and btnF8 shows a
            ' second message.
            Throw ex
        End Try
    End Sub
    Private Sub FormatGrid()
        Try
            sys_Utility.sys_Utility.SetFormatGrid(g, "S00F_BK_HangHoa.g", o, lg)
            Dim i As Integer
            For i = 1 To g.Cols.Count - 1
                ' Columns whose saved width is 0 to 2 pixels are hidden. A width of 2 is hidden,
                ' while -1 (default width) stays visible.
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then
                    g.Cols(i).Visible = False
                End If
            Next
            ' Subtotals must be built before the loop below, because node rows exist only after
            ' Subtotal runs.
            DoSubtotals()

            g.AllowMerging = AllowMergingEnum.RestrictCols
            Dim iCol As Integer, iRow As Integer
            For iCol = g.Cols.Fixed To g.Cols.Count - 1
                g.Cols(iCol).AllowMerging = True
            Next
            For iRow = g.Rows.Fixed To g.Rows.Count - 1
                ' Each node row is a group header. It takes its caption from the next row's
                ' TenNhom, which is the first item of that group.
                If g.Rows(iRow).IsNode Then g.Item(iRow, "TenHang") = g.Item(iRow + 1, "TenNhom")
            Next
            ' NhomHang, TenNhom and Num stay in the data for grouping and captions but are hidden
            ' from view.
            g.Cols("NhomHang").Visible = False
            g.Cols("TenNhom").Visible = False
            g.Cols("Num").Visible = False
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub
    Private Sub DoSubtotals()
        ' Subtotals
        With g
            .Redraw = False
            ' The tree outline is drawn in column 3.
            .Tree.Column = 3
            .Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Simple
            ' Xóa các dòng subtotal cũ
            .Subtotal(AggregateEnum.Clear)
            ' Tổng cột 11 theo nhóm của cột 1
            .Subtotal(AggregateEnum.Sum, 1, 1, 11, "{0}")
            ' Thay đổi style cho subtotal  dòng trên đỉnh (0) của mỗi nhóm
            .Styles(CellStyleEnum.Subtotal0).BackColor = Color.Moccasin
            .Styles(CellStyleEnum.Subtotal0).ForeColor = Color.Black
            ' Thay đổi style cho subtotal dòng dưới đáy (1) cho mỗi nhóm
            .Styles(CellStyleEnum.Subtotal1).BackColor = Color.Moccasin
            .Styles(CellStyleEnum.Subtotal1).ForeColor = Color.Brown
            .Styles(CellStyleEnum.Subtotal1).Font = New Font("Tahoma", 10, FontStyle.Bold)
            ' Thay đổi style cho subtotal dòng cuối cùng (2)
            .Styles(CellStyleEnum.Subtotal2).BackColor = Color.Moccasin
            .Styles(CellStyleEnum.Subtotal2).ForeColor = Color.Brown
            .Styles(CellStyleEnum.Subtotal2).Font = New Font("Tahoma", 10, FontStyle.Bold)
            ' Redraw
            .Redraw = True
        End With
    End Sub
    Private Sub g_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles g.DoubleClick
        Try
            ' Row 0 is the header. Node rows are group subtotals, not goods, so neither opens the
            ' editor.
            If g.Row > 0 Then
                If g.Item(g.Row, "MaHang") = "" Then Exit Sub
                If g.Rows(g.Row).IsNode Then Exit Sub
                Dim f As New S00F_HangHoa(g.Item(g.Row, "MaHang").ToString, o, sec, lg, strUser)
                CheckFormIsLoad(f)
            End If
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub

    ''' <summary>
    ''' Handles both text boxes. The filter is applied to dtFind's DefaultView, which the grid is
    ''' bound to, and FormatGrid then rebuilds subtotals for the rows that remain.
    ''' </summary>
    Private Sub txtMaHang_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaHang.Validated, txtTenHang.Validated
        Try
            g.Redraw = False
            ' Both conditions are always present. An empty box gives like '%%', which leaves that
            ' column unfiltered.
            dtFind.DefaultView.RowFilter = "MaHang like '%" & EscapeLikeValue(txtMaHang.aaText) & "%' and TenHang like '%" & EscapeLikeValue(txtTenHang.aaText) & "%'"
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            g.Redraw = True
        End Try
    End Sub

    ''' <summary>
    ''' Makes user text literal inside a DataView LIKE filter. Wildcard and bracket characters are
    ''' wrapped in brackets, and quotes are doubled so the string literal stays closed. For example,
    ''' 1'5* becomes 1''5[*]. Nothing returns an empty string.
    ''' </summary>
    Private Function EscapeLikeValue(ByVal value As String) As String
        Dim result As String = ""
        If value Is Nothing Then Return result
        For Each ch As Char In value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    result &= "[" & ch & "]"
                Case "'"c
                    result &= "''"
                Case Else
                    result &= ch
            End Select
        Next
        Return result
    End Function

End Class
