Imports Older = GTA_V_InstallPath_Tool.Form1

''' <summary>
''' The jobs of the older version (src/GTA_V_InstallPath_Tool), each through its Form1.
''' </summary>
Public Class OlderVersionTests
    ''' <summary>
    ''' The first-start note, in two lines joined by vbNewLine (CRLF).
    ''' </summary>
    Private Const SocialClub As String = "This Tool works only on Social Club / Retail Version of the Game." & vbNewLine & "Steam User: You can Change the Install Path only with Steam!"
    ''' <summary>
    ''' The older assembly has its own My.MySettings, so these settings are separate from the
    ''' current program's.
    ''' </summary>
    Private ReadOnly Settings As Configuration.ApplicationSettingsBase = Host.Settings(GetType(Older))
    ''' <summary>
    ''' This is the folder Host.FirstStart recreates and the delete test expects to vanish.
    ''' </summary>
    Private ReadOnly SettingsFolder As String = Host.SettingsFolder("GTA_V_InstallPath_Tool")
    Private Shown As List(Of String)

    Public Sub New()
        Host.FirstStart()
        ' Every test here starts with the game key present; the not-found test deletes it on
        ' purpose.
        Registry.SetValue(Host.GameKey, "InstallFolder", Host.Game)
    End Sub

    ''' <summary>
    ''' Starts the tool; Shown holds what it said.
    ''' </summary>
    Private Function Start() As Older
        Dim tool As New Older()
        ' Any start messages are answered with OK and kept in Shown.
        Shown = Host.Answered(AddressOf tool.Show)
        Return tool
    End Function

    <Fact>
    Public Sub StartShowsTheInstalledPathAndTheSocialClubNoteOnce()
        Dim tool = Start()
        Assert.Equal({SocialClub}, Shown)
        Assert.Equal(Host.Game, tool.TextBox1.Text)
        ' The second start in the same test must show nothing, because the note was already shown
        ' once.
        Start()
        Assert.Empty(Shown)
    End Sub

    <Fact>
    Public Sub StartWithoutTheRegistryValueSaysNotFoundAndCloses()
        ' With the whole Rockstar Games tree gone, there is no InstallFolder. The first message
        ' must be Error Code 1, and the tool disposes itself.
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Wow6432Node\Rockstar Games")
        Dim tool = Start()
        Assert.Equal("Error Code 1: Not Found!", Shown.First())
        Assert.True(tool.IsDisposed)
    End Sub

    <Fact>
    Public Sub BrowseFillsTheSelectedPathFromAGameFolder()
        Dim tool = Start()
        tool.FolderBrowserDialog1.SelectedPath = Host.Game
        ' Picking the game folder with OK copies it into TextBox2.
        Assert.Equal({"Browse For Folder"}, Host.Answered(AddressOf tool.Button2.PerformClick))
        Assert.Equal(Host.Game, tool.TextBox2.Text)
    End Sub

    ''' <summary>
    ''' Application.Restart starts the program's own exe again. The test host has no entry assembly,
    ''' so there Mono refuses the restart with NotSupportedException: that is where it shows.
    ''' </summary>
    <Fact>
    Public Sub BrowseToAnyOtherFolderSaysSoAndRestartsTheTool()
        Dim tool = Start()
        tool.FolderBrowserDialog1.SelectedPath = Host.Work
        Assert.Equal({"Browse For Folder", "This is not the GTA V Main Folder!"},
                     Host.Answered(Sub() Assert.Throws(Of NotSupportedException)(AddressOf tool.Button2.PerformClick)))
        ' The refused folder is never copied into the box.
        Assert.Empty(tool.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub InstallWritesTheSelectedPathAndReadsItBack()
        Dim tool = Start()
        ' GTAV-2 is never created, yet the install step accepts it and reports success.
        Dim selected = Path.Combine(Host.Work, "GTAV-2")
        tool.TextBox2.Text = selected
        Assert.Equal({"Successful changed to " & selected}, Host.Answered(AddressOf tool.Button1.PerformClick))
        Assert.Equal(selected, Registry.GetValue(Host.GameKey, "InstallFolder", Nothing))
        ' TextBox1 is refreshed to the new value after the write.
        Assert.Equal(selected, tool.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub CreditsShowTheVersion()
        Dim tool = Start()
        ' Only the start of the credits text is fixed: the title, the version and the word before
        ' the developer's name.
        Assert.StartsWith("GTA V Installpath Tool - " & Host.ProductVersion(GetType(Older)) & vbNewLine & "Developer: ",
                          Host.Answered(AddressOf tool.CreditsToolStripMenuItem1.PerformClick).Single())
    End Sub

    <Fact>
    Public Sub DebugModeExplainsItselfOnceIsSavedAndShowsThePathAtTheNextStart()
        Dim tool = Start()
        Assert.Equal({"What do the Debug Mode?" & vbNewLine & "It Shows you Information thats needed to Fix Errors."},
                     Host.Answered(AddressOf tool.DebugModeToolStripMenuItem.PerformClick))
        ' Reload shows the toggle was saved, not only set in memory.
        Settings.Reload()
        Assert.True(CBool(Settings("Debug")))
        ' Turning debug off shows no explanation.
        Assert.Empty(Host.Answered(AddressOf tool.DebugModeToolStripMenuItem.PerformClick))
        Assert.False(CBool(Settings("Debug")))
        ' A third click turns debug on again. The next start therefore shows the debug line with
        ' the registry path in quotes, and not the first-start note, which was already shown.
        tool.DebugModeToolStripMenuItem.PerformClick()
        Dim nextStart = Start()
        Assert.True(nextStart.DebugModeToolStripMenuItem.Checked)
        Assert.Equal({"x64 Detected. Your Path value is: """ & Host.Game & """"}, Shown)
    End Sub

    <Fact>
    Public Sub DeleteSettingsRemovesTheFolderOnYesOnly()
        Dim tool = Start()
        ' Answering No keeps both the folder and the form.
        Assert.Equal({"Are you sure to delete the Settings?"}, Host.Answered(AddressOf tool.DeleteSettingsToolStripMenuItem.PerformClick, DialogResult.No))
        Assert.True(Directory.Exists(SettingsFolder))
        Assert.False(tool.IsDisposed)
        Host.Answered(AddressOf tool.DeleteSettingsToolStripMenuItem.PerformClick, DialogResult.Yes)
        Assert.False(Directory.Exists(SettingsFolder))
        Assert.True(tool.IsDisposed)
    End Sub

    <Fact>
    Public Sub OpenPathItemsHandTheirFolderToExplorer()
        Dim tool = Start()
        tool.OpenSettingsPathToolStripMenuItem.PerformClick()
        Assert.Contains("explorer: ./C:/Users/" & Environment.UserName & "/AppData/Local/GTA_V_InstallPath_Tool" & vbLf, Host.Explored())
        tool.OpenInstalledPathToolStripMenuItem.PerformClick()
        Assert.Contains("explorer: " & Host.Game & vbLf, Host.Explored())
    End Sub
End Class
