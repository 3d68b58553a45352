' Keeps up to ten candidate game install folders and writes the chosen one to the InstallFolder
' registry value under HKEY_LOCAL_MACHINE (WOW6432Node view). Slot N is RadioButtonN with
' Label(N+1), TextBox(N+1) and Button(N+1), stored as key Path_N in settings.ini under the user's
' AppData\Local folder, while TextBox1 shows the registry value as last read. Form1_Load runs
' LoadSettings, LoadRegistry and CommandLine in that order, then a one-time first-start setup.
' Button1 and the -1 to -10 command-line switches both go through CheckRadioAndSet and
' SetRegistry, and may then launch from TextBox1's folder. Window position, slot count and menu
' choices persist in My.Settings.
Namespace GTA_V_Install_Path_Tool
''' <summary>
''' All state lives in the form's controls, in My.Settings and in the INI file, with no separate
''' data model: each slot's path is whatever its TextBox holds, and every handler reads the controls
''' directly. Label12, Label13 and Label14 are used as text holders that pass values on to
''' My.Settings or the INI file.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Used only once, as a section name written on first start, so the multi-line warning text
    ''' ends up inside settings.ini itself. It is never read back.
    ''' </summary>
    Public Const Commands As String = "Attention!" & vbCrLf & "Changes on this file is AT YOUR OWN RISK!" & vbCrLf &
        "Wrong settings can cause the game to crash!" & vbCrLf &
        "Edit this file only when you know what you do!"
    ''' <summary>
    ''' Section that holds keys Path_1 to Path_10. Key Path_N always pairs with RadioButtonN and
    ''' TextBox(N+1).
    ''' </summary>
    Public Const GTApaths As String = "Paths"
    ''' <summary>
    ''' Section for the slot captions. Each key is the quoted default caption, such as Label: "First
    ''' Selected Path", and its value is the text shown on the matching label.
    ''' </summary>
    Public Const Labels As String = "Labels"
    Public Const RadioButtons As String = "Selected Path"

    ''' <summary>
    ''' Ansi form, so section, key, default, file name and returned text all pass through the system
    ''' ANSI code page in both directions. Within a Visual Basic Declare, a ByVal String lets the
    ''' API fill the caller's buffer in place, which INI_ReadValueFromFile depends on.
    ''' </summary>
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Returns nonzero on success. The API creates the file, section or key when missing and
    ''' replaces an existing value for the same key.
    ''' </summary>
    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Reads one key from an INI file and returns its text, or strDefault when the section or key
    ''' is absent. strFile must be a full path, as every caller here passes; the API treats a bare
    ''' file name as relative to the Windows folder.
    ''' </summary>
    Public Shared Function INI_ReadValueFromFile(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String, ByVal strFile As String) As String
        ' The 1024-space buffer caps what can come back: the API copies at most 1023 characters
        ' and keeps one place for the terminating null, so a longer stored value is cut short.
        Dim strTemp As String = Space(1024)
        ' iLength is the number of characters copied, not counting the null. For a missing key
        ' with strDefault "" it is 0.
        Dim iLength As Integer = GetPrivateProfileString(strSection, strKey, strDefault, strTemp, strTemp.Length, strFile)
        ' Example: Path_1 holds D:\Games, so the API writes those 8 characters into the buffer and
        ' returns 8, and Substring(0, 8) drops the 1016 unused spaces. A missing key gives
        ' Substring(0, 0), an empty string.
        Return strTemp.Substring(0, iLength)
    End Function

    ''' <summary>
    ''' Wraps WritePrivateProfileString and turns its integer result into True for success and False
    ''' for failure.
    ''' </summary>
    Public Shared Function INI_WriteValueToFile(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String, ByVal strFile As String) As Boolean
        Return WritePrivateProfileString(strSection, strKey, strValue, strFile) <> 0
    End Function


    ''' <summary>
    ''' Double-quote character used to build the Labels keys, so the key text contains literal
    ''' quotes around the default caption.
    ''' </summary>
    Private quote As String = ControlChars.Quote

    ''' <summary>
    ''' Read once, when the form instance is constructed. Without an As clause it is an Object,
    ''' which is Nothing when the key or value is absent. LoadRegistry and FirstStartLoadRegistry
    ''' show this snapshot, while SetRegistry re-reads the registry after each write, so the
    ''' snapshot can be older than the live value.
    ''' </summary>
    Private readValue64 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\WOW6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
    Private readValue32 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)

    ''' <summary>
    ''' Refilled by each CheckIfRunning call; each call replaces the previous array rather than
    ''' adding to it.
    ''' </summary>
    Private socialClubHelpers() As Process

    ''' <summary>
    ''' Called only from Form1_Load's first-start block, after LoadSettings has already filled the
    ''' slots from the INI file. When the registry already holds an install folder, it shows it in
    ''' TextBox1 and seeds slot 1 with the same folder, so the current install becomes the first
    ''' saved path.
    ''' </summary>
    Public Sub FirstStartLoadRegistry()
        ' The key is checked live while the assignments below use the construction-time snapshot.
        ' Wow6432Node and WOW6432Node name the same key, since registry key names ignore case.
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing) IsNot Nothing Then
            TextBox1.Text = readValue64
            ' Always True when reached from Form1_Load; the check keeps slot 1 from being
            ' overwritten if this method were called again later.
            If My.Settings.FirstStart = True Then
                TextBox2.Text = readValue64
                ' The hook choice, RadioButton12, is offered only when the hook executable sits in
                ' the seeded folder; otherwise the launch choice falls back to RadioButton11.
                If My.Computer.FileSystem.FileExists(TextBox2.Text + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If
                ' Cleared here before the INI write; Form1_Load clears and saves it again at the
                ' end of its own first-start block.
                My.Settings.FirstStart = False

                ' Persists the seeded folder as Path_1 right away, so slot 1 is still filled on
                ' the next start even though SaveSettings is not called.
                INI_WriteValueToFile(GTApaths, "Path_1", readValue64, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
            End If
        End If
        ' Runs whether or not the registry key existed, so the FirstStart change above is written
        ' to disk.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Copies the construction-time registry snapshot into TextBox1 when the key exists; otherwise
    ''' TextBox1 keeps whatever it held.
    ''' </summary>
    Public Sub LoadRegistry()
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing) IsNot Nothing Then
            TextBox1.Text = readValue64
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Writes the checked slot's folder to InstallFolder. RadioButtonN maps to TextBox(N+1), the
    ''' same mapping that LoadSettings uses for Path_N. Example: RadioButton3 checked with TextBox4
    ''' holding D:\Games writes D:\Games, re-reads it and shows D:\Games in TextBox1.
    ''' </summary>
    Public Sub SetRegistry()

        ' Nested Else-If chain: only the first checked button from RadioButton1 to RadioButton10
        ' is acted on, so if several were checked, the lowest number wins.
        If RadioButton1.Checked = True Then
            If Not TextBox2.Text = "" Then
                ' Passing a String stores a string value. SetValue creates the key if it is
                ' missing. Writing under HKEY_LOCAL_MACHINE normally needs administrator rights;
                ' without them SetValue throws, and the exception propagates to the caller.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox2.Text)
                ' Reads the value back instead of copying TextBox2, so TextBox1 shows what the
                ' registry actually holds after the write.
                Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                TextBox1.Text = readValue
            End If
        Else
            If RadioButton2.Checked = True Then
                If Not TextBox3.Text = "" Then
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox3.Text)
                    Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                    TextBox1.Text = readValue
                End If
            Else
                If RadioButton3.Checked = True Then
                    If Not TextBox4.Text = "" Then
                        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox4.Text)
                        Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                        TextBox1.Text = readValue

                    End If
                Else
                    If RadioButton4.Checked = True Then
                        If Not TextBox5.Text = "" Then
                            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox5.Text)
                            Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                            TextBox1.Text = readValue
                        End If
                    Else
                        If RadioButton5.Checked = True Then
                            If Not TextBox6.Text = "" Then
                                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox6.Text)
                                Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                                TextBox1.Text = readValue
                            End If
                        Else
                            If RadioButton6.Checked = True Then
                                If Not TextBox7.Text = "" Then
                                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox7.Text)
                                    Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                                    TextBox1.Text = readValue
                                End If
                            Else
                                If RadioButton7.Checked = True Then
                                    If Not TextBox8.Text = "" Then
                                        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox8.Text)
                                        Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                                        TextBox1.Text = readValue
                                    End If
                                Else
                                    If RadioButton8.Checked = True Then
                                        If Not TextBox9.Text = "" Then
                                            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox9.Text)
                                            Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                                            TextBox1.Text = readValue
                                        End If
                                    Else
                                        If RadioButton9.Checked = True Then
                                            If Not TextBox10.Text = "" Then
                                                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox10.Text)
                                                Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                                                TextBox1.Text = readValue
                                            End If
                                        Else
                                            ' Last slot in the chain. When none of the ten buttons
                                            ' is checked, the method falls through without writing
                                            ' anything.
                                            If RadioButton10.Checked = True Then
                                                If Not TextBox11.Text = "" Then
                                                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", TextBox11.Text)
                                                    Dim readValue As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Rockstar Games\Grand Theft Auto V", "InstallFolder", Nothing)
                                                    TextBox1.Text = readValue
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the ten slot text boxes and ten captions from settings.ini, starts the position timer,
    ''' restores the slot count and the menu and checkbox states from My.Settings, and applies the
    ''' stored window position. It must run before LoadRegistry and CommandLine, which read the
    ''' slots it fills.
    ''' </summary>
    Public Sub LoadSettings()
        ' The default "" means a missing key leaves the slot empty, which CheckRadioAndSet later
        ' rejects with its error message.
        TextBox2.Text = INI_ReadValueFromFile(GTApaths, "Path_1", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        TextBox3.Text = INI_ReadValueFromFile(GTApaths, "Path_2", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        TextBox4.Text = INI_ReadValueFromFile(GTApaths, "Path_3", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        TextBox5.Text = INI_ReadValueFromFile(GTApaths, "Path_4", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        TextBox6.Text = INI_ReadValueFromFile(GTApaths, "Path_5", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        TextBox7.Text = INI_ReadValueFromFile(GTApaths, "Path_6", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        TextBox8.Text = INI_ReadValueFromFile(GTApaths, "Path_7", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        TextBox9.Text = INI_ReadValueFromFile(GTApaths, "Path_8", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        TextBox10.Text = INI_ReadValueFromFile(GTApaths, "Path_9", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        TextBox11.Text = INI_ReadValueFromFile(GTApaths, "Path_10", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")

        ' The key text is built from the default caption, so it reads Label: "First Selected Path"
        ' with the quotes included; an absent key leaves the caption blank.
        Label2.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "First Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        Label3.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "Second Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        Label4.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "Third Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        Label5.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "Fourth Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        Label6.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "Fifth Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        Label7.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "Sixth Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        Label8.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "Seventh Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        Label9.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "Eighth Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        Label10.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "Ninth Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        Label11.Text = INI_ReadValueFromFile(Labels, "Label: " + quote + "Tenth Selected Path" + quote, "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")


        ' The Windows Forms timer ticks on the UI thread, so no tick runs until Load has returned.
        ' The first saved position is therefore the one applied further down.
        Timer1.Start()

        ' If the stored count matches a list item, setting it raises
        ' ComboBox1_SelectedIndexChanged. That handler checks RadioButton1, resizes the form and
        ' writes the count back to My.Settings and the INI file.
        ComboBox1.SelectedItem = My.Settings.number
        ' When LaunchEnabled is True, this raises CheckBox1_CheckedChanged, which shows its
        ' message and unchecks the box again, so the box ends unchecked either way.
        CheckBox1.Checked = My.Settings.LaunchEnabled

        ' Only switches the menu check on; when the setting is False, the item keeps the Checked
        ' state it already had.
        If My.Settings.SaveToolPosition = True Then
            SaveToolPositionToolStripMenuItem.Checked = True
        End If


        If My.Settings.SaveToolPosition Then
            Try
                ' Any failure building or applying the stored point is swallowed, and the form
                ' keeps its CenterScreen position. Windows has placed the form before Load; Mono
                ' places a CenterScreen form after Load, so Manual keeps the stored point there.
                StartPosition = FormStartPosition.Manual
                Me.Location = New Point(My.Settings.LocationX, My.Settings.LocationY)
            Catch ex As Exception

            End Try
        End If

        ' Always tests slot 1's folder, whichever slot is checked at this point, to decide whether
        ' the hook choice is offered.
        If My.Computer.FileSystem.FileExists(TextBox2.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        ' Sets the caption from the launch options. Because CheckBox1_CheckedChanged never leaves
        ' the box checked, this normally takes the Else branch.
        If CheckBox1.Checked = True Then
            If RadioButton11.Checked = True Then
                Button1.Text = "Set selected Path and launch GTA V"
            End If
            If RadioButton12.Checked = True Then
                Button1.Text = "Set selected Path and launch RAGEPluginHook"
            End If
        Else
            Button1.Text = "Set selected Path"
        End If

        ' Mirrors the stored closetool flag onto the menu item, which Button1_Click reads to
        ' decide whether to exit.
        If My.Settings.closetool = True Then
            ExitToolWhenPathIsSelectedToolStripMenuItem.Checked = True
        Else
            ExitToolWhenPathIsSelectedToolStripMenuItem.Checked = False
        End If

        ' CheckedChanged fires only on a change, so when RadioButton1 is already checked, this
        ' repeats the part of its handler that enables and highlights slot 1.
        If RadioButton1.Checked = True Then
            Label2.Enabled = True
            TextBox2.Enabled = True
            Button2.Enabled = True
            TextBox2.BackColor = Color.Yellow

        End If

    End Sub

    ''' <summary>
    ''' Resets the ten captions to their default texts, which are also the strings embedded in the
    ''' Labels key names.
    ''' </summary>
    Public Sub SetDefLabels()
        Label2.Text = "First Selected Path"
        Label3.Text = "Second Selected Path"
        Label4.Text = "Third Selected Path"
        Label5.Text = "Fourth Selected Path"
        Label6.Text = "Fifth Selected Path"
        Label7.Text = "Sixth Selected Path"
        Label8.Text = "Seventh Selected Path"
        Label9.Text = "Eighth Selected Path"
        Label10.Text = "Ninth Selected Path"
        Label11.Text = "Tenth Selected Path"
    End Sub

    ''' <summary>
    ''' Writes every caption under its key. Called right after SetDefLabels on first start, so each
    ''' value then equals its key's quoted text, for example Label: "First Selected Path" = First
    ''' Selected Path. Apart from SetDefLabels, only LoadSettings sets these captions, so other
    ''' caption text must come from the file.
    ''' </summary>
    Public Sub SetDefLabelsSettings()

        INI_WriteValueToFile(Labels, "Label: " + quote + "First Selected Path" + quote, Label2.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(Labels, "Label: " + quote + "Second Selected Path" + quote, Label3.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(Labels, "Label: " + quote + "Third Selected Path" + quote, Label4.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(Labels, "Label: " + quote + "Fourth Selected Path" + quote, Label5.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(Labels, "Label: " + quote + "Fifth Selected Path" + quote, Label6.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(Labels, "Label: " + quote + "Sixth Selected Path" + quote, Label7.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(Labels, "Label: " + quote + "Seventh Selected Path" + quote, Label8.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(Labels, "Label: " + quote + "Eighth Selected Path" + quote, Label9.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(Labels, "Label: " + quote + "Ninth Selected Path" + quote, Label10.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(Labels, "Label: " + quote + "Tenth Selected Path" + quote, Label11.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")


    End Sub

    ''' <summary>
    ''' Writes all ten slots back to Path_1 to Path_10, the reverse of the first block in
    ''' LoadSettings. The browse buttons already write their own key as soon as a folder is
    ''' accepted.
    ''' </summary>
    Public Sub SaveSettings()
        INI_WriteValueToFile(GTApaths, "Path_1", TextBox2.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(GTApaths, "Path_2", TextBox3.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(GTApaths, "Path_3", TextBox4.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(GTApaths, "Path_4", TextBox5.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(GTApaths, "Path_5", TextBox6.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(GTApaths, "Path_6", TextBox7.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(GTApaths, "Path_7", TextBox8.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(GTApaths, "Path_8", TextBox9.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(GTApaths, "Path_9", TextBox10.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
        INI_WriteValueToFile(GTApaths, "Path_10", TextBox11.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")

    End Sub

    ''' <summary>
    ''' Starts either the game launcher or the hook from the folder in TextBox1, which after
    ''' SetRegistry holds the value just written to the registry. With neither RadioButton11 nor
    ''' RadioButton12 checked, nothing starts.
    ''' </summary>
    Public Sub LaunchPath()
        If RadioButton11.Checked = True Then
            ' Process.Start throws if the launcher executable is not in that folder, and the
            ' exception propagates to the caller.
            Call Process.Start(TextBox1.Text + "\GTAVLauncher.exe")
        End If
        If RadioButton12.Checked = True Then
            launchragepluginhook()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same slot mapping as SetRegistry. For an empty slot this is what shows the error,
    ''' since SetRegistry skips it without a word, and returns False. For a filled slot it writes
    ''' the value and returns True.
    ''' </summary>
    Public Function CheckRadioAndSet() As Boolean
        If RadioButton1.Checked = True Then
            If TextBox2.Text = String.Empty Then
                MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
            Else
                SetRegistry()
                Return True
            End If
        Else
            If RadioButton2.Checked = True Then
                If TextBox3.Text = String.Empty Then
                    MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
                Else
                    SetRegistry()
                    Return True
                End If
            Else
                If RadioButton3.Checked = True Then
                    If TextBox4.Text = String.Empty Then
                        MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
                    Else
                        SetRegistry()
                        Return True
                    End If
                Else
                    If RadioButton4.Checked = True Then
                        If TextBox5.Text = String.Empty Then
                            MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
                        Else
                            SetRegistry()
                            Return True
                        End If
                    Else
                        If RadioButton5.Checked = True Then
                            If TextBox6.Text = String.Empty Then
                                MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
                            Else
                                SetRegistry()
                                Return True
                            End If
                        Else
                            If RadioButton6.Checked = True Then
                                If TextBox7.Text = String.Empty Then
                                    MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
                                Else
                                    SetRegistry()
                                    Return True
                                End If
                            Else
                                If RadioButton7.Checked = True Then
                                    If TextBox8.Text = String.Empty Then
                                        MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
                                    Else
                                        SetRegistry()
                                        Return True
                                    End If
                                Else
                                    If RadioButton8.Checked = True Then
                                        If TextBox9.Text = String.Empty Then
                                            MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
                                        Else
                                            SetRegistry()
                                            Return True
                                        End If
                                    Else
                                        If RadioButton9.Checked = True Then
                                            If TextBox10.Text = String.Empty Then
                                                MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
                                            Else
                                                SetRegistry()
                                                Return True
                                            End If
                                        Else
                                            If RadioButton10.Checked = True Then
                                                If TextBox11.Text = String.Empty Then
                                                    MsgBox("Please select a Valid GTA V Path", MsgBoxStyle.Critical)
                                                Else
                                                    SetRegistry()
                                                    Return True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Also reached when none of RadioButton1 to RadioButton10 is checked; that case returns
        ' False without showing any message.
        Return False
    End Function

    ''' <summary>
    ''' Starts the hook through a temporary shortcut created in the folder from TextBox1. The
    ''' shortcut carries the working directory, so the hook runs with the game folder as its current
    ''' directory. That folder must be writable for the Save and DeleteFile calls below.
    ''' </summary>
    Sub launchragepluginhook()
        Dim shellObj As Object
        Dim shortcutObj As Object


        ' CreateObject gives a late-bound COM object, so the CreateShortcut,
        ' ExpandEnvironmentStrings and Save calls are resolved only at run time, with no
        ' compile-time checking.
        shellObj = CreateObject("WScript.Shell")

        ' CreateShortcut only builds the shortcut object in memory; nothing is written until Save
        ' is called below.
        shortcutObj = shellObj.CreateShortcut(TextBox1.Text + "\RAGEPluginHook-shortcut.lnk")
        ' ExpandEnvironmentStrings replaces any %NAME% parts of the path with their values before
        ' the path is stored as the target.
        shortcutObj.TargetPath = shellObj.ExpandEnvironmentStrings(TextBox1.Text + "\RAGEPluginHook.exe")
        shortcutObj.WorkingDirectory = shellObj.ExpandEnvironmentStrings(TextBox1.Text)
        ' The ,0 suffix selects the first icon inside the hook executable.
        shortcutObj.IconLocation = TextBox1.Text + "\RAGEPluginHook.exe,0"
        shortcutObj.Save()

        ' Opening the .lnk rather than the executable makes the target start with the working
        ' directory stored in the shortcut.
        Process.Start(TextBox1.Text + "\RAGEPluginHook-shortcut.lnk")
        ' The shortcut is removed as soon as Process.Start returns, so it exists only briefly in
        ' the game folder.
        My.Computer.FileSystem.DeleteFile(TextBox1.Text + "\RAGEPluginHook-shortcut.lnk")
    End Sub

    ''' <summary>
    ''' Handles command-line switches -1 to -10, each picking slot N, setting it and launching, then
    ''' asking the application to exit. Example: -3 clicks RadioButton3, so TextBox4 (Path_3) is
    ''' written to the registry. With no arguments, the loop body never runs.
    ''' </summary>
    Private Sub CommandLine()
        For Each result As String In My.Application.CommandLineArgs
            If result = "-1" Then 'Attention! Activate "Launch" and select the right "Launch" option manuell!
                ' PerformClick checks the slot's radio button, and its CheckedChanged handler
                ' updates RadioButton12.Enabled for that slot's folder before the prompt below
                ' reads it.
                RadioButton1.PerformClick()
                ' Setting True raises CheckBox1_CheckedChanged, which shows its message and
                ' unchecks the box again.
                CheckBox1.Checked = True
                ' The prompt appears only when the chosen slot's folder holds the hook executable,
                ' and the answer picks which of the two launch choices LaunchPath will use.
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                ' CheckRadioAndSet shows its error and returns False for an empty slot. LaunchPath
                ' then starts from TextBox1, which holds the registry value as last read.
                CheckRadioAndSet()
                LaunchPath()
                ' Application.Exit asks the message loops to stop and returns at once, so this
                ' loop and the rest of Form1_Load keep running after it.
                Application.Exit()
            ElseIf result = "-2" Then
                RadioButton2.PerformClick()
                CheckBox1.Checked = True
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                CheckRadioAndSet()
                LaunchPath()
                Application.Exit()
            ElseIf result = "-3" Then
                RadioButton3.PerformClick()
                CheckBox1.Checked = True
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                CheckRadioAndSet()
                LaunchPath()
                Application.Exit()
            ElseIf result = "-4" Then
                RadioButton4.PerformClick()
                CheckBox1.Checked = True
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                CheckRadioAndSet()
                LaunchPath()
                Application.Exit()
            ElseIf result = "-5" Then
                RadioButton5.PerformClick()
                CheckBox1.Checked = True
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                CheckRadioAndSet()
                LaunchPath()
                Application.Exit()
            ElseIf result = "-6" Then
                RadioButton6.PerformClick()
                CheckBox1.Checked = True
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                CheckRadioAndSet()
                LaunchPath()
                Application.Exit()
            ElseIf result = "-7" Then
                RadioButton7.PerformClick()
                CheckBox1.Checked = True
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                CheckRadioAndSet()
                LaunchPath()
                Application.Exit()
            ElseIf result = "-8" Then
                RadioButton8.PerformClick()
                CheckBox1.Checked = True
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                CheckRadioAndSet()
                LaunchPath()
                Application.Exit()
            ElseIf result = "-9" Then
                RadioButton9.PerformClick()
                CheckBox1.Checked = True
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                CheckRadioAndSet()
                LaunchPath()
                Application.Exit()
            ElseIf result = "-10" Then
                RadioButton10.PerformClick()
                CheckBox1.Checked = True
                If RadioButton12.Enabled = True Then
                    Dim ask As DialogResult = MessageBox.Show("RAGEPluginHook (LSPDFR) is installed on this Path. Want to run RAGEPluginHook?", "RAGEPluginHook detected!", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    Select Case ask
                        Case DialogResult.No
                            RadioButton11.Checked = True
                        Case DialogResult.Yes
                            RadioButton12.Checked = True
                    End Select
                End If
                CheckRadioAndSet()
                LaunchPath()
                Application.Exit()
            End If
            ' Called on every loop pass, whether or not the argument matched a switch.
            Show()
        Next

    End Sub

    ''' <summary>
    ''' Picks the follow-up message according to whether any process with the helper name in the
    ''' code is running.
    ''' </summary>
    Private Sub CheckIfRunning()
        ' GetProcessesByName takes the name without .exe and returns an empty array when nothing
        ' matches.
        socialClubHelpers = Process.GetProcessesByName("SocialClubHelper")
        ' Count here is the LINQ extension over the array, equal to its Length.
        If socialClubHelpers.Count > 0 Then
            MsgBox("Rockstar Games Launcher is running!" & vbCrLf & vbCrLf & "Now restart the whole launcher." & vbCrLf & "After restarting, the game will install a small update and then the path changing is completed!", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Now start the Rockstar Games launcher." & vbCrLf & vbCrLf & "After starting the launcher, the game will install a small update and then the path changing is completed!", MsgBoxStyle.Exclamation)
        End If
    End Sub


    ''' <summary>
    ''' Order matters: LoadSettings fills the slots, LoadRegistry shows the registry folder, and
    ''' CommandLine can then act on both before the slot count and the first-start setup are
    ''' applied.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Application.ProductVersion comes from the assembly's version attributes.
        Me.Text = "GTA V InstallPath Tool - " + Application.ProductVersion
        LoadSettings()
        LoadRegistry()
        CommandLine()
        ' ComboBox1_SelectedIndexChanged writes the count to this key and to My.Settings.number
        ' together, so this value and the one LoadSettings applied normally agree.
        ComboBox1.Text = INI_ReadValueFromFile("Tool Settings", "How many paths", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")

        ' FirstStart is still True only on a first run; FirstStartLoadRegistry clears it, and this
        ' block clears it again at its end.
        If My.Settings.FirstStart = True Then

            ' Writes the warning constant as a section name, with an empty key and an empty value.
            INI_WriteValueToFile(Commands, "", "", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")


            ' Shown once, on first start, as a notice of which edition of the game the tool works
            ' with.
            MsgBox("This Tool works only on Social Club / Retail Version of the Game.", MsgBoxStyle.Information)

            ' Defaults are applied to the captions first, then written to the INI file, then slot
            ' 1 is seeded from the registry.
            SetDefLabels()
            SetDefLabelsSettings()
            FirstStartLoadRegistry()

            ' Setting Checked from code raises CheckedChanged but not Click, so the two menu click
            ' handlers do not run here and the closetool and SaveToolPosition settings stay as
            ' they were.
            ExitToolWhenPathIsSelectedToolStripMenuItem.Checked = True
            SaveToolPositionToolStripMenuItem.Checked = True
            ' Label14 only carries the text that the next line writes to the INI file.
            Label14.Text = "False"

            ' Records under Tool Settings that the first-start message has been shown.
            INI_WriteValueToFile("Tool Settings", "Show first Start message", Label14.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
            My.Settings.FirstStart = False
            ' Save writes the settings to disk, and Reload then re-reads the saved values into
            ' My.Settings.
            My.Settings.Save()
            My.Settings.Reload()
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' An empty slot stops here once its error is shown: nothing is removed, written or launched.
        If CheckRadioAndSet() = False Then
            Exit Sub
        End If

        ' Deletes the launcher's data folder under C:\ProgramData recursively. Any error,
        ' including a missing folder or a file in use, is ignored and the remaining steps still
        ' run.
        Try
            IO.Directory.Delete("C:\ProgramData\Rockstar Games\Launcher", True)
        Catch ex As Exception

        End Try

        ' Order of the steps: CheckRadioAndSet has written the registry, then the cache is removed,
        ' then the launch, then the launcher message, then the optional exit.
        If CheckBox1.Checked = True Then
            LaunchPath()
        End If
        ' Runs whether or not a launch happened, and tells the user what to do with the launcher
        ' according to whether its helper process is running.
        CheckIfRunning()

        ' Reads the menu item directly, so the exit follows the item's current Checked state,
        ' which mirrors My.Settings.closetool.
        If ExitToolWhenPathIsSelectedToolStripMenuItem.Checked = True Then
            Application.Exit()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                ' Persisting here, before the text box is updated, keeps Path_1 on disk even if
                ' the tool is closed without any other save.
                INI_WriteValueToFile(GTApaths, "Path_1", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox2.Text = FolderBrowserDialog1.SelectedPath

                ' Rechecks hook availability for the newly chosen folder, falling back to
                ' RadioButton11 when the hook executable is absent.
                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                ' Allows the launch checkbox for a slot that now has a path; its own handler still
                ' unchecks it whenever it is checked.
                CheckBox1.Enabled = True
            Else
                ' Nothing is written and TextBox2 keeps its old value.
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If

        End If
    End Sub

    ''' <summary>
    ''' After a Yes answer, deletes the tool's AppData\Local folder recursively, settings.ini
    ''' included, and exits whether or not the delete succeeded. My.Settings is left alone, so
    ''' FirstStart stays False and the next start skips the first-start setup; LoadSettings then
    ''' finds no keys and leaves every slot and caption empty.
    ''' </summary>
    Private Sub DeleteSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSettingsToolStripMenuItem.Click
        Dim ask As DialogResult = MessageBox.Show("Are you sure to delete the Settings?" & vbCrLf & "(This close the Tool!)", "Delete Settings?", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If ask = DialogResult.Yes Then
            Try
                IO.Directory.Delete("C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool", True)
            Catch ex As Exception
                ' Shows the exception text; Application.Exit below still runs.
                MessageBox.Show(ex.Message)
            End Try
            Application.Exit()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Opens the tool's settings folder in Explorer, built from the same user-name path as every
    ''' INI call.
    ''' </summary>
    Private Sub OpenSettingsPathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenSettingsPathToolStripMenuItem.Click
        Process.Start("explorer", "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool")
    End Sub

    Private Sub OpenInstalledPathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenInstalledPathToolStripMenuItem.Click
        ' Opens the folder that TextBox1 shows, which is the registry value as last read.
        Process.Start("explorer", TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Browse for slot 2, the same steps as Button2_Click but writing Path_2 and TextBox3.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                INI_WriteValueToFile(GTApaths, "Path_2", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox3.Text = FolderBrowserDialog1.SelectedPath

                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                CheckBox1.Enabled = True
            Else
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs both when RadioButton1 becomes checked and when it becomes unchecked. When checked,
    ''' only slot 1's label, box and browse button stay enabled; unlike the handlers for slots 2 to
    ''' 10, this one leaves CheckBox1 unchanged.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

        If RadioButton1.Checked = True Then

            Label2.Enabled = True
            TextBox2.Enabled = True
            Button2.Enabled = True

            Label3.Enabled = False
            TextBox3.Enabled = False
            Button3.Enabled = False

            Label4.Enabled = False
            TextBox4.Enabled = False
            Button4.Enabled = False

            Label5.Enabled = False
            TextBox5.Enabled = False
            Button5.Enabled = False

            Label6.Enabled = False
            TextBox6.Enabled = False
            Button6.Enabled = False

            Label7.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False

            Label8.Enabled = False
            TextBox8.Enabled = False
            Button8.Enabled = False

            Label9.Enabled = False
            TextBox9.Enabled = False
            Button9.Enabled = False

            Label10.Enabled = False
            TextBox10.Enabled = False
            Button10.Enabled = False

            Label11.Enabled = False
            TextBox11.Enabled = False
            Button11.Enabled = False

            ' The yellow box and flat button mark the active slot; the Else branch undoes both
            ' when the button is unchecked.
            TextBox2.BackColor = Color.Yellow
            Button2.FlatStyle = FlatStyle.Flat

        Else
            TextBox2.BackColor = Color.WhiteSmoke
            Button2.FlatStyle = FlatStyle.Standard
        End If

        ' Runs for both the checked and the unchecked case, each time testing slot 1's folder.
        If My.Computer.FileSystem.FileExists(TextBox2.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as RadioButton1_CheckedChanged for slot 2, plus the CheckBox1 rule at the end.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then

            Label2.Enabled = False
            TextBox2.Enabled = False
            Button2.Enabled = False

            Label3.Enabled = True
            TextBox3.Enabled = True
            Button3.Enabled = True

            Label4.Enabled = False
            TextBox4.Enabled = False
            Button4.Enabled = False

            Label5.Enabled = False
            TextBox5.Enabled = False
            Button5.Enabled = False

            Label6.Enabled = False
            TextBox6.Enabled = False
            Button6.Enabled = False

            Label7.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False

            Label8.Enabled = False
            TextBox8.Enabled = False
            Button8.Enabled = False

            Label9.Enabled = False
            TextBox9.Enabled = False
            Button9.Enabled = False

            Label10.Enabled = False
            TextBox10.Enabled = False
            Button10.Enabled = False

            Label11.Enabled = False
            TextBox11.Enabled = False
            Button11.Enabled = False

            TextBox3.BackColor = Color.Yellow
            Button3.FlatStyle = FlatStyle.Flat

        Else
            TextBox3.BackColor = Color.WhiteSmoke
            Button3.FlatStyle = FlatStyle.Standard
        End If

        If My.Computer.FileSystem.FileExists(TextBox3.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        ' An empty slot cannot be launched, so the launch checkbox is cleared and disabled; a
        ' filled slot only re-enables it.
        If TextBox3.Text = String.Empty Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the first N slots for the selected count N and sizes the form to fit, then persists
    ''' the count. Slot 1's controls are never hidden, and RadioButton1 is checked first so the
    ''' selected slot is always a visible one.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        RadioButton1.Checked = True

        ' SelectedItem is an Object compared with a string through late binding, so the list items
        ' must compare equal to "1" to "10". A selection outside those leaves visibility and
        ' height unchanged but is still persisted below.
        If ComboBox1.SelectedItem = "1" Then
            ' Heights for one to ten slots are 213, 249, 285, 322, 359, 392, 429, 465, 500 and
            ' 539, roughly 36 pixels more per extra row.
            Height = 213

            Label3.Visible = False
            RadioButton2.Visible = False
            TextBox3.Visible = False
            Button3.Visible = False

            Label4.Visible = False
            RadioButton3.Visible = False
            TextBox4.Visible = False
            Button4.Visible = False

            Label5.Visible = False
            RadioButton4.Visible = False
            TextBox5.Visible = False
            Button5.Visible = False

            Label6.Visible = False
            RadioButton5.Visible = False
            TextBox6.Visible = False
            Button6.Visible = False

            Label7.Visible = False
            RadioButton6.Visible = False
            TextBox7.Visible = False
            Button7.Visible = False

            Label8.Visible = False
            RadioButton7.Visible = False
            TextBox8.Visible = False
            Button8.Visible = False

            Label9.Visible = False
            RadioButton8.Visible = False
            TextBox9.Visible = False
            Button9.Visible = False

            Label10.Visible = False
            RadioButton9.Visible = False
            TextBox10.Visible = False
            Button10.Visible = False

            Label11.Visible = False
            RadioButton10.Visible = False
            TextBox11.Visible = False
            Button11.Visible = False

        End If

        ' Two slots: slot 2's row is shown, slots 3 to 10 are hidden.
        If ComboBox1.SelectedItem = "2" Then
            Height = 249

            Label3.Visible = True
            RadioButton2.Visible = True
            TextBox3.Visible = True
            Button3.Visible = True

            Label4.Visible = False
            RadioButton3.Visible = False
            TextBox4.Visible = False
            Button4.Visible = False

            Label5.Visible = False
            RadioButton4.Visible = False
            TextBox5.Visible = False
            Button5.Visible = False

            Label6.Visible = False
            RadioButton5.Visible = False
            TextBox6.Visible = False
            Button6.Visible = False

            Label7.Visible = False
            RadioButton6.Visible = False
            TextBox7.Visible = False
            Button7.Visible = False

            Label8.Visible = False
            RadioButton7.Visible = False
            TextBox8.Visible = False
            Button8.Visible = False

            Label9.Visible = False
            RadioButton8.Visible = False
            TextBox9.Visible = False
            Button9.Visible = False

            Label10.Visible = False
            RadioButton9.Visible = False
            TextBox10.Visible = False
            Button10.Visible = False

            Label11.Visible = False
            RadioButton10.Visible = False
            TextBox11.Visible = False
            Button11.Visible = False
        End If

        ' Three slots: rows 2 and 3 are shown, 4 to 10 are hidden.
        If ComboBox1.SelectedItem = "3" Then
            Height = 285

            Label3.Visible = True
            RadioButton2.Visible = True
            TextBox3.Visible = True
            Button3.Visible = True

            Label4.Visible = True
            RadioButton3.Visible = True
            TextBox4.Visible = True
            Button4.Visible = True

            Label5.Visible = False
            RadioButton4.Visible = False
            TextBox5.Visible = False
            Button5.Visible = False

            Label6.Visible = False
            RadioButton5.Visible = False
            TextBox6.Visible = False
            Button6.Visible = False

            Label7.Visible = False
            RadioButton6.Visible = False
            TextBox7.Visible = False
            Button7.Visible = False

            Label8.Visible = False
            RadioButton7.Visible = False
            TextBox8.Visible = False
            Button8.Visible = False

            Label9.Visible = False
            RadioButton8.Visible = False
            TextBox9.Visible = False
            Button9.Visible = False

            Label10.Visible = False
            RadioButton9.Visible = False
            TextBox10.Visible = False
            Button10.Visible = False

            Label11.Visible = False
            RadioButton10.Visible = False
            TextBox11.Visible = False
            Button11.Visible = False
        End If

        ' Four slots: rows 2 to 4 are shown, 5 to 10 are hidden.
        If ComboBox1.SelectedItem = "4" Then
            Height = 322

            Label3.Visible = True
            RadioButton2.Visible = True
            TextBox3.Visible = True
            Button3.Visible = True

            Label4.Visible = True
            RadioButton3.Visible = True
            TextBox4.Visible = True
            Button4.Visible = True

            Label5.Visible = True
            RadioButton4.Visible = True
            TextBox5.Visible = True
            Button5.Visible = True

            Label6.Visible = False
            RadioButton5.Visible = False
            TextBox6.Visible = False
            Button6.Visible = False

            Label7.Visible = False
            RadioButton6.Visible = False
            TextBox7.Visible = False
            Button7.Visible = False

            Label8.Visible = False
            RadioButton7.Visible = False
            TextBox8.Visible = False
            Button8.Visible = False

            Label9.Visible = False
            RadioButton8.Visible = False
            TextBox9.Visible = False
            Button9.Visible = False

            Label10.Visible = False
            RadioButton9.Visible = False
            TextBox10.Visible = False
            Button10.Visible = False

            Label11.Visible = False
            RadioButton10.Visible = False
            TextBox11.Visible = False
            Button11.Visible = False
        End If

        ' Five slots: rows 2 to 5 are shown, 6 to 10 are hidden.
        If ComboBox1.SelectedItem = "5" Then
            Height = 359

            Label3.Visible = True
            RadioButton2.Visible = True
            TextBox3.Visible = True
            Button3.Visible = True

            Label4.Visible = True
            RadioButton3.Visible = True
            TextBox4.Visible = True
            Button4.Visible = True

            Label5.Visible = True
            RadioButton4.Visible = True
            TextBox5.Visible = True
            Button5.Visible = True

            Label6.Visible = True
            RadioButton5.Visible = True
            TextBox6.Visible = True
            Button6.Visible = True

            Label7.Visible = False
            RadioButton6.Visible = False
            TextBox7.Visible = False
            Button7.Visible = False

            Label8.Visible = False
            RadioButton7.Visible = False
            TextBox8.Visible = False
            Button8.Visible = False

            Label9.Visible = False
            RadioButton8.Visible = False
            TextBox9.Visible = False
            Button9.Visible = False

            Label10.Visible = False
            RadioButton9.Visible = False
            TextBox10.Visible = False
            Button10.Visible = False

            Label11.Visible = False
            RadioButton10.Visible = False
            TextBox11.Visible = False
            Button11.Visible = False
        End If

        ' Six slots: rows 2 to 6 are shown, 7 to 10 are hidden.
        If ComboBox1.SelectedItem = "6" Then
            Height = 392

            Label3.Visible = True
            RadioButton2.Visible = True
            TextBox3.Visible = True
            Button3.Visible = True

            Label4.Visible = True
            RadioButton3.Visible = True
            TextBox4.Visible = True
            Button4.Visible = True

            Label5.Visible = True
            RadioButton4.Visible = True
            TextBox5.Visible = True
            Button5.Visible = True

            Label6.Visible = True
            RadioButton5.Visible = True
            TextBox6.Visible = True
            Button6.Visible = True

            Label7.Visible = True
            RadioButton6.Visible = True
            TextBox7.Visible = True
            Button7.Visible = True

            Label8.Visible = False
            RadioButton7.Visible = False
            TextBox8.Visible = False
            Button8.Visible = False

            Label9.Visible = False
            RadioButton8.Visible = False
            TextBox9.Visible = False
            Button9.Visible = False

            Label10.Visible = False
            RadioButton9.Visible = False
            TextBox10.Visible = False
            Button10.Visible = False

            Label11.Visible = False
            RadioButton10.Visible = False
            TextBox11.Visible = False
            Button11.Visible = False
        End If

        ' Seven slots: rows 2 to 7 are shown, 8 to 10 are hidden.
        If ComboBox1.SelectedItem = "7" Then
            Height = 429

            Label3.Visible = True
            RadioButton2.Visible = True
            TextBox3.Visible = True
            Button3.Visible = True

            Label4.Visible = True
            RadioButton3.Visible = True
            TextBox4.Visible = True
            Button4.Visible = True

            Label5.Visible = True
            RadioButton4.Visible = True
            TextBox5.Visible = True
            Button5.Visible = True

            Label6.Visible = True
            RadioButton5.Visible = True
            TextBox6.Visible = True
            Button6.Visible = True

            Label7.Visible = True
            RadioButton6.Visible = True
            TextBox7.Visible = True
            Button7.Visible = True

            Label8.Visible = True
            RadioButton7.Visible = True
            TextBox8.Visible = True
            Button8.Visible = True

            Label9.Visible = False
            RadioButton8.Visible = False
            TextBox9.Visible = False
            Button9.Visible = False

            Label10.Visible = False
            RadioButton9.Visible = False
            TextBox10.Visible = False
            Button10.Visible = False

            Label11.Visible = False
            RadioButton10.Visible = False
            TextBox11.Visible = False
            Button11.Visible = False
        End If

        ' Eight slots: rows 2 to 8 are shown, 9 and 10 are hidden.
        If ComboBox1.SelectedItem = "8" Then
            Height = 465

            Label3.Visible = True
            RadioButton2.Visible = True
            TextBox3.Visible = True
            Button3.Visible = True

            Label4.Visible = True
            RadioButton3.Visible = True
            TextBox4.Visible = True
            Button4.Visible = True

            Label5.Visible = True
            RadioButton4.Visible = True
            TextBox5.Visible = True
            Button5.Visible = True

            Label6.Visible = True
            RadioButton5.Visible = True
            TextBox6.Visible = True
            Button6.Visible = True

            Label7.Visible = True
            RadioButton6.Visible = True
            TextBox7.Visible = True
            Button7.Visible = True

            Label8.Visible = True
            RadioButton7.Visible = True
            TextBox8.Visible = True
            Button8.Visible = True

            Label9.Visible = True
            RadioButton8.Visible = True
            TextBox9.Visible = True
            Button9.Visible = True

            Label10.Visible = False
            RadioButton9.Visible = False
            TextBox10.Visible = False
            Button10.Visible = False

            Label11.Visible = False
            RadioButton10.Visible = False
            TextBox11.Visible = False
            Button11.Visible = False
        End If


        ' Nine slots: rows 2 to 9 are shown, only slot 10 is hidden.
        If ComboBox1.SelectedItem = "9" Then
            Height = 500

            Label3.Visible = True
            RadioButton2.Visible = True
            TextBox3.Visible = True
            Button3.Visible = True

            Label4.Visible = True
            RadioButton3.Visible = True
            TextBox4.Visible = True
            Button4.Visible = True

            Label5.Visible = True
            RadioButton4.Visible = True
            TextBox5.Visible = True
            Button5.Visible = True

            Label6.Visible = True
            RadioButton5.Visible = True
            TextBox6.Visible = True
            Button6.Visible = True

            Label7.Visible = True
            RadioButton6.Visible = True
            TextBox7.Visible = True
            Button7.Visible = True

            Label8.Visible = True
            RadioButton7.Visible = True
            TextBox8.Visible = True
            Button8.Visible = True

            Label9.Visible = True
            RadioButton8.Visible = True
            TextBox9.Visible = True
            Button9.Visible = True

            Label10.Visible = True
            RadioButton9.Visible = True
            TextBox10.Visible = True
            Button10.Visible = True

            Label11.Visible = False
            RadioButton10.Visible = False
            TextBox11.Visible = False
            Button11.Visible = False
        End If

        ' Ten slots: every row is shown.
        If ComboBox1.SelectedItem = "10" Then
            Height = 539

            Label3.Visible = True
            RadioButton2.Visible = True
            TextBox3.Visible = True
            Button3.Visible = True

            Label4.Visible = True
            RadioButton3.Visible = True
            TextBox4.Visible = True
            Button4.Visible = True

            Label5.Visible = True
            RadioButton4.Visible = True
            TextBox5.Visible = True
            Button5.Visible = True

            Label6.Visible = True
            RadioButton5.Visible = True
            TextBox6.Visible = True
            Button6.Visible = True

            Label7.Visible = True
            RadioButton6.Visible = True
            TextBox7.Visible = True
            Button7.Visible = True

            Label8.Visible = True
            RadioButton7.Visible = True
            TextBox8.Visible = True
            Button8.Visible = True

            Label9.Visible = True
            RadioButton8.Visible = True
            TextBox9.Visible = True
            Button9.Visible = True

            Label10.Visible = True
            RadioButton9.Visible = True
            TextBox10.Visible = True
            Button10.Visible = True

            Label11.Visible = True
            RadioButton10.Visible = True
            TextBox11.Visible = True
            Button11.Visible = True
        End If

        ' The count goes to My.Settings.number, which LoadSettings restores, and to the INI key
        ' that Form1_Load reads; the height just set is stored as toolsize.
        My.Settings.number = ComboBox1.Text
        My.Settings.toolsize = Me.Height
        INI_WriteValueToFile("Tool Settings", "How many paths", ComboBox1.Text, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Slot 3 version of the radio handler: it enables only row 3, tests TextBox4 for the hook and
    ''' applies the empty-slot CheckBox1 rule.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged

        If RadioButton3.Checked = True Then

            Label2.Enabled = False
            TextBox2.Enabled = False
            Button2.Enabled = False

            Label3.Enabled = False
            TextBox3.Enabled = False
            Button3.Enabled = False

            Label4.Enabled = True
            TextBox4.Enabled = True
            Button4.Enabled = True

            Label5.Enabled = False
            TextBox5.Enabled = False
            Button5.Enabled = False

            Label6.Enabled = False
            TextBox6.Enabled = False
            Button6.Enabled = False

            Label7.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False

            Label8.Enabled = False
            TextBox8.Enabled = False
            Button8.Enabled = False

            Label9.Enabled = False
            TextBox9.Enabled = False
            Button9.Enabled = False

            Label10.Enabled = False
            TextBox10.Enabled = False
            Button10.Enabled = False

            Label11.Enabled = False
            TextBox11.Enabled = False
            Button11.Enabled = False

            TextBox4.BackColor = Color.Yellow
            Button4.FlatStyle = FlatStyle.Flat

        Else
            TextBox4.BackColor = Color.WhiteSmoke
            Button4.FlatStyle = FlatStyle.Standard
        End If

        If My.Computer.FileSystem.FileExists(TextBox4.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        If TextBox4.Text = String.Empty Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Slot 4 version of the radio handler, working on Label5, TextBox5 and Button5.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then

            Label2.Enabled = False
            TextBox2.Enabled = False
            Button2.Enabled = False

            Label3.Enabled = False
            TextBox3.Enabled = False
            Button3.Enabled = False

            Label4.Enabled = False
            TextBox4.Enabled = False
            Button4.Enabled = False

            Label5.Enabled = True
            TextBox5.Enabled = True
            Button5.Enabled = True

            Label6.Enabled = False
            TextBox6.Enabled = False
            Button6.Enabled = False

            Label7.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False

            Label8.Enabled = False
            TextBox8.Enabled = False
            Button8.Enabled = False

            Label9.Enabled = False
            TextBox9.Enabled = False
            Button9.Enabled = False

            Label10.Enabled = False
            TextBox10.Enabled = False
            Button10.Enabled = False

            Label11.Enabled = False
            TextBox11.Enabled = False
            Button11.Enabled = False

            TextBox5.BackColor = Color.Yellow
            Button5.FlatStyle = FlatStyle.Flat

        Else
            TextBox5.BackColor = Color.WhiteSmoke
            Button5.FlatStyle = FlatStyle.Standard
        End If

        If My.Computer.FileSystem.FileExists(TextBox5.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        If TextBox5.Text = String.Empty Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Slot 5 version of the radio handler, working on Label6, TextBox6 and Button6.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked = True Then

            Label2.Enabled = False
            TextBox2.Enabled = False
            Button2.Enabled = False

            Label3.Enabled = False
            TextBox3.Enabled = False
            Button3.Enabled = False

            Label4.Enabled = False
            TextBox4.Enabled = False
            Button4.Enabled = False

            Label5.Enabled = False
            TextBox5.Enabled = False
            Button5.Enabled = False

            Label6.Enabled = True
            TextBox6.Enabled = True
            Button6.Enabled = True

            Label7.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False

            Label8.Enabled = False
            TextBox8.Enabled = False
            Button8.Enabled = False

            Label9.Enabled = False
            TextBox9.Enabled = False
            Button9.Enabled = False

            Label10.Enabled = False
            TextBox10.Enabled = False
            Button10.Enabled = False

            Label11.Enabled = False
            TextBox11.Enabled = False
            Button11.Enabled = False

            TextBox6.BackColor = Color.Yellow
            Button6.FlatStyle = FlatStyle.Flat

        Else
            TextBox6.BackColor = Color.WhiteSmoke
            Button6.FlatStyle = FlatStyle.Standard
        End If

        If My.Computer.FileSystem.FileExists(TextBox6.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        If TextBox6.Text = String.Empty Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Slot 6 version of the radio handler, working on Label7, TextBox7 and Button7.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked = True Then

            Label2.Enabled = False
            TextBox2.Enabled = False
            Button2.Enabled = False

            Label3.Enabled = False
            TextBox3.Enabled = False
            Button3.Enabled = False

            Label4.Enabled = False
            TextBox4.Enabled = False
            Button4.Enabled = False

            Label5.Enabled = False
            TextBox5.Enabled = False
            Button5.Enabled = False

            Label6.Enabled = False
            TextBox6.Enabled = False
            Button6.Enabled = False

            Label7.Enabled = True
            TextBox7.Enabled = True
            Button7.Enabled = True

            Label8.Enabled = False
            TextBox8.Enabled = False
            Button8.Enabled = False

            Label9.Enabled = False
            TextBox9.Enabled = False
            Button9.Enabled = False

            Label10.Enabled = False
            TextBox10.Enabled = False
            Button10.Enabled = False

            Label11.Enabled = False
            TextBox11.Enabled = False
            Button11.Enabled = False

            TextBox7.BackColor = Color.Yellow
            Button7.FlatStyle = FlatStyle.Flat
        Else
            TextBox7.BackColor = Color.WhiteSmoke
            Button7.FlatStyle = FlatStyle.Standard
        End If

        If My.Computer.FileSystem.FileExists(TextBox7.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        If TextBox7.Text = String.Empty Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Slot 7 version of the radio handler, working on Label8, TextBox8 and Button8.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton7.Checked = True Then

            Label2.Enabled = False
            TextBox2.Enabled = False
            Button2.Enabled = False

            Label3.Enabled = False
            TextBox3.Enabled = False
            Button3.Enabled = False

            Label4.Enabled = False
            TextBox4.Enabled = False
            Button4.Enabled = False

            Label5.Enabled = False
            TextBox5.Enabled = False
            Button5.Enabled = False

            Label6.Enabled = False
            TextBox6.Enabled = False
            Button6.Enabled = False

            Label7.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False

            Label8.Enabled = True
            TextBox8.Enabled = True
            Button8.Enabled = True

            Label9.Enabled = False
            TextBox9.Enabled = False
            Button9.Enabled = False

            Label10.Enabled = False
            TextBox10.Enabled = False
            Button10.Enabled = False

            Label11.Enabled = False
            TextBox11.Enabled = False
            Button11.Enabled = False

            TextBox8.BackColor = Color.Yellow
            Button8.FlatStyle = FlatStyle.Flat
        Else
            TextBox8.BackColor = Color.WhiteSmoke
            Button8.FlatStyle = FlatStyle.Standard
        End If

        If My.Computer.FileSystem.FileExists(TextBox8.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        If TextBox8.Text = String.Empty Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Slot 8 version of the radio handler, working on Label9, TextBox9 and Button9.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton8.Checked = True Then

            Label2.Enabled = False
            TextBox2.Enabled = False
            Button2.Enabled = False

            Label3.Enabled = False
            TextBox3.Enabled = False
            Button3.Enabled = False

            Label4.Enabled = False
            TextBox4.Enabled = False
            Button4.Enabled = False

            Label5.Enabled = False
            TextBox5.Enabled = False
            Button5.Enabled = False

            Label6.Enabled = False
            TextBox6.Enabled = False
            Button6.Enabled = False

            Label7.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False

            Label8.Enabled = False
            TextBox8.Enabled = False
            Button8.Enabled = False

            Label9.Enabled = True
            TextBox9.Enabled = True
            Button9.Enabled = True

            Label10.Enabled = False
            TextBox10.Enabled = False
            Button10.Enabled = False

            Label11.Enabled = False
            TextBox11.Enabled = False
            Button11.Enabled = False

            TextBox9.BackColor = Color.Yellow
            Button9.FlatStyle = FlatStyle.Flat
        Else
            TextBox9.BackColor = Color.WhiteSmoke
            Button9.FlatStyle = FlatStyle.Standard
        End If

        If My.Computer.FileSystem.FileExists(TextBox9.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        If TextBox9.Text = String.Empty Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Slot 9 version of the radio handler, working on Label10, TextBox10 and Button10.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton9.CheckedChanged
        If RadioButton9.Checked = True Then

            Label2.Enabled = False
            TextBox2.Enabled = False
            Button2.Enabled = False

            Label3.Enabled = False
            TextBox3.Enabled = False
            Button3.Enabled = False

            Label4.Enabled = False
            TextBox4.Enabled = False
            Button4.Enabled = False

            Label5.Enabled = False
            TextBox5.Enabled = False
            Button5.Enabled = False

            Label6.Enabled = False
            TextBox6.Enabled = False
            Button6.Enabled = False

            Label7.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False

            Label8.Enabled = False
            TextBox8.Enabled = False
            Button8.Enabled = False

            Label9.Enabled = False
            TextBox9.Enabled = False
            Button9.Enabled = False

            Label10.Enabled = True
            TextBox10.Enabled = True
            Button10.Enabled = True

            Label11.Enabled = False
            TextBox11.Enabled = False
            Button11.Enabled = False

            TextBox10.BackColor = Color.Yellow
            Button10.FlatStyle = FlatStyle.Flat
        Else
            TextBox10.BackColor = Color.WhiteSmoke
            Button10.FlatStyle = FlatStyle.Standard
        End If

        If My.Computer.FileSystem.FileExists(TextBox10.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        If TextBox10.Text = String.Empty Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Slot 10 version of the radio handler, working on Label11, TextBox11 and Button11.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton10.CheckedChanged
        If RadioButton10.Checked = True Then

            Label2.Enabled = False
            TextBox2.Enabled = False
            Button2.Enabled = False

            Label3.Enabled = False
            TextBox3.Enabled = False
            Button3.Enabled = False

            Label4.Enabled = False
            TextBox4.Enabled = False
            Button4.Enabled = False

            Label5.Enabled = False
            TextBox5.Enabled = False
            Button5.Enabled = False

            Label6.Enabled = False
            TextBox6.Enabled = False
            Button6.Enabled = False

            Label7.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False

            Label8.Enabled = False
            TextBox8.Enabled = False
            Button8.Enabled = False

            Label9.Enabled = False
            TextBox9.Enabled = False
            Button9.Enabled = False

            Label10.Enabled = False
            TextBox10.Enabled = False
            Button10.Enabled = False

            Label11.Enabled = True
            TextBox11.Enabled = True
            Button11.Enabled = True

            TextBox11.BackColor = Color.Yellow
            Button11.FlatStyle = FlatStyle.Flat
        Else
            TextBox11.BackColor = Color.WhiteSmoke
            Button11.FlatStyle = FlatStyle.Standard
        End If

        If My.Computer.FileSystem.FileExists(TextBox11.Text + "\RAGEPluginHook.exe") Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
            RadioButton11.Checked = True
        End If

        If TextBox11.Text = String.Empty Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Browse for slot 3: an accepted folder is written as Path_3 and shown in TextBox4.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                INI_WriteValueToFile(GTApaths, "Path_3", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox4.Text = FolderBrowserDialog1.SelectedPath

                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                CheckBox1.Enabled = True
            Else
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Browse for slot 4: an accepted folder is written as Path_4 and shown in TextBox5.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                INI_WriteValueToFile(GTApaths, "Path_4", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox5.Text = FolderBrowserDialog1.SelectedPath

                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                CheckBox1.Enabled = True
            Else
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Browse for slot 5: an accepted folder is written as Path_5 and shown in TextBox6.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                INI_WriteValueToFile(GTApaths, "Path_5", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox6.Text = FolderBrowserDialog1.SelectedPath

                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                CheckBox1.Enabled = True
            Else
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Browse for slot 6: an accepted folder is written as Path_6 and shown in TextBox7.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                INI_WriteValueToFile(GTApaths, "Path_6", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox7.Text = FolderBrowserDialog1.SelectedPath

                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                CheckBox1.Enabled = True
            Else
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Browse for slot 7: an accepted folder is written as Path_7 and shown in TextBox8.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                INI_WriteValueToFile(GTApaths, "Path_7", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox8.Text = FolderBrowserDialog1.SelectedPath

                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                CheckBox1.Enabled = True
            Else
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Browse for slot 8: an accepted folder is written as Path_8 and shown in TextBox9.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                INI_WriteValueToFile(GTApaths, "Path_8", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox9.Text = FolderBrowserDialog1.SelectedPath

                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                CheckBox1.Enabled = True
            Else
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Browse for slot 9: an accepted folder is written as Path_9 and shown in TextBox10.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                INI_WriteValueToFile(GTApaths, "Path_9", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox10.Text = FolderBrowserDialog1.SelectedPath

                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                CheckBox1.Enabled = True
            Else
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Browse for slot 10: an accepted folder is written as Path_10 and shown in TextBox11.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\GTA5.exe") Or My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\update\update.rpf") Then
                INI_WriteValueToFile(GTApaths, "Path_10", FolderBrowserDialog1.SelectedPath, "C:\Users\" + Environment.UserName + "\AppData\Local\GTA_V_Install_Path_Tool\settings.ini")
                TextBox11.Text = FolderBrowserDialog1.SelectedPath

                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath + "\RAGEPluginHook.exe") Then
                    RadioButton12.Enabled = True
                Else
                    RadioButton12.Enabled = False
                    RadioButton11.Checked = True
                End If

                CheckBox1.Enabled = True
            Else
                MsgBox("Invalid GTA V path!", MsgBoxStyle.Critical)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Any check of the box, whether by the user, by LoadSettings or by CommandLine, shows the
    ''' message and reverts it. The revert raises this event again with Checked False, which does
    ''' nothing. So the box never stays checked, and Button1_Click and the caption logic always take
    ''' their unchecked paths.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then

            MsgBox("This feature is disabled until further tests!" + vbCrLf + "(For the new launcher)", MsgBoxStyle.Information)
            CheckBox1.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' On every tick the current position passes through the hidden Label12 and Label13 as text
    ''' into My.Settings and is saved to disk, whether or not SaveToolPosition is on. That option
    ''' only decides whether LoadSettings applies the stored position.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' The integer coordinates become label text here and are converted back when assigned to
        ' the settings; for example, a location of (120, 80) passes through as "120" and "80".
        Label12.Text = Me.Location.X
        Label13.Text = Me.Location.Y

        My.Settings.LocationX = Label12.Text
        My.Settings.LocationY = Label13.Text
        ' Writes to disk on every tick, so how often the position is saved depends on Timer1's
        ' interval.
        My.Settings.Save()
        My.Settings.Reload()

    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stopping the timer means no tick saves the position while the form closes; the stored
        ' position is the one from the last tick before closing.
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Sets the Button1 caption for launching the game when the launch box is checked. With the box
    ''' unchecked, which is its normal state, the caption is always the plain one.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton11.CheckedChanged
        If CheckBox1.Checked = True Then
            If RadioButton11.Checked = True Then
                Button1.Text = "Set selected Path and launch GTA V"
            End If
        Else
            Button1.Text = "Set selected Path"
        End If
    End Sub

    ''' <summary>
    ''' Same as the RadioButton11 handler, but with the caption for launching the hook.
    ''' </summary>
    Private Sub RadioButton12_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton12.CheckedChanged
        If CheckBox1.Checked = True Then
            If RadioButton12.Checked = True Then
                Button1.Text = "Set selected Path and launch RAGEPluginHook"
            End If
        Else
            Button1.Text = "Set selected Path"
        End If
    End Sub

    Private Sub QuickLaunchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuickLaunchToolStripMenuItem.Click
        ' Only shows the disabled-feature message; nothing is launched.
        MsgBox("This feature is disabled until further tests!" + vbCrLf + "(For the new launcher)", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Reads the item's Checked state as it stands when Click is raised and persists it as
    ''' closetool. Only this handler writes that setting.
    ''' </summary>
    Private Sub ExitToolWhenPathIsSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolWhenPathIsSelectedToolStripMenuItem.Click
        If ExitToolWhenPathIsSelectedToolStripMenuItem.Checked = True Then
            My.Settings.closetool = True
        Else
            My.Settings.closetool = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Persists the item's Checked state as SaveToolPosition, which decides whether LoadSettings
    ''' applies the stored position on the next start.
    ''' </summary>
    Private Sub SaveToolPositionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolPositionToolStripMenuItem.Click
        If SaveToolPositionToolStripMenuItem.Checked = True Then
            My.Settings.SaveToolPosition = True
        Else
            My.Settings.SaveToolPosition = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' Uses Visual Basic's default form instance, so repeated clicks reach the same About form,
        ' and Show opens it without blocking Form1.
        About.Show()
    End Sub
End Class
End Namespace
