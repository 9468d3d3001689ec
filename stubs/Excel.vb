' Stand-in for Microsoft Excel, the host program the export drives through COM, which can't be had here: a plain
' Application whose workbooks are .xls files held through NPOI, kept open (their files locked) once handed to the user.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Excel
    Public Class Application
        ' Workbooks handed to the user, open as in Excel until the user closes them.
        Friend Shared OpenBooks As New List(Of Workbook)

        ' A new export over a file still shown stands for the user having closed it.
        Friend Sub Close(ByVal file As String)
            For Each b As Workbook In OpenBooks.FindAll(Function(x) x.FileName = file)
                b.Close()
            Next
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbook
        Friend FileName As String
        Friend Book As HSSFWorkbook
        Private fs As FileStream

        Friend Sub New(ByVal file As String)
            FileName = file
            fs = New FileStream(file, FileMode.Open, FileAccess.ReadWrite, FileShare.Read)
            Dim ms As New MemoryStream
            fs.CopyTo(ms)
            ms.Position = 0
            Book = New HSSFWorkbook(ms)
        End Sub

        Friend ReadOnly Property IsOpen() As Boolean
            Get
                Return fs IsNot Nothing
            End Get
        End Property

        Friend Sub Save()
            Dim ms As New MemoryStream
            Book.Write(ms)
            fs.SetLength(0)
            fs.Write(ms.ToArray, 0, CInt(ms.Length))
            fs.Flush()
        End Sub

        Friend Sub Show()
            If Not Application.OpenBooks.Contains(Me) Then Application.OpenBooks.Add(Me)
        End Sub

        Friend Sub Close()
            fs.Dispose()
            fs = Nothing
            Application.OpenBooks.Remove(Me)
        End Sub
    End Class

    Public Class Sheets
        Friend Workbook As Workbook

        Friend Sub New(ByVal book As Workbook)
            Workbook = book
        End Sub

        ' 1-based, as in Excel.
        Friend ReadOnly Property Item(ByVal index As Integer) As ISheet
            Get
                Return Workbook.Book.GetSheetAt(index - 1)
            End Get
        End Property
    End Class
End Namespace
