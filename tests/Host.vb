Imports System.Reflection

''' <summary>
''' Runs the programs' forms in this test process the way the README's start commands run them:
''' in a working directory of its own, where the Windows paths land, with Mono's registry kept
''' there and stubs/ first on the PATH. The test command sets MONO_IOMAP=all.
''' </summary>
Public Module Host
    Public ReadOnly Stubs As String = FindStubs()
    Public ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "gta-tool-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Game As String = Path.Combine(Work, "GTAV")
    Public Const GameKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V"

    Sub New()
        Directory.CreateDirectory(Work)
        Environment.CurrentDirectory = Work
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Work, "registry"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Work, "C:/Users/" & Environment.UserName & "/AppData/Local"))
        Environment.SetEnvironmentVariable("PATH", Stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Private Function FindStubs() As String
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(folder, "stubs", "explorer"))
            folder = Path.GetDirectoryName(folder.TrimEnd("/"c))
        Loop
        Return Path.Combine(folder, "stubs")
    End Function

    ''' <summary>
    ''' A first start of both programs: default My.Settings, empty settings folders, no game key in
    ''' the registry, a fresh copy of the stand-in game folder and no window open, with the Windows
    ''' principal that the programs' start sets. A program's first save of My.Settings makes its
    ''' settings folder; under the test host My.Settings are kept elsewhere, so the folders are made
    ''' here.
    ''' </summary>
    Public Sub FirstStart()
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            open.Close()
        Next
        ' Takes the quit message that an earlier Application.Exit left, which would end the next dialog.
        Application.DoEvents()
        Threading.Thread.CurrentPrincipal = New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent())
        For Each leftover In {"C:", Game, "explorer.log"}
            If Directory.Exists(leftover) Then Directory.Delete(leftover, True) Else File.Delete(leftover)
        Next
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Wow6432Node\Rockstar Games", False)
        RunProgram("cp", "-a """ & Path.Combine(Stubs, "game") & """ """ & Game & """")
        Settings(GetType(GTA_V_Install_Path_Tool.Form1)).Reset()
        Settings(GetType(GTA_V_InstallPath_Tool.Form1)).Reset()
        Directory.CreateDirectory(SettingsFolder("GTA_V_Install_Path_Tool"))
        Directory.CreateDirectory(SettingsFolder("GTA_V_InstallPath_Tool"))
    End Sub

    Public Sub RunProgram(ByVal name As String, ByVal arguments As String)
        Using started = Process.Start(New ProcessStartInfo(name, arguments) With {.UseShellExecute = False})
            started.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' The program's My.Settings. Both programs name theirs My.MySettings, so it is found through
    ''' the program's assembly.
    ''' </summary>
    Public Function Settings(ByVal program As Type) As Configuration.ApplicationSettingsBase
        Return CType(program.Assembly.GetType("My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
    End Function

    ''' <summary>
    ''' The arguments that the program's My.Application.CommandLineArgs gives on this thread.
    ''' </summary>
    Public Sub CommandLine(ByVal program As Type, ByVal ParamArray arguments As String())
        Dim application = program.Assembly.GetType("My.MyProject").GetProperty("Application", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(application, Array.AsReadOnly(arguments))
    End Sub

    ''' <summary>
    ''' What the stand-in explorer showed, once it has shown the latest folder.
    ''' </summary>
    Public Function Explored() As String
        Threading.Thread.Sleep(1000)
        Return File.ReadAllText("explorer.log")
    End Function

    ''' <summary>
    ''' The program's Application.ProductVersion. In the test host, Application reads it from the
    ''' assembly that asks.
    ''' </summary>
    Public Function ProductVersion(ByVal program As Type) As String
        Return program.Assembly.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion
    End Function

    Public Function SettingsFolder(ByVal program As String) As String
        Return Path.Combine(Work, "C:/Users/" & Environment.UserName & "/AppData/Local/" & program)
    End Function

    ''' <summary>
    ''' Runs the action while answering the message boxes and folder dialogs that it opens, in order,
    ''' with the given results (any further one with OK), and returns what each one said:
    ''' a message box its message, a folder dialog its title.
    ''' </summary>
    Public Function Answered(ByVal action As Action, ByVal ParamArray results As DialogResult()) As List(Of String)
        Dim texts As New List(Of String)
        Dim pending As New Queue(Of DialogResult)(results)
        Using clock As New Timer With {.Interval = 50}
            AddHandler clock.Tick,
                Sub()
                    For Each dialog As Form In Application.OpenForms
                        If dialog.Modal AndAlso dialog.Visible Then
                            Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                            texts.Add(If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog))))
                            ' A folder dialog shown again keeps its last result, which closes nothing.
                            dialog.DialogResult = DialogResult.None
                            dialog.DialogResult = If(pending.Count > 0, pending.Dequeue(), DialogResult.OK)
                            Exit For
                        End If
                    Next
                End Sub
            clock.Start()
            action()
        End Using
        Return texts
    End Function
End Module
