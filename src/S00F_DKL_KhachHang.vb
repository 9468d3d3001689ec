' A filter dialog for partner lists: loading fills the group combo, ticks the one partner-type box
' that matches the constructor's type code and locks all three boxes. Every close path runs
' FormClosing, which packs the boxes into a bit mask and raises aaEventFinding with the filter
' values and find. The buttons, and their Escape and Ctrl+N shortcuts, only set find before
' closing.
Imports sys_ConData.sys_ConData
Public Class S00F_DKL_KhachHang

#Region "Event bắn ra form gọi 3 biến Đối tượng cần tìm, LookID=0(ko change), Kết quả=1(Esc mà ko chọn)"
    ''' <summary>
    ''' Reported as bFind. Nhận sets 0; a value from the third constructor survives any other close.
    ''' </summary>
    Private find As Integer
    Public Event aaEventFinding(ByVal MaKhach As String, ByVal TenKhach As String, ByVal NhomKhach As String, ByVal TuNgay As Date, ByVal DenNgay As Date, ByVal Loai As Integer, ByVal SuDung As Boolean, ByVal bFind As Integer)
    Private Sub S00F_DKL_KhachHang_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Bit weights NV=1, NCC=2, KH=4; KH alone gives 4, NV plus KH gives 5.
        Dim bLoai As Integer = 0
        If chkNV.aaChecked Then bLoai = bLoai + 1
        If chkNCC.aaChecked Then bLoai = bLoai + 2
        If chkKH.aaChecked Then bLoai = bLoai + 4

        Me.Cursor = Cursors.WaitCursor
        ' Handlers run synchronously, so the wait cursor covers them.
        RaiseEvent aaEventFinding(txtMaKH.aaText, txtTenKH.aaText, cboNhomKH.aaValueCode, dtpTuNgay.aaValue, dtpDenNgay.aaValue, bLoai, chkSuDung.Checked, find)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub btnNhan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNhan.Click
        find = 0
        Me.Close()
    End Sub

    Private Sub btnBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBoQua.Click
        ' Only 0 is turned into 1; a caller's ifind of 2 stays 2.
        If find = 0 Then find = 1
        Me.Close()
    End Sub
#End Region

#Region "Khởi tạo"
    Private sec As sg_Sercurity.sg_Sercurity
    Private o As sys_ConData.sys_ConData
    Public lg As String = "v"

    Public Sub New()
        InitializeComponent()
        ' Until Nhận sets 0, any close (Bỏ qua, the title bar, a failed load) reports 1, a cancel.
        find = 1
        sec = New sg_Sercurity.sg_Sercurity
        lg = "v"
        o = New sys_ConData.sys_ConData
        sLoaiDoiTac = "KH"
    End Sub
    Dim strUser As String = ""
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal LoaiDoiTac As String)
        InitializeComponent()
        find = 1
        sec = objSec
        lg = strLang
        o = objData
        sLoaiDoiTac = LoaiDoiTac
    End Sub

    ''' <summary>
    ''' ifind sets what a close without Nhận reports.
    ''' </summary>
    Public Sub New(ByVal ifind As Integer, ByVal objData As sys_ConData.sys_ConData, ByVal objSec As sg_Sercurity.sg_Sercurity, ByVal strLang As String, ByVal LoaiDoiTac As String)
        InitializeComponent()
        find = ifind
        sec = objSec
        lg = strLang
        o = objData
        sLoaiDoiTac = LoaiDoiTac
    End Sub

    Private Sub S00F_DKL_KhachHang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LoadData()
            sec.aaSet_Control(Me, lg)
        Catch ex As Exception
            ' Closing here still raises aaEventFinding with the current find value, a cancel unless
            ' the caller gave another.
            MsgBox("Lỗi: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Thong Bao")
            Me.Close()
        End Try
    End Sub

    Private Sub MyFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each shortcut calls its button's handler only while that button is enabled and visible.
        If (e.KeyCode = Keys.Escape And btnBoQua.Enabled = True And btnBoQua.Visible = True) Then btnBoQua_Click(Nothing, Nothing)
        If (e.KeyCode = Keys.N And e.Control = True And btnNhan.Enabled = True And btnNhan.Visible = True) Then btnNhan_Click(Nothing, Nothing)
    End Sub
#End Region

#Region "Load Data"
    Private sLoaiDoiTac As String = "KH" ' NV/NCC/KH
    Private Sub LoadData()
        Try
            ' Only the end date is set here; the start date keeps its designer value.
            dtpDenNgay.aaValue = Now
            Dim t As New S00C_DanhMuc(o, lg)

            Dim sTable As DataTable = t.GetCodeName_NhomKH
            ' An empty first entry with Code "" lets the combo be left without a group.
            Dim r As DataRow = sTable.NewRow
            r("Code") = "" : r("Name") = ""
            sTable.Rows.InsertAt(r, 0)
            cboNhomKH.aaDataSource = sTable

            ' Nếu truyền loại đối tác 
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

            ' Locked, so the mask is decided by the constructor's type code alone.
            chkKH.Enabled = False
            chkNCC.Enabled = False
            chkNV.Enabled = False

        Catch ex As Exception
            ' Goes to the Load handler, which shows the message and closes the form.
            Throw ex
        End Try
    End Sub

#End Region

End Class
