' Edits one S00T_HangHoa record keyed by MaHang: it creates, views, edits and deletes that record.
' The constructor picks the starting mode. Load fills the lookup lists and then enters NewMode or
' ReadOnlyMode, which query the row into dtInfo/drInfo and bind it to the controls. Buttons F2–F5
' and their keys move between edit, new, save and delete; saving copies the controls back into
' drInfo and writes dtInfo inside a retried transaction. The shared Mode field decides which
' buttons are enabled, whether closing asks for confirmation and whether the quick-order form may
' open.
Imports sys_Utility.sys_Utility
Imports sys_InheritsForm


Public Class S00F_HangHoa
    Inherits sys_InheritsForm.Template_4
    Private sec As sg_Sercurity.sg_Sercurity
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""

    ''' <summary>
    ''' Code of the record to load; an empty value makes GetData find no row, so the form starts a
    ''' new record.
    ''' </summary>
    Private strMaHang As String
    Dim dtInfo As DataTable
    ''' <summary>
    ''' Drives the button set, the close confirmation, the counter handling in Save and the
    ''' quick-order guard.
    ''' </summary>
    Dim Mode As sys_InheritsForm.CStatus_Form.Status_Form
    Dim drInfo As DataRow

    ''' <summary>
    ''' Item kind, kept in step with the three radio buttons and stored in the LoaiHH column.
    ''' </summary>
    Dim LoaiHH As Integer

    Dim fCT As sys_COUNTER.sys_cCounter
    ''' <summary>
    ''' True only when NewMode filled the code from the counter, so Save takes the code again and
    ''' advances the counter.
    ''' </summary>
    Dim sdCT As Boolean = False

    ''' <summary>
    ''' Raised on every close attempt, including one the user cancels.
    ''' </summary>
    Public Event aaRefreshHangHoa()

    Public Sub New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
        Mode = CStatus_Form.Status_Form.New_Mode
        strMaHang = ""

        fCT = New sys_COUNTER.sys_cCounter
        ' New records default to Thanh_Pham unless a caller passes another kind.
        LoaiHH = CLoaiHH.Thanh_Pham
    End Sub

    Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
        Mode = CStatus_Form.Status_Form.New_Mode
        strMaHang = ""

        fCT = New sys_COUNTER.sys_cCounter
        LoaiHH = CLoaiHH.Thanh_Pham
    End Sub

    Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String, ByVal iLoaiHH As Integer)
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
        Mode = CStatus_Form.Status_Form.New_Mode
        strMaHang = ""

        fCT = New sys_COUNTER.sys_cCounter
        LoaiHH = iLoaiHH
    End Sub

    ''' <summary>
    ''' Opens an existing record read-only; LoaiHH is not set here because ReadOnlyMode reads it
    ''' from the stored row.
    ''' </summary>
    Sub New(ByVal MaHang As String, ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        InitializeComponent()
        strMaHang = MaHang
        sec = objSec
        o = objData
        lg = strLang
        strUser = User
        Mode = CStatus_Form.Status_Form.ReadOnly_Mode
        fCT = New sys_COUNTER.sys_cCounter
    End Sub

    Private Sub S00F_HangHoa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any exception from loading or entering a mode closes the form; NewMode and ReadOnlyMode
        ' show their own message before rethrowing.
        Try
            LoadData(0)
            If Mode = CStatus_Form.Status_Form.New_Mode Then
                NewMode()
            ElseIf Mode = CStatus_Form.Status_Form.ReadOnly_Mode Then
                ReadOnlyMode()
            End If
            sec.aaSet_Control(Me, lg) ' Set quyen
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each function key acts only when its button is both enabled and visible, so keys follow
        ' the same rules as the buttons.
        If e.KeyCode = Keys.F2 Then
            If btnF2.Enabled = True And btnF2.Visible = True Then Call btnF2_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F3 Then
            If btnF3.Enabled = True And btnF3.Visible = True Then Call btnF3_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F4 Then
            If btnF4.Enabled = True And btnF4.Visible = True Then Call btnF4_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F5 Then
            If btnF5.Enabled = True And btnF5.Visible = True Then Call btnF5_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
        EditMode()
    End Sub
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        strMaHang = "Nothing"
        NewMode()
    End Sub
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        ' Order matters: validate, copy the controls into drInfo, write, lock the form, then
        ' remember the saved code, which Save may have replaced with a counter value.
        Try
            Dim strCheck As String = CheckDataBeforeSave()
            If strCheck = "" Then
                GetDataControl()
                Save()
                SaveMode()
                strMaHang = txtMaHang.aaText
                MsgBox("Lưu thành công!", MsgBoxStyle.OkOnly, "Thong Bao")
            Else
                MsgBox(strCheck, MsgBoxStyle.OkOnly, "Thong Bao")
            End If
        Catch ex As Exception
            MsgBox("Lưu thất bại!" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        Try
            If MsgBox("Bạn có chắc muốn xoá: " + txtMaHang.aaText + " ?", MsgBoxStyle.YesNo, "Thong Bao") = MsgBoxResult.No Then Exit Sub
            Delete()
            MsgBox("Xoá thành công!", MsgBoxStyle.OkOnly, "Thong Bao")
            Me.Close()
        Catch ex As Exception
            MsgBox("Xoá thất bại, lý do:" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
        End Try
    End Sub
#Region "FUNCTION"
    Private Sub GetCongTo()
        txtMaHang.aaText = fCT.aaGetCounter("HangHoa")
    End Sub
    Private Sub TangCongTo()
        fCT.aaGhiTangCounter("HangHoa")
    End Sub
    ''' <summary>
    ''' Type 0 is the first load and stamps the creation date with now; LinkLabel1 passes 1 to
    ''' refresh the lists without touching the date.
    ''' </summary>
    Private Sub LoadData(ByVal Type As Integer)
        Try
            Dim clsCode As New S00C_DanhMuc(o, lg)
            Dim dt As DataTable = clsCode.GetCodeName_NhomHang
            cboNhomHang.aaDataSource = dt
            If dt.Rows.Count > 0 Then cboNhomHang.aaSelectIndex = 0

            Dim dt1 As DataTable = clsCode.GetCodeName_PPTinhGiaVon
            cboCachTinhGiaVon.aaDataSource = dt1
            If dt1.Rows.Count > 0 Then cboCachTinhGiaVon.aaSelectIndex = 0

            If Type = 0 Then
                dtpNgayTao.aaValue = Now
            End If
            ' Overrides the index-0 selection above, so the cost method always resets to code TB,
            ' including on a refresh.
            cboCachTinhGiaVon.aaValueCode = "TB"

            Select Case LoaiHH
                Case CLoaiHH.Thanh_Pham
                    radThanhPham.Checked = True
                Case CLoaiHH.Hang_Hoa
                    radHangHoa.Checked = True
                Case CLoaiHH.Nguyen_Vat_Lieu
                    radNVT.Checked = True
            End Select

        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu.", MsgBoxStyle.OkOnly, "Thong bao")
            Throw ex
        End Try
    End Sub
    Private Sub GetData()
        Try
            ' Doubling single quotes keeps the code a single N'' literal, for example O'K becomes
            ' N'O''K'.
            dtInfo = o.ExecQuery_ReturnTable("select * from dbo.S00T_HangHoa where MaHang=N'" & Replace(strMaHang, "'", "''") & "'")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetDataControl()
        ' The radio choice is applied after the generic copy; when neither of the first two radios
        ' is checked, the kind falls back to Nguyen_Vat_Lieu.
        GetDataFromControl(drInfo, Me)
        If radThanhPham.Checked Then
            LoaiHH = CLoaiHH.Thanh_Pham
        ElseIf radHangHoa.Checked Then
            LoaiHH = CLoaiHH.Hang_Hoa
        Else
            LoaiHH = CLoaiHH.Nguyen_Vat_Lieu
        End If
        drInfo("LoaiHH") = LoaiHH
    End Sub
    Private Sub SetDataControl()
        SetDataToControl(drInfo, Me)
        LoaiHH = drInfo("LoaiHH")

        Select Case LoaiHH
            Case CLoaiHH.Thanh_Pham
                radThanhPham.Checked = True
            Case CLoaiHH.Hang_Hoa
                radHangHoa.Checked = True
            Case CLoaiHH.Nguyen_Vat_Lieu
                radNVT.Checked = True
        End Select
    End Sub
    Private Sub SetEnableControl(ByVal IsEnable As Boolean)
        Enable_Control(IsEnable, Me)
        radThanhPham.Enabled = IsEnable
        radHangHoa.Enabled = IsEnable
        radNVT.Enabled = IsEnable
    End Sub
    ''' <summary>
    ''' Parameters map in order to F2 edit, F3 new, F4 save and F5 delete; the quick-order link
    ''' follows the save flag, and aaSetPermission is called last, after these flags are set.
    ''' </summary>
    Private Sub EnableButton(ByVal Sua As Boolean, ByVal Them As Boolean, ByVal Luu As Boolean, ByVal Xoa As Boolean)
        btnF2.Enabled = Sua
        btnF3.Enabled = Them
        btnF4.Enabled = Luu
        btnF5.Enabled = Xoa
        LnkGoiMonNhanh.Enabled = Luu
        sec.aaSetPermission(Me)
    End Sub
    ''' <summary>
    ''' Returns an empty string when valid; otherwise it joins every message and focuses only the
    ''' first failing field. For example, an empty code and an empty unit give IndexControl 1, so
    ''' focus goes to txtMaHang.
    ''' </summary>
    Private Function CheckDataBeforeSave() As String
        Dim strResult As String = ""
        Dim IndexControl As Integer = 0
        If txtMaHang.aaText = "" Then
            strResult += "Chưa nhập mã hàng hoá." & vbCrLf
            If IndexControl = 0 Then IndexControl = 1
        End If

        Dim sError As String = ""
        If Not KiemTraQuyTacNhapMaChuongTrinh(txtMaHang.aaText, sError) Then
            strResult += "Mã hàng " & sError & vbCrLf
            If IndexControl = 0 Then IndexControl = 1
        End If

        If txtTenHang_V.aaText = "" Then
            strResult += "Chưa nhập tên hàng hoá." & vbCrLf
            If IndexControl = 0 Then IndexControl = 2
        End If

        If txtDVT.aaText = "" Then
            strResult += "Chưa nhập đơn vị tính." & vbCrLf
            If IndexControl = 0 Then IndexControl = 3
        End If
        If cboNhomHang.aaValueCode = "" Then
            strResult += "Chưa nhập nhóm hàng." & vbCrLf
            If IndexControl = 0 Then IndexControl = 4
        End If

        Select Case IndexControl
            Case 1
                txtMaHang.Focus()
            Case 2
                txtTenHang_V.Focus()
            Case 3
                txtDVT.Focus()
            Case 4
                cboNhomHang.Focus()
        End Select
        Return strResult
    End Function
    Private Sub Save()
        Try
            ' The loop runs i = 0 to 3, so there are four attempts; the exception is rethrown only
            ' after the fourth fails.
            Dim Count_Reapeat As Integer = 3
            For i As Integer = 0 To Count_Reapeat
                Try
                    o.BeginTransaction()

                    ' Takes the code from the counter inside the transaction, so the saved code is
                    ' the counter value at save time, not the one shown when the form opened.
                    If Mode = CStatus_Form.Status_Form.New_Mode And sdCT = True Then
                        GetCongTo()
                        drInfo("MaHang") = txtMaHang.aaText
                    End If

                    ' UpdateTable writes dtInfo through a command built on a select of the whole
                    ' table; only rows whose state is changed are affected.
                    o.Add_NewCommand("select * from S00T_HangHoa", sys_ConData.sys_ConData.cmdType.Text)
                    o.UpdateTable(o.Get_NewCommand, dtInfo)
                    If Mode = CStatus_Form.Status_Form.New_Mode And sdCT = True Then
                        ' The counter advances only inside the same transaction as the insert, so
                        ' a rollback leaves it untouched.
                        TangCongTo()
                    End If
                    o.CommitTransaction()
                    Exit For
                Catch ex As Exception
                    o.RollBackTransaction()
                    If Mode = CStatus_Form.Status_Form.New_Mode Then
                        ' A failed attempt leaves the new row's state unreliable; AcceptChanges
                        ' makes it Unchanged, which SetAdded requires, so the next attempt inserts
                        ' it again. Rows(0) is the only row, because new mode started from an
                        ' empty result. In new mode each failure waits 1.5 s, up to 6 s over four
                        ' failures.
                        dtInfo.AcceptChanges()
                        dtInfo.Rows(0).SetAdded()
                        Threading.Thread.Sleep(1500)
                    End If
                    If i = Count_Reapeat Then Throw ex
                End Try
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub Delete()
        Try
            o.BeginTransaction()
            ' Deletes by the code in the text box, not strMaHang, with the same quote doubling as
            ' GetData.
            o.Add_NewCommand("delete S00T_HangHoa where MaHang=N'" & Replace(txtMaHang.aaText, "'", "''") & "'", sys_ConData.sys_ConData.cmdType.Text)
            o.ExecCommand_NoReturn(o.Get_NewCommand)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub
    Private Sub NewMode()
        Try
            GetData()
            If dtInfo.Rows.Count = 0 Then
                ' No stored row: a fresh row is added to dtInfo so that Save inserts it.
                drInfo = dtInfo.NewRow
                Mode = CStatus_Form.Status_Form.New_Mode
                dtInfo.Rows.Add(drInfo)

                GetCongTo()
                txtMaHang2.aaText = txtMaHang.aaText
                txtTenHang_V.aaText = ""
                txtTenHang_E.aaText = ""
                SetEnableControl(True)
                EnableButton(False, False, True, False)
                ' A non-empty counter value locks the code field and marks the record as
                ' auto-numbered; otherwise the user must type the code.
                If txtMaHang.aaText <> "" Then
                    txtMaHang.Enabled = False
                    sdCT = True
                    txtTenHang_V.Focus()
                Else
                    txtMaHang.Enabled = True
                    sdCT = False
                    txtMaHang.Focus()
                End If
            ElseIf dtInfo.Rows.Count > 0 Then
                ' The code already exists, so the form switches to editing that row instead of
                ' creating a duplicate.
                drInfo = dtInfo.Rows(0)
                Mode = CStatus_Form.Status_Form.Modify_Mode
                SetDataControl()
                SetEnableControl(True)
                EnableButton(False, True, True, False)
                If txtMaHang.aaText <> "" Then
                    txtMaHang.Enabled = False
                    txtTenHang_V.Focus()
                Else
                    txtMaHang.Enabled = True
                    txtMaHang.Focus()
                End If
            End If
            ' Both branches reset the creation date shown to now, including when an existing row
            ' is opened.
            dtpNgayTao.aaValue = Date.Now
        Catch ex As Exception
            MsgBox("Lỗi:" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            Throw ex
        End Try
    End Sub
    Private Sub ReadOnlyMode()
        Try
            GetData()
            ' If no row matches, nothing changes and the controls keep what LoadData set.
            If dtInfo.Rows.Count > 0 Then
                drInfo = dtInfo.Rows(0)
                Mode = CStatus_Form.Status_Form.ReadOnly_Mode
                SetDataControl()
                SetEnableControl(False)
                EnableButton(True, True, False, True)
                txtMaHang.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("Lỗi:" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            Throw ex
        End Try
    End Sub
    Private Sub EditMode()
        Try
            Mode = CStatus_Form.Status_Form.Modify_Mode
            SetEnableControl(True)
            txtMaHang.Enabled = False
            EnableButton(False, True, True, True)
            txtTenHang_V.Focus()
            ' Overrides the link state EnableButton just set, so quick order is offered only for
            ' Thanh_Pham, as in the radio click handler.
            If radThanhPham.Checked Then
                LnkGoiMonNhanh.Enabled = True
            Else
                LnkGoiMonNhanh.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("Lỗi:" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            Throw ex
        End Try
    End Sub
    Private Sub SaveMode()
        SetEnableControl(False)
        EnableButton(True, True, False, True)
        txtMaHang.Enabled = False
        ' Leaving New_Mode/Modify_Mode means closing after a save asks no confirmation.
        Mode = CStatus_Form.Status_Form.Save_Mode
    End Sub

#End Region

    Private Sub txtTenHang_V_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTenHang_V.Leave
        ' Fills txtTenHang_E from txtTenHang_V only when it is empty, so text already typed there
        ' is kept.
        If txtTenHang_E.aaText = "" Then txtTenHang_E.aaText = txtTenHang_V.aaText
    End Sub

    Private Sub S00F_HangHoa_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only the unsaved modes ask; after SaveMode or in read-only mode the form closes without
        ' a prompt. Lowercasing lg lets both "v" and "V" pick the first message set.
        If Mode = CStatus_Form.Status_Form.New_Mode Or Mode = CStatus_Form.Status_Form.Modify_Mode Then
            If MessageBox.Show(IIf(lg.ToLower = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), _
                    IIf(lg.ToLower = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
        RaiseEvent aaRefreshHangHoa()
    End Sub

    Private Sub radHangHoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radNVT.Click, radThanhPham.Click, radHangHoa.Click
        If radThanhPham.Checked = True Then
            LnkGoiMonNhanh.Enabled = True
        Else
            LnkGoiMonNhanh.Enabled = False
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        LoadData(1)
    End Sub

    Private Sub LnkGoiMonNhanh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkGoiMonNhanh.LinkClicked
        ' A record still in New_Mode has not been written, so the quick-order form is blocked
        ' until a save moves Mode to Save_Mode.
        If Mode = CStatus_Form.Status_Form.New_Mode Then
            MessageBox.Show("Hàng hóa chưa được tạo, không thể tạo gọi món nhanh được.", "RalneTix", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm As New S00F_GoiMonNhanh(o, sec, txtMaHang.aaText, txtTenHang_V.aaText, strUser, lg)
        frm.ShowDialog()
    End Sub

End Class
