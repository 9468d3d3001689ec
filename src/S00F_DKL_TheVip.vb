Public Class S00F_DKL_TheVip
    Public Event aaEventFinding(ByVal TuNgay As Date, ByVal DenNgay As Date, ByVal MaThe As String, ByVal TenThe As String, ByVal TenChuThe As String, ByVal DienThoai As String, ByVal SuDung As Boolean, ByVal bFind As Integer)
    Private find As Integer
    Private sec As sg_Sercurity.sg_Sercurity
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Private strUser As String = ""

    Private Sub S00F_DKL_TheVip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Cursor = Cursors.WaitCursor
        ' Raised on every close, whatever the path, so the caller always gets the criteria; the
        ' last argument separates the cases: 0 after Nhận, nonzero after Bỏ qua.
        RaiseEvent aaEventFinding(dtpTuNgay.aaValue, dtpDenNgay.aaValue, txtMaThe.aaText, txtTenThe.aaText, txtTenChuThe.aaText, txtDienThoai.aaText, chkSuDung.aaChecked, find)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnNhan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNhan.Click
        ' 0 marks confirmation and overrides any value given to the constructor.
        find = 0
        Me.Close()
    End Sub
 
    Private Sub btnBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBoQua.Click
        ' A nonzero value passed to the constructor is kept on cancel; only 0 becomes 1, so cancel
        ' never reports 0.
        If find = 0 Then find = 1
        Me.Close()
    End Sub

    Sub New()
        MyBase.new()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Until Nhận sets 0, any close (Bỏ qua, the title bar, a failed load) reports 1, a cancel.
        find = 1
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
        o = New sys_ConData.sys_ConData
    End Sub
    Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String)
        MyBase.new()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        find = 1
        sec = objSec
        lg = strLang
        o = objData
    End Sub
    Sub New(ByVal ifind As Integer, ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String)
        MyBase.new()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        find = ifind
        sec = objSec
        lg = strLang
        o = objData
    End Sub
    Private Sub S00F_DKL_TheVip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
            sec.aaSet_Control(Me, lg)
        Catch ex As Exception
            ' Closing here still raises aaEventFinding through FormClosing, with find as it
            ' stands: a cancel unless the caller gave another value.
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape AndAlso btnBoQua.Enabled And btnBoQua.Visible Then
            btnBoQua_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.N And e.Control AndAlso btnNhan.Enabled And btnNhan.Visible Then
            btnNhan_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub LoadData()
        Try

            ' Only the end date is set; the start date keeps its designer value of 1 January 1900,
            ' so the default range runs up to now.
            dtpDenNgay.aaValue = Now
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

 
End Class
