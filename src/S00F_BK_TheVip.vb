Imports sys_Utility.sys_Utility
Public Class S00F_BK_TheVip
    ''' <summary>
    ''' Replaced in Load by an instance built from strUser, so the security object passed to the
    ''' constructor only serves the search dialog opened there.
    ''' </summary>
    Private sec As sg_Sercurity.sg_Sercurity
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Private strUser As String = ""
    ''' <summary>
    ''' Its aaEventFinding event carries the search criteria that fill the grid, and each
    ''' constructor creates it and shows it modally.
    ''' </summary>
    Private WithEvents aaEventFinding As S00F_DKL_TheVip
    ''' <summary>
    ''' These fields keep the last search criteria. The event handler copies them from the dialog,
    ''' and GetList sends them as the stored procedure's parameters.
    ''' </summary>
    Private dTuNgay As Date
    Private dDenNgay As Date
    Private strMaThe As String
    Private strTenThe As String
    Private strTenChuThe As String
    Private strDienThoai As String
    Private bSuDung As Boolean
    Private dtFind As DataTable
    ''' <summary>
    ''' Stays False unless the dialog raises bFind = 1. A later search with bFind = 0 sets it back
    ''' to False.
    ''' </summary>
    Private fClose As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        sec = New sg_Sercurity.sg_Sercurity()
        lg = "v"
        o = New sys_ConData.sys_ConData()
        ' The dialog's result is handled inside the constructor, before Load.
        aaEventFinding = New S00F_DKL_TheVip(o, sec, lg)
        ' ShowDialog blocks until the dialog closes, so a search raised from it fills the grid
        ' before this form is shown.
        aaEventFinding.ShowDialog()
    End Sub
    ''' <summary>
    ''' Works like the parameterless constructor, but takes the connection, security object,
    ''' language and user from the caller. Only this overload sets strUser.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        sec = objSec
        lg = strLang
        o = objData
        strUser = User
        aaEventFinding = New S00F_DKL_TheVip(o, sec, lg)
        aaEventFinding.ShowDialog()
    End Sub

    Private Sub S00F_BK_TheVip_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.aaSaveFormatGrids
        ' Saves the grid layout under the same key that FormatGrid passes to SetFormatGrid, so a
        ' saved layout comes back on the next search.
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_BK_TheVip.g")
    End Sub
    Private Sub S00F_BK_TheVip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The new security object is built from strUser and a fixed "v", not from lg. Texts
            ' and permissions are applied before the close check, and a failure here shows a
            ' message and closes the form.
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
            ' Set by the dialog's bFind = 1; a form cannot be closed from its constructor.
            If fClose = True Then
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            Me.Close()
        End Try
    End Sub
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Each key acts only when its button is both enabled and visible, so a permission that
        ' disables or hides a button also blocks its key.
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
    End Sub
    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click, g.DoubleClick
        Try
            ' Row 0 is the header.
            If g.Row <= 0 Then Exit Sub
            ' A row with an empty card code opens nothing.
            If g.Item(g.Row, "MaThe") = "" Then Exit Sub
            ' Opens the current row's card by its MaThe value, while F3 uses the overload that
            ' takes no code.
            Dim frm As New S00F_TheVip(g.Item(g.Row, "MaThe"), o, sec, lg, strUser)
            CheckFormIsLoad(frm)
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Try
            Dim frm As New S00F_TheVip(o, sec, lg, strUser)
            CheckFormIsLoad(frm)
        Catch ex As Exception
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
    Private Sub btnF6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF6.Click
        ' The WithEvents field moves the handler to the new dialog.
        aaEventFinding = New S00F_DKL_TheVip(2, o, sec, lg)
        CheckFormIsLoad(aaEventFinding)
    End Sub
    Private Sub aaEventFinding_aaEventFinding(ByVal TuNgay As Date, ByVal DenNgay As Date, ByVal MaThe As String, ByVal TenThe As String, _
                                              ByVal TenChuThe As String, ByVal DienThoai As String, ByVal SuDung As Boolean, ByVal bFind As Integer) Handles aaEventFinding.aaEventFinding
        ' bFind = 1 closes the list, 0 searches; any other value changes nothing.
        If bFind = 1 Then fClose = True
        If bFind = 0 Then
            Try
                fClose = False
                dTuNgay = TuNgay
                dDenNgay = DenNgay
                strMaThe = MaThe
                strTenThe = TenThe
                strTenChuThe = TenChuThe
                strDienThoai = DienThoai
                bSuDung = SuDung
                ' GetList fills dtFind. If it throws, it has already shown its own message, and
                ' the Catch below closes this form.
                GetList()
                ' Redraw stays off while the grid is rebound and formatted, so the rows are
                ' painted only once the saved layout is applied.
                g.Redraw = False
                g.DataSource = dtFind
                FormatGrid()
                g.Redraw = True
            Catch ex As Exception
                Me.Close()
            End Try
        End If
    End Sub
    Private Sub GetList()
        Try
            ' The command is named first, then each parameter is added, then the command from
            ' Get_NewCommand is run. Dates are sent as text from DateForSQL, and @lang passes the
            ' form's language.
            o.Add_NewCommand("S00S_GetList_TheVip", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@TuNgay", SqlDbType.NVarChar, DateForSQL(dTuNgay))
            o.Add_MyParametersCommand("@DenNgay", SqlDbType.NVarChar, DateForSQL(dDenNgay))
            o.Add_MyParametersCommand("@MaThe", SqlDbType.NVarChar, strMaThe)
            o.Add_MyParametersCommand("@TenThe", SqlDbType.NVarChar, strTenThe)
            o.Add_MyParametersCommand("@TenChuThe", SqlDbType.NVarChar, strTenChuThe)
            o.Add_MyParametersCommand("@DienThoai", SqlDbType.NVarChar, strDienThoai)
            o.Add_MyParametersCommand("@SuDung", SqlDbType.Bit, bSuDung)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            dtFind = o.ExecCommand_ReturnTable(o.Get_NewCommand())
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            ' Rethrows so that the caller leaves the grid unchanged; the search handler then
            ' closes the form.
            Throw ex
        End Try
    End Sub
    Private Sub FormatGrid()
        Try
            SetFormatGrid(g, "S00F_BK_TheVip.g", o, lg)
            ' Column 0 is skipped, and a negative width fails the test below, so such a column
            ' stays visible.
            For i As Integer = 1 To g.Cols.Count - 1
                ' A saved width from 0 to 2 marks a hidden column.
                If g.Cols(i).Width >= 0 And g.Cols(i).Width < 3 Then
                    g.Cols(i).Visible = False
                End If
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub
End Class
