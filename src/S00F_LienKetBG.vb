''' <summary>
''' Form that loads rows from the S00S_GetItemDataLienKet procedure into grid g and writes changed
''' rows back to S00T_LienKetBG. Load fills dtInfo and the grid first, then applies security to the
''' controls. dtInfo is the single in-memory copy shared by all steps: the grid edits it, SaveData
''' sends it and FormClosing checks it for pending changes. Only TenBG can be edited, by picking
''' from cboBangGia, and the pick's Code is stored in MaBG of the same row.
''' </summary>
Public Class S00F_LienKetBG
    Inherits sys_InheritsForm.Template_4
    'Thuộc tính
    Dim sec As sg_Sercurity.sg_Sercurity
    ''' <summary>
    ''' Holds the rows returned by GetData. It is the grid's DataSource, so grid edits land here.
    ''' </summary>
    Dim dtInfo As DataTable
    Dim o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""

    Public Sub New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
    End Sub

    ''' <summary>
    ''' strUser is set only here, so with the parameterless constructor it stays empty when Load
    ''' builds the security object.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal User As String)
        InitializeComponent()
        sec = objSec
        o = objData
        lg = strLang
        strUser = User

    End Sub
    '*************************************
    'Chức năng : lưu định dạng lưới
    'Mong muốn : luu duoc bao nhieu hay bấy nhiêu
    '*************************************
    Private Sub S00F_LienKetBG_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_LienKetBG.g")
    End Sub
    '*************************************
    'Chức năng : Để load Form
    '*************************************
    Private Sub S00F_LienKetBG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Loading runs before security is applied, so any failure here skips the permission
            ' steps and closes the form.
            LoadData(0)

            sec = New sg_Sercurity.sg_Sercurity(strUser, "v")
            sec.aaSet_Control(Me, lg)
            sec.aaSetPermission(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    '*************************************
    'Chức năng : ấn phím nóng
    '*************************************
    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F4 acts only when the button is both enabled and visible, so a permission that disables
        ' or hides it also blocks the shortcut.
        If e.KeyCode = Keys.F4 AndAlso btnF4.Enabled And btnF4.Visible = True Then btnF4.Focus() : btnF4_Click(Nothing, Nothing)
    End Sub
    '*************************************
    'Chức năng : Bấm Button Lưu
    '*************************************
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try

            g.aaDeleteRowNull()
            SaveData()

            MsgBox("Lưu thành công!", MsgBoxStyle.OkOnly, "Thông Báo")

        Catch ex As Exception
            MsgBox("Lưu thất bại!" + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
        End Try
    End Sub

    Private Sub GetData()
        Try
            o.Add_NewCommand("S00S_GetItemDataLienKet", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            dtInfo = o.ExecCommand_ReturnTable(o.Get_NewCommand)
        Catch ex As Exception
            MsgBox("Không lấy được dữ liệu." + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")
            ' Rethrown after the message so that LoadData, and then Load, also fail and the form
            ' closes.
            Throw ex
        End Try
    End Sub

    Private Sub SaveData()
        Try
            o.BeginTransaction()

            o.Add_NewCommand("SELECT * FROM S00T_LienKetBG", sys_ConData.sys_ConData.cmdType.Text)
            ' The SELECT names the target table for UpdateTable, which receives the whole dtInfo.
            ' An error rolls back the transaction and is rethrown, so the save button reports
            ' failure instead of success.
            o.UpdateTable(o.Get_NewCommand, dtInfo)

            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub FormatGrid()
        Try
            sys_Utility.sys_Utility.SetFormatGrid(g, "S00F_LienKetBG.g", o, lg)

            'ẩn cột
            For I As Integer = 1 To g.Cols.Count - 1
                ' Hides columns whose stored width is 0 to 2. For example, width 2 is hidden and
                ' width 3 stays shown. The loop starts at column 1, so column 0 is never checked.
                If g.Cols(I).Width >= 0 And g.Cols(I).Width < 3 Then
                    g.Cols(I).Visible = False
                End If
            Next

            g.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictCols

            ' Every column from Fixed onward is locked, then only TenBG is reopened, so the combo
            ' is the one way to change a row.
            For I As Integer = g.Cols.Fixed To g.Cols.Count - 1
                g.Cols(I).AllowEditing = False
            Next
            g.Cols("TenBG").AllowEditing = True
            For i As Integer = g.Cols.Fixed To g.Cols.Count - 1
                g.Cols(i).AllowMerging = True
            Next
        Catch ex As Exception
            MsgBox("Không lấy được định dạng lưới." + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Thông Báo")

        End Try
    End Sub

    Private Sub LoadData(ByVal Type As Integer)
        Try
            If Type = 0 Then
                GetData()
                ' Redraw stays off while the data source and column formats change.
                g.Redraw = False
                g.DataSource = dtInfo
                FormatGrid()
                g.Redraw = True
            End If

            'Combo bảng giá
            Dim DMC As New S00C_DanhMuc(o, lg)
            ' Filled on every call, including Type 1, which refreshes only this list.
            cboBangGia.DataSource = DMC.GetCodeName_BangGia
            cboBangGia.DisplayMember = "Name"
            cboBangGia.ValueMember = "Code"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub S00F_LienKetBG_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts when any row is added, modified or deleted. dtInfo is Nothing when loading failed
        ' and Load closed the form.
        If dtInfo Is Nothing Then Exit Sub
        ' Answering No keeps the form open. The V texts are used when lg is "v" in any letter
        ' case, and the E texts otherwise.
        If dtInfo.GetChanges() IsNot Nothing Then
            If MessageBox.Show(IIf(lg.ToLower = "v", S00M_DanhMuc.MsgCloseV, S00M_DanhMuc.MsgCloseE), IIf(lg.ToLower = "v", S00M_DanhMuc.MsgTitleV, S00M_DanhMuc.MsgTitleE), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub g_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.AfterEdit
        If g.Cols(e.Col).Name.ToLower = "TenBG".ToLower Then
            ' TenBG shows the combo's Name, while its Code (the ValueMember) goes into MaBG. This
            ' check ignores case, but the one in StartEdit does not.
            g.Item(e.Row, "MaBG") = cboBangGia.SelectedValue
        End If
    End Sub

    Private Sub g_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.StartEdit
        If g.Cols(e.Col).Name = "TenBG" Then
            ' The combo replaces the default editor only for TenBG.
            g.Editor = cboBangGia
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Type 1 skips re-reading the grid data, so unsaved edits in dtInfo are kept.
        LoadData(1)
    End Sub
End Class
