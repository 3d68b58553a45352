' Reads and rewrites the game's install folder, stored as the InstallFolder value under
' HKEY_LOCAL_MACHINE. On load, the form reads the Wow6432Node key on 64-bit Windows or the plain
' SOFTWARE key otherwise, and shows the value in TextBox1. If the value is missing, it exits.
' Button2 puts a checked folder into TextBox2, and Button1 writes TextBox2 back to the same key.
' Menu items keep a debug flag and one-time hints in My.Settings, and open or delete the per-user
' settings folder.
Imports System.IO
Namespace GTA_V_InstallPath_Tool
Public Class Form1
    ''' <summary>
    ''' Every handler tests this flag to pick between the Wow6432Node path and the plain path, so
    ''' reading and writing stay on the same key.
    ''' </summary>
    Public Shared ReadOnly Property Is64BitOperatingSystem As Boolean = Environment.Is64BitOperatingSystem
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim UserInformation As New GetUserInformation
        Dim Administrator As Boolean
        Administrator = UserInformation.IsAdministrator
        'Load Settings
        DebugModeToolStripMenuItem.Checked = My.Settings.Debug
        If Form1.Is64BitOperatingSystem = True Then
            ' GetValue with a default of Nothing returns Nothing when either the key or the value
            ' is absent, and that is the only case treated as not installed.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing) Is Nothing Then
                MsgBox("Error Code 1: Not Found!", vbCritical)
                Application.Exit()
            Else
                Dim RegKey As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                If DebugModeToolStripMenuItem.Checked = True Then
                    MsgBox("x64 Detected. Your Path value is: " & ControlChars.Quote & RegKey & ControlChars.Quote)
                End If
                ' RegKey is an Object, so it is converted to a string implicitly when it is
                ' assigned to Text.
                TextBox1.Text = RegKey
            End If
        Else
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing) Is Nothing Then
                MsgBox("Error Code 2: Not Found!", vbCritical)
                Application.Exit()
            Else
                Dim RegKey As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                If DebugModeToolStripMenuItem.Checked = True Then
                    MsgBox("x32 Detected. Your Path value is: " & ControlChars.Quote & RegKey & ControlChars.Quote)
                End If
                TextBox1.Text = RegKey
            End If
        End If
        ' This hint shows once: the flag is set to False and then saved, so later starts skip it.
        If My.Settings.SocialClubMSG = True Then
            MsgBox("This Tool works only on Social Club / Retail Version of the Game." & vbNewLine & "Steam User: You can Change the Install Path only with Steam!", vbInformation)
            My.Settings.SocialClubMSG = False
            My.Settings.Save()
            My.Settings.Reload()
        Else
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Form1.Is64BitOperatingSystem = True Then
            ' An empty TextBox2 means no folder was chosen, and the click does nothing.
            If TextBox2.Text = "" Then
            Else
                ' Writing under HKEY_LOCAL_MACHINE normally needs elevated rights.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox2.Text)
                ' The value is read back, so TextBox1 shows what the registry now holds rather
                ' than what was typed.
                Dim RegKey As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                TextBox1.Text = RegKey
                MsgBox("Successful changed to " & TextBox1.Text)
            End If
        Else
            If TextBox2.Text = "" Then
            Else
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox2.Text)
                Dim RegKey As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                TextBox1.Text = RegKey
                MsgBox("Successful changed to " & TextBox1.Text)
            End If
        End If
    End Sub
    Private Sub CreditsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreditsToolStripMenuItem1.Click
        MsgBox("GTA V Installpath Tool - " & Application.ProductVersion & vbNewLine & "Developer: Jordan Reyes" & vbNewLine & vbNewLine & "GTA V Installpath Tool is an Software that help you to Change your Install Path for Social Club (GTA V)." & vbNewLine & vbNewLine & "Grand Theft Auto V are trademarks of Rockstar Games." & vbNewLine & "GTA V Installpath Tool is not affiliated with Rockstar Games.")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If FolderBrowserDialog1.ShowDialog = vbOK Then
            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTAVLauncher.exe") = True Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") = True Then
                TextBox2.Text = FolderBrowserDialog1.SelectedPath
            Else
                MsgBox("This is not the GTA V Main Folder!")
                ' A rejected folder restarts the application instead of just clearing the field.
                Application.Restart()
            End If
        Else
        End If
    End Sub

    Private Sub DebugModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DebugModeToolStripMenuItem.Click
        ' The explanation appears only on the first click, and then the flag is saved as False.
        If My.Settings.DebugMSG = True Then
            MsgBox("What do the Debug Mode?" & vbNewLine & "It Shows you Information thats needed to Fix Errors.", vbInformation)
            My.Settings.DebugMSG = False
            My.Settings.Save()
            My.Settings.Reload()
        Else
        End If
        ' The saved Debug value copies the menu check state as it stands when this handler runs,
        ' and the next load uses it.
        If DebugModeToolStripMenuItem.Checked Then
            My.Settings.Debug = True
            My.Settings.Save()
            My.Settings.Reload()
        Else
            My.Settings.Debug = False
            My.Settings.Save()
            My.Settings.Reload()
        End If
    End Sub

    Private Sub DeleteSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSettingsToolStripMenuItem.Click
        ' The MsgBoxResult is compared with DialogResult values. Choosing No leaves everything
        ' unchanged.
        Dim RésultMessage As MsgBoxResult = MessageBox.Show("Are you sure to delete the Settings?", "Delete Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        Select Case RésultMessage
            Case Windows.Forms.DialogResult.Yes
                ' The recursive delete removes the whole per-user settings folder built from the
                ' current user name, and then the application closes.
                Directory.Delete("C:\Users\" & Environment.UserName & "\AppData\Local\GTA_V_InstallPath_Tool", True)
                Application.Exit()
            Case Windows.Forms.DialogResult.No
        End Select
    End Sub

    Private Sub OpenSettingsPathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenSettingsPathToolStripMenuItem.Click
        System.Diagnostics.Process.Start("explorer", "C:\Users\" & Environment.UserName & "\AppData\Local\GTA_V_InstallPath_Tool")
    End Sub

    Private Sub OpenInstalledPathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenInstalledPathToolStripMenuItem.Click
        ' This opens Explorer at whatever path TextBox1 holds, which is the registry value read at
        ' load or after a change.
        System.Diagnostics.Process.Start("explorer", TextBox1.Text)
    End Sub
End Class
End Namespace
