Imports System
Imports System.Data
Imports sys_ConData.sys_ConData
Imports sys_Utility.sys_Utility
Imports sys_ExportExcel.sys_ExportExcel
Module S00M_DanhMuc
    Private arr_f As System.Windows.Forms.FormCollection
    Dim TotalForm As Integer = 1
    Dim myForm(50) As System.Windows.Forms.Form
    Public strFile As String = ""
    Public strTemplate As String = ""
    Public FormatDate As String = "dd/MM/yyyy"
    ''' <summary>
    ''' For example, 1234.567 shows as "1,234.57" and 1234 as "1,234".
    ''' </summary>
    Public FormatNumExcel As String = "#,##0.##"
    Public formatNumReport As String = "#,##0.##"
    ''' <summary>
    ''' Returns True when a form with the same Name is already open, and activates it instead.
    ''' Otherwise it shows frm, records it and returns False. Matching is by Name only, so a
    ''' second instance of the same form counts as already open.
    ''' </summary>
    Public Function CheckFormIsLoad(ByVal frm As System.Windows.Forms.Form) As Boolean
        Dim i As Integer
        CheckFormIsLoad = False
        arr_f = System.Windows.Forms.Application.OpenForms
        For i = 0 To arr_f.Count - 1
            If (frm.Name = arr_f(i).Name) Then
                CheckFormIsLoad = True
                arr_f(i).Activate()
                Exit Function
            End If
        Next
        ' The slot index is reset to the open-form count before frm is shown.
        TotalForm = arr_f.Count
        frm.Show()
        myForm(TotalForm) = frm
        TotalForm += 1
    End Function


    Public tmp As sys_ExportExcel.sys_ExportExcel
    Public oExcel As Excel.Application
    Public wBook As Excel.Workbook
    Public wSheets As Excel.Sheets
    Public dtExcel As DataTable
    Public dtCompany As DataTable

    Public Function GetCompanyInfo() As DataTable
        Try
            Dim cnData As New sys_ConData.sys_ConData
            Dim tbl As DataTable
            tbl = cnData.ExecQuery_ReturnTable("exec dbo.Company_Info")
            Return tbl
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public MsgCloseV As String = "Dữ liệu đã thay đổi, bạn có muốn thoát không ?"
    Public MsgTitleV As String = "Thong Bao"

    Public MsgCloseE As String = "Data has changed, Do you want exit?"
    Public MsgTitleE As String = "Message"

    Public objDanhMuc As S00C_DanhMuc
End Module
