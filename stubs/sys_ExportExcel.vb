' Stand-in for the maker's export library sys_ExportExcel, which can't be had: fills a copy of an .xls template
' opened in the Excel stand-in and hands it to the user, with the members the goods and partner lists call.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace sys_ExportExcel
    Public Class sys_ExportExcel
        Public Enum isTextAlign
            AlignLeft
            AlignCenter
            Xl_TextLeft
        End Enum

        Private sFormatNum As String
        Private sFormatDate As String
        Private dicStyle As New Dictionary(Of String, ICellStyle)

        ' The goods list's third argument (True) shows no meaning here.
        Public Sub New(ByVal FormatNum As String, ByVal FormatDate As String, Optional ByVal bFlag As Boolean = False)
            sFormatNum = FormatNum
            sFormatDate = FormatDate
        End Sub

        ' Callers build paths with "\", as on Windows.
        Private Shared Function FixPath(ByVal sPath As String) As String
            Return sPath.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        Public Sub CreateTemplate(ByVal FileName As String, ByVal Template As String, ByVal app As Excel.Application, ByRef book As Excel.Workbook, ByRef sheets As Excel.Sheets, Optional ByVal iSheet As Integer = 1)
            FileName = FixPath(FileName)
            app.Close(FileName)
            Directory.CreateDirectory(Path.GetDirectoryName(FileName))
            File.Copy(FixPath(Template), FileName, True)
            book = New Excel.Workbook(FileName)
            book.Book.SetActiveSheet(iSheet - 1)
            sheets = New Excel.Sheets(book)
            dicStyle.Clear()
        End Sub

        ' Inserts iCount rows at iRow shaped like the template's data row iMau (1 = the row above iRow, 2 = the row at iRow).
        Public Sub InsertRow(ByVal app As Excel.Application, ByVal book As Excel.Workbook, ByVal sheets As Excel.Sheets, ByVal iRow As Integer, ByVal iCount As Integer, ByVal iMau As Integer)
            Dim sh As ISheet = sheets.Item(book.Book.ActiveSheetIndex + 1)
            Dim iSrc As Integer = iRow - 2 + iMau
            sh.ShiftRows(iRow, sh.LastRowNum, iCount, True, False)
            If iSrc >= iRow Then iSrc += iCount
            Dim src As IRow = sh.GetRow(iSrc)
            For r As Integer = iRow To iRow + iCount - 1
                Dim nr As IRow = sh.CreateRow(r)
                nr.Height = src.Height
                For Each c As ICell In src
                    nr.CreateCell(c.ColumnIndex).CellStyle = c.CellStyle
                Next
            Next
        End Sub

        ' Writes Value at (iRow, iCol), 0-based, or a DataRow's fields across from iCol; (iToRow, iToCol) ends a merge.
        ' b9, b10, i11 and i15 are what the goods list passes (False, False, 10, 1), with no meaning seen here.
        Public Sub XuatDuLieu(ByVal app As Excel.Application, ByVal book As Excel.Workbook, ByVal sheets As Excel.Sheets, ByVal Value As Object, ByVal iRow As Integer, ByVal iCol As Integer, Optional ByVal iToRow As Integer = -1, Optional ByVal iToCol As Integer = -1, Optional ByVal b9 As Boolean = False, Optional ByVal b10 As Boolean = False, Optional ByVal i11 As Integer = 10, Optional ByVal Align As isTextAlign = isTextAlign.AlignLeft, Optional ByVal iSheet As Integer = 1, Optional ByVal bBold As Boolean = False, Optional ByVal i15 As Integer = 1)
            Dim sh As ISheet = sheets.Item(iSheet)
            If TypeOf Value Is DataRow Then
                For Each v As Object In CType(Value, DataRow).ItemArray
                    WriteCell(book.Book, sh, v, iRow, iCol, Align, bBold)
                    iCol += 1
                Next
            Else
                WriteCell(book.Book, sh, Value, iRow, iCol, Align, bBold)
                If iToRow >= 0 AndAlso iToCol >= 0 AndAlso (iToRow > iRow OrElse iToCol > iCol) Then
                    sh.AddMergedRegion(New CellRangeAddress(iRow, iToRow, iCol, iToCol))
                End If
            End If
        End Sub

        Private Sub WriteCell(ByVal wb As HSSFWorkbook, ByVal sh As ISheet, ByVal v As Object, ByVal r As Integer, ByVal c As Integer, ByVal Align As isTextAlign, ByVal bBold As Boolean)
            Dim row As IRow = If(sh.GetRow(r), sh.CreateRow(r))
            Dim cell As ICell = If(row.GetCell(c), row.CreateCell(c))
            Dim sFormat As String = ""
            Select Case Convert.GetTypeCode(v)
                Case TypeCode.Empty, TypeCode.DBNull
                    cell.SetCellType(CellType.Blank)
                Case TypeCode.DateTime
                    cell.SetCellValue(CDate(v))
                    sFormat = sFormatDate
                Case TypeCode.Boolean
                    cell.SetCellValue(CBool(v))
                Case TypeCode.String, TypeCode.Char, TypeCode.Object
                    cell.SetCellValue(v.ToString)
                Case Else
                    cell.SetCellValue(CDbl(v))
                    sFormat = sFormatNum
            End Select
            ' Styles are shared by key: an .xls holds at most 4000 of them.
            Dim old As ICellStyle = cell.CellStyle
            Dim key As String = old.Index & "|" & sFormat & "|" & Align & "|" & bBold
            Dim st As ICellStyle = Nothing
            If Not dicStyle.TryGetValue(key, st) Then
                st = wb.CreateCellStyle
                st.CloneStyleFrom(old)
                If sFormat <> "" Then st.DataFormat = wb.CreateDataFormat.GetFormat(sFormat)
                st.Alignment = If(Align = isTextAlign.AlignCenter, HorizontalAlignment.Center, HorizontalAlignment.Left)
                Dim f As IFont = old.GetFont(wb)
                If f.IsBold <> bBold Then
                    Dim nf As IFont = wb.CreateFont
                    nf.CloneStyleFrom(f)
                    nf.IsBold = bBold
                    st.SetFont(nf)
                End If
                dicStyle(key) = st
            End If
            cell.CellStyle = st
        End Sub

        ' Saves the workbook to its file and leaves it open in Excel for the user.
        Public Sub CreateTemplate_Destroy(ByVal app As Excel.Application, ByVal book As Excel.Workbook, ByVal sheets As Excel.Sheets)
            If book Is Nothing OrElse Not book.IsOpen Then Exit Sub
            book.Save()
            book.Show()
        End Sub

        ' Each file is opened alone before it is deleted: Windows refuses to delete a file Excel holds, Mono would not.
        Public Sub DeleteAllFileExcel(ByVal Folder As String)
            For Each f As String In Directory.GetFiles(FixPath(Folder))
                Using New FileStream(f, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                End Using
                File.Delete(f)
            Next
        End Sub
    End Class
End Namespace
