' Stand-in for the grid of the maker's library sg_Controls, which can't be had: the C1FlexGrid stand-in plus its aa* members.
Namespace sg_Controls
    Public Class sg_Grid
        Inherits C1.Win.C1FlexGrid.C1FlexGrid

        Public Property aaColNotNull As String = ""
        Public Property aaPaste As Boolean
        Public Property aaCopy As Boolean
            Get
                Return v.ClipboardCopyMode <> DataGridViewClipboardCopyMode.Disable
            End Get
            Set(ByVal value As Boolean)
                v.ClipboardCopyMode = If(value, DataGridViewClipboardCopyMode.EnableWithoutHeaderText, DataGridViewClipboardCopyMode.Disable)
            End Set
        End Property

        ' Deletes each data row whose aaColNotNull cell is empty; a name that is not a column leaves the rows alone.
        Public Sub aaDeleteRowNull()
            Dim c As Integer = Cols.IndexOf(aaColNotNull)
            If c < 0 Then Return
            For i As Integer = Rows.Count - 1 To Rows.Fixed Step -1
                If Rows(i).IsNode Then Continue For
                Dim val As Object = Item(i, c)
                If val Is Nothing OrElse IsDBNull(val) OrElse val.ToString.Trim = "" Then Rows.Remove(i)
            Next
        End Sub
    End Class
End Namespace
