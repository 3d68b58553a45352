Namespace GTA_V_Install_Path_Tool
Public Class About
    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The label joins the fixed title with the running application's product version.
        Label1.Text = "GTA V InstallPath Tool - " + Application.ProductVersion
    End Sub
End Class
End Namespace
