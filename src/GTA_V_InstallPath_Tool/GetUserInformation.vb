' Reports whether the current user's Windows principal is in the built-in Administrators role,
' checked afresh on each property read.
Imports System.Security.Principal

Namespace GTA_V_InstallPath_Tool
Public Class GetUserInformation
    Public ReadOnly Property IsAdministrator As Boolean
        Get
            Return GetAdministrator()
        End Get
    End Property

    Private Function GetAdministrator() As Boolean
        Dim Principal = CType(My.User.CurrentPrincipal, WindowsPrincipal)
        ' With no principal, the function ends without a Return, so it yields the default False.
        If Not Principal Is Nothing Then
            Return Principal.IsInRole(WindowsBuiltInRole.Administrator)
        End If
    End Function
End Class
End Namespace
