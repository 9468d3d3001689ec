' Shows the item groups from S00T_NhomHang, each with its parent group's name, in grid g, and
' writes all grid changes back to the database in one transaction. On Load, LoadData fills the
' parent-group combo, fetches dtInfo, binds and formats the grid and fills the printer combo; then
' security is applied to the form. F4 checks every live MaNhom code and then saves. F5 removes the
' current row after the user confirms. Cell edits use combo editors chosen in StartEdit, and
' AfterEdit copies the chosen parent code into the row. Closing asks for confirmation while dtInfo
' holds unsaved changes.
Imports C1.Win.C1FlexGrid

Partial Public Class S00F_NhomHang
    Inherits sys_InheritsForm.Template_4

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Builds its own connection and security objects and uses language "v"; strUser stays empty,
    ''' and Load passes that empty value to the new security object.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"

    End Sub
    ''' <summary>
    ''' The connection passed in becomes o, which every query and save on this form uses; User is
    ''' kept for the security object built in Load.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        sec = objSec
        o = objData
        lg = strLang
        strUser = User

    End Sub

#End Region
    Private sec As sg_Sercurity.sg_Sercurity
    Private dtInfo As DataTable         'Chua thong tin cua danh muc
    Private o As sys_ConData.sys_ConData

    Public lg As String = "v"
    Private strUser As String = ""
    Private dtNhomHangCha As DataTable

#Region " Form action"
    Private Sub S00F_NhomHang_aaSaveFormatGrids(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_NhomHang.g")
    End Sub
    ''' <summary>
    ''' Any failure in loading or in applying security closes the form, which can leave dtInfo as
    ''' Nothing; FormClosing checks for that. The sec given to the constructor is replaced here by
    ''' one built from strUser with language "v".
    ''' </summary>
    Private Sub S00F_NhomHang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F4 AndAlso btnF4.Enabled And btnF4.Visible Then
            btnF4.Focus()
            btnF4_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.F5 AndAlso btnF5.Enabled And btnF5.Visible Then
            btnF5_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            g.aaDeleteRowNull()
            'BEGIN - KIỂM TRA MÃ HỢP LỆ
            'Ktra ký tự đặc biệt
            Dim StrBiKy As String = ""
            Dim row_ As DataRow
            For Each row_ In dtInfo.Rows
                ' Deleted rows are skipped because reading a field of a deleted DataRow throws.
                If Not (row_.RowState = DataRowState.Deleted) And Not (row_.RowState = DataRowState.Detached) Then
                    ' The first bad code stops the save. The check fills StrBiKy, which becomes
                    ' the text of the message.
                    If Not sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(row_("MaNhom").ToString, StrBiKy) Then
                        MsgBox("Mã nhóm " + StrBiKy, , "Thong Bao")
                        Exit Sub
                    End If
                End If
            Next
            'END - KIỂM TRA MÃ HỢP LỆ
            SaveData()
            MsgBox("Lưu thành công!", , "Thông Báo")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" & vbCrLf & ex.Message, , "Thông Báo")
        End Try
    End Sub
    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' Row 0 is the header row, so there is nothing to delete.
        If g.Row <= 0 Then Exit Sub
        Try
            If (MsgBox("Bạn có chắc muốn xoá: " & g.Item(g.Row, "MaNhom") & " ?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.Yes) Then
                ' Removing the bound grid row changes dtInfo; the database only changes when F4
                ' saves.
                g.Rows.Remove(g.Row)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region " Get, set data"
    Private Sub GetData()
        Try
            ' The TienGio group is left out while S00F_KiemTraTinhTienGio returns 0 and included
            ' when it returns 1. Sorting by STTu puts the highest number last, which AfterAddRow
            ' continues from.
            Dim SqlCmd As String = "select a.*,TenNhomCha = TenNhomCha_V from dbo.S00T_NhomHang a left outer join S00T_NhomHangCha b on a.MaNhomCha = b.MaNhomCha  " & _
                                   " where ( a.MaNhom <> 'TienGio' and dbo.S00F_KiemTraTinhTienGio() = 0 ) or ( dbo.S00F_KiemTraTinhTienGio() = 1  ) order by a.STTu"
            dtInfo = o.ExecQuery_ReturnTable(SqlCmd)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." & vbCrLf & ex.Message, , "Thông Báo")
            Throw ex
        End Try
    End Sub
    Private Sub SaveData()
        'Luu du lieu tu Memory len Database
        Try
            ' The whole table SELECT and dtInfo go to UpdateTable inside one transaction; on error
            ' it is rolled back and rethrown, so btnF4 shows the failure message.
            o.BeginTransaction()
            o.Add_NewCommand("SELECT * FROM S00T_NhomHang", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The installed printer names become the choices in cboPrinter, the editor for the MayIn
    ''' column.
    ''' </summary>
    Private Sub LayThongTinMayIn()
        Dim InstalledPrinters As System.Drawing.Printing.PrinterSettings.StringCollection
        InstalledPrinters = System.Drawing.Printing.PrinterSettings.InstalledPrinters
        Dim i1 As Integer
        For i1 = 0 To InstalledPrinters.Count - 1
            cboPrinter.Items.Add(InstalledPrinters.Item(i1))
        Next i1
    End Sub
    Private Sub FormatGrid()
        Try
            sys_Utility.sys_Utility.SetFormatGrid(g, "S00F_NhomHang.g", o, lg)
            'Ẩn cột có width < 3
            Dim i As Integer
            ' The loop starts at 1 so fixed column 0 is never hidden. A width of 2 hides the
            ' column, but a negative width such as -1 keeps it visible.
            For i = 1 To g.Cols.Count - 1
                If g.Cols.Item(i).Width >= 0 And g.Cols.Item(i).Width < 3 Then
                    g.Cols.Item(i).Visible = False
                End If
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." & vbCrLf & ex.Message, , "Thông Báo")
        End Try

    End Sub
    Private Sub LoadData()
        Try
            Dim objDanhMuc As New S00C_DanhMuc(o, lg)
            dtNhomHangCha = objDanhMuc.GetCodeName_NhomHangCha
            cboNhomHangCha.DataSource = dtNhomHangCha
            cboNhomHangCha.ValueMember = "Code"
            cboNhomHangCha.DisplayMember = "Name"

            GetData()                                               'Lay du lieu tu database
            ' Redraw stays off while the grid is bound and formatted, so it is not repainted at
            ' each step.
            g.Redraw = False
            g.DataSource = dtInfo                              'Dua du du danh muc vao luoi
            FormatGrid()                                            'Dinh dang luoi
            g.Redraw = True

            LayThongTinMayIn()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region
#Region " Grid"
    ''' <summary>
    ''' A row that was added, edited or deleted makes the prompt show. dtInfo is Nothing when loading
    ''' failed and Load closed the form.
    ''' </summary>
    Private Sub S00F_NhomHang_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Xu ly form closing
        If dtInfo Is Nothing Then Exit Sub
        If dtInfo.GetChanges() IsNot Nothing Then
            ' lg "v" in any case picks the V texts; any other value picks the E texts. Answering
            ' No cancels the close.
            If MessageBox.Show(IIf(lg.ToLower = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), IIf(lg.ToLower = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub g_AfterAddRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.AfterAddRow
        Try
            If e.Row > 1 Then
                ' STTu continues from the row above, so 7 above gives 8 and an empty one 1. Row 1
                ' is the first data row and gets 1.
                g.Item(e.Row, "STTu") = Val(g.Item(e.Row - 1, "STTu").ToString) + 1
            Else : g.Item(e.Row, "STTu") = 1
            End If
        Catch ex As Exception
        End Try
    End Sub
    'Combo Box
    Private Sub g_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.StartEdit
        ' A header row gets no combo editor.
        If g.Row < 1 Then Exit Sub
        Select Case g.Cols(g.Col).Name.ToLower
            Case "MayIn".ToLower
                g.Editor = cboPrinter
            Case "TenNhomCha".ToLower
                g.Editor = cboNhomHangCha
        End Select
    End Sub
    Private Sub g_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.AfterEdit
        If g.Cols(e.Col).Name.ToLower = "TenNhomCha".ToLower Then
            ' The cell shows the parent group's Name, so its Code from the combo is copied into
            ' MaNhomCha. That column is the one saved with the row.
            g.Item(g.Row, "MaNhomCha") = cboNhomHangCha.SelectedValue()
        End If
    End Sub
#End Region

End Class
