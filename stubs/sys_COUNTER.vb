' Stand-in for the maker's library sys_COUNTER, which can't be had: the automatic codes kept in the table
' SYS_Counter (stubs/sys_COUNTER.sql), read through its own connection from the program's setting.
Imports System.Configuration
Imports MySqlConnector

Namespace sys_COUNTER
    Public Class sys_cCounter
        Private ReadOnly sConn As String

        Public Sub New()
            sConn = ConfigurationManager.ConnectionStrings("S00DanhMuc").ConnectionString
        End Sub

        Private Function Exec(ByVal sql As String, ByVal key As String) As DataTable
            Using cn As New MySqlConnection(sConn), cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@Key", key)
                cn.Open()
                Dim t As New DataTable
                t.Load(cmd.ExecuteReader())
                Return t
            End Using
        End Function

        ' The next code, without advancing the counter; "" when the key has no counter.
        Public Function aaGetCounter(ByVal key As String) As String
            Dim t As DataTable = Exec("SELECT TienTo, DoDai, GiaTri FROM SYS_Counter WHERE MaCounter = @Key", key)
            If t.Rows.Count = 0 Then Return ""
            Dim r As DataRow = t.Rows(0)
            Return CStr(r("TienTo")) & (CInt(r("GiaTri")) + 1).ToString().PadLeft(CInt(r("DoDai")), "0"c)
        End Function

        Public Sub aaGhiTangCounter(ByVal key As String)
            Exec("UPDATE SYS_Counter SET GiaTri = GiaTri + 1 WHERE MaCounter = @Key", key)
        End Sub
    End Class
End Namespace
