' Stand-in for the WScript.Shell COM object of Windows Script Host, with only the members that
' Form1.launchragepluginhook calls. Mono has no COM: CreateObject("WScript.Shell") makes this
' class through its ProgId. On Windows, the shell reads a shortcut while Process.Start opens it,
' so the tool deletes it right after. Mono's Process.Start returns before the started file runs,
' so here the saved shortcut is an executable file that does nothing itself, and Save watches it
' (inotify): when it is opened, TargetPath starts in WorkingDirectory.
Namespace IWshRuntimeLibrary
<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell
    Public Function ExpandEnvironmentStrings(ByVal text As String) As String
        Return Environment.ExpandEnvironmentVariables(text)
    End Function

    Public Function CreateShortcut(ByVal pathLink As String) As WshShortcut
        Return New WshShortcut(pathLink)
    End Function
End Class

Public Class WshShortcut
    Private Declare Function chmod Lib "libc" (ByVal path As String, ByVal mode As Integer) As Integer
    Private Declare Function inotify_init Lib "libc" () As Integer
    Private Declare Function inotify_add_watch Lib "libc" (ByVal watch As Integer, ByVal path As String, ByVal mask As Integer) As Integer
    Private Declare Function read Lib "libc" (ByVal watch As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
    Private Declare Function close Lib "libc" (ByVal watch As Integer) As Integer
    Private Const IN_OPEN As Integer = &H20
    Private Const IN_DELETE_SELF As Integer = &H400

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

    Public Sub Save()
        IO.File.WriteAllText(FullName, "#!/bin/true" + vbLf + "# TargetPath: " + TargetPath + vbLf + "# WorkingDirectory: " + WorkingDirectory + vbLf +
            "# IconLocation: " + IconLocation + vbLf)
        chmod(FullName, &O755)
        Dim watch = inotify_init()
        inotify_add_watch(watch, FullName, IN_OPEN Or IN_DELETE_SELF)
        Dim target As New ProcessStartInfo(UnixPath(TargetPath)) With {.WorkingDirectory = UnixPath(WorkingDirectory), .UseShellExecute = False}
        Dim opened As New Threading.Thread(
            Sub()
                Dim happened(63) As Byte
                read(watch, happened, New IntPtr(happened.Length))
                close(watch)
                If (BitConverter.ToInt32(happened, 4) And IN_OPEN) <> 0 Then Process.Start(target)
            End Sub)
        opened.Start()
    End Sub
End Class
End Namespace
