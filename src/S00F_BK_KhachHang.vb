' Shows a customer list and lets the user open, add, filter and export customers. Each constructor
' opens the filter dialog S00F_DKL_KhachHang modally. That dialog raises aaEventFinding, whose
' handler stores the criteria in the fields, fills dtFind through GetList and binds it to grid g.
' The stored criteria are also reused by GetList(1) for the Excel export, so the filter must run
' before an export. If the dialog reports bFind = 1, fClose is set and Load closes the form.
Imports sys_Utility.sys_Utility
Public Class S00F_BK_KhachHang
    Private sec As sg_Sercurity.sg_Sercurity
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Private strUser As String = ""
    ''' <summary>
    ''' Declared WithEvents so the handler below receives the dialog's results. Reassigning it in
    ''' btnF6_Click moves that handler to the new instance.
    ''' </summary>
    Private WithEvents aaEventFinding As S00F_DKL_KhachHang
    Private strMaKH As String
    Private strTenKH As String
    Private strNhomKh As String
    Private dTuNgay As Date
    Private dDenNgay As Date
    Private iLoaiKH As Integer
    Private bSuDung As Boolean
    Private sLoaiDoiTac As String = "KH"
    Private dtFind As DataTable
    ''' <summary>
    ''' Set by the filter handler when the dialog returns bFind = 1, and checked in Load.
    ''' </summary>
    Private fClose As Boolean = False

    ''' <summary>
    ''' ShowDialog blocks inside the constructor, so the filter handler, and any grid fill, runs
    ''' before the form's Load event.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        sec = New sg_Sercurity.sg_Sercurity()
        lg = "v"
        o = New sys_ConData.sys_ConData()
        sLoaiDoiTac = "KH"
        aaEventFinding = New S00F_DKL_KhachHang(o, sec, lg, sLoaiDoiTac)
        aaEventFinding.ShowDialog()
    End Sub
    ''' <summary>
    ''' Takes the caller's connection and security objects instead of creating new ones. The user
    ''' name is kept for the security object and the detail forms.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String, ByVal LoaiDoiTac As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        sec = objSec
        lg = strLang
        o = objData
        strUser = User
        sLoaiDoiTac = LoaiDoiTac
        aaEventFinding = New S00F_DKL_KhachHang(o, sec, lg, sLoaiDoiTac)
        aaEventFinding.ShowDialog()
    End Sub

    ''' <summary>
    ''' Uses the same layout key that FormatGrid passes to SetFormatGrid, so saved widths are
    ''' applied on the next format.
    ''' </summary>
    Private Sub S00F_BK_KhachHang_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_BK_KhachHang.g")
    End Sub
    Private Sub S00F_BK_KhachHang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Replaces any security object from the constructor with one built from strUser and
            ' "v", whatever lg holds.
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
            ' Closes the form when the filter dialog was dismissed with bFind = 1.
            If fClose = True Then
                Me.Close()
            End If
            ' Created only when not already set, then used to read the number and date formats
            ' that the Excel export needs.
            If objDanhMuc Is Nothing Then objDanhMuc = New S00C_DanhMuc(o, lg)
            '----------------------------------------
            FormatDate = objDanhMuc.GetThamSoHeThong("FormatDate")
            FormatNumExcel = objDanhMuc.GetThamSoHeThong("FormatNumExcel")
            formatNumReport = objDanhMuc.GetThamSoHeThong("FormatNumReport")
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' A shortcut only fires when its button is both enabled and visible, so the permission
    ''' settings from Load also govern the keys.
    ''' </summary>
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 Then
            If btnF2.Enabled = True And btnF2.Visible = True Then
                btnF2_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            If btnF3.Enabled = True And btnF3.Visible = True Then
                btnF3_Click(Nothing, Nothing)
            End If
        End If

        If e.KeyCode = Keys.F6 Then
            If btnF6.Enabled = True And btnF6.Visible = True Then
                btnF6_Click(Nothing, Nothing)
            End If
        End If

        If e.KeyCode = Keys.F7 Then
            If btnF7.Enabled = True And btnF7.Visible = True Then
                btnF7_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.F8 Then
            If btnF8.Enabled = True And btnF8.Visible = True Then
                btnF8_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' F7 is routed here, but the handler does nothing.
    ''' </summary>
    Private Sub btnF7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF7.Click
    End Sub
    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF8.Click
        Try
            GetList(1)
            dtCompany = GetCompanyInfo()
            '----------------------------
            If dtExcel.Rows.Count = 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            '-------------------------------------
            strFile = Application.StartupPath & "\BaoCao\Excels\Data\DanhMucBanHang.xls"
            strTemplate = Application.StartupPath & "\BaoCao\Excels\DanhMucBanHang.xls"
            Dim Row As Integer = 0
            '-------------------------
            tmp = New sys_ExportExcel.sys_ExportExcel(FormatNumExcel, FormatDate)
            oExcel = New Excel.ApplicationClass
            tmp.CreateTemplate(strFile, strTemplate, oExcel, wBook, wSheets)
            '=============thong tin tieu de===============
            Row = 14
            ' The template has room for two data rows. Extra rows are inserted below the first
            ' one, so 5 rows inserts 3 rows starting at row 15.
            If dtExcel.Rows.Count > 2 Then
                tmp.InsertRow(oExcel, wBook, wSheets, Row + 1, dtExcel.Rows.Count - 2, 2)
            End If
            '======THEM DONG DE CO DUONG KE=============
            Dim i As Integer
            For i = 0 To dtExcel.Rows.Count - 1
                ' Column 0 gets a 1-based sequence number, and the whole DataRow is written from
                ' column 1.
                tmp.XuatDuLieu(oExcel, wBook, wSheets, (i + 1).ToString, Row, 0)
                tmp.XuatDuLieu(oExcel, wBook, wSheets, dtExcel.Rows(i), Row, 1)
                Row += 1
            Next
            '=========thong tin cong ty va don vi=================
            If dtCompany.Rows.Count > 0 Then
                ' The first company row fills rows 0 to 2 of column 0, left-aligned.
                tmp.XuatDuLieu(oExcel, wBook, wSheets, dtCompany.Rows(0)("CompanyName"), 0, 0, , , , , , sys_ExportExcel.sys_ExportExcel.isTextAlign.Xl_TextLeft, , True)
                tmp.XuatDuLieu(oExcel, wBook, wSheets, dtCompany.Rows(0)("CompanyAddress"), 1, 0, , , , , , sys_ExportExcel.sys_ExportExcel.isTextAlign.Xl_TextLeft, , True)
                tmp.XuatDuLieu(oExcel, wBook, wSheets, dtCompany.Rows(0)("Tel"), 2, 0, , , , , , sys_ExportExcel.sys_ExportExcel.isTextAlign.Xl_TextLeft, , True)
            End If
            tmp.CreateTemplate_Destroy(oExcel, wBook, wSheets)
            Try
                ' Clears the working copies in the Data folder, and a failure here is ignored so
                ' it does not count as an export error.
                tmp.DeleteAllFileExcel(Application.StartupPath & "\BaoCao\Excels\Data\")
            Catch ex As Exception
            End Try
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' On failure, the Excel objects are released only if the exporter object exists.
            If tmp IsNot Nothing Then tmp.CreateTemplate_Destroy(oExcel, wBook, wSheets)
            MessageBox.Show("Lỗi: " & vbCrLf & ex.Message, "Thong Bao", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
        Try
            ' Does nothing when the selected row has an empty customer code.
            If g.Item(g.Row, "MaKH") = "" Then Exit Sub
            Dim frm As New S00F_KhachHang(g.Item(g.Row, "MaKH"), o, sec, lg, strUser, sLoaiDoiTac)
            CheckFormIsLoad(frm)
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Try
            ' Without a customer code, the detail form opens for a new entry.
            Dim frm As New S00F_KhachHang(o, sec, lg, strUser, sLoaiDoiTac)
            CheckFormIsLoad(frm)
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
    Private Sub btnF6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF6.Click
        ' Reopens the filter with the extra argument 2 through CheckFormIsLoad, not ShowDialog.
        ' Because the field is WithEvents, its results still reach the handler below.
        aaEventFinding = New S00F_DKL_KhachHang(2, o, sec, lg, sLoaiDoiTac)
        CheckFormIsLoad(aaEventFinding)
    End Sub
    Private Sub aaEventFinding_aaEventFinding(ByVal MaKhach As String, ByVal TenKhach As String, _
                                              ByVal NhomKhach As String, ByVal TuNgay As Date, ByVal DenNgay As Date, _
                                              ByVal Loai As Integer, ByVal SuDung As Boolean, ByVal bFind As Integer) Handles aaEventFinding.aaEventFinding
        ' Only 0 and 1 are acted on, and any other bFind value changes nothing.
        If bFind = 1 Then fClose = True
        If bFind = 0 Then
            Try
                fClose = False
                strMaKH = MaKhach
                strTenKH = TenKhach
                strNhomKh = NhomKhach
                dTuNgay = TuNgay
                dDenNgay = DenNgay
                iLoaiKH = Loai
                bSuDung = SuDung
                ' With the default Type 0, GetList fills dtFind from the criteria just stored.
                GetList()
                ' Redraw is off during the rebind and layout so the grid repaints once.
                g.Redraw = False
                g.DataSource = dtFind
                FormatGrid()
                g.Redraw = True
                If dtFind.Rows.Count > 0 Then
                    ' Editing starts only when the query returned rows.
                    g.StartEditing(1, 1)
                End If
            Catch ex As Exception
                ' GetList has already shown its message and rethrown, so any failure here closes
                ' the form.
                Me.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sends every stored criterion to the stored procedure, with the dates as text from
    ''' DateForSQL. Type 0 fills dtFind for the grid and Type 1 fills dtExcel for the export. Any
    ''' other value builds the command but never runs it.
    ''' </summary>
    Private Sub GetList(Optional ByVal Type As Integer = 0)
        Try
            o.Add_NewCommand("S00S_GetList_KhachHang", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@TuNgay", SqlDbType.NVarChar, DateForSQL(dTuNgay))
            o.Add_MyParametersCommand("@DenNgay", SqlDbType.NVarChar, DateForSQL(dDenNgay))
            o.Add_MyParametersCommand("@MaKH", SqlDbType.NVarChar, strMaKH)
            o.Add_MyParametersCommand("@TenKH", SqlDbType.NVarChar, strTenKH)
            o.Add_MyParametersCommand("@NhomKH", SqlDbType.NVarChar, strNhomKh)
            o.Add_MyParametersCommand("@LoaiKH", SqlDbType.Int, iLoaiKH)
            o.Add_MyParametersCommand("@SuDung", SqlDbType.Bit, bSuDung)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            o.Add_MyParametersCommand("@Type", SqlDbType.Int, Type)
            If Type = 0 Then
                dtFind = o.ExecCommand_ReturnTable(o.Get_NewCommand())
            ElseIf Type = 1 Then
                dtExcel = o.ExecCommand_ReturnTable(o.Get_NewCommand())
            End If
        Catch ex As Exception
            ' The error is rethrown after the message so that both callers stop: the filter
            ' handler closes the form and the export aborts.
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, MsgBoxStyle.OkCancel, "Thong Bao")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Applies the saved layout, then hides columns whose width is from 0 to 2, so a width of 2 is
    ''' hidden and a width of 3 stays visible. The loop starts at 1, so column 0 is never hidden.
    ''' </summary>
    Private Sub FormatGrid()
        Try
            SetFormatGrid(g, "S00F_BK_KhachHang.g", o, lg)
            For i As Integer = 1 To g.Cols.Count - 1
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then
                    g.Cols(i).Visible = False
                End If
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub
#Region "DOUBLE CLICK tren luoi-khang"
    Private Sub g_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles g.DoubleClick
        Try
            ' A current row of 0 or less is ignored, so a double-click with no data row selected
            ' does nothing.
            If g.Row <= 0 Then Exit Sub
            If g.Item(g.Row, "MaKH") = "" Then Exit Sub
            Dim frm As New S00F_KhachHang(g.Item(g.Row, "MaKH"), o, sec, lg, strUser, sLoaiDoiTac)
            CheckFormIsLoad(frm)
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Both search boxes share this handler, so each filter applies the two boxes together.
    ''' </summary>
    Private Sub txtMaKH_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Validated, txtTenKH.Validated
        Try
            g.Redraw = False
            ' Quotes are doubled to keep the DataView filter syntax valid. An empty box gives like
            ' '%%', which matches every row. The filter only narrows the grid, not dtExcel. Errors
            ' are ignored, such as dtFind still being Nothing before any search, but the grid is
            ' drawn again.
            dtFind.DefaultView.RowFilter = "MaKH like '%" & Replace(txtMaKH.aaText, "'", "''") & "%' and TenKH_V like '%" & Replace(txtTenKH.aaText, "'", "''") & "%'"
            ' The layout is applied again after the view changes.
            FormatGrid()
            g.Redraw = True
        Catch ex As Exception
            ' Redraw is turned back on so the grid still repaints after an error.
            g.Redraw = True
        End Try
    End Sub


End Class
