' Collects goods filter criteria (code, name, group, type checkboxes, date range, in-use flag) and
' hands them to the caller through aaEventFinding, which is raised from FormClosing on every
' close. The find field travels with the event as bFind, so listeners can tell an accept (0, set
' by btnNhan) from a cancel or a caller-chosen code. On load, the end date is set to now, the
' group combo gets a blank first entry, and the security object applies its control settings.
Imports sg_Controls
Public Class S00F_DKL_HangHoa
    Inherits sys_InheritsForm.Template_4

    ''' <summary>
    ''' Reported as bFind. It is 0 after btnNhan; otherwise it keeps the constructor's value, except
    ''' that btnBoQua turns 0 into 1.
    ''' </summary>
    Private find As Integer
    Public Event aaEventFinding(ByVal MaHang As String, ByVal LoaiHH As String, ByVal TenHang As String, ByVal NhomHang As String, ByVal TuNgay As Date, ByVal DenNgay As Date, ByVal SuDung As Boolean, ByVal bFind As Integer)
    Private sec As sg_Sercurity.sg_Sercurity
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Private strUser As String = ""

    Private Sub S00F_DKL_HangHoa_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim LoaiHH As String = ""
        ' Each checked box appends its digit and a bar, so checking the first and third gives
        ' "0|2|", and checking none gives an empty string.
        If chkThanhPham.Checked Then LoaiHH = LoaiHH & "0|"
        If chkHangHoa.Checked Then LoaiHH = LoaiHH & "1|"
        If chkNVL.Checked Then LoaiHH = LoaiHH & "2|"

        Me.Cursor = Cursors.WaitCursor
        ' Raised on every close, including cancels and a failed load, so a listener must check
        ' bFind before using the criteria.
        RaiseEvent aaEventFinding(txtMaHang.aaText, LoaiHH, txtTenHang.aaText, CStr(cboNhomHang.aaValueCode), dtpTuNgay.aaValue, dtpDenNgay.aaValue, chkSuDung.aaChecked, find)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnNhan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNhan.Click
        find = 0 'Click nut Nhan
        Me.Close()
    End Sub

    Private Sub btnBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBoQua.Click
        ' Only 0 becomes 1; any other value passed to the third constructor is kept.
        If find = 0 Then find = 1 'Huy bo tim kiem
        Me.Close()
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Until Nhận sets 0, any close (Bỏ qua, the title bar, a failed load) reports 1, a cancel.
        find = 1
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
        o = New sys_ConData.sys_ConData
    End Sub

    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String)
        MyBase.New()
        InitializeComponent()
        find = 1
        sec = objSec
        lg = strLang
        o = objData
    End Sub

    Public Sub New(ByVal ifind As Integer, ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String)
        MyBase.New()
        InitializeComponent()
        ' Lets the caller choose the code that is reported when the form closes without btnNhan.
        find = ifind
        sec = objSec
        lg = strLang
        o = objData
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' The click handlers ignore sender and e, so passing Nothing is enough.
            If btnBoQua.Enabled = True And btnBoQua.Visible = True Then
                btnBoQua_Click(Nothing, Nothing)
            End If
        End If
        If e.KeyCode = Keys.N And e.Control Then
            If btnNhan.Enabled = True And btnNhan.Visible = True Then
                btnNhan_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub LoadData()
        Try
            dtpDenNgay.aaValue = Now

            Dim S00C As New S00C_DanhMuc(o, lg)
            Dim drv As DataRow
            Dim Dat1 As DataTable = CType(S00C.GetCodeName_NhomHang(), DataTable)
            drv = Dat1.NewRow
            drv("Code") = "" : drv("Name") = ""
            ' A blank row at index 0 gives the combo an empty-code first item.
            Dat1.Rows.InsertAt(drv, 0)
            cboNhomHang.aaDataSource = Dat1

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub S00F_DKL_HangHoa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
            ' This is skipped when LoadData throws, because control passes straight to the Catch.
            sec.aaSet_Control(Me, lg)
        Catch ex As Exception
            ' The close that follows reports a cancel unless the caller gave another value.
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            Me.Close()
        End Try
    End Sub
End Class
