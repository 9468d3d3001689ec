''' <summary>
''' A Windows form that shows, creates, edits and deletes one row of the S00T_KhachHang table, keyed
''' by MaKH. The constructor sets the starting Mode (New_Mode with no code, ReadOnly_Mode with one).
''' Load fills the two combo boxes and then runs NewMode or ReadOnlyMode, which query the row into
''' dtInfo and bind drInfo to the controls. Mode then decides which buttons are enabled, whether
''' Save draws a code from the counter, and whether closing asks for confirmation. Save writes
''' dtInfo back in a retried transaction, and every close raises aaRefreshKhachHang.
''' </summary>
Public Class S00F_KhachHang

#Region "Variables"

    Dim sec As sg_Sercurity.sg_Sercurity
    Dim o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
    Dim strMaKH As String
    ''' <summary>
    ''' Holds the rows returned for strMaKH plus any row NewMode adds; the whole table is handed to
    ''' UpdateTable on save.
    ''' </summary>
    Dim dtInfo As DataTable
    ''' <summary>
    ''' Set by the constructors and by NewMode, ReadOnlyMode, EditMode and SaveMode; read by Save
    ''' and FormClosing.
    ''' </summary>
    Dim Mode As sys_InheritsForm.CStatus_Form.Status_Form
    ''' <summary>
    ''' Either the first row of dtInfo or the new row NewMode added to it; GetDataControl and
    ''' SetDataControl move values between it and the controls.
    ''' </summary>
    Dim drInfo As DataRow
    Dim fCT As sys_COUNTER.sys_cCounter
    ''' <summary>
    ''' True only when NewMode got a non-empty counter value; Save then draws the code again and
    ''' advances the counter inside its transaction.
    ''' </summary>
    Dim sdCT As Boolean = False
    ''' <summary>
    ''' Raised on every FormClosing, including closes the user then cancels.
    ''' </summary>
    Event aaRefreshKhachHang()
    ''' <summary>
    ''' Picks the counter key and the preset check box in NewMode; a value other than "KH", "NCC" or
    ''' "NV" makes GetCongTo return Nothing and presets no box.
    ''' </summary>
    Dim sLoaiDoiTac As String = "KH"

#End Region

#Region "Init"

    'constructor no param
    Public Sub New()
        InitializeComponent()
        ' The parameterless form builds its own data and security objects and leaves strUser
        ' empty.
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
        Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode
        strMaKH = ""
        fCT = New sys_COUNTER.sys_cCounter
        sLoaiDoiTac = "KH"
    End Sub

    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String, ByVal LoaiDoiTac As String)
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
        Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode
        strMaKH = ""
        fCT = New sys_COUNTER.sys_cCounter
        sLoaiDoiTac = LoaiDoiTac
    End Sub

    'Constructor Thêm tham số MaKH
    Public Sub New(ByVal MaKH As String, ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String, ByVal LoaiDoiTac As String)
        InitializeComponent()
        strMaKH = MaKH
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
        ' Passing a code opens that row read-only when the form loads.
        Mode = sys_InheritsForm.CStatus_Form.Status_Form.ReadOnly_Mode
        fCT = New sys_COUNTER.sys_cCounter
        sLoaiDoiTac = LoaiDoiTac
    End Sub

#End Region

#Region "Form Handle events"

    Private Sub S00F_KhachHang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Combos are filled before the mode methods run, so SetDataControl can select loaded
            ' codes in them.
            LoadData(0)
            If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode Then
                NewMode()
            ElseIf Mode = sys_InheritsForm.CStatus_Form.Status_Form.ReadOnly_Mode Then
                ReadOnlyMode()
            End If
            'Change Langues 
            sec.aaSet_Control(Me, lg)

        Catch ex As Exception
            ' NewMode and ReadOnlyMode show their own message before rethrowing, so here the form
            ' just closes.
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' A key fires its button only when that button is enabled and visible, so the keyboard
            ' follows the same state as the mouse.
            If btnF2.Enabled And btnF2.Visible Then
                btnF2_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            If btnF3.Enabled And btnF3.Visible Then
                btnF3_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            If btnF4.Enabled And btnF4.Visible Then
                btnF4_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            If btnF5.Enabled And btnF5.Visible Then
                btnF5_Click(Nothing, Nothing)
            End If
        End If
    End Sub

#Region "Event Code when click button on form"
    'Edit
    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
        EditMode()
    End Sub
    'NewKH
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        ' The literal text is used as the code to look up; when no row has it, NewMode starts a
        ' blank record, otherwise it opens that row in Modify_Mode.
        strMaKH = "Nothing"
        NewMode()
    End Sub
    'Save
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            ' An empty string means every check passed.
            Dim s As String = CheckDataBeforeSave()
            If s <> "" Then
                MsgBox(s, , "Thong Bao")
                Exit Sub
            End If
            ' Order matters: controls are copied into drInfo, the table is saved, then SaveMode
            ' locks the form.
            GetDataControl()
            Save()
            SaveMode()
            ' Keeps strMaKH on the saved code, which may be the one Save drew from the counter.
            strMaKH = txtMaKH.aaText
            MsgBox("Lưu thành công!", , "Thong Bao")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" + vbCrLf + _
                      ex.Message, , "Thong Bao")
        End Try
    End Sub
    'Delete
    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        Try
            If MsgBox("Bạn có chắc muốn xoá: " + Me.txtMaKH.aaText + " ?", MsgBoxStyle.YesNo, "Thong Bao") = MsgBoxResult.No Then
                Exit Sub
            End If
            Delete()
            MsgBox("Xoá thành công!", , "Thong Bao")
            ' After a delete from EditMode, Mode is still Modify_Mode, so FormClosing asks for
            ' confirmation.
            Me.Close()
        Catch ex As Exception
            MsgBox("Xoá thất bại, lý do:" + vbCrLf + _
                  ex.Message, , "Thong Bao")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Returns the counter for the key matching sLoaiDoiTac; any other value falls through and
    ''' returns Nothing.
    ''' </summary>
    Private Function GetCongTo() As String
        If sLoaiDoiTac = "KH" Then
            Return fCT.aaGetCounter("KH")
        ElseIf sLoaiDoiTac = "NCC" Then
            Return fCT.aaGetCounter("NCC")
        ElseIf sLoaiDoiTac = "NV" Then
            Return fCT.aaGetCounter("NV")
        End If
    End Function
    ''' <summary>
    ''' Advances the matching counter; does nothing for an unknown sLoaiDoiTac.
    ''' </summary>
    Private Sub TangCongTo()
        If sLoaiDoiTac = "KH" Then
            fCT.aaGhiTangCounter("KH")
        ElseIf sLoaiDoiTac = "NCC" Then
            fCT.aaGhiTangCounter("NCC")
        ElseIf sLoaiDoiTac = "NV" Then
            fCT.aaGhiTangCounter("NV")
        End If
    End Sub
#Region "Khai bao cac ham xu ly tren form"
    ''' <summary>
    ''' Type 0 (form load) also stamps today's date; any other Type (the refresh link) restores the
    ''' group and department chosen before the reload.
    ''' </summary>
    Private Sub LoadData(ByVal Type As Integer)
        Try
            Dim dtcombo As DataTable
            Dim r, d As DataRow
            Dim clsDanhMuc As New S00C_DanhMuc(o, lg)
            ' The refresh link keeps the group and department already chosen.
            Dim sNhomKH As String = cboNhomKH.aaValueCode, sMaBoPhan As String = cboMaBoPhan.aaValueCode
            dtcombo = CType(clsDanhMuc.GetCodeName_NhomKH(), DataTable)
            ' A blank Code/Name row at index 0 lets index 0 mean no choice.
            r = dtcombo.NewRow
            r.Item("Code") = ""
            r.Item("Name") = ""
            dtcombo.Rows.InsertAt(r, 0)
            Me.cboNhomKH.aaDataSource = dtcombo
            ' After the insert the count is at least 1, so index 0 is always selected.
            If dtcombo.Rows.Count > 0 Then
                Me.cboNhomKH.aaSelectIndex = 0
            End If
            dtcombo = CType(clsDanhMuc.GetCodeName_BoPhan(), DataTable)
            d = dtcombo.NewRow
            d.Item("Code") = ""
            d.Item("Name") = ""
            dtcombo.Rows.InsertAt(d, 0)
            Me.cboMaBoPhan.aaDataSource = dtcombo
            If dtcombo.Rows.Count > 0 Then
                Me.cboMaBoPhan.aaSelectIndex = 0
            End If
            ' In a single-line If every statement after Then is conditional, so both values are
            ' restored only when Type is non-zero.
            If Type <> 0 Then cboNhomKH.aaValueCode = sNhomKH : cboMaBoPhan.aaValueCode = sMaBoPhan

            If Type = 0 Then
                Me.dtpNgayTao.aaValue = Now()
            End If
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu.", , "Thong bao")
            Throw ex
        End Try
    End Sub

#Region "Handle Data"
    Private Sub GetData()
        Try
            ' Single quotes are doubled so the code stays inside the N'...' literal; zero rows
            ' makes NewMode build a new record.
            dtInfo = o.ExecQuery_ReturnTable("select * from dbo.S00T_KhachHang where MaKH=N'" + Replace(strMaKH, "'", "''") + "'")
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Private Sub GetDataControl()
        sys_Utility.sys_Utility.GetDataFromControl(drInfo, Me)
        ' LoaiKH is a bit set: NV adds 1, NCC adds 2, KH adds 4; NCC and KH both checked gives 6.
        Dim lk As Int32 = 0
        If chkNV.aaChecked Then lk += 1
        If chkNCC.aaChecked Then lk += 2
        If chkKH.aaChecked Then lk += 4
        'luu loai khach
        drInfo("LoaiKH") = lk
    End Sub

    Private Sub SetDataControl()
        sys_Utility.sys_Utility.SetDataToControl(drInfo, Me)
        ' Reverses GetDataControl: a stored 5 checks NV (bit 1) and KH (bit 4) and clears NCC.
        Dim lk As Integer = CInt(drInfo("LoaiKH"))
        'load loai khach
        If (lk And 1) = 1 Then chkNV.aaChecked = True Else chkNV.aaChecked = False
        If (lk And 2) = 2 Then chkNCC.aaChecked = True Else chkNCC.aaChecked = False
        If (lk And 4) = 4 Then chkKH.aaChecked = True Else chkKH.aaChecked = False
    End Sub
#End Region

#Region "Handle Enable/Disable Control"
    Private Sub SetEnableControl(ByVal IsEnable As Boolean)
        sys_Utility.sys_Utility.Enable_Control(IsEnable, Me)
        ' The type boxes stay disabled whatever IsEnable is, so they change only through NewMode's
        ' preset or loaded data.
        chkKH.Enabled = False
        chkNCC.Enabled = False
        chkNV.Enabled = False
    End Sub

    Private Sub EnableButton(ByVal Sua As Boolean, ByVal Them As Boolean, ByVal Luu As Boolean, ByVal Xoa As Boolean)
        btnF2.Enabled = Sua
        btnF3.Enabled = Them
        btnF4.Enabled = Luu
        btnF5.Enabled = Xoa
        ' Buttons are set from the mode first, then sec.aaSetPermission is applied to the form.
        sec.aaSetPermission(Me)
    End Sub
#End Region

#Region "Handle Save Mode"
    ''' <summary>
    ''' Collects every failing rule into one message, while i remembers only the first failure so
    ''' focus goes there; an empty code and empty name give two lines and focus on txtMaKH.
    ''' </summary>
    Private Function CheckDataBeforeSave() As String
        Dim s As String = ""
        Dim i As Integer
        i = 0
        If txtMaKH.aaText = "" Then
            s &= "Chưa nhập mã khách." & vbCrLf
            If i = 0 Then i = 1
        End If
        Dim err As String = ""
        ' An empty code also goes through this rule, so it can add a second line about the code.
        If Not sys_Utility.sys_Utility.KiemTraQuyTacNhapMaChuongTrinh(Me.txtMaKH.aaText, err) Then
            s &= "Mã khách " & err & vbCrLf
            If i = 0 Then i = 1
        End If
        If txtTenKH_V.aaText = "" Then
            s &= "Chưa nhập tên khách." & vbCrLf
            If i = 0 Then i = 2
        End If
        If Not chkKH.aaChecked And Not chkNCC.aaChecked And Not chkNV.aaChecked Then
            s &= "Chưa chọn loại khách." & vbCrLf
            If i = 0 Then i = 3
        End If
        Select Case i
            Case 1 : txtMaKH.Focus()
            Case 2 : txtTenKH_V.Focus()
            Case 3 : chkKH.Focus()
        End Select
        Return s
    End Function
    Private Sub Save()
        Try
            Dim NumberOfTry As Integer = 3
            ' 0 To NumberOfTry runs up to four attempts.
            For i As Integer = 0 To NumberOfTry
                Try
                    o.BeginTransaction()
                    ' For a counter-numbered new record the code is drawn again inside the
                    ' transaction, then advanced before commit, so the saved code and the counter
                    ' move together.
                    If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode And sdCT Then
                        txtMaKH.aaText = GetCongTo()
                        drInfo("MaKH") = txtMaKH.aaText
                    End If
                    o.Add_NewCommand("select * from S00T_KhachHang", sys_ConData.sys_ConData.cmdType.Text)
                    o.UpdateTable(o.Get_NewCommand(), dtInfo)
                    If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode And sdCT Then
                        TangCongTo()
                    End If
                    o.CommitTransaction()
                    Exit Sub
                Catch ex As Exception
                    ' For a new record, AcceptChanges then SetAdded puts row 0 back in the Added
                    ' state so the next attempt inserts it again; each retry waits 1.5 seconds.
                    o.RollBackTransaction()
                    If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode Then
                        dtInfo.AcceptChanges()
                        dtInfo.Rows(0).SetAdded()
                        System.Threading.Thread.Sleep(1500)
                    End If
                    ' Only the last attempt's error reaches the caller.
                    If i = NumberOfTry Then Throw ex
                End Try
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Handle Delete Mode"
    Private Sub Delete()
        Try
            o.BeginTransaction()
            ' Deletes by the code shown in the text box, not by strMaKH; any failure rolls back
            ' and rethrows.
            o.Add_NewCommand("delete S00T_KhachHang where MaKH=N'" + Replace(Me.txtMaKH.aaText, "'", "''") + "'", sys_ConData.sys_ConData.cmdType.Text)
            o.ExecCommand_NoReturn(o.Get_NewCommand())
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
#End Region

#End Region

#Region "New Mode/Delete Mode/ Read ONly Mode/ EditMode/ Save Mode"

    Private Sub NewMode()
        Try
            GetData()
            If dtInfo.Rows.Count = 0 Then
                'if datatable is empty => create new
                drInfo = dtInfo.NewRow
                Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode
                dtInfo.Rows.Add(drInfo)
                ' An empty counter result makes the user type the code; a non-empty one locks the
                ' field and sets sdCT.
                txtMaKH.aaText = GetCongTo()

                SetEnableControl(True)
                EnableButton(False, False, True, False)

                If txtMaKH.aaText <> "" Then
                    txtMaKH.Enabled = False
                    sdCT = True
                    txtTenKH_V.Focus()
                Else
                    txtMaKH.Enabled = True
                    sdCT = False
                    txtMaKH.Focus()
                End If
            ElseIf (dtInfo.Rows.Count > 0) Then
                drInfo = dtInfo.Rows(0)
                Mode = sys_InheritsForm.CStatus_Form.Status_Form.Modify_Mode

                SetDataControl()

                SetEnableControl(True)
                EnableButton(False, True, True, False)

                If txtMaKH.aaText <> "" Then
                    txtMaKH.Enabled = False
                    txtTenKH_V.Focus()
                Else
                    txtMaKH.Enabled = True
                    txtMaKH.Focus()
                End If
            End If
            ' Runs in both branches, so the creation date and type boxes of a loaded row are
            ' overwritten with now and the sLoaiDoiTac preset.
            dtpNgayTao.aaValue = System.DateTime.Now
            If sLoaiDoiTac = "KH" Then
                chkKH.aaChecked = True
                chkNCC.aaChecked = False
                chkNV.aaChecked = False
            ElseIf sLoaiDoiTac = "NCC" Then
                chkKH.aaChecked = False
                chkNCC.aaChecked = True
                chkNV.aaChecked = False
            ElseIf sLoaiDoiTac = "NV" Then
                chkKH.aaChecked = False
                chkNCC.aaChecked = False
                chkNV.aaChecked = True
            End If
        Catch ex As Exception
            MsgBox("Lỗi:" + vbCrLf + _
                    ex.Message, , "Thong Bao")
            Throw ex
        End Try
    End Sub

    Private Sub ReadOnlyMode()
        Try
            GetData()
            ' If no row matches, the form keeps its controls and Mode unchanged.
            If dtInfo.Rows.Count > 0 Then
                drInfo = dtInfo.Rows(0)
                Mode = sys_InheritsForm.CStatus_Form.Status_Form.ReadOnly_Mode

                SetDataControl()

                SetEnableControl(False)
                EnableButton(True, True, False, True)

                txtMaKH.Enabled = False

            End If
        Catch ex As Exception
            MsgBox("Lỗi:" + vbCrLf + _
                  ex.Message, , "Thong Bao")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the current drInfo, so a later Save updates the same row; the code stays locked.
    ''' </summary>
    Private Sub EditMode()
        Try
            Mode = sys_InheritsForm.CStatus_Form.Status_Form.Modify_Mode

            SetEnableControl(True)
            txtMaKH.Enabled = False
            EnableButton(False, True, True, True)

            txtTenKH_V.Focus()

        Catch ex As Exception
            MsgBox("Lỗi:" + vbCrLf + _
                    ex.Message, , "Thong Bao")
            Throw ex
        End Try
    End Sub

    Private Sub SaveMode()
        SetEnableControl(False)
        EnableButton(True, True, False, True)
        txtMaKH.Enabled = False
        ' Save_Mode lets the form close without the confirmation prompt.
        Mode = sys_InheritsForm.CStatus_Form.Status_Form.Save_Mode
    End Sub

#End Region

    Private Sub txtTenKH_V_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTenKH_V.Leave
        ' The E name is filled from the V name only when still empty, so a typed E name is kept.
        If txtTenKH_E.aaText = "" Then
            txtTenKH_E.aaText = txtTenKH_V.aaText
        End If
    End Sub

    Private Sub S00F_KhachHang_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only unsaved states (new or modifying) ask; answering No cancels the close.
        If Mode = sys_InheritsForm.CStatus_Form.Status_Form.New_Mode Or Mode = sys_InheritsForm.CStatus_Form.Status_Form.Modify_Mode Then
            If MessageBox.Show(IIf(lg.ToLower() = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), IIf(lg.ToLower() = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
        RaiseEvent aaRefreshKhachHang()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Reloads both combo lists while keeping the current selections.
        LoadData(1)
    End Sub

#End Region

End Class
