' Wraps a sys_ConData object to read lookup tables and single values from the database, with each
' method sending one command and handing back what the object returns. Most methods join a stored
' procedure name with the text held in lg, placed inside single quotes as the first argument, and
' run that string through ExecQuery_ReturnTable. GetCodeName_LoaiChungTu and GetThamSoHeThong
' instead call Add_NewCommand, then Add_MyParametersCommand once per parameter, then
' Get_NewCommand, all on the same shared object. Every method rethrows whatever exception it
' catches.
Imports sys_ConData
Imports System.Data.SqlClient
Public Class S00C_DanhMuc
    ''' <summary>
    ''' Object that runs every query in this class. The parameterless constructor creates a new one.
    ''' The second constructor takes one from the caller, so several instances can share it.
    ''' </summary>
    Dim o As sys_ConData.sys_ConData
    ''' <summary>
    ''' Text inserted as the first quoted argument of most procedure calls below. It starts as "v"
    ''' and is replaced only through the second constructor.
    ''' </summary>
    Public lg As String = "v"
    ''' <summary>
    ''' Creates its own data object and sets lg to "v", the same value as the field initializer.
    ''' </summary>
    Public Sub New()
        o = New sys_ConData.sys_ConData
        lg = "v"
    End Sub
    ''' <summary>
    ''' Keeps the caller's data object and language text exactly as passed.
    ''' </summary>
    Public Sub New(ByVal objData As sys_ConData.sys_ConData, ByVal strLang As String)
        o = objData
        lg = strLang
    End Sub

#Region " Property "
    ''' <summary>
    ''' Functions declared without an As clause return Object. Callers get the DataTable typed as
    ''' Object and must cast it when Option Strict is On.
    ''' </summary>
    Public Function GetCodeName_NhomHang()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_NhomHang '" & lg & "'")
            Return tbl
        Catch ex As Exception
            ' Passes the failure straight back to the caller. The catch blocks below follow the
            ' same pattern and add no handling of their own.
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_NhomHangCha()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_NhomHangCha '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_PPTinhGiaVon()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("SYS_GetCodeName_PPTinhGiaVon '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_ThueSuat()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeNhame_ThueSuat '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_TyGia()
        Try
            ' The only GetCodeName_ call here that sends no language argument, so its result does
            ' not depend on lg.
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_TyGia")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_NhomKH()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeNhame_NhomKH '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_ChiPhi()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeNhame_ChiPhi '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_BoPhan()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeNhame_BoPhan '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_KhoHang()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeNhame_KhoHang '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_HangHoa()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_HangHoa '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_KhachHang()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeNhame_KhachHang '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_NhaCungCap()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeNhame_NhaCungCap '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetCodeName_NhanVien()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeNhame_NhanVien '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_BangGia()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_BangGia '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetDataInfo_KhachHang(ByVal MaKH As String) As DataTable
        Try
            ' Doubles each single quote in the key and sends it as an N-prefixed Unicode literal,
            ' so an input of A'B becomes N'A''B'. The result has all columns of the matching rows,
            ' or zero rows if none match.
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("select * from S00T_KhachHang where MaKH= N'" & Replace(MaKH, "'", "''") & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_DoiTuong()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeNhame_DoiTuong '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_HinhThucTT()
        Try
            ' This and the next two methods call the same procedure with a second quoted argument.
            ' Here it is empty, and below it is 'TM' or 'NH'.
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_HinhThucTT '" & lg & "',''")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_HinhThucTT_TM()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_HinhThucTT '" & lg & "','TM'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_HinhThucTT_NH()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_HinhThucTT '" & lg & "','NH'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_LoaiPhieuTC()
        Try
            ' Sends only the language argument. The next two methods call the same procedure with
            ' 'Thu' or 'Chi' added as a second argument.
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_LoaiPhieuTC '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_LoaiPhieuThu()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_LoaiPhieuTC '" & lg & "','Thu'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_LoaiPhieuChi()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_LoaiPhieuTC '" & lg & "','Chi'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_LoaiCN()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_LoaiCN '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_KhoMacDinh()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_KhoMacDinh '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function LayChietKhau_TheVip(ByVal MaThe As String) As Double
        Try
            ' Escapes the card code the same way as GetDataInfo_KhachHang before embedding it.
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_LayChietKhau_TheVip N'" & Replace(MaThe, "'", "''") & "'")
            ' Uses only the first column of the first row. With no rows the result is 0. A DBNull
            ' in that cell cannot convert to Double and throws InvalidCastException, which then
            ' rethrows to the caller.
            If tbl.Rows.Count > 0 Then
                LayChietKhau_TheVip = tbl.Rows(0).Item(0)
            Else
                LayChietKhau_TheVip = 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Follows the same pattern as LayChietKhau_TheVip but converts to Integer. VB rounds half to
    ''' even in this conversion, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public Function KiemTra_TheVip(ByVal MaThe As String) As Integer
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_KiemTra_TheVip N'" & Replace(MaThe, "'", "''") & "'")
            ' An empty result gives 0, the same value the caller would see if the first cell held
            ' 0.
            If tbl.Rows.Count > 0 Then
                KiemTra_TheVip = tbl.Rows(0).Item(0)
            Else
                KiemTra_TheVip = 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_KhuVuc()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_KhuVuc '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_Mon()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_Mon '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_NVL()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_NVL '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_HangHoa_ThanhPham()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_HangHoa_ThanhPham '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetCodeName_HangHoa_NVL()
        Try
            Dim tbl As DataTable = o.ExecQuery_ReturnTable("S00S_GetCodeName_HangHoa_NVL '" & lg & "'")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Unlike most methods here, it passes both the group and the language as typed NVarChar
    ''' parameters instead of text in the command string, so neither value needs its quotes doubled.
    ''' </summary>
    Public Function GetCodeName_LoaiChungTu(ByVal Nhom As String)
        Try
            Call o.Add_NewCommand("S00S_GetCodeName_LoaiChungTu", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            Call o.Add_MyParametersCommand("@Nhom", SqlDbType.NVarChar, Nhom)
            Call o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            ' Gets the command built by the two calls above and runs it, returning the resulting
            ' table.
            Dim tbl As DataTable = o.ExecCommand_ReturnTable(o.Get_NewCommand)
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetThamSoHeThong(ByVal MaThamSo As String) As String
        Try
            ' The empty string is replaced by whatever ExecCommand_Scalar returns, converted to
            ' String on assignment.
            Dim MyRet As String = ""
            Call o.Add_NewCommand("S00S_GetThamSoHeThong", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            ' The parameter key goes in as a typed value, so a key containing a single quote needs
            ' no escaping here.
            Call o.Add_MyParametersCommand("@MaThamSo", SqlDbType.NVarChar, MaThamSo)
            MyRet = o.ExecCommand_Scalar(o.Get_NewCommand)
            Return MyRet
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
