' Stand-in for the maker's library sys_InheritsForm, which can't be had: the base form of the
' catalogue windows (F1/F11/Esc buttons, F11 saves the grid layout, Esc closes) and two enums.
Namespace sys_InheritsForm

    Public Class Template_4
        Inherits System.Windows.Forms.Form

        Public WithEvents btnF1 As Button
        Public WithEvents btnF11 As Button
        Public WithEvents btnESC As Button

        ''' <summary>Raised by btnF11 or the F11 key: the form saves its grid layout.</summary>
        Public Event aaSaveFormatGrids(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New()
            MyBase.New()
            ' Placed for the usual 784 x 562 window (the designers of smaller ones move them), last in tab order.
            Dim f As New Font("Microsoft Sans Serif", 5.25!)
            btnF1 = New Button With {.Name = "btnF1", .Text = "F1", .Font = f, .Location = New Point(761, -1), .Size = New Size(22, 20), .TabIndex = 1001}
            btnF11 = New Button With {.Name = "btnF11", .Text = "F11", .Font = f, .Location = New Point(738, -1), .Size = New Size(22, 20), .TabIndex = 1002}
            btnESC = New Button With {.Name = "btnESC", .Text = "Thoát", .Location = New Point(714, 533), .Size = New Size(64, 25), .TabIndex = 1000}
            ClientSize = New Size(784, 562)
            KeyPreview = True
            Controls.AddRange(New Control() {btnF1, btnF11, btnESC})
        End Sub

        Private Sub btnF11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnF11.Click
            RaiseEvent aaSaveFormatGrids(Me, EventArgs.Empty)
        End Sub

        Private Sub btnESC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnESC.Click
            Close()
        End Sub

        ' A form that closes itself in its Load (a list whose filter was cancelled) is already disposed when Mono's
        ' Show goes on to its handle; Windows just leaves it closed.
        Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
            Try
                MyBase.SetVisibleCore(value)
            Catch ex As ObjectDisposedException When IsDisposed
            End Try
        End Sub

        ' The form's own KeyDown handlers run first; F11 and Esc act unless they took the key.
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse IsDisposed Then Return
            If e.KeyCode = Keys.F11 AndAlso btnF11.Visible AndAlso btnF11.Enabled Then
                RaiseEvent aaSaveFormatGrids(Me, EventArgs.Empty)
            ElseIf e.KeyCode = Keys.Escape AndAlso btnESC.Visible AndAlso btnESC.Enabled Then
                Close()
            End If
        End Sub
    End Class

    Public Class CStatus_Form
        Public Enum Status_Form
            New_Mode = 0
            Modify_Mode = 2
            Save_Mode = 3
            ReadOnly_Mode = 4
        End Enum
    End Class

    ''' <summary>Goods kinds, as stored in LoaiHH.</summary>
    Public Enum CLoaiHH
        Thanh_Pham = 0
        Hang_Hoa = 1
        Nguyen_Vat_Lieu = 2
    End Enum

End Namespace
