' Stand-in for the maker's library sg_Sercurity (user rights and translated captions), which can't be had:
' it keeps the user and grants every right, so each form stays as its own code set it.
Namespace sg_Sercurity
    Public Class sg_Sercurity
        Public User As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal user As String, ByVal lang As String)
            Me.User = user
        End Sub

        Public Sub aaSet_Control(ByVal form As Form, ByVal lang As String)
        End Sub

        Public Sub aaSetPermission(ByVal form As Form)
        End Sub
    End Class
End Namespace
