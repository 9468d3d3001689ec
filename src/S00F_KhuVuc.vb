' A Windows form for editing the S00T_KhuVuc table in grid g. Loading reads every row ordered by
' STTu into dtInfo and binds it to the grid. It then applies the saved column layout and fills
' cboPrinter, and only after that applies control text and permissions. F4 checks each live row's
' MaKV and writes all pending changes in one transaction, while F5 removes the current row from
' the bound table until the next save. Closing with unsaved changes asks first.
Imports sys_ConData.sys_ConData
Imports sg_Sercurity.sg_Sercurity
Imports sys_Utility.sys_Utility
Imports sys_ExportExcel.sys_ExportExcel
Public Class S00F_KhuVuc
    Private sec As sg_Sercurity.sg_Sercurity
    ''' <summary>
    ''' The table bound to g; its row states drive both SaveData and the unsaved-changes check on
    ''' closing.
    ''' </summary>
    Private dtInfo As DataTable
    Private o As sys_ConData.sys_ConData
    ''' <summary>
    ''' Language code; FormClosing compares it lowercased, so "v" or "V" picks the Vietnamese
    ''' message and title.
    ''' </summary>
    Public lg As String = "v"
    Dim strUser As String = ""

    ''' <summary>
    ''' Creates its own connection and security objects; strUser stays empty, so Load rebuilds
    ''' security for an empty user.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Call InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity()
        lg = "v"
    End Sub

    ''' <summary>
    ''' Shares the caller's connection and security objects, so both act on the caller's connection.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        MyBase.New()
        Call InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
    End Sub


#Region "Save Format Grid/Print Format Grid"
    Private Sub S00F_KhuVuc_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(Me.g, "S00F_KhuVuc.g")
    End Sub
#End Region

    ''' <summary>
    ''' Data is loaded before security is applied; any failure closes the form and may leave dtInfo
    ''' as Nothing.
    ''' </summary>
    Private Sub S00F_KhuVuc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The key acts only when the button is both enabled and visible, so permissions that hide
        ' or disable the button also block its key.
        If e.KeyCode = Keys.F4 AndAlso (btnF4.Enabled And btnF4.Visible) Then
            btnF4.Focus()
            btnF4_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F5 AndAlso (btnF5.Enabled And btnF5.Visible) Then
            btnF5_Click(Nothing, Nothing)
        End If
    End Sub
#Region "Save - Delete Data"
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim re As DataRow
        Dim strerr As String = ""
        Try
            g.aaDeleteRowNull()
            For Each re In dtInfo.Rows 'check code
                ' Deleted rows are skipped because reading their current values would throw.
                If re.RowState <> DataRowState.Deleted AndAlso re.RowState <> DataRowState.Detached Then
                    ' The first invalid code stops the save before anything is written; strerr
                    ' carries the rule's message.
                    If Not sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(re.Item("MaKV").ToString, strerr) Then
                        MsgBox("Mã khu vực " & strerr, , "Thong Bao")
                        Exit Sub
                    End If
                End If
            Next
            SaveData()
            MsgBox("Lưu thành công!", , "Thông Báo")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" & vbNewLine & ex.Message, , "Thông Báo")
        End Try
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' Row 0 is the header and -1 means no selection, so both exit.
        If g.Row <= 0 Then
            Exit Sub
        End If
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & g.Item(g.Row, "MaKV") & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes Then
                ' Removing a bound row marks it Deleted in dtInfo; the database changes only on
                ' the next F4 save.
                g.Rows.Remove(g.Row)
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Get Data from Db"
    Private Sub GetData()
        Try
            Dim strSql As String = "select * from dbo.S00T_KhuVuc order by STTu"
            dtInfo = o.ExecQuery_ReturnTable(strSql)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbNewLine & ex.Message, , "Thông Báo")
            ' Rethrowing lets LoadData pass the error to Load, which closes the form.
            Throw ex
        End Try
    End Sub
#End Region

#Region "Save Data to Data"
    Private Sub SaveData()
        Try
            ' Inserts, updates and deletes go through one transaction; on failure it rolls back
            ' and rethrows, so btnF4 shows the failure message.
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_KhuVuc", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
#End Region

#Region "Lay thong tin may in"
    Private Sub LayThongTinMayIn()
        Dim i As Integer
        'Them thiet bi xuat
        Dim Scoll As System.Drawing.Printing.PrinterSettings.StringCollection = Printing.PrinterSettings.InstalledPrinters
        ' Printers are appended without clearing the list first.
        For i = 0 To Scoll.Count - 1
            cboPrinter.Items.Add(Scoll.Item(i))
        Next
    End Sub
#End Region

#Region "FormatGrid"
    Private Sub FormatGrid()
        Try
            SetFormatGrid(Me.g, "S00F_KhuVuc.g", o, lg)
            Dim col As Integer
            ' Starts at column 1 and hides widths 0 to 2, so a width of 2 is hidden while -1 or 3
            ' stays visible.
            For col = 1 To g.Cols.Count - 1
                If (g.Cols(col).Width >= 0 And g.Cols(col).Width < 3) Then
                    g.Cols(col).Visible = False
                End If
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbNewLine & ex.Message, , "Thông Báo")
        End Try
    End Sub
#End Region

#Region "Load Data into Grid"
    Private Sub LoadData()
        Try
            GetData()
            ' Redraw stays off while binding and formatting so the grid repaints once.
            g.Redraw = False
            g.DataSource = dtInfo
            FormatGrid()
            g.Redraw = True
            LayThongTinMayIn()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

    Private Sub S00F_KhuVuc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' dtInfo is Nothing when loading failed and Load closed the form. Otherwise a row that was
        ' added, edited or deleted makes closing ask first.
        If dtInfo Is Nothing Then Exit Sub
        ' GetChanges returns Nothing when no row was added, edited or deleted since the last load
        ' or save.
        If dtInfo.GetChanges() IsNot Nothing Then
            ' Answering No cancels the close; Yes closes and drops the unsaved edits.
            If MessageBox.Show(IIf(lg.ToLower = "v", MsgCloseV, MsgCloseE), IIf(lg.ToLower = "v", MsgTitleV, MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub g_AfterAddRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.AfterAddRow
        Try
            If e.Row > 1 Then
                ' New rows continue the order from the row above: a previous STTu of 7 gives 8,
                ' an empty one 1. Row 1 is the first data row and gets 1.
                g(e.Row, "STTu") = Val(g(e.Row - 1, "STTu").ToString) + 1
            Else
                g(e.Row, "STTu") = 1
            End If
            ' New rows start marked as in use with SuDung = 1.
            g(e.Row, "SuDung") = 1

        Catch ex As Exception

        End Try
    End Sub

    Private Sub g_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.StartEdit
        Dim col As String
        ' Header or no selection: editing keeps the default editor.
        If g.Row < 1 Then Exit Sub
        col = g.Cols(g.Col).Name.ToLower
        ' Only the MayIn column edits through the printer list; other columns keep their default
        ' editor.
        If col = "MayIn".ToLower Then
            g.Editor = cboPrinter
        End If
    End Sub
End Class
