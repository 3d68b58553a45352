Imports Current = GTA_V_Install_Path_Tool.Form1

''' <summary>
''' The jobs of the current version (src/GTA_V_Install_Path_Tool), each through its Form1.
''' </summary>
Public Class CurrentVersionTests
    ''' <summary>
    ''' This is the note the current tool shows for a feature it keeps off. The command-line test
    ''' and the disabled-features test both expect exactly this text, with CRLF between its two
    ''' lines.
    ''' </summary>
    Private Const Disabled As String = "This feature is disabled until further tests!" & vbCrLf & "(For the new launcher)"
    ''' <summary>
    ''' settings.ini sits in the per-program folder that Host.FirstStart recreates. LaterStart
    ''' overwrites it, and several tests read it back to check what the tool wrote.
    ''' </summary>
    Private ReadOnly Ini As String = Path.Combine(Host.SettingsFolder("GTA_V_Install_Path_Tool"), "settings.ini")
    ''' <summary>
    ''' Both programs name their settings class My.MySettings, so this one is found through the
    ''' current program's assembly. Indexing it by key reads and writes single settings such as
    ''' FirstStart, number or closetool.
    ''' </summary>
    Private ReadOnly Settings As Configuration.ApplicationSettingsBase = Host.Settings(GetType(Current))
    ''' <summary>
    ''' Holds the dialog texts that the latest LaterStart caught while showing the form. It stays
    ''' Nothing until a test calls LaterStart.
    ''' </summary>
    Private Shown As List(Of String)

    ''' <summary>
    ''' xUnit builds a fresh instance for each test, so every test begins from Host.FirstStart:
    ''' forms closed, settings reset, game key removed, game folder copied fresh and settings
    ''' folders recreated.
    ''' </summary>
    Public Sub New()
        Host.FirstStart()
    End Sub

    ''' <summary>
    ''' A later start (the first one is done) with the given settings.ini; Shown holds what it said.
    ''' </summary>
    Private Function LaterStart(ByVal ParamArray iniLines As String()) As Current
        ' Marks the first start as done before the form is shown. The tool then takes its
        ' later-start path and reads the settings.ini lines written next.
        Settings("FirstStart") = False
        ' With no arguments this leaves settings.ini empty, so every slot, label and count is left
        ' to its default.
        File.WriteAllLines(Ini, iniLines)
        Dim tool As New Current()
        ' Show runs the form's Load handler. Each message box it opens is answered with OK, and
        ' its text is kept in Shown.
        Shown = Host.Answered(AddressOf tool.Show)
        Return tool
    End Function

    ''' <summary>
    ''' Reads the value straight from the registry. It gives Nothing when the key or the value is
    ''' missing, as it is after FirstStart deletes the Rockstar Games tree.
    ''' </summary>
    Private Function InstallFolder() As Object
        Return Registry.GetValue(Host.GameKey, "InstallFolder", Nothing)
    End Function

    <Fact>
    Public Sub FirstStartShowsTheNoteOnceWritesSettingsIniAndSeedsSlot1()
        ' The game key must exist before the first start, so that the tool can show the installed
        ' path and seed slot 1 from it.
        Registry.SetValue(Host.GameKey, "InstallFolder", Host.Game)
        Dim tool As New Current()
        ' The note must appear exactly once. The second form below shows nothing, because this
        ' first start is now recorded.
        Assert.Equal({"This Tool works only on Social Club / Retail Version of the Game."}, Host.Answered(AddressOf tool.Show))
        Dim written = File.ReadAllText(Ini)
        ' The section name comes from the form's Commands member. The section must hold one entry
        ' with an empty key and an empty value.
        Assert.Contains("[" & Current.Commands & "]" & vbCrLf & "=" & vbCrLf, written)
        ' Each label is keyed by its quoted default caption and starts out equal to it. The first
        ' and tenth labels are checked as the two ends of the ten slots.
        Assert.Contains("[Labels]" & vbCrLf & "Label: ""First Selected Path""=First Selected Path" & vbCrLf, written)
        Assert.Contains("Label: ""Tenth Selected Path""=Tenth Selected Path", written)
        Assert.Contains("Show first Start message=False", written)
        ' Slot 1 is seeded from the registry's install folder. The same value fills TextBox2 (slot
        ' 1) and TextBox1 (the installed path).
        Assert.Contains("[Paths]" & vbCrLf & "Path_1=" & Host.Game, written)
        Assert.Equal(Host.Game, tool.TextBox2.Text)
        Assert.Equal(Host.Game, tool.TextBox1.Text)
        ' FirstStart is not set again here, so an empty result shows that the first start's record
        ' was kept.
        Dim nextStart As New Current()
        Assert.Empty(Host.Answered(AddressOf nextStart.Show))
    End Sub

    <Fact>
    Public Sub LaterStartRestoresSlotsLabelsCountAndPosition()
        Registry.SetValue(Host.GameKey, "InstallFolder", Host.Game)
        Settings("SaveToolPosition") = True
        Settings("LocationX") = 40
        Settings("LocationY") = 50
        ' The saved number and the How many paths line in settings.ini both say 4, so the outcome
        ' does not depend on which of the two the tool reads.
        Settings("number") = "4"
        Dim tool = LaterStart("[Paths]", "Path_1=/games/one", "Path_10=/games/ten", "[Labels]", "Label: ""Third Selected Path""=Modded",
                              "[Tool Settings]", "How many paths=4")
        ' Slot n shows in TextBox(n+1), because TextBox1 holds the installed path: slot 1 is
        ' TextBox2 and slot 10 is TextBox11. Label4 carries slot 3's caption.
        Assert.Equal("/games/one", tool.TextBox2.Text)
        Assert.Equal("/games/ten", tool.TextBox11.Text)
        Assert.Equal("Modded", tool.Label4.Text)
        ' TextBox1 comes from the registry, not from settings.ini.
        Assert.Equal(Host.Game, tool.TextBox1.Text)
        Assert.Equal("4", tool.ComboBox1.Text)
        ' With four slots, TextBox5 (slot 4) is the last row shown and TextBox6 (slot 5) the first
        ' one hidden.
        Assert.True(tool.TextBox5.Visible)
        Assert.False(tool.TextBox6.Visible)
        ' With SaveToolPosition set, the start moves the window to the saved LocationX and
        ' LocationY.
        Assert.Equal(New Point(40, 50), tool.Location)
    End Sub

    <Fact>
    Public Sub BrowseStoresAGameFolderInItsSlotAndRefusesAnyOther()
        ' RadioButton2 picks slot 2, whose Browse button is Button3 and whose box is TextBox3.
        Dim tool = LaterStart()
        tool.RadioButton2.PerformClick()
        tool.FolderBrowserDialog1.SelectedPath = Host.Game
        ' A folder dialog is reported by its title. It is answered with OK, which accepts the
        ' preset SelectedPath.
        Assert.Equal({"Browse For Folder"}, Host.Answered(AddressOf tool.Button3.PerformClick))
        Assert.Equal(Host.Game, tool.TextBox3.Text)
        ' The pick is written to settings.ini at once, not only shown in the box.
        Assert.Contains("Path_2=" & Host.Game, File.ReadAllText(Ini))

        ' Host.Work is the folder above the game folder. Picking it must be refused with a second
        ' message and leave slot 2 and settings.ini as they were.
        tool.FolderBrowserDialog1.SelectedPath = Host.Work
        Assert.Equal({"Browse For Folder", "Invalid GTA V path!"}, Host.Answered(AddressOf tool.Button3.PerformClick))
        Assert.Equal(Host.Game, tool.TextBox3.Text)
        Assert.Contains("Path_2=" & Host.Game, File.ReadAllText(Ini))
    End Sub

    <Fact>
    Public Sub ChoosingASlotEnablesAndHighlightsOnlyItsRow()
        Dim tool = LaterStart()
        ' Three rows are made visible first, so that RadioButton3 selects a row that is shown.
        tool.ComboBox1.SelectedItem = "3"
        tool.RadioButton3.PerformClick()
        Assert.True(tool.TextBox4.Enabled AndAlso tool.Button4.Enabled AndAlso tool.Label4.Enabled)
        Assert.Equal(Color.Yellow, tool.TextBox4.BackColor)
        ' Controls from other rows (slot 1's box, slot 2's button, another label) must all be
        ' disabled and back to WhiteSmoke.
        Assert.False(tool.TextBox2.Enabled OrElse tool.Button3.Enabled OrElse tool.Label5.Enabled)
        Assert.Equal(Color.WhiteSmoke, tool.TextBox2.BackColor)
    End Sub

    <Fact>
    Public Sub SlotCountShowsThatManyRowsAndIsSaved()
        Dim tool = LaterStart()
        ' The height after a default start is the baseline. Six rows only need to make the form
        ' taller than that.
        Dim twoSlots = tool.Height
        ' Setting SelectedItem raises the change handler without any click.
        tool.ComboBox1.SelectedItem = "6"
        Assert.True(tool.TextBox7.Visible)
        Assert.False(tool.TextBox8.Visible)
        Assert.True(tool.Height > twoSlots)
        ' The count is saved twice: as the string "6" in My.Settings and as How many paths in
        ' settings.ini.
        Assert.Equal("6", Settings("number"))
        Assert.Contains("How many paths=6", File.ReadAllText(Ini))
    End Sub

    <Fact>
    Public Sub SetSelectedPathWritesTheRegistryAndClosesTheTool()
        ' Windows paths resolve under the working directory, so this cache folder lets the test
        ' see the tool remove the whole Launcher folder.
        Directory.CreateDirectory("C:/ProgramData/Rockstar Games/Launcher/cache")
        ' closetool makes the tool close itself once the path is set, which is checked through
        ' IsDisposed at the end.
        Settings("closetool") = True
        Dim tool = LaterStart("[Paths]", "Path_2=" & Host.Game)
        tool.RadioButton2.PerformClick()
        ' A copy of sleep named SocialClubHelper, kept running for 30 seconds, is what makes the
        ' tool report the launcher as running and ask for a restart.
        File.Copy("/bin/sleep", "SocialClubHelper", True)
        Host.RunProgram("chmod", "+x SocialClubHelper")
        Using launcher = Process.Start(Path.Combine(Host.Work, "SocialClubHelper"), "30")
            Assert.Equal({"Rockstar Games Launcher is running!" & vbCrLf & vbCrLf & "Now restart the whole launcher." & vbCrLf & "After restarting, the game will install a small update and then the path changing is completed!"},
                         Host.Answered(AddressOf tool.Button1.PerformClick))
            ' The helper is killed inside the Using block, so it does not outlive the test.
            launcher.Kill()
        End Using
        Assert.False(Directory.Exists("C:/ProgramData/Rockstar Games/Launcher"))
        Assert.Equal(Host.Game, InstallFolder())
        ' The installed-path box is refreshed from the newly written value.
        Assert.Equal(Host.Game, tool.TextBox1.Text)
        Assert.True(tool.IsDisposed)
    End Sub

    <Fact>
    Public Sub SetSelectedPathRefusesAnEmptySlot()
        Directory.CreateDirectory("C:/ProgramData/Rockstar Games/Launcher/cache")
        Settings("closetool") = True
        ' Same setup as the success case, but slot 2 is empty. The refusal must leave the
        ' registry, the Launcher folder and the form untouched.
        Dim tool = LaterStart()
        Assert.Equal({"Please select a Valid GTA V Path"}, Host.Answered(AddressOf tool.Button1.PerformClick))
        Assert.Null(InstallFolder())
        Assert.True(Directory.Exists("C:/ProgramData/Rockstar Games/Launcher/cache"))
        Assert.False(tool.IsDisposed)
    End Sub

    <Fact>
    Public Sub CommandLineSlotWritesTheRegistryStartsTheLauncherAndExits()
        ' Makes the program's My.Application report -2 (slot 2) before the form is built. The
        ' Finally block clears it, so later tests see no arguments.
        Host.CommandLine(GetType(Current), "-2")
        Try
            Dim tool = LaterStart("[Paths]", "Path_2=" & Host.Game)
            ' Even when started from the command line, the disabled note is shown once. The
            ' registry is still written, and the tool disposes itself.
            Assert.Equal({Disabled}, Shown)
            Assert.Equal(Host.Game, InstallFolder())
            Assert.True(tool.IsDisposed)
        Finally
            Host.CommandLine(GetType(Current))
        End Try
        ' The launcher start is checked only after the arguments are restored. The game folder's
        ' program writes started.log, and this line must name the working directory.
        Assert.Equal({"GTAVLauncher.exe started in " & Host.Work}, Reported())
    End Sub

    ''' <summary>
    ''' What the stand-in game's programs reported, once they have.
    ''' </summary>
    Private Function Reported() As String()
        ' Polls up to 100 times at 50 ms, about five seconds, because the started program runs on
        ' its own. If the log never appears, ReadAllLines throws and the test fails.
        Dim log = Path.Combine(Host.Game, "started.log")
        For wait = 1 To 100
            If File.Exists(log) Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Return File.ReadAllLines(log)
    End Function

    <Fact>
    Public Sub RagePluginHookStartsInTheGameFolderThroughATemporaryShortcut()
        Registry.SetValue(Host.GameKey, "InstallFolder", Host.Game)
        Dim tool = LaterStart()
        ' RadioButton12 chooses RAGEPluginHook as the launch target. LaunchPath is then called
        ' directly rather than through a button.
        tool.RadioButton12.Checked = True
        tool.LaunchPath()
        ' The target must run inside the registry's game folder. The .lnk used to start it must be
        ' gone from that folder afterwards.
        Assert.Equal({"RAGEPluginHook.exe started in " & Host.Game}, Reported())
        Assert.False(File.Exists(Path.Combine(Host.Game, "RAGEPluginHook-shortcut.lnk")))
    End Sub

    <Fact>
    Public Sub SettingsMenuOptionsAreSavedAndRestored()
        Dim tool = LaterStart()
        ' Each click toggles a menu option. Reload then rereads the saved store, so the assertion
        ' sees what was saved rather than what is only held in memory.
        tool.ExitToolWhenPathIsSelectedToolStripMenuItem.PerformClick()
        tool.SaveToolPositionToolStripMenuItem.PerformClick()
        Settings.Reload()
        Assert.True(CBool(Settings("closetool")) AndAlso CBool(Settings("SaveToolPosition")))
        ' Moving the form must update LocationX and LocationY. The loop pumps messages for about a
        ' second, so the move events are handled before the check.
        tool.Location = New Point(70, 80)
        For tick = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        Assert.Equal(New Point(70, 80), New Point(CInt(Settings("LocationX")), CInt(Settings("LocationY"))))
        tool.Close()
        ' The new form must restore both menu checks from the saved settings.
        Dim nextStart = LaterStart()
        Assert.True(nextStart.ExitToolWhenPathIsSelectedToolStripMenuItem.Checked AndAlso nextStart.SaveToolPositionToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Public Sub DeleteAllSettingsRemovesTheFolderOnYesOnly()
        Dim tool = LaterStart()
        ' Answering No must leave settings.ini and the form in place. The message itself warns
        ' that Yes closes the tool.
        Assert.Equal({"Are you sure to delete the Settings?" & vbCrLf & "(This close the Tool!)"},
                     Host.Answered(AddressOf tool.DeleteSettingsToolStripMenuItem.PerformClick, DialogResult.No))
        Assert.True(File.Exists(Ini))
        Assert.False(tool.IsDisposed)
        Host.Answered(AddressOf tool.DeleteSettingsToolStripMenuItem.PerformClick, DialogResult.Yes)
        ' Yes removes the whole settings folder, not just settings.ini, and closes the tool.
        Assert.False(Directory.Exists(Path.GetDirectoryName(Ini)))
        Assert.True(tool.IsDisposed)
    End Sub

    <Fact>
    Public Sub OpenFolderItemsHandTheirFolderToExplorer()
        Registry.SetValue(Host.GameKey, "InstallFolder", Host.Game)
        Dim tool = LaterStart()
        tool.OpenSettingsPathToolStripMenuItem.PerformClick()
        ' Host.Explored waits, then reads explorer.log. The settings folder appears as a relative
        ' ./C:/Users/... path because it resolves under the working directory.
        Assert.Contains("explorer: ./C:/Users/" & Environment.UserName & "/AppData/Local/GTA_V_Install_Path_Tool" & vbLf, Host.Explored())
        tool.OpenInstalledPathToolStripMenuItem.PerformClick()
        Assert.Contains("explorer: " & Host.Game & vbLf, Host.Explored())
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutWindow()
        Dim tool = LaterStart()
        tool.AboutToolStripMenuItem.PerformClick()
        ' Single fails if the menu opened no About window, or more than one.
        Dim about = Application.OpenForms.OfType(Of GTA_V_Install_Path_Tool.About)().Single()
        Assert.True(about.Visible)
        ' Host.ProductVersion reads the same version Application.ProductVersion gives here, so the
        ' label text can be predicted.
        Assert.Equal("GTA V InstallPath Tool - " & Host.ProductVersion(GetType(Current)), about.Label1.Text)
    End Sub

    <Fact>
    Public Sub DisabledFeaturesOnlyShowTheirNote()
        Dim tool = LaterStart("[Paths]", "Path_1=" & Host.Game)
        ' Quick Launch only shows the disabled note. Checking CheckBox1 shows the same note, and
        ' the box ends up unchecked again.
        Assert.Equal({Disabled}, Host.Answered(AddressOf tool.QuickLaunchToolStripMenuItem.PerformClick))
        Assert.Equal({Disabled}, Host.Answered(Sub() tool.CheckBox1.Checked = True))
        Assert.False(tool.CheckBox1.Checked)
    End Sub

    <Fact>
    Public Sub ProfileValuesReadBackAndAMissingKeyGivesTheDefault()
        ' Both writes report True and the second overwrites the first, so the read gives /games/3.
        ' Path_4 was never written, so the given default none comes back.
        Assert.True(Current.INI_WriteValueToFile("Paths", "Path_3", "/games/three", Ini))
        Assert.True(Current.INI_WriteValueToFile("Paths", "Path_3", "/games/3", Ini))
        Assert.Equal("/games/3", Current.INI_ReadValueFromFile("Paths", "Path_3", "", Ini))
        Assert.Equal("none", Current.INI_ReadValueFromFile("Paths", "Path_4", "none", Ini))
    End Sub
End Class
