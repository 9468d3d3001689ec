''' <summary>
''' Form for one VIP card. Mode holds New_Mode, Modify_Mode, Save_Mode or ReadOnly_Mode, and it
''' decides which buttons are enabled and whether closing asks for confirmation.
''' </summary>
Public Class S00F_TheVip
    ''' <summary>
    ''' Security helper; its aaSet_Control and aaSetPermission calls run on every load and every
    ''' button-state change.
    ''' </summary>
    Private sec As sg_Sercurity.sg_Sercurity
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
    ''' <summary>
    ''' Code of the card the form is showing. GetData looks the card up by this value, so it must be
    ''' set before NewMode or ReadOnlyMode runs.
    ''' </summary>
    Private strMaThe As String
    ''' <summary>
    ''' Result of GetData for the current code. The row in it is the one that Save writes back, and
    ''' NewMode adds a new row here when the lookup finds nothing.
    ''' </summary>
    Private dtInfo As DataTable
    Private Mode As sys_InheritsForm.CStatus_Form.Status_Form
    ''' <summary>
    ''' Row bound to the controls: GetDataControl copies control values into it and SetDataControl
    ''' copies it out to the controls.
    ''' </summary>
    Private drInfo As DataRow
    Dim fCT As sys_COUNTER.sys_cCounter
    ''' <summary>
    ''' True when NewMode filled the card code from the counter, so Save reads the counter again
    ''' just before writing.
    ''' </summary>
    Private sdCT As Boolean = False
#Region " Init form "
    ''' <summary>
    ''' Builds its own connection and security objects, uses Vietnamese, and opens in New_Mode with
    ''' an empty code.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        '2. Khởi tạo giá trị cho các thành viên của form (Phương thức khởi dựng)
        Me.InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
        Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode
        strMaThe = ""
        fCT = New sys_COUNTER.sys_cCounter
    End Sub
    ''' <summary>
    ''' Uses the caller's shared connection, security object, language and user, and still opens in
    ''' New_Mode.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, _
                   ByVal strLang As String, ByVal User As String)
        MyBase.New()
        '2. Khởi tạo giá trị cho các thành viên của form (Phương thức khởi dựng)
        Me.InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
        Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode
        strMaThe = ""
        fCT = New sys_COUNTER.sys_cCounter
    End Sub
    ''' <summary>
    ''' Passing a card code opens the form in ReadOnly_Mode on that card.
    ''' </summary>
    Public Sub New(ByVal MaThe As String, ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, _
                   ByVal strLang As String, ByVal User As String)
        MyBase.New()
        '2. Khởi tạo giá trị cho các thành viên của form (Phương thức khởi dựng)
        Me.InitializeComponent()
        strMaThe = MaThe
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
        Mode = sys_InheritsForm.CStatus_Form.Status_Form.ReadOnly_Mode
        fCT = New sys_COUNTER.sys_cCounter
    End Sub
    ''' <summary>
    ''' NewMode and ReadOnlyMode show their own error and then rethrow it, so any failure here ends
    ''' in closing the form.
    ''' </summary>
    Private Sub S00F_TheVip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            LoadData()
            ' Mode is set by the constructor: New_Mode when no code is passed, ReadOnly_Mode when one is.
            If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode Then
                Me.NewMode()
            ElseIf Mode = sys_InheritsForm.CStatus_Form.Status_Form.ReadOnly_Mode Then
                Me.ReadOnlyMode()
            End If
            sec.aaSet_Control(Me, lg)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each shortcut runs only while its button is both enabled and visible, so the keys follow the
    ''' same mode and permission state as the buttons.
    ''' </summary>
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 AndAlso (btnF2.Enabled And btnF2.Visible) Then btnF2_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F3 AndAlso (btnF3.Enabled And btnF3.Visible) Then btnF3_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F4 AndAlso (btnF4.Enabled And btnF4.Visible) Then btnF4_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F5 AndAlso (btnF5.Enabled And btnF5.Visible) Then btnF5_Click(Nothing, Nothing)
    End Sub
#End Region
#Region " Keyboard and Mouse Processing "
    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
        Me.EditMode()
    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        ' Sets the code to the literal text Nothing before NewMode. NewMode then builds a fresh
        ' row unless a card with that exact code exists, in which case it loads that card for
        ' editing.
        strMaThe = "Nothing"
        Me.NewMode()
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            Dim c As String
            ' An empty string means the data passed every check; otherwise the messages are shown
            ' together and nothing is saved.
            c = Me.CheckDataBeforeSave()
            'Kiem tra data truoc khi luu
            If c <> "" Then
                MsgBox(c, , "Thong Bao")
                Exit Sub
            End If
            Me.GetDataControl()
            'Luu du lieu
            Me.Save()
            'Chuyen che do View
            Me.SaveMode()
            ' Only reached after a successful save, so the form's current code becomes the code
            ' just stored.
            strMaThe = txtMaThe.aaText
            MsgBox("Lưu thành công!", , "Thong Bao")
        Catch ex As Exception
            'Bao loi
            MsgBox("Lưu thất bại!" & vbCrLf & ex.Message, , "Thong Bao")
        End Try
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        Try
            ' Only an explicit No cancels the delete.
            If MsgBox("Bạn có chắc muốn xoá: " & txtMaThe.aaText & " ?", MsgBoxStyle.YesNo, "Thong Bao") = MsgBoxResult.No Then
                Exit Sub
            End If
            'Xoa du lieu
            Me.Delete()
            MsgBox("Xoá thành công!", , "Thong Bao")
            ' The deleted card no longer exists, so the form closes instead of switching mode.
            Me.Close()
        Catch ex As Exception
            MsgBox("Xoá thất bại, lý do:" & vbCrLf & ex.Message, , "Thong Bao")
            Return
        End Try
    End Sub
#End Region
#Region " Xử lý counter "
    'Lay du lieu ve Count 
    Private Function GetCongTo() As String
        ' Both the card code counter and its increment use the key DoiTac, so card numbers come
        ' from that shared sequence.
        Return fCT.aaGetCounter("DoiTac")
    End Function
    'Lenh tang gia tri cua Count len 1 
    Private Sub TangCongTo()
        fCT.aaGhiTangCounter("DoiTac")
    End Sub
#End Region
#Region " Xử lý dữ liệu "
    Private Sub LoadData()
        Try
            ' Only sets the three date pickers to the current time. Its exception is rethrown so
            ' that Load closes the form.
            dtpTuNgay.aaValue = Now
            dtpNgayTao.aaValue = Now
            dtpDenNgay.aaValue = Now
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu.", , "Thong bao")
            Throw ex
        End Try
    End Sub
    Private Sub GetData()
        Try
            ' Single quotes in the code are doubled and the value is sent as an N'' literal. For
            ' example, A'1 becomes N'A''1'.
            dtInfo = o.ExecQuery_ReturnTable("select * from dbo.S00T_TheVip where MaThe=N'" & Replace(strMaThe, "'", "''") & "'")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetDataControl()
        sys_Utility.sys_Utility.GetDataFromControl(drInfo, Me)
    End Sub
    Private Sub SetDataControl()
        sys_Utility.sys_Utility.SetDataToControl(drInfo, Me)
    End Sub
#End Region
#Region " Xử lý Enable của control  "

    Private Sub SetEnableControl(ByVal IsEnable As Boolean)
        sys_Utility.sys_Utility.Enable_Control(IsEnable, Me)
    End Sub
    ''' <summary>
    ''' The arguments are, in order, the states of F2 (edit), F3 (new), F4 (save) and F5 (delete).
    ''' The permission call runs after they are set, so it acts on the state this mode chose.
    ''' </summary>
    Private Sub EnableButton(ByVal Sua As Boolean, ByVal Them As Boolean, ByVal Luu As Boolean, ByVal Xoa As Boolean)
        btnF2.Enabled = Sua
        btnF3.Enabled = Them
        btnF4.Enabled = Luu
        btnF5.Enabled = Xoa
        sec.aaSetPermission(Me) ' PhanQuyen
    End Sub
#End Region
#Region " Xử lý bài toán nghiệp vụ  "
    Private Function CheckDataBeforeSave() As String
        Dim strResult As String = ""
        ' Records which field failed first so it can be focused. Only the card code is checked, so
        ' the value is 0 or 1.
        Dim iLoi As Integer = 0
        If txtMaThe.aaText = "" Then
            strResult = "Chưa nhập mã thẻ." & vbCrLf
            If iLoi = 0 Then iLoi = 1
        End If
        Dim ss As String = ""
        ' The utility's own message comes back in ss and is added after the words "Mã thẻ".
        If sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(txtMaThe.aaText, ss) = False Then
            strResult = strResult & "Mã thẻ " & ss & vbCrLf
            If iLoi = 0 Then iLoi = 1
        End If

        '------------------------
        Select Case iLoi
            Case 1
                txtMaThe.Focus()
        End Select
        Return strResult
    End Function
#End Region
#Region " Xử lý Save Delete Select Number "
    Private Sub Save()
        Try
            'insert
            If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode And sdCT Then
                txtMaThe.aaText = GetCongTo()
                drInfo("MaThe") = txtMaThe.aaText
            End If
            o.BeginTransaction()
            ' The select text is passed with dtInfo to UpdateTable, which writes the table's
            ' pending row changes inside the open transaction.
            o.Add_NewCommand("select * from S00T_TheVip", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode Then
                ' The counter is increased only for new cards and inside the same transaction, so
                ' a failed insert also rolls back the increment.
                Me.TangCongTo()
            End If
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode Then
                ' After a failed insert the row is marked Added again, so pressing F4 once more
                ' retries it as an insert.
                dtInfo.AcceptChanges()
                dtInfo.Rows(0).SetAdded()
            End If
            Throw ex
        End Try
    End Sub
    Private Sub Delete()
        Try
            o.BeginTransaction()
            ' Deletes by the code shown in the text box, with the same quote doubling as GetData.
            o.Add_NewCommand("delete S00T_TheVip where MaThe=N'" & Replace(txtMaThe.aaText, "'", "''") & "'", sys_ConData.sys_ConData.cmdType.Text)
            o.ExecCommand_NoReturn(o.Get_NewCommand)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
#End Region
#Region " Xử lý che độ của form "
    Private Sub NewMode()
        Try
            Me.GetData()
            ' No stored row means a new card. If the counter supplies a code, the code box is
            ' locked and the name gets focus; otherwise the user must type the code.
            If dtInfo.Rows.Count = 0 Then
                drInfo = dtInfo.NewRow
                Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode
                dtInfo.Rows.Add(drInfo)
                txtMaThe.aaText = Me.GetCongTo
                Me.SetEnableControl(True)
                Me.EnableButton(False, False, True, False)
                If txtMaThe.aaText <> "" Then
                    txtMaThe.Enabled = False
                    sdCT = True
                    txtTenThe.Focus()
                Else
                    txtMaThe.Enabled = True
                    sdCT = False
                    txtMaThe.Focus()
                End If
            ElseIf dtInfo.Rows.Count > 0 Then
                drInfo = dtInfo.Rows(0)
                ' A matching card already exists, so the form edits it in Modify_Mode, and delete
                ' stays off.
                Mode = sys_InheritsForm.CStatus_Form.Status_Form.Modify_Mode
                Me.SetDataControl()
                Me.SetEnableControl(True)
                Me.EnableButton(False, True, True, False)
                If txtMaThe.aaText <> "" Then
                    txtMaThe.Enabled = False
                    txtTenThe.Focus()
                Else
                    txtMaThe.Enabled = True
                    txtMaThe.Focus()
                End If
            End If
            ' The creation date is reset to now in both branches, even for an existing card.
            dtpNgayTao.aaValue = DateTime.Now
        Catch ex As Exception
            MsgBox("Lỗi:" & vbCrLf & ex.Message, , "Thong Bao")
            Throw ex
        End Try
    End Sub
    Private Sub ReadOnlyMode()
        Try
            Me.GetData()
            ' When the code matches no card, nothing changes and the controls keep their designer
            ' state.
            If dtInfo.Rows.Count > 0 Then
                drInfo = dtInfo.Rows(0)
                Mode = sys_InheritsForm.CStatus_Form.Status_Form.ReadOnly_Mode
                Me.SetDataControl()
                Me.SetEnableControl(False)
                Me.EnableButton(True, True, False, True)
                'Control  khong nhap Ma...
                txtMaThe.Enabled = False
            End If

        Catch ex As Exception
            MsgBox("Lỗi:" & vbCrLf & ex.Message, , "Thong Bao")
            Throw ex
        End Try
    End Sub
    Private Sub EditMode()
        Try
            ' Edits the row already loaded in drInfo without reading it again, and keeps the code
            ' box locked so the key cannot change.
            Mode = sys_InheritsForm.CStatus_Form.Status_Form.Modify_Mode
            Me.SetEnableControl(True)
            txtMaThe.Enabled = False
            Me.EnableButton(False, True, True, True)
            txtTenThe.Focus()
        Catch ex As Exception
            MsgBox("Lỗi:" & vbCrLf & ex.Message, , "Thong Bao")
            Throw ex
        End Try
    End Sub
    Private Sub SaveMode()
        Me.SetEnableControl(False)
        ' After saving, the controls are locked and only edit, new and delete are offered.
        Me.EnableButton(True, True, False, True)
        txtMaThe.Enabled = False
        Mode = sys_InheritsForm.CStatus_Form.Status_Form.Save_Mode
    End Sub
    Private Sub S00F_TheVip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only New_Mode and Modify_Mode ask before closing, and answering No cancels the close.
        ' The message is in Vietnamese when lg is "v" in any letter case, and in English
        ' otherwise.
        If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode Or Mode = sys_InheritsForm.CStatus_Form.Status_Form.Modify_Mode Then ' Them moi hoac sua
            If MessageBox.Show(IIf(lg.ToLower = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), _
                IIf(lg.ToLower = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
#End Region

End Class
