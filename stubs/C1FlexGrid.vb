' Stand-in for ComponentOne's grid C1.Win.C1FlexGrid, which no registry serves: a DataGridView shown inside a control with
' the members the screens use. Row 0 is the header and column 0 the fixed column; data rows are filled from the bound
' table's DefaultView (each row's Tag holds its DataRow, a Node for subtotal rows, or NewMark for the new-row line).
Imports System.ComponentModel

Namespace C1.Win.C1FlexGrid.Util.BaseControls
    Public Enum BorderStyleEnum : FixedSingle : Fixed3D : Flat : End Enum
End Namespace

Namespace C1.Win.C1FlexGrid
    Public Enum AggregateEnum : None : Clear : Sum : End Enum
    Public Enum AllowFreezingEnum : None : Columns : Rows : End Enum
    Public Enum AllowMergingEnum : None : RestrictCols : Nodes : End Enum
    Public Enum AllowSortingEnum : None : End Enum
    Public Enum BorderStyleEnum : Raised : End Enum
    Public Enum CellStyleEnum : Subtotal0 : Subtotal1 : Subtotal2 : End Enum
    Public Enum DragModeEnum : Manual : Automatic : AutomaticCopy : End Enum
    Public Enum FileFlags : IncludeFixedCells = 1 : End Enum
    Public Enum KeyActionEnum : MoveDown : MoveAcross : MoveAcrossOut : End Enum
    Public Enum SelectionModeEnum : Cell : Row : End Enum
    Public Enum TreeStyleFlags : Simple : End Enum

    Public Class RowColEventArgs
        Inherits EventArgs
        Public ReadOnly Row As Integer, Col As Integer
        Public Sub New(ByVal row As Integer, ByVal col As Integer)
            Me.Row = row : Me.Col = col
        End Sub
    End Class

    Public Class KeyEditEventArgs
        Inherits KeyEventArgs
        Public ReadOnly Row As Integer, Col As Integer
        Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal key As Keys)
            MyBase.New(key)
            Me.Row = row : Me.Col = col
        End Sub
    End Class

    Public Class Node
        Public ReadOnly Level As Integer
        Public Sub New(ByVal level As Integer)
            Me.Level = level
        End Sub
    End Class

    Public Class GridTree
        Public Property Column As Integer = -1
        Public Property Style As TreeStyleFlags
        ' Nodes are never collapsed here, so every level is already shown.
        Public Sub Show(ByVal level As Integer)
        End Sub
    End Class

    Public Class CellBorder
        Private g As C1FlexGrid
        Private st As BorderStyleEnum
        Friend Sub New(ByVal grid As C1FlexGrid)
            g = grid
        End Sub
        Public Property Style As BorderStyleEnum
            Get
                Return st
            End Get
            Set(ByVal value As BorderStyleEnum)
                st = value
                ' In this stub, any value sets the whole grid's cell border style to Raised, and
                ' only the Normal style has a grid to set. In C1FlexGrid, a CellBorder's Style
                ' sets the border of the cells that use that style.
                If g IsNot Nothing Then g.v.CellBorderStyle = DataGridViewCellBorderStyle.Raised
            End Set
        End Property
    End Class

    Public Class CellStyle
        Friend s As DataGridViewCellStyle
        Private g As C1FlexGrid
        Public ReadOnly Border As CellBorder
        Public Property Trimming As StringTrimming
        Friend Sub New(ByVal grid As C1FlexGrid, ByVal style As DataGridViewCellStyle, ByVal normal As Boolean)
            g = grid : s = style
            Border = New CellBorder(If(normal, grid, Nothing))
        End Sub
        Public Property BackColor As Color
            Get
                Return s.BackColor
            End Get
            Set(ByVal value As Color)
                s.BackColor = value : g.v.Invalidate()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return s.ForeColor
            End Get
            Set(ByVal value As Color)
                s.ForeColor = value : g.v.Invalidate()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return s.Font
            End Get
            Set(ByVal value As Font)
                s.Font = value : g.v.Invalidate()
            End Set
        End Property
    End Class

    Public Class CellStyleCollection
        Public ReadOnly Normal As CellStyle
        Private subs As New List(Of CellStyle)
        Friend Sub New(ByVal g As C1FlexGrid)
            Normal = New CellStyle(g, g.v.DefaultCellStyle, True)
            For i As Integer = 0 To 2
                subs.Add(New CellStyle(g, New DataGridViewCellStyle, False))
            Next
        End Sub
        Default Public ReadOnly Property Item(ByVal style As CellStyleEnum) As CellStyle
            Get
                Return subs(style)
            End Get
        End Property
    End Class

    Public Class Column
        Private g As C1FlexGrid
        Friend c As DataGridViewColumn, dc As DataColumn, w As Integer = -1, vis As Boolean = True, edit As Boolean = True
        Friend Sub New(ByVal grid As C1FlexGrid, ByVal col As DataGridViewColumn, ByVal dcol As DataColumn)
            g = grid : c = col : dc = dcol
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return c.Name
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return c.Index
            End Get
        End Property
        Public ReadOnly Property DataType As Type
            Get
                Return If(dc Is Nothing, GetType(String), dc.DataType)
            End Get
        End Property
        Public Property Caption As String
            Get
                Return c.HeaderText
            End Get
            Set(ByVal value As String)
                c.HeaderText = value
            End Set
        End Property
        Public Property Format As String
            Get
                Return c.DefaultCellStyle.Format
            End Get
            Set(ByVal value As String)
                c.DefaultCellStyle.Format = value
            End Set
        End Property
        ' -1 is the default width; 0 hides the column as in the real grid.
        Public Property Width As Integer
            Get
                Return w
            End Get
            Set(ByVal value As Integer)
                w = value : g.ApplyCols()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return vis
            End Get
            Set(ByVal value As Boolean)
                vis = value : g.ApplyCols()
            End Set
        End Property
        Public Property AllowEditing As Boolean
            Get
                Return edit
            End Get
            Set(ByVal value As Boolean)
                edit = value : g.ApplyCols()
            End Set
        End Property
        ''' <summary>
        ''' Column.AllowMerging and Row.AllowMerging are stored but never read here. Only the grid's
        ''' AllowMerging acts, and only on node rows. In C1FlexGrid, these properties allow adjacent
        ''' equal cells in that column or row to merge.
        ''' </summary>
        Public Property AllowMerging As Boolean
    End Class

    Public Class ColumnCollection
        Private g As C1FlexGrid
        Friend list As New List(Of Column)
        Private nFixed As Integer = 1
        Friend Sub New(ByVal grid As C1FlexGrid)
            g = grid
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
        Public Property Fixed As Integer
            Get
                Return nFixed
            End Get
            Set(ByVal value As Integer)
                nFixed = value : g.ApplyCols()
            End Set
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return list(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal name As String) As Column
            Get
                Dim i As Integer = IndexOf(name)
                If i < 0 Then Throw New ArgumentException("Column '" & name & "' not found.")
                Return list(i)
            End Get
        End Property
        Friend Function IndexOf(ByVal name As String) As Integer
            Return list.FindIndex(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    Public Class Row
        Private g As C1FlexGrid, i As Integer
        Friend Sub New(ByVal grid As C1FlexGrid, ByVal index As Integer)
            g = grid : i = index
        End Sub
        Private ReadOnly Property r As DataGridViewRow
            Get
                Return g.v.Rows(i - 1)
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return i
            End Get
        End Property
        Public ReadOnly Property Node As Node
            Get
                Return If(i > 0, TryCast(r.Tag, Node), Nothing)
            End Get
        End Property
        Public ReadOnly Property IsNode As Boolean
            Get
                Return Node IsNot Nothing
            End Get
        End Property
        Default Public Property Item(ByVal col As String) As Object
            Get
                Return g.Item(i, col)
            End Get
            Set(ByVal value As Object)
                g.Item(i, col) = value
            End Set
        End Property
        Public ReadOnly Property Style As CellStyle
            Get
                If IsNode Then Return g.Styles(CType(Node.Level, CellStyleEnum))
                Return New CellStyle(g, r.DefaultCellStyle, False)
            End Get
        End Property
        Public Property Height As Integer
            Get
                Return If(i = 0, g.v.ColumnHeadersHeight, r.Height)
            End Get
            Set(ByVal value As Integer)
                If i = 0 Then g.v.ColumnHeadersHeight = value Else r.Height = value
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return If(i = 0, g.v.ColumnHeadersVisible, r.Visible)
            End Get
            Set(ByVal value As Boolean)
                If i = 0 Then g.v.ColumnHeadersVisible = value Else r.Visible = value
            End Set
        End Property
        Public Property AllowEditing As Boolean
            Get
                Return i > 0 AndAlso Not r.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                If i > 0 Then r.ReadOnly = Not value
            End Set
        End Property
        Public Property AllowMerging As Boolean
    End Class

    Public Class RowCollection
        Implements IEnumerable(Of Row)
        Private g As C1FlexGrid
        Friend Sub New(ByVal grid As C1FlexGrid)
            g = grid
        End Sub
        Public Property DefaultSize As Integer
            Get
                Return g.v.RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                ' This setter also sets the header height to the row size plus 2. C1FlexGrid's
                ' DefaultSize only sets the default row height.
                g.v.RowTemplate.Height = value : g.v.ColumnHeadersHeight = value + 2
            End Set
        End Property
        Public ReadOnly Property Fixed As Integer
            Get
                Return 1
            End Get
        End Property
        ' The new-row line is not counted.
        Public ReadOnly Property Count As Integer
            Get
                Dim n As Integer = g.v.Rows.Count
                If n > 0 AndAlso g.v.Rows(n - 1).Tag Is C1FlexGrid.NewMark Then n -= 1
                Return n + 1
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException("index")
                Return New Row(g, index)
            End Get
        End Property
        ' A bound row's DataRow is deleted (it stays Deleted until the table is saved).
        Public Sub Remove(ByVal index As Integer)
            Dim r As DataGridViewRow = g.v.Rows(index - 1)
            If r.Tag Is C1FlexGrid.NewMark Then Return
            g.EndEdits(False)
            g.busy = True
            Try
                If TypeOf r.Tag Is DataRow Then CType(r.Tag, DataRow).Delete()
                g.v.Rows.Remove(r)
            Finally
                g.busy = False
            End Try
        End Sub
        Public Iterator Function GetEnumerator() As IEnumerator(Of Row) Implements IEnumerable(Of Row).GetEnumerator
            For i As Integer = 0 To Count - 1
                Yield New Row(g, i)
            Next
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    <DesignerCategory("Code")>
    Public Class C1FlexGrid
        Inherits UserControl
        Implements ISupportInitialize

        Friend Shared ReadOnly NewMark As New Object
        Friend WithEvents v As New View(Me)
        Private WithEvents dv As DataView
        Private tbl As DataTable
        Private mCols As ColumnCollection, mRows As RowCollection, mStyles As CellStyleCollection
        Friend busy As Boolean
        Private applying As Boolean
        Private noRow As Integer = -1, noCol As Integer = -1
        Private edNew As Control, edCur As Control, edParent As Control, edR As Integer, edC As Integer
        Private mAddNew, mEdit As Boolean, mExtend As Boolean
        Private mBorder As Util.BaseControls.BorderStyleEnum, mSel As SelectionModeEnum

        Public Event AfterAddRow As EventHandler(Of RowColEventArgs)
        Public Event StartEdit As EventHandler(Of RowColEventArgs)
        Public Event AfterEdit As EventHandler(Of RowColEventArgs)
        Public Event KeyDownEdit As EventHandler(Of KeyEditEventArgs)
        Public Event AfterDataRefresh As ListChangedEventHandler

        ''' <summary>
        ''' ColumnInfo and StyleInfo are only stored here. In C1FlexGrid, setting them applies the
        ''' column and style layout that the string describes.
        ''' </summary>
        Public Property ColumnInfo As String
        Public Property StyleInfo As String
        Public Property KeyActionEnter As KeyActionEnum
        ''' <summary>
        ''' KeyActionTab, AllowFreezing, AllowSorting and DragMode are stored but change nothing in
        ''' this stub, and AddCol makes every column NotSortable. In C1FlexGrid, these properties
        ''' control Tab handling, freezing, sorting by header click and drag-and-drop.
        ''' </summary>
        Public Property KeyActionTab As KeyActionEnum
        Public Property AllowFreezing As AllowFreezingEnum
        Public Property AllowSorting As AllowSortingEnum
        Public Property DragMode As DragModeEnum
        Public Property AllowDelete As Boolean
        Public Property AllowMerging As AllowMergingEnum
        Public ReadOnly Property Tree As New GridTree

        Public Sub New()
            mEdit = True
            v.Dock = DockStyle.Fill
            v.AllowUserToAddRows = False
            v.AllowUserToDeleteRows = False
            v.AllowUserToResizeRows = False
            v.RowHeadersVisible = False
            v.MultiSelect = False
            v.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            v.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            v.BackgroundColor = SystemColors.Window
            mCols = New ColumnCollection(Me)
            mRows = New RowCollection(Me)
            mStyles = New CellStyleCollection(Me)
            Controls.Add(v)
            BuildCols()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return mCols
            End Get
        End Property
        Public ReadOnly Property Rows As RowCollection
            Get
                Return mRows
            End Get
        End Property
        Public ReadOnly Property Styles As CellStyleCollection
            Get
                Return mStyles
            End Get
        End Property

        Public Shadows Property BorderStyle As Util.BaseControls.BorderStyleEnum
            Get
                Return mBorder
            End Get
            Set(ByVal value As Util.BaseControls.BorderStyleEnum)
                mBorder = value
                v.BorderStyle = If(value = Util.BaseControls.BorderStyleEnum.Fixed3D, Windows.Forms.BorderStyle.Fixed3D, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
        Public Property SelectionMode As SelectionModeEnum
            Get
                Return mSel
            End Get
            Set(ByVal value As SelectionModeEnum)
                mSel = value
                v.SelectionMode = If(value = SelectionModeEnum.Row, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property
        Public Property ExtendLastCol As Boolean
            Get
                Return mExtend
            End Get
            Set(ByVal value As Boolean)
                mExtend = value : ApplyCols()
            End Set
        End Property
        Public Property AllowEditing As Boolean
            Get
                Return mEdit
            End Get
            Set(ByVal value As Boolean)
                mEdit = value : ApplyCols()
            End Set
        End Property
        Public Property AllowAddNew As Boolean
            Get
                Return mAddNew
            End Get
            Set(ByVal value As Boolean)
                If value = mAddNew Then Return
                mAddNew = value
                If tbl IsNot Nothing Then FillRows()
            End Set
        End Property
        Public Property Redraw As Boolean
            Get
                Return _Redraw
            End Get
            Set(ByVal value As Boolean)
                ' Setting False does not suspend painting here; only setting True has an effect,
                ' an Invalidate. In C1FlexGrid, Redraw = False suspends repainting until it is set
                ' back to True.
                _Redraw = value
                If value Then v.Invalidate()
            End Set
        End Property
        Private _Redraw As Boolean = True

        ' The grid shows the table's DefaultView, so a RowFilter on it changes the rows shown.
        Public Property DataSource As Object
            Get
                Return tbl
            End Get
            Set(ByVal value As Object)
                EndEdits(False)
                tbl = CType(value, DataTable)
                dv = If(tbl Is Nothing, Nothing, tbl.DefaultView)
                BuildCols()
                FillRows()
            End Set
        End Property

        Public Property Row As Integer
            Get
                Return If(v.CurrentCell Is Nothing, noRow, v.CurrentCell.RowIndex + 1)
            End Get
            Set(ByVal value As Integer)
                If value < 1 OrElse value > v.Rows.Count Then
                    v.CurrentCell = Nothing : noRow = Math.Max(-1, Math.Min(value, 0))
                Else
                    Dim c As Integer = If(v.CurrentCell Is Nothing, noCol, v.CurrentCell.ColumnIndex)
                    If c < 0 OrElse Not v.Columns(c).Visible Then c = NextCol(-1)
                    If c >= 0 Then v.CurrentCell = v.Rows(value - 1).Cells(c)
                End If
            End Set
        End Property
        Public Property Col As Integer
            Get
                Return If(v.CurrentCell Is Nothing, noCol, v.CurrentCell.ColumnIndex)
            End Get
            Set(ByVal value As Integer)
                If v.CurrentCell Is Nothing Then noCol = value Else v.CurrentCell = v.Rows(v.CurrentCell.RowIndex).Cells(value)
            End Set
        End Property

        Default Public Property Item(ByVal row As Integer, ByVal col As String) As Object
            Get
                Return Item(row, ColIndex(col))
            End Get
            Set(ByVal value As Object)
                Item(row, ColIndex(col)) = value
            End Set
        End Property
        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                If row = 0 Then Return mCols(col).Caption
                Dim r As DataGridViewRow = v.Rows(row - 1), dc As DataColumn = mCols(col).dc
                If TypeOf r.Tag Is DataRow AndAlso dc IsNot Nothing Then Return CType(r.Tag, DataRow)(dc)
                Return r.Cells(col).Value
            End Get
            Set(ByVal value As Object)
                If row = 0 Then mCols(col).Caption = CStr(value) : Return
                Dim r As DataGridViewRow = v.Rows(row - 1), dc As DataColumn = mCols(col).dc
                Dim dr As DataRow = TryCast(r.Tag, DataRow)
                If dr Is Nothing OrElse dc Is Nothing Then r.Cells(col).Value = value : Return
                If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso dc.DataType IsNot GetType(String)) Then value = DBNull.Value
                ' Writing the DataRow raises ListChanged, which refreshes the row's cells.
                If Not Object.Equals(dr(dc), value) Then dr(dc) = value
            End Set
        End Property

        ' The editor of the cell being edited: the control a StartEdit handler set, or the grid's own text box.
        Public Property Editor As Control
            Get
                Return If(edCur, v.EditingControl)
            End Get
            Set(ByVal value As Control)
                edNew = value
            End Set
        End Property

        Public Function StartEditing(ByVal row As Integer, ByVal col As Integer) As Boolean
            Try
                EndEdits(True)
                Me.Row = row : Me.Col = col
                Return v.BeginEdit(True)
            Catch ex As InvalidOperationException
                Return False
            End Try
        End Function

        Public Sub Subtotal(ByVal aggregate As AggregateEnum)
            ' This overload removes every node row whatever the aggregate is. In C1FlexGrid, the
            ' one-argument call removes subtotal rows when it is given AggregateEnum.Clear.
            For i As Integer = v.Rows.Count - 1 To 0 Step -1
                If TypeOf v.Rows(i).Tag Is Node Then v.Rows.RemoveAt(i)
            Next
        End Sub

        ' Inserts a node row above each run of equal values in column groupOn.
        Public Sub Subtotal(ByVal aggregate As AggregateEnum, ByVal level As Integer, ByVal groupOn As Integer, ByVal totalOn As Integer, ByVal caption As String)
            Dim nr As DataGridViewRow = Nothing, last As Object = Nothing, i As Integer = 0
            While i < v.Rows.Count
                If TypeOf v.Rows(i).Tag Is DataRow Then
                    Dim val As Object = Item(i + 1, groupOn)
                    If nr Is Nothing OrElse Not Object.Equals(val, last) Then
                        nr = NewRow(New Node(level))
                        nr.DefaultCellStyle = mStyles(CType(level, CellStyleEnum)).s
                        nr.Cells(groupOn).Value = String.Format(caption, val)
                        v.Rows.Insert(i, nr)
                        i += 1 : last = val
                    End If
                    Dim t As Object = If(aggregate = AggregateEnum.Sum, Item(i + 1, totalOn), Nothing)
                    If t IsNot Nothing AndAlso IsNumeric(t) Then nr.Cells(totalOn).Value = CDbl(If(nr.Cells(totalOn).Value, 0.0)) + CDbl(t)
                End If
                i += 1
            End While
        End Sub

        ' Writes the visible rows and columns (the header row with IncludeFixedCells) to an .xls file.
        Public Sub SaveExcel(ByVal fileName As String, ByVal sheetName As String, ByVal flags As FileFlags)
            Dim wb As New NPOI.HSSF.UserModel.HSSFWorkbook
            Dim sh As NPOI.SS.UserModel.ISheet = wb.CreateSheet(sheetName)
            Dim fx As Boolean = (flags And FileFlags.IncludeFixedCells) <> 0, n As Integer = 0
            For r As Integer = If(fx, 0, 1) To Rows.Count - 1
                If Not Rows(r).Visible Then Continue For
                Dim xr As NPOI.SS.UserModel.IRow = sh.CreateRow(n), m As Integer = 0
                n += 1
                For c As Integer = If(fx, 0, mCols.Fixed) To mCols.Count - 1
                    If Not mCols(c).c.Visible Then Continue For
                    Dim val As Object = Item(r, c)
                    If TypeOf val Is String Then
                        xr.CreateCell(m).SetCellValue(CStr(val))
                    ElseIf val IsNot Nothing AndAlso Not IsDBNull(val) AndAlso IsNumeric(val) AndAlso Not TypeOf val Is Boolean Then
                        xr.CreateCell(m).SetCellValue(CDbl(val))
                    ElseIf val IsNot Nothing AndAlso Not IsDBNull(val) Then
                        xr.CreateCell(m).SetCellValue(val.ToString)
                    End If
                    m += 1
                Next
            Next
            Using fs As New IO.FileStream(fileName, IO.FileMode.Create)
                wb.Write(fs)
            End Using
        End Sub

        Friend Function ColIndex(ByVal name As String) As Integer
            Dim i As Integer = mCols.IndexOf(name)
            If i < 0 Then Throw New ArgumentException("Column '" & name & "' not found.")
            Return i
        End Function

        Private Sub BuildCols()
            v.Columns.Clear()
            mCols.list.Clear()
            AddCol("", Nothing)
            If tbl Is Nothing Then Return
            For Each dc As DataColumn In tbl.Columns
                AddCol(dc.ColumnName, dc)
            Next
            ApplyCols()
        End Sub
        Private Sub AddCol(ByVal name As String, ByVal dc As DataColumn)
            Dim c As DataGridViewColumn
            If dc IsNot Nothing AndAlso dc.DataType Is GetType(Boolean) Then c = New DataGridViewCheckBoxColumn Else c = New DataGridViewTextBoxColumn
            c.Name = name : c.HeaderText = name
            c.SortMode = DataGridViewColumnSortMode.NotSortable
            v.Columns.Add(c)
            mCols.list.Add(New Column(Me, c, dc))
        End Sub

        Friend Sub ApplyCols()
            Dim last As DataGridViewColumn = Nothing
            applying = True
            For i As Integer = 0 To mCols.Count - 1
                Dim k As Column = mCols(i), fixed As Boolean = i < mCols.Fixed
                k.c.Frozen = fixed
                k.c.ReadOnly = fixed OrElse Not k.edit OrElse Not mEdit
                k.c.DefaultCellStyle.BackColor = If(fixed, SystemColors.Control, Color.Empty)
                k.c.Visible = k.vis AndAlso k.w <> 0
                k.c.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                If k.w > 0 Then k.c.Width = Math.Max(k.w, k.c.MinimumWidth) Else If fixed Then k.c.Width = 20
                If k.c.Visible AndAlso Not fixed Then last = k.c
            Next
            If mExtend AndAlso last IsNot Nothing Then last.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            applying = False
        End Sub

        Private Function NewRow(ByVal tag As Object) As DataGridViewRow
            Dim r As New DataGridViewRow
            r.CreateCells(v)
            r.Height = v.RowTemplate.Height
            r.Tag = tag
            If TypeOf tag Is DataRow Then LoadRow(r)
            Return r
        End Function
        Private Sub LoadRow(ByVal r As DataGridViewRow)
            Dim dr As DataRow = CType(r.Tag, DataRow)
            For i As Integer = 1 To mCols.Count - 1
                If mCols(i).dc Is Nothing OrElse (v.IsCurrentCellInEditMode AndAlso v.CurrentCell Is r.Cells(i)) Then Continue For
                r.Cells(i).Value = dr(mCols(i).dc)
            Next
        End Sub

        ' Rebuilds the rows from the view, then raises AfterDataRefresh.
        Private Sub FillRows()
            EndEdits(False)
            Dim r0 As Integer = Row, c0 As Integer = Col
            busy = True
            Try
                v.Rows.Clear()
                If dv IsNot Nothing Then
                    Dim a As New List(Of DataGridViewRow)
                    For Each drv As DataRowView In dv
                        a.Add(NewRow(drv.Row))
                    Next
                    If mAddNew Then a.Add(NewRow(NewMark))
                    v.Rows.AddRange(a.ToArray())
                End If
            Finally
                busy = False
            End Try
            If r0 > 0 AndAlso r0 <= v.Rows.Count AndAlso c0 >= 0 Then
                Try
                    v.CurrentCell = v.Rows(r0 - 1).Cells(c0)
                Catch ex As InvalidOperationException
                End Try
            End If
            RaiseEvent AfterDataRefresh(Me, New ListChangedEventArgs(ListChangedType.Reset, -1))
        End Sub

        Private Sub dv_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles dv.ListChanged
            If busy Then Return
            If e.ListChangedType = ListChangedType.ItemChanged AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < dv.Count Then
                Dim dr As DataRow = dv(e.NewIndex).Row
                For Each r As DataGridViewRow In v.Rows
                    If r.Tag Is dr Then LoadRow(r) : Return
                Next
            End If
            FillRows()
        End Sub

        ' Editing a cell of the new-row line first adds a DataRow for it, then raises AfterAddRow.
        Private Sub v_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles v.CellBeginEdit
            Dim gr As DataGridViewRow = v.Rows(e.RowIndex)
            If gr.Tag Is NewMark Then
                Dim dr As DataRow = tbl.NewRow()
                busy = True
                Try
                    tbl.Rows.Add(dr)
                Finally
                    busy = False
                End Try
                gr.Tag = dr
                LoadRow(gr)
                v.Rows.Add(NewRow(NewMark))
                RaiseEvent AfterAddRow(Me, New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex))
            End If
            edNew = Nothing
            RaiseEvent StartEdit(Me, New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex))
            If edNew IsNot Nothing Then
                e.Cancel = True
                ShowEditor(e.RowIndex + 1, e.ColumnIndex)
            End If
        End Sub

        Private Sub v_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles v.CellEndEdit
            Try
                Item(e.RowIndex + 1, e.ColumnIndex) = v.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            Catch ex As ArgumentException
                ' Text that the column's type can't take: the cell shows the row's value again.
                LoadRow(v.Rows(e.RowIndex))
                Return
            End Try
            RaiseEvent AfterEdit(Me, New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex))
        End Sub

        ' A check box writes through as soon as it is clicked.
        Private Sub v_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles v.CurrentCellDirtyStateChanged
            If v.IsCurrentCellDirty AndAlso TypeOf v.CurrentCell Is DataGridViewCheckBoxCell Then v.EndEdit()
        End Sub

        ' Mono parses typed text by the type of the cell's value (so "1,234.5" fails for a Double); the text goes through
        ' the Item setter instead, where the DataRow converts it, and text it refuses leaves the cell as it was.
        Private Sub v_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles v.DataError
            e.ThrowException = False
            Dim txt As String = If(v.EditingControl Is Nothing, Nothing, v.EditingControl.Text)
            v.CancelEdit()
            If txt Is Nothing Then Return
            Try
                Item(e.RowIndex + 1, e.ColumnIndex) = txt
                v.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Item(e.RowIndex + 1, e.ColumnIndex)
                RaiseEvent AfterEdit(Me, New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex))
            Catch ex As ArgumentException
            End Try
        End Sub

        Private Sub v_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles v.EditingControlShowing
            RemoveHandler e.Control.KeyDown, AddressOf Editor_KeyDown
            AddHandler e.Control.KeyDown, AddressOf Editor_KeyDown
        End Sub
        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                e.Handled = DoKey(e.KeyData)
            ElseIf v.IsCurrentCellInEditMode Then
                RaiseEvent KeyDownEdit(Me, New KeyEditEventArgs(Row, Col, e.KeyData))
            End If
        End Sub

        ' Enter (KeyDownEdit while editing, then KeyActionEnter) and Delete (AllowDelete); True when handled.
        Friend Function DoKey(ByVal key As Keys) As Boolean
            If key = Keys.Enter Then
                Dim cell As DataGridViewCell = v.CurrentCell
                If v.IsCurrentCellInEditMode Then
                    RaiseEvent KeyDownEdit(Me, New KeyEditEventArgs(Row, Col, key))
                    If v.CurrentCell IsNot cell OrElse Not v.IsCurrentCellInEditMode Then Return True
                End If
                If KeyActionEnter = KeyActionEnum.MoveDown OrElse cell Is Nothing Then Return False
                v.EndEdit()
                Dim r As Integer = cell.RowIndex, c As Integer = NextCol(cell.ColumnIndex)
                If c < 0 Then r += 1 : c = NextCol(-1)
                If r < v.Rows.Count AndAlso c >= 0 Then
                    v.CurrentCell = v.Rows(r).Cells(c)
                ElseIf KeyActionEnter = KeyActionEnum.MoveAcrossOut Then
                    Parent.SelectNextControl(Me, True, True, True, True)
                End If
                Return True
            End If
            If key = Keys.Delete AndAlso AllowDelete AndAlso Not v.IsCurrentCellInEditMode AndAlso Row >= 1 Then
                Rows.Remove(Row)
                Return True
            End If
            Return False
        End Function
        Friend Function NextCol(ByVal c As Integer) As Integer
            For i As Integer = Math.Max(c + 1, mCols.Fixed) To v.Columns.Count - 1
                If v.Columns(i).Visible Then Return i
            Next
            Return -1
        End Function

        ' Shows the StartEdit handler's control over the cell; its choice goes into the cell.
        Private Sub ShowEditor(ByVal r As Integer, ByVal c As Integer)
            edCur = edNew : edR = r : edC = c : edParent = edCur.Parent
            Dim rc As Rectangle = v.GetCellDisplayRectangle(c, r - 1, False)
            edCur.Parent = Me
            edCur.SetBounds(v.Left + rc.X, v.Top + rc.Y, rc.Width, rc.Height)
            edCur.BringToFront()
            edCur.Visible = True
            Dim cb As ComboBox = TryCast(edCur, ComboBox), txt As String = CStr(v.Rows(r - 1).Cells(c).FormattedValue)
            If cb IsNot Nothing Then
                cb.SelectedIndex = cb.FindStringExact(txt)
                AddHandler cb.SelectedIndexChanged, AddressOf Editor_Changed
            Else
                edCur.Text = txt
            End If
            AddHandler edCur.KeyDown, AddressOf Custom_KeyDown
            AddHandler edCur.Leave, AddressOf Editor_Leave
            edCur.Focus()
        End Sub
        Private Sub Editor_Changed(ByVal sender As Object, ByVal e As EventArgs)
            EndEdits(True)
        End Sub
        Private Sub Editor_Leave(ByVal sender As Object, ByVal e As EventArgs)
            EndEdits(True, False)
        End Sub
        Private Sub Custom_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then EndEdits(e.KeyCode = Keys.Enter) : e.Handled = True
        End Sub

        ' Ends any edit: the grid's own (committed) and a handler's control (its text goes into the cell when commit).
        Friend Sub EndEdits(ByVal commit As Boolean, Optional ByVal refocus As Boolean = True)
            If v.IsCurrentCellInEditMode Then
                If Not commit Then v.CancelEdit()
                v.EndEdit()
            End If
            If edCur Is Nothing Then Return
            Dim ed As Control = edCur
            edCur = Nothing
            RemoveHandler ed.KeyDown, AddressOf Custom_KeyDown
            RemoveHandler ed.Leave, AddressOf Editor_Leave
            If TypeOf ed Is ComboBox Then RemoveHandler CType(ed, ComboBox).SelectedIndexChanged, AddressOf Editor_Changed
            ed.Visible = False
            ed.Parent = edParent
            If commit Then
                Item(edR, edC) = ed.Text
                RaiseEvent AfterEdit(Me, New RowColEventArgs(edR, edC))
            End If
            If refocus Then v.Focus()
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            EndEdits(True, False)
            MyBase.OnLeave(e)
        End Sub
        Private Sub v_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles v.ColumnWidthChanged
            ' A width that the user sets is kept, so that SaveFormatGrid saves it; not those that ApplyCols sets or the filled last column's.
            If Not applying AndAlso e.Column.AutoSizeMode <> DataGridViewAutoSizeColumnMode.Fill AndAlso e.Column.Index < mCols.Count Then mCols(e.Column.Index).w = e.Column.Width
        End Sub
        Private Sub v_Click(ByVal sender As Object, ByVal e As EventArgs) Handles v.Click
            OnClick(e)
        End Sub
        Private Sub v_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles v.DoubleClick
            OnDoubleClick(e)
        End Sub

        ' With AllowMerging, a node row's texts spill over the empty cells to their right.
        Private Function Spills(ByVal r As Integer) As Boolean
            Return r >= 0 AndAlso AllowMerging <> AllowMergingEnum.None AndAlso TypeOf v.Rows(r).Tag Is Node
        End Function
        Private Function CellText(ByVal r As Integer, ByVal c As Integer) As String
            Return If(TryCast(v.Rows(r).Cells(c).FormattedValue, String), "")
        End Function
        ' Each cell of the span paints its background and the part of the text that falls in it.
        Private Sub v_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles v.CellPainting
            If e.ColumnIndex < mCols.Fixed OrElse Not Spills(e.RowIndex) Then Return
            e.Handled = True
            Dim o As Integer = e.ColumnIndex, x As Integer = e.CellBounds.X, w As Integer
            Do While CellText(e.RowIndex, o) = "" OrElse Not v.Columns(o).Visible
                o -= 1
                If o < mCols.Fixed Then Exit Do
                If v.Columns(o).Visible Then x -= v.Columns(o).Width
            Loop
            e.Paint(e.ClipBounds, If(o = e.ColumnIndex, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border, DataGridViewPaintParts.Background))
            If o < mCols.Fixed Then Return
            w = v.Columns(o).Width
            For i As Integer = o + 1 To v.Columns.Count - 1
                If Not v.Columns(i).Visible Then Continue For
                If CellText(e.RowIndex, i) <> "" Then Exit For
                w += v.Columns(i).Width
            Next
            Dim clip As Region = e.Graphics.Clip
            e.Graphics.SetClip(e.CellBounds, Drawing2D.CombineMode.Intersect)
            TextRenderer.DrawText(e.Graphics, CellText(e.RowIndex, o), If(e.CellStyle.Font, v.Font), New Rectangle(x + 2, e.CellBounds.Y, w - 4, e.CellBounds.Height),
                                  e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
            e.Graphics.Clip = clip
        End Sub

        Friend Class View
            Inherits DataGridView
            Private g As C1FlexGrid
            Public Sub New(ByVal grid As C1FlexGrid)
                g = grid
            End Sub
            ' The current cell is never in a fixed column (a click there goes to the row's first cell).
            Protected Overrides Function SetCurrentCellAddressCore(ByVal c As Integer, ByVal r As Integer, ByVal anchor As Boolean, ByVal validate As Boolean, ByVal mouse As Boolean) As Boolean
                If c >= 0 AndAlso c < g.Cols.Fixed AndAlso g.NextCol(-1) >= 0 Then c = g.NextCol(-1)
                Return MyBase.SetCurrentCellAddressCore(c, r, anchor, validate, mouse)
            End Function
            ' A function key typed in a cell editor goes on to the form (KeyPreview), as when the grid itself has focus:
            ' Mono's DataGridView keeps it from the grid's parents.
            Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
                Dim k As Keys = CType(m.WParam.ToInt32, Keys) And Keys.KeyCode
                If m.Msg = &H100 AndAlso k >= Keys.F1 AndAlso k <= Keys.F24 Then Return g.ProcessKeyPreview(m)
                Return MyBase.ProcessKeyPreview(m)
            End Function
            Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
                Return g.DoKey(keyData) OrElse MyBase.ProcessDialogKey(keyData)
            End Function
            Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
                Return g.DoKey(e.KeyData) OrElse MyBase.ProcessDataGridViewKey(e)
            End Function
        End Class
    End Class
End Namespace
