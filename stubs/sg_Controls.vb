' Stand-in for the maker's control library sg_Controls, which can't be had: labelled entry boxes
' (text, Code/Name combo, date), a check box, the grid sg_Grid (the C1FlexGrid stand-in plus its aa*
' members) and the licence window.
Imports System.Globalization

Namespace sg_Controls

    ''' <summary>A caption aaLabelWidth wide at the left and the entry control filling the rest.</summary>
    Public MustInherit Class sg_LabelControl
        Inherits UserControl

        Protected lbl As New Label With {.Dock = DockStyle.Left, .Width = 100, .TextAlign = ContentAlignment.MiddleLeft}
        Protected box As Control
        Private _labelSize As Single

        Protected Sub New(ByVal inner As Control)
            box = inner
            box.Dock = DockStyle.Fill
            Controls.Add(box)
            Controls.Add(lbl)
            AddHandler box.KeyDown, AddressOf OnBoxKeyDown
        End Sub

        Public Property aaLabel() As String
            Get
                Return lbl.Text
            End Get
            Set(ByVal value As String)
                lbl.Text = value
            End Set
        End Property

        Public Property aaLabelWidth() As Integer
            Get
                Return lbl.Width
            End Get
            Set(ByVal value As Integer)
                lbl.Width = value
            End Set
        End Property

        Public Property aaForeColorLabel() As Color
            Get
                Return lbl.ForeColor
            End Get
            Set(ByVal value As Color)
                lbl.ForeColor = value
            End Set
        End Property

        Public Property aaVisibleText() As Boolean
            Get
                Return lbl.Visible
            End Get
            Set(ByVal value As Boolean)
                lbl.Visible = value
            End Set
        End Property

        Public Property aaBorderLine() As Boolean
            Get
                Return BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            End Get
            Set(ByVal value As Boolean)
                BorderStyle = If(value, Windows.Forms.BorderStyle.FixedSingle, Windows.Forms.BorderStyle.None)
            End Set
        End Property

        Public Property aaAcceptNextControl As Boolean

        ''' <summary>Font size of the caption, in the control's font.</summary>
        Public Property aaLabelSize() As Single
            Get
                Return _labelSize
            End Get
            Set(ByVal value As Single)
                _labelSize = value
                OnFontChanged(EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            If _labelSize > 0 Then lbl.Font = New Font(Font.FontFamily, _labelSize, Font.Style)
        End Sub

        Public Shadows Property TabStop() As Boolean
            Get
                Return box.TabStop
            End Get
            Set(ByVal value As Boolean)
                box.TabStop = value
                MyBase.TabStop = value
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            box.Select()
            Return box.Focused
        End Function

        ' Validated only after the focus was in the control (Mono validates every control, even hidden ones, on closing).
        Private _entered As Boolean

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            _entered = True
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnValidated(ByVal e As EventArgs)
            If Not _entered Then Return
            _entered = False
            MyBase.OnValidated(e)
        End Sub

        ' Enter goes on to the next control unless a handler has already moved the focus.
        Protected Overridable Sub OnBoxKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso aaAcceptNextControl AndAlso Not e.Handled AndAlso box.Focused Then
                e.SuppressKeyPress = True
                Dim f As Form = FindForm()
                If f IsNot Nothing Then f.SelectNextControl(box, True, True, True, True)
            End If
        End Sub
    End Class

    Public Class sg_TextBox
        Inherits sg_LabelControl

        Private WithEvents txt As TextBox
        Private _thousands As Boolean

        Public Event aaKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        Public Sub New()
            MyBase.New(New TextBox)
            txt = CType(box, TextBox)
        End Sub

        ''' <summary>The plain text; a number shown with thousands separators comes back without them.</summary>
        Public Property aaText() As String
            Get
                If _thousands Then Return Plain(txt.Text)
                Return txt.Text
            End Get
            Set(ByVal value As String)
                txt.Text = If(_thousands AndAlso Not txt.Focused, Shown(value), value)
            End Set
        End Property

        Public Property aaFormatThousands() As Boolean
            Get
                Return _thousands
            End Get
            Set(ByVal value As Boolean)
                Dim s As String = aaText
                _thousands = value
                aaText = s
            End Set
        End Property

        Public Property aaCustomFormat As String = ""
        Public Property aaOnlyNumber As Boolean
        Public Property aaDecimalPoint As Boolean
        Public Property aaSelectAllFocus As Boolean

        Public Property aaReadOnly() As Boolean
            Get
                Return txt.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                txt.ReadOnly = value
            End Set
        End Property

        Public Property aaMultiline() As Boolean
            Get
                Return txt.Multiline
            End Get
            Set(ByVal value As Boolean)
                txt.Multiline = value
                If value Then txt.ScrollBars = ScrollBars.Vertical
            End Set
        End Property

        Public Property aaTextAlign() As HorizontalAlignment
            Get
                Return txt.TextAlign
            End Get
            Set(ByVal value As HorizontalAlignment)
                txt.TextAlign = value
            End Set
        End Property

        Public Property aaCharacterCasing() As CharacterCasing
            Get
                Return txt.CharacterCasing
            End Get
            Set(ByVal value As CharacterCasing)
                txt.CharacterCasing = value
            End Set
        End Property

        Public Property aaFontText() As Font
            Get
                Return txt.Font
            End Get
            Set(ByVal value As Font)
                txt.Font = value
            End Set
        End Property

        Public Property aaForeColor() As Color
            Get
                Return txt.ForeColor
            End Get
            Set(ByVal value As Color)
                txt.ForeColor = value
            End Set
        End Property

        Private Function Plain(ByVal s As String) As String
            Return s.Replace(NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "")
        End Function

        Private Function Shown(ByVal s As String) As String
            Dim d As Double
            If Not Double.TryParse(s, d) Then Return s
            Return d.ToString(If(aaCustomFormat = "", "#,##0.##########", aaCustomFormat))
        End Function

        Private Sub txt_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txt.Enter
            If _thousands Then txt.Text = Plain(txt.Text)
            If aaSelectAllFocus Then txt.SelectAll()
        End Sub

        Private Sub txt_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txt.Leave
            If _thousands Then txt.Text = Shown(Plain(txt.Text))
        End Sub

        ' A number box takes a key only if the text stays a (signed, decimal) number.
        Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt.KeyPress
            If Not aaOnlyNumber OrElse Char.IsControl(e.KeyChar) Then Return
            Dim s As String = txt.Text.Remove(txt.SelectionStart, txt.SelectionLength).Insert(txt.SelectionStart, e.KeyChar)
            Dim d As Double
            If s <> NumberFormatInfo.CurrentInfo.NegativeSign AndAlso Not Double.TryParse(s, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, Nothing, d) Then e.Handled = True
        End Sub

        Protected Overrides Sub OnBoxKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            RaiseEvent aaKeyDown(Me, e)
            If Not txt.Multiline Then MyBase.OnBoxKeyDown(sender, e)
        End Sub
    End Class

    Public Class sg_ComboTwoCol
        Inherits sg_LabelControl

        Private WithEvents cbo As ComboBox
        Private _binding As Boolean

        Public Event aaItemChanged(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New()
            MyBase.New(New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .DrawMode = DrawMode.OwnerDrawFixed})
            cbo = CType(box, ComboBox)
        End Sub

        ''' <summary>A DataTable with the columns Code and Name; its first row is selected.</summary>
        Public Property aaDataSource() As Object
            Get
                Return cbo.DataSource
            End Get
            Set(ByVal value As Object)
                _binding = True
                cbo.DataSource = Nothing
                cbo.DisplayMember = "Name"
                cbo.ValueMember = "Code"
                cbo.DataSource = value
                _binding = False
                RaiseEvent aaItemChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property aaCodeWidth As Integer = 100
        Public Property aaListColWidth As String = ""
        Public Property aaField3 As String = ""
        Public Property aaField4 As String = ""
        Public Property aaField5 As String = ""
        Public Property aaVisibleAddNew As Boolean

        Public Property aaMaxDropDownItems() As Integer
            Get
                Return cbo.MaxDropDownItems
            End Get
            Set(ByVal value As Integer)
                cbo.MaxDropDownItems = value
            End Set
        End Property

        Public Property aaSelectIndex() As Integer
            Get
                Return cbo.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                cbo.SelectedIndex = value
            End Set
        End Property

        ''' <summary>Code of the selected row ("" if none); set selects the row with that code, or none.</summary>
        Public Property aaValueCode() As Object
            Get
                Return Item(cbo.SelectedIndex, "Code")
            End Get
            Set(ByVal value As Object)
                cbo.SelectedIndex = Find("Code", value)
            End Set
        End Property

        Public Property aaValueName() As String
            Get
                Return Item(cbo.SelectedIndex, "Name")
            End Get
            Set(ByVal value As String)
                cbo.SelectedIndex = Find("Name", value)
            End Set
        End Property

        Private Function Item(ByVal i As Integer, ByVal col As String) As String
            If i < 0 OrElse i >= cbo.Items.Count Then Return ""
            Return Convert.ToString(CType(cbo.Items(i), DataRowView)(col))
        End Function

        Private Function Find(ByVal col As String, ByVal value As Object) As Integer
            If value Is Nothing OrElse IsDBNull(value) Then Return -1
            For i As Integer = 0 To cbo.Items.Count - 1
                If Item(i, col) = CStr(value) Then Return i
            Next
            Return -1
        End Function

        Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbo.SelectedIndexChanged
            If Not _binding Then RaiseEvent aaItemChanged(Me, EventArgs.Empty)
        End Sub

        ' Each row shows its code in a column aaCodeWidth wide, then its name.
        Private Sub cbo_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles cbo.DrawItem
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim b As Rectangle = e.Bounds
                Dim fl As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
                TextRenderer.DrawText(e.Graphics, Item(e.Index, "Code"), e.Font, New Rectangle(b.X, b.Y, aaCodeWidth, b.Height), e.ForeColor, fl)
                TextRenderer.DrawText(e.Graphics, Item(e.Index, "Name"), e.Font, New Rectangle(b.X + aaCodeWidth, b.Y, b.Width - aaCodeWidth, b.Height), e.ForeColor, fl)
            End If
            e.DrawFocusRectangle()
        End Sub
    End Class

    Public Class sg_DateTimePicker
        Inherits sg_LabelControl

        Private dtp As DateTimePicker

        Public Sub New()
            MyBase.New(New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd/MM/yyyy"})
            dtp = CType(box, DateTimePicker)
        End Sub

        ''' <summary>The date; 1 January 1900 stands for "not chosen".</summary>
        Public Property aaValue() As Date
            Get
                Return dtp.Value
            End Get
            Set(ByVal value As Date)
                dtp.Value = value
            End Set
        End Property

        Public Property aaSeSelectionRange As SelectionRange
    End Class

    Public Class sg_CheckBox
        Inherits CheckBox

        Public Property aaChecked() As Boolean
            Get
                Return Checked
            End Get
            Set(ByVal value As Boolean)
                Checked = value
            End Set
        End Property

        Public Property aaLabel() As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Property aaAcceptNextControl As Boolean
        Public Property aaEnterNextControl As Boolean

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso (aaEnterNextControl OrElse aaAcceptNextControl) AndAlso Not e.Handled AndAlso Focused Then
                e.SuppressKeyPress = True
                Dim f As Form = FindForm()
                If f IsNot Nothing Then f.SelectNextControl(Me, True, True, True, True)
            End If
        End Sub
    End Class

    ''' <summary>The licence registration window. Its licence server can't be had, so every key is refused.</summary>
    Public Class sg_License
        Inherits Form

        Private txtKey As New TextBox With {.Location = New Point(110, 20), .Width = 260}
        Private WithEvents btnDangKy As New Button With {.Text = "Đăng ký", .Location = New Point(290, 55), .Size = New Size(80, 25)}

        Public Sub New()
            Text = "Đăng ký bản quyền"
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(390, 95)
            Controls.Add(New Label With {.Text = "Mã bản quyền", .Location = New Point(12, 23), .AutoSize = True})
            Controls.Add(txtKey)
            Controls.Add(btnDangKy)
            AcceptButton = btnDangKy
        End Sub

        Private Sub btnDangKy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDangKy.Click
            MsgBox("Không đăng ký được bản quyền: không liên lạc được máy chủ bản quyền.", MsgBoxStyle.Exclamation, Text)
        End Sub
    End Class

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

        ' Deletes each data row whose aaColNotNull cell is empty; a name that is not a data column ("" names the fixed
        ' column) leaves the rows alone.
        Public Sub aaDeleteRowNull()
            Dim c As Integer = Cols.IndexOf(aaColNotNull)
            If c < Cols.Fixed Then Return
            For i As Integer = Rows.Count - 1 To Rows.Fixed Step -1
                If Rows(i).IsNode Then Continue For
                Dim val As Object = Item(i, c)
                If val Is Nothing OrElse IsDBNull(val) OrElse val.ToString.Trim = "" Then Rows.Remove(i)
            Next
        End Sub
    End Class

End Namespace
