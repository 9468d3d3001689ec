''' <summary>
''' Edits a grid of rows that belong to one item code, MaHang, which the caller passes in. On load,
''' a stored procedure fills dtInfo, which is bound to grid g. A second query fills dtHangHoa with
''' the other active items of LoaiHH 0 or 1, and this table serves as the lookup list. Pressing
''' Enter in the MaMon column opens search dialog sf over that list, and its events fill or clear
''' the current row. Grid edits stay in dtInfo until btnF4 stamps MaHang on the live rows and writes
''' the table back inside a transaction.
''' </summary>
Public Class S00F_GoiMonNhanh
    Inherits sys_InheritsForm.Template_4
    Dim sec As sg_Sercurity.sg_Sercurity
    Dim dtInfo As DataTable
    Dim o As sys_ConData.sys_ConData
    Public lg As String = "v"
    Dim strUser As String = ""
    Dim MaHang As String = ""
    Dim TenHang As String = ""
    ''' <summary>
    ''' With no arguments the form uses a new connection, user "admin" and an empty MaHang, so
    ''' LoadData queries with an empty code.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        o = New sys_ConData.sys_ConData
        strUser = "admin"
        MaHang = ""
        sec = New sg_Sercurity.sg_Sercurity(strUser, lg)
        dtInfo = New DataTable
        dtHangHoa = New DataTable

    End Sub
    Public Sub New(ByVal obj As sys_ConData.sys_ConData, ByVal objsec As sg_Sercurity.sg_Sercurity, ByVal MaHang_ As String, ByVal TenHang_ As String, ByVal User As String, ByVal lang As String)
        InitializeComponent()
        MaHang = MaHang_
        TenHang = TenHang_
        o = obj
        sec = objsec
        dtInfo = New DataTable
        strUser = User
        lg = lang
        dtHangHoa = New DataTable
    End Sub
    Private Sub LoadData()
        Try
            o.Add_NewCommand("S00S_GetData_GoiMonNhanh", sys_ConData.sys_ConData.cmdType.StoredProcedure)
            o.Add_MyParametersCommand("@MaHang", SqlDbType.NVarChar, MaHang)
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            dtInfo = o.ExecCommand_ReturnTable(o.Get_NewCommand)

            ' Redraw stays off while the table is bound and the saved layout is applied, so the
            ' grid paints once; errors are rethrown to the Load handler.
            g.Redraw = False
            g.DataSource = dtInfo
            formatgrid()


            g.Redraw = True
            ' Leaving out the current MaHang means no row can pick the item it belongs to.
            o.Add_NewCommand("Select Code = MaHang, Name = case when @lang = 'v' then TenHang_V else TenHang_E end from S00T_HangHoa where SuDung = 1 and LoaiHH in (0,1) and MaHang <> @MaHang", sys_ConData.sys_ConData.cmdType.Text) ' Ngoài những giá trị đang giao dịch, SuDung = 1
            o.Add_MyParametersCommand("@lang", SqlDbType.NVarChar, lg)
            o.Add_MyParametersCommand("@MaHang", SqlDbType.NVarChar, MaHang)

            dtHangHoa = o.ExecCommand_ReturnTable(o.Get_NewCommand)
            lblMaHang.Text = MaHang
            lblTenHang.Text = TenHang

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub formatgrid()
        Try
            ' The layout is read under the key "S00F_GoiMonNhanh.g", the same key the
            ' aaSaveFormatGrids handler writes.
            sys_Utility.sys_Utility.SetFormatGrid(g, "S00F_GoiMonNhanh.g", o, lg)

            '---------Ẩn cột có chiều rộng nhỏ hơn 5 pixel---------
            For ii As Integer = g.Cols.Fixed To g.Cols.Count - 1
                If g.Cols(ii).Width < 5 Then g.Cols(ii).Visible = False
            Next
        Catch ex As Exception
            MessageBox.Show("Lỗi:" & ex.Message, "RalneTix", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub
    Private Sub SaveData()
        Try
            o.BeginTransaction()
            ' The select names the target table for UpdateTable, which writes the pending changes
            ' in dtInfo; any failure rolls back and is rethrown to btnF4.
            o.Add_NewCommand("SELECT * FROM S00T_HangHoa_GoiMonNhanh", sys_ConData.sys_ConData.cmdType.Text)
            o.UpdateTable(o.Get_NewCommand, dtInfo)
            o.CommitTransaction()
        Catch ex As Exception
            o.RollBackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub S00F_GoiMonNhanh_aaSaveFormatGrids(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.aaSaveFormatGrids
        sys_Utility.sys_Utility.SaveFormatGrid(g, "S00F_GoiMonNhanh.g", o)
    End Sub
    Private Sub S00F_GoiMonNhanh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub
    Dim WithEvents sf As New sys_Utility.FormSearch
    Dim dtHangHoa As DataTable
    Private Sub g_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles g.KeyDownEdit
        If e.KeyCode = Keys.Enter AndAlso g.Cols(e.Col).Name.ToLower = "MaMon".ToLower Then
            sf.A_LoadInfo(dtHangHoa, "Mã hàng|Tên hàng", "150|350", "Search", g.Editor.Text, "Code|Name", "dd/MM/yyyy", "#,##0.##")
            sf.ShowDialog()
        End If
    End Sub
    Private Sub sf_aaFormClose() Handles sf.aaFormClose
        Try
            ' Quotes are doubled so a code such as A'B stays a valid filter literal; a code not in
            ' the list clears the cell and TenMon and moves editing to the column before MaMon.
            If dtHangHoa.Select("Code = '" & g.Editor.Text.Replace("'", "''") & "'").Length = 0 Then
                g.Editor.Text = ""
                g.Item(g.Row, "TenMon") = ""
                g.StartEditing(g.Row, g.Cols("MaMon").Index - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub sf_aaItemSelected(ByVal dr As System.Data.DataRow, ByVal Multi As Boolean) Handles sf.aaItemSelected
        Try
            ' The chosen code goes into the open editor, so it is committed when editing leaves
            ' the cell, and editing then moves to the column before SoLuong.
            g.Editor.Text = dr("Code")

            g.Item(g.Row, "TenMon") = dr("Name")

            g.StartEditing(g.Row, g.Cols("SoLuong").Index - 1)
        Catch ex As Exception
            MessageBox.Show("Lỗi:" & ex.Message, "RalneTix", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

    End Sub

    Private Sub g_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles g.StartEdit
        ' A row with no quantity yet, a new one, starts with 1; a quantity entered stays.
        If IsDBNull(g.Item(e.Row, "SoLuong")) Then g.Item(e.Row, "SoLuong") = 1
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        ' A g.Row of 0 or less is the header row or no selection, so nothing is removed.
        If g.Row <= 0 Then Return
        Try
            If MsgBox("Bạn có chắc muốn xoá: " & g.Item(g.Row, "MaMon") & " ?", MsgBoxStyle.YesNo, "RalneTix") = MsgBoxResult.Yes Then
                ' The removal only changes the bound table and reaches the database only when
                ' btnF4 saves.
                g.Rows.Remove(g.Row)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Try
            g.aaDeleteRowNull()
            For Each R As DataRow In dtInfo.Rows
                ' Deleted and Detached rows are skipped because writing a field of a deleted
                ' DataRow throws.
                If R.RowState <> DataRowState.Deleted And R.RowState <> DataRowState.Detached Then
                    R("MaHang") = MaHang
                End If
            Next
            SaveData()
            MsgBox("Lưu thành công!", MsgBoxStyle.OkOnly, "RalneTix")
        Catch ex As Exception
            MsgBox("Lưu thất bại!" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "RalneTix")
        End Try
    End Sub
End Class
