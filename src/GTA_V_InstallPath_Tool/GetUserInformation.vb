Imports System.Security.Principal

Namespace GTA_V_InstallPath_Tool
Public Class GetUserInformation
    ''' <summary>
    ''' Recomputed on every read; nothing is cached.
    ''' </summary>
    Public ReadOnly Property IsAdministrator As Boolean
        Get
            Return GetAdministrator()
        End Get
    End Property

    Private Function GetAdministrator() As Boolean
        Dim Check = CType(My.User.CurrentPrincipal, WindowsPrincipal)
        ' With no principal the function falls through and returns the Boolean default, False.
        If Not Check Is Nothing Then
            Dim HasAdminRights = CType(Check, WindowsPrincipal).IsInRole(WindowsBuiltInRole.Administrator)
            Return HasAdminRights
        End If
    End Function
End Class
End Namespace
