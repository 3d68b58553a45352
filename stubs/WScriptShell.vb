' Stand-in for the WScript.Shell COM object of Windows Script Host, with only the members that
' Form1.launchragepluginhook calls. Mono has no COM: CreateObject("WScript.Shell") makes this
' class through its ProgId. A saved shortcut is an executable file that starts TargetPath in
' WorkingDirectory; env reads it while the start runs, so the tool may delete it right after.
Namespace IWshRuntimeLibrary
<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell
    Public Function SpecialFolders(ByVal name As String) As String
        Return Environment.GetFolderPath(CType([Enum].Parse(GetType(Environment.SpecialFolder), name), Environment.SpecialFolder))
    End Function

    Public Function ExpandEnvironmentStrings(ByVal text As String) As String
        Return Environment.ExpandEnvironmentVariables(text)
    End Function

    Public Function CreateShortcut(ByVal pathLink As String) As WshShortcut
        Return New WshShortcut(pathLink)
    End Function
End Class

Public Class WshShortcut
    Private Declare Function chmod Lib "libc" (ByVal path As String, ByVal mode As Integer) As Integer

    Private ReadOnly FullName As String
    Public Property TargetPath As String = ""
    Public Property WorkingDirectory As String = ""
    Public Property IconLocation As String = ""

    Public Sub New(ByVal pathLink As String)
        FullName = UnixPath(pathLink)
    End Sub

    ''' <summary>
    ''' A Windows path is read with its backslashes as slashes, as Mono does under MONO_IOMAP=all.
    ''' </summary>
    Private Shared Function UnixPath(ByVal path As String) As String
        Return path.Replace("\", "/")
    End Function

    ''' <summary>
    ''' Quoted for the -S string of env, which keeps everything inside single quotes but \' and \\.
    ''' </summary>
    Private Shared Function Quoted(ByVal path As String) As String
        Return "'" + UnixPath(path).Replace("'", "\'") + "'"
    End Function

    Public Sub Save()
        IO.File.WriteAllText(FullName, "#!/usr/bin/env -S sh -c 'cd ""$0"" && exec ""$1""' " + Quoted(WorkingDirectory) + " " + Quoted(TargetPath) + vbLf +
            "# IconLocation: " + IconLocation + vbLf)
        chmod(FullName, &O755)
    End Sub
End Class
End Namespace
