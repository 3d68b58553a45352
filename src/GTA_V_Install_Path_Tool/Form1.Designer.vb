Namespace GTA_V_Install_Path_Tool
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form1))
        RadioButton2 = New RadioButton()
        RadioButton1 = New RadioButton()
        Button3 = New Button()
        TextBox3 = New TextBox()
        Label3 = New Label()
        Button2 = New Button()
        Label1 = New Label()
        TextBox1 = New TextBox()
        TextBox2 = New TextBox()
        Label2 = New Label()
        FolderBrowserDialog1 = New FolderBrowserDialog()
        MenuStrip1 = New MenuStrip()
        SettingsToolStripMenuItem = New ToolStripMenuItem()
        ToolSettingsToolStripMenuItem = New ToolStripMenuItem()
        DeleteSettingsToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator3 = New ToolStripSeparator()
        OpenSettingsPathToolStripMenuItem = New ToolStripMenuItem()
        ExitToolWhenPathIsSelectedToolStripMenuItem = New ToolStripMenuItem()
        SaveToolPositionToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator2 = New ToolStripSeparator()
        OpenInstalledPathToolStripMenuItem = New ToolStripMenuItem()
        AboutToolStripMenuItem = New ToolStripMenuItem()
        ToolStripMenuItem2 = New ToolStripMenuItem()
        QuickLaunchToolStripMenuItem = New ToolStripMenuItem()
        Button1 = New Button()
        RadioButton3 = New RadioButton()
        Button4 = New Button()
        TextBox4 = New TextBox()
        Label4 = New Label()
        RadioButton4 = New RadioButton()
        Button5 = New Button()
        TextBox5 = New TextBox()
        Label6 = New Label()
        RadioButton5 = New RadioButton()
        Button6 = New Button()
        TextBox6 = New TextBox()
        Label5 = New Label()
        RadioButton6 = New RadioButton()
        Button7 = New Button()
        TextBox7 = New TextBox()
        Label8 = New Label()
        RadioButton7 = New RadioButton()
        Button8 = New Button()
        TextBox8 = New TextBox()
        Label7 = New Label()
        RadioButton8 = New RadioButton()
        Button9 = New Button()
        TextBox9 = New TextBox()
        Label9 = New Label()
        RadioButton9 = New RadioButton()
        Button10 = New Button()
        TextBox10 = New TextBox()
        Label10 = New Label()
        RadioButton10 = New RadioButton()
        Button11 = New Button()
        TextBox11 = New TextBox()
        Label11 = New Label()
        ComboBox1 = New ComboBox()
        GroupBox1 = New GroupBox()
        RadioButton12 = New RadioButton()
        RadioButton11 = New RadioButton()
        CheckBox1 = New CheckBox()
        Label12 = New Label()
        Label13 = New Label()
        Timer1 = New Timer(components)
        Label14 = New Label()
        ToolTip1 = New ToolTip(components)
        MenuStrip1.SuspendLayout()
        GroupBox1.SuspendLayout()
        SuspendLayout()
        ' 
        ' RadioButton2
        ' 
        RadioButton2.AutoSize = True
        RadioButton2.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton2.Location = New Point(9, 81)
        RadioButton2.Name = "RadioButton2"
        RadioButton2.Size = New Size(307, 17)
        RadioButton2.TabIndex = 52
        RadioButton2.Text = "                                                                                              "
        RadioButton2.UseVisualStyleBackColor = True
        ' 
        ' RadioButton1
        ' 
        RadioButton1.AutoSize = True
        RadioButton1.Checked = True
        RadioButton1.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton1.Location = New Point(9, 45)
        RadioButton1.Name = "RadioButton1"
        RadioButton1.Size = New Size(307, 17)
        RadioButton1.TabIndex = 51
        RadioButton1.TabStop = True
        RadioButton1.Text = "                                                                                              "
        RadioButton1.UseVisualStyleBackColor = True
        ' 
        ' Button3
        ' 
        Button3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button3.Enabled = False
        Button3.FlatAppearance.BorderColor = Color.Black
        Button3.FlatAppearance.MouseDownBackColor = Color.Lime
        Button3.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button3.Location = New Point(294, 79)
        Button3.Name = "Button3"
        Button3.Size = New Size(24, 20)
        Button3.TabIndex = 48
        Button3.Text = "..."
        Button3.UseVisualStyleBackColor = True
        ' 
        ' TextBox3
        ' 
        TextBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox3.BackColor = Color.WhiteSmoke
        TextBox3.Enabled = False
        TextBox3.Location = New Point(27, 79)
        TextBox3.Name = "TextBox3"
        TextBox3.ReadOnly = True
        TextBox3.Size = New Size(268, 20)
        TextBox3.TabIndex = 49
        TextBox3.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.BackColor = SystemColors.Control
        Label3.Enabled = False
        Label3.ForeColor = Color.Black
        Label3.Location = New Point(9, 66)
        Label3.Name = "Label3"
        Label3.Size = New Size(114, 13)
        Label3.TabIndex = 50
        Label3.Text = "Second Selected Path"
        ' 
        ' Button2
        ' 
        Button2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button2.FlatAppearance.BorderColor = Color.Black
        Button2.FlatAppearance.MouseDownBackColor = Color.Lime
        Button2.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button2.Location = New Point(294, 43)
        Button2.Name = "Button2"
        Button2.Size = New Size(24, 20)
        Button2.TabIndex = 44
        Button2.Text = "..."
        Button2.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label1.AutoSize = True
        Label1.BackColor = SystemColors.Control
        Label1.ForeColor = Color.Black
        Label1.Location = New Point(9, 130)
        Label1.Name = "Label1"
        Label1.Size = New Size(108, 13)
        Label1.TabIndex = 45
        Label1.Text = "Current Installed Path"
        ' 
        ' TextBox1
        ' 
        TextBox1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox1.BackColor = Color.Green
        TextBox1.ForeColor = Color.White
        TextBox1.Location = New Point(12, 143)
        TextBox1.Name = "TextBox1"
        TextBox1.ReadOnly = True
        TextBox1.Size = New Size(306, 20)
        TextBox1.TabIndex = 43
        TextBox1.TextAlign = HorizontalAlignment.Center
        ToolTip1.SetToolTip(TextBox1, "Your current path")
        ' 
        ' TextBox2
        ' 
        TextBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox2.BackColor = Color.WhiteSmoke
        TextBox2.Location = New Point(27, 43)
        TextBox2.Name = "TextBox2"
        TextBox2.ReadOnly = True
        TextBox2.Size = New Size(268, 20)
        TextBox2.TabIndex = 46
        TextBox2.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.BackColor = SystemColors.Control
        Label2.ForeColor = Color.Black
        Label2.Location = New Point(9, 30)
        Label2.Name = "Label2"
        Label2.Size = New Size(96, 13)
        Label2.TabIndex = 47
        Label2.Text = "First Selected Path"
        ' 
        ' FolderBrowserDialog1
        ' 
        FolderBrowserDialog1.Description = "Select a Valid GTA V Main Folder"
        FolderBrowserDialog1.ShowNewFolderButton = False
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        MenuStrip1.ImageScalingSize = New Size(20, 20)
        MenuStrip1.Items.AddRange(New ToolStripItem() {SettingsToolStripMenuItem, AboutToolStripMenuItem, ToolStripMenuItem2, QuickLaunchToolStripMenuItem})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.ShowItemToolTips = True
        MenuStrip1.Size = New Size(330, 24)
        MenuStrip1.TabIndex = 42
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' SettingsToolStripMenuItem
        ' 
        SettingsToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ToolSettingsToolStripMenuItem, ExitToolWhenPathIsSelectedToolStripMenuItem, SaveToolPositionToolStripMenuItem, ToolStripSeparator2, OpenInstalledPathToolStripMenuItem})
        SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        SettingsToolStripMenuItem.Size = New Size(61, 20)
        SettingsToolStripMenuItem.Text = "Settings"
        ' 
        ' ToolSettingsToolStripMenuItem
        ' 
        ToolSettingsToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {DeleteSettingsToolStripMenuItem, ToolStripSeparator3, OpenSettingsPathToolStripMenuItem})
        ToolSettingsToolStripMenuItem.Name = "ToolSettingsToolStripMenuItem"
        ToolSettingsToolStripMenuItem.Size = New Size(250, 22)
        ToolSettingsToolStripMenuItem.Text = "Tool Settings"
        ' 
        ' DeleteSettingsToolStripMenuItem
        ' 
        DeleteSettingsToolStripMenuItem.Name = "DeleteSettingsToolStripMenuItem"
        DeleteSettingsToolStripMenuItem.Size = New Size(184, 22)
        DeleteSettingsToolStripMenuItem.Text = "Delete all settings"
        ' 
        ' ToolStripSeparator3
        ' 
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New Size(181, 6)
        ' 
        ' OpenSettingsPathToolStripMenuItem
        ' 
        OpenSettingsPathToolStripMenuItem.Name = "OpenSettingsPathToolStripMenuItem"
        OpenSettingsPathToolStripMenuItem.Size = New Size(184, 22)
        OpenSettingsPathToolStripMenuItem.Text = "Open Settings Folder"
        ' 
        ' ExitToolWhenPathIsSelectedToolStripMenuItem
        ' 
        ExitToolWhenPathIsSelectedToolStripMenuItem.CheckOnClick = True
        ExitToolWhenPathIsSelectedToolStripMenuItem.Name = "ExitToolWhenPathIsSelectedToolStripMenuItem"
        ExitToolWhenPathIsSelectedToolStripMenuItem.Size = New Size(250, 22)
        ExitToolWhenPathIsSelectedToolStripMenuItem.Text = "Exit Tool after the path is changed"
        ' 
        ' SaveToolPositionToolStripMenuItem
        ' 
        SaveToolPositionToolStripMenuItem.CheckOnClick = True
        SaveToolPositionToolStripMenuItem.Name = "SaveToolPositionToolStripMenuItem"
        SaveToolPositionToolStripMenuItem.Size = New Size(250, 22)
        SaveToolPositionToolStripMenuItem.Text = "Save Tool position"
        ' 
        ' ToolStripSeparator2
        ' 
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New Size(247, 6)
        ' 
        ' OpenInstalledPathToolStripMenuItem
        ' 
        OpenInstalledPathToolStripMenuItem.Name = "OpenInstalledPathToolStripMenuItem"
        OpenInstalledPathToolStripMenuItem.Size = New Size(250, 22)
        OpenInstalledPathToolStripMenuItem.Text = "Open Current selected Path"
        ' 
        ' AboutToolStripMenuItem
        ' 
        AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        AboutToolStripMenuItem.Size = New Size(51, 20)
        AboutToolStripMenuItem.Text = "About"
        ' 
        ' ToolStripMenuItem2
        ' 
        ToolStripMenuItem2.Enabled = False
        ToolStripMenuItem2.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        ToolStripMenuItem2.ForeColor = SystemColors.ControlDark
        ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        ToolStripMenuItem2.Size = New Size(23, 20)
        ToolStripMenuItem2.Text = "|"
        ' 
        ' QuickLaunchToolStripMenuItem
        ' 
        QuickLaunchToolStripMenuItem.Name = "QuickLaunchToolStripMenuItem"
        QuickLaunchToolStripMenuItem.Size = New Size(183, 20)
        QuickLaunchToolStripMenuItem.Text = "Shortcut Manager / Label Editor"
        ' 
        ' Button1
        ' 
        Button1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Button1.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button1.Location = New Point(12, 169)
        Button1.Name = "Button1"
        Button1.Size = New Size(306, 34)
        Button1.TabIndex = 41
        Button1.Text = "Set selected Path"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' RadioButton3
        ' 
        RadioButton3.AutoSize = True
        RadioButton3.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton3.Location = New Point(9, 117)
        RadioButton3.Name = "RadioButton3"
        RadioButton3.Size = New Size(307, 17)
        RadioButton3.TabIndex = 57
        RadioButton3.Text = "                                                                                              "
        RadioButton3.UseVisualStyleBackColor = True
        ' 
        ' Button4
        ' 
        Button4.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button4.Enabled = False
        Button4.FlatAppearance.BorderColor = Color.Black
        Button4.FlatAppearance.MouseDownBackColor = Color.Lime
        Button4.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button4.Location = New Point(294, 115)
        Button4.Name = "Button4"
        Button4.Size = New Size(24, 20)
        Button4.TabIndex = 54
        Button4.Text = "..."
        Button4.UseVisualStyleBackColor = True
        ' 
        ' TextBox4
        ' 
        TextBox4.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox4.BackColor = Color.WhiteSmoke
        TextBox4.Enabled = False
        TextBox4.Location = New Point(27, 115)
        TextBox4.Name = "TextBox4"
        TextBox4.ReadOnly = True
        TextBox4.Size = New Size(268, 20)
        TextBox4.TabIndex = 55
        TextBox4.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.BackColor = SystemColors.Control
        Label4.Enabled = False
        Label4.ForeColor = Color.Black
        Label4.Location = New Point(9, 102)
        Label4.Name = "Label4"
        Label4.Size = New Size(101, 13)
        Label4.TabIndex = 56
        Label4.Text = "Third Selected Path"
        ' 
        ' RadioButton4
        ' 
        RadioButton4.AutoSize = True
        RadioButton4.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton4.Location = New Point(9, 153)
        RadioButton4.Name = "RadioButton4"
        RadioButton4.Size = New Size(307, 17)
        RadioButton4.TabIndex = 65
        RadioButton4.Text = "                                                                                              "
        RadioButton4.UseVisualStyleBackColor = True
        ' 
        ' Button5
        ' 
        Button5.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button5.Enabled = False
        Button5.FlatAppearance.BorderColor = Color.Black
        Button5.FlatAppearance.MouseDownBackColor = Color.Lime
        Button5.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button5.Location = New Point(294, 151)
        Button5.Name = "Button5"
        Button5.Size = New Size(24, 20)
        Button5.TabIndex = 62
        Button5.Text = "..."
        Button5.UseVisualStyleBackColor = True
        ' 
        ' TextBox5
        ' 
        TextBox5.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox5.BackColor = Color.WhiteSmoke
        TextBox5.Enabled = False
        TextBox5.Location = New Point(27, 151)
        TextBox5.Name = "TextBox5"
        TextBox5.ReadOnly = True
        TextBox5.Size = New Size(268, 20)
        TextBox5.TabIndex = 63
        TextBox5.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.BackColor = SystemColors.Control
        Label6.Enabled = False
        Label6.ForeColor = Color.Black
        Label6.Location = New Point(9, 173)
        Label6.Name = "Label6"
        Label6.Size = New Size(97, 13)
        Label6.TabIndex = 64
        Label6.Text = "Fifth Selected Path"
        ' 
        ' RadioButton5
        ' 
        RadioButton5.AutoSize = True
        RadioButton5.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton5.Location = New Point(9, 188)
        RadioButton5.Name = "RadioButton5"
        RadioButton5.Size = New Size(307, 17)
        RadioButton5.TabIndex = 61
        RadioButton5.Text = "                                                                                              "
        RadioButton5.UseVisualStyleBackColor = True
        ' 
        ' Button6
        ' 
        Button6.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button6.Enabled = False
        Button6.FlatAppearance.BorderColor = Color.Black
        Button6.FlatAppearance.MouseDownBackColor = Color.Lime
        Button6.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button6.Location = New Point(294, 187)
        Button6.Name = "Button6"
        Button6.Size = New Size(24, 20)
        Button6.TabIndex = 58
        Button6.Text = "..."
        Button6.UseVisualStyleBackColor = True
        ' 
        ' TextBox6
        ' 
        TextBox6.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox6.BackColor = Color.WhiteSmoke
        TextBox6.Enabled = False
        TextBox6.Location = New Point(27, 187)
        TextBox6.Name = "TextBox6"
        TextBox6.ReadOnly = True
        TextBox6.Size = New Size(268, 20)
        TextBox6.TabIndex = 59
        TextBox6.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.BackColor = SystemColors.Control
        Label5.Enabled = False
        Label5.ForeColor = Color.Black
        Label5.Location = New Point(9, 138)
        Label5.Name = "Label5"
        Label5.Size = New Size(107, 13)
        Label5.TabIndex = 60
        Label5.Text = "Fourth Selected Path"
        ' 
        ' RadioButton6
        ' 
        RadioButton6.AutoSize = True
        RadioButton6.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton6.Location = New Point(9, 225)
        RadioButton6.Name = "RadioButton6"
        RadioButton6.Size = New Size(307, 17)
        RadioButton6.TabIndex = 73
        RadioButton6.Text = "                                                                                              "
        RadioButton6.UseVisualStyleBackColor = True
        ' 
        ' Button7
        ' 
        Button7.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button7.Enabled = False
        Button7.FlatAppearance.BorderColor = Color.Black
        Button7.FlatAppearance.MouseDownBackColor = Color.Lime
        Button7.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button7.Location = New Point(294, 223)
        Button7.Name = "Button7"
        Button7.Size = New Size(24, 20)
        Button7.TabIndex = 70
        Button7.Text = "..."
        Button7.UseVisualStyleBackColor = True
        ' 
        ' TextBox7
        ' 
        TextBox7.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox7.BackColor = Color.WhiteSmoke
        TextBox7.Enabled = False
        TextBox7.Location = New Point(27, 223)
        TextBox7.Name = "TextBox7"
        TextBox7.ReadOnly = True
        TextBox7.Size = New Size(268, 20)
        TextBox7.TabIndex = 71
        TextBox7.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.BackColor = SystemColors.Control
        Label8.Enabled = False
        Label8.ForeColor = Color.Black
        Label8.Location = New Point(9, 246)
        Label8.Name = "Label8"
        Label8.Size = New Size(117, 13)
        Label8.TabIndex = 72
        Label8.Text = "Seventh Selected Path"
        ' 
        ' RadioButton7
        ' 
        RadioButton7.AutoSize = True
        RadioButton7.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton7.Location = New Point(9, 260)
        RadioButton7.Name = "RadioButton7"
        RadioButton7.Size = New Size(307, 17)
        RadioButton7.TabIndex = 69
        RadioButton7.Text = "                                                                                              "
        RadioButton7.UseVisualStyleBackColor = True
        ' 
        ' Button8
        ' 
        Button8.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button8.Enabled = False
        Button8.FlatAppearance.BorderColor = Color.Black
        Button8.FlatAppearance.MouseDownBackColor = Color.Lime
        Button8.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button8.Location = New Point(294, 259)
        Button8.Name = "Button8"
        Button8.Size = New Size(24, 20)
        Button8.TabIndex = 66
        Button8.Text = "..."
        Button8.UseVisualStyleBackColor = True
        ' 
        ' TextBox8
        ' 
        TextBox8.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox8.BackColor = Color.WhiteSmoke
        TextBox8.Enabled = False
        TextBox8.Location = New Point(27, 259)
        TextBox8.Name = "TextBox8"
        TextBox8.ReadOnly = True
        TextBox8.Size = New Size(268, 20)
        TextBox8.TabIndex = 67
        TextBox8.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.BackColor = SystemColors.Control
        Label7.Enabled = False
        Label7.ForeColor = Color.Black
        Label7.Location = New Point(9, 210)
        Label7.Name = "Label7"
        Label7.Size = New Size(100, 13)
        Label7.TabIndex = 68
        Label7.Text = "Sixth Selected Path"
        ' 
        ' RadioButton8
        ' 
        RadioButton8.AutoSize = True
        RadioButton8.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton8.Location = New Point(9, 297)
        RadioButton8.Name = "RadioButton8"
        RadioButton8.Size = New Size(307, 17)
        RadioButton8.TabIndex = 77
        RadioButton8.Text = "                                                                                              "
        RadioButton8.UseVisualStyleBackColor = True
        ' 
        ' Button9
        ' 
        Button9.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button9.Enabled = False
        Button9.FlatAppearance.BorderColor = Color.Black
        Button9.FlatAppearance.MouseDownBackColor = Color.Lime
        Button9.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button9.Location = New Point(294, 295)
        Button9.Name = "Button9"
        Button9.Size = New Size(24, 20)
        Button9.TabIndex = 74
        Button9.Text = "..."
        Button9.UseVisualStyleBackColor = True
        ' 
        ' TextBox9
        ' 
        TextBox9.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox9.BackColor = Color.WhiteSmoke
        TextBox9.Enabled = False
        TextBox9.Location = New Point(27, 295)
        TextBox9.Name = "TextBox9"
        TextBox9.ReadOnly = True
        TextBox9.Size = New Size(268, 20)
        TextBox9.TabIndex = 75
        TextBox9.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.BackColor = SystemColors.Control
        Label9.Enabled = False
        Label9.ForeColor = Color.Black
        Label9.Location = New Point(9, 282)
        Label9.Name = "Label9"
        Label9.Size = New Size(107, 13)
        Label9.TabIndex = 76
        Label9.Text = "Eighth Selected Path"
        ' 
        ' RadioButton9
        ' 
        RadioButton9.AutoSize = True
        RadioButton9.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton9.Location = New Point(9, 333)
        RadioButton9.Name = "RadioButton9"
        RadioButton9.Size = New Size(307, 17)
        RadioButton9.TabIndex = 81
        RadioButton9.Text = "                                                                                              "
        RadioButton9.UseVisualStyleBackColor = True
        ' 
        ' Button10
        ' 
        Button10.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button10.Enabled = False
        Button10.FlatAppearance.BorderColor = Color.Black
        Button10.FlatAppearance.MouseDownBackColor = Color.Lime
        Button10.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button10.Location = New Point(294, 331)
        Button10.Name = "Button10"
        Button10.Size = New Size(24, 20)
        Button10.TabIndex = 78
        Button10.Text = "..."
        Button10.UseVisualStyleBackColor = True
        ' 
        ' TextBox10
        ' 
        TextBox10.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox10.BackColor = Color.WhiteSmoke
        TextBox10.Enabled = False
        TextBox10.Location = New Point(27, 331)
        TextBox10.Name = "TextBox10"
        TextBox10.ReadOnly = True
        TextBox10.Size = New Size(268, 20)
        TextBox10.TabIndex = 79
        TextBox10.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.BackColor = SystemColors.Control
        Label10.Enabled = False
        Label10.ForeColor = Color.Black
        Label10.Location = New Point(9, 318)
        Label10.Name = "Label10"
        Label10.Size = New Size(102, 13)
        Label10.TabIndex = 80
        Label10.Text = "Ninth Selected Path"
        ' 
        ' RadioButton10
        ' 
        RadioButton10.AutoSize = True
        RadioButton10.FlatAppearance.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        RadioButton10.Location = New Point(9, 369)
        RadioButton10.Name = "RadioButton10"
        RadioButton10.Size = New Size(307, 17)
        RadioButton10.TabIndex = 85
        RadioButton10.Text = "                                                                                              "
        RadioButton10.UseVisualStyleBackColor = True
        ' 
        ' Button11
        ' 
        Button11.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button11.Enabled = False
        Button11.FlatAppearance.BorderColor = Color.Black
        Button11.FlatAppearance.MouseDownBackColor = Color.Lime
        Button11.FlatAppearance.MouseOverBackColor = Color.Yellow
        Button11.Location = New Point(294, 367)
        Button11.Name = "Button11"
        Button11.Size = New Size(24, 20)
        Button11.TabIndex = 82
        Button11.Text = "..."
        Button11.UseVisualStyleBackColor = True
        ' 
        ' TextBox11
        ' 
        TextBox11.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        TextBox11.BackColor = Color.WhiteSmoke
        TextBox11.Enabled = False
        TextBox11.Location = New Point(27, 367)
        TextBox11.Name = "TextBox11"
        TextBox11.ReadOnly = True
        TextBox11.Size = New Size(268, 20)
        TextBox11.TabIndex = 83
        TextBox11.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.BackColor = SystemColors.Control
        Label11.Enabled = False
        Label11.ForeColor = Color.Black
        Label11.Location = New Point(9, 354)
        Label11.Name = "Label11"
        Label11.Size = New Size(105, 13)
        Label11.TabIndex = 84
        Label11.Text = "Tenth Selected Path"
        ' 
        ' ComboBox1
        ' 
        ComboBox1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox1.FormattingEnabled = True
        ComboBox1.Items.AddRange(New Object() {"2", "3", "4", "5", "6", "7", "8", "9", "10"})
        ComboBox1.Location = New Point(27, 106)
        ComboBox1.Name = "ComboBox1"
        ComboBox1.Size = New Size(66, 21)
        ComboBox1.TabIndex = 86
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        GroupBox1.Controls.Add(RadioButton12)
        GroupBox1.Controls.Add(RadioButton11)
        GroupBox1.Enabled = False
        GroupBox1.Location = New Point(138, 103)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(177, 36)
        GroupBox1.TabIndex = 88
        GroupBox1.TabStop = False
        GroupBox1.Text = "Launch"
        ' 
        ' RadioButton12
        ' 
        RadioButton12.AutoSize = True
        RadioButton12.Enabled = False
        RadioButton12.FlatStyle = FlatStyle.Popup
        RadioButton12.Location = New Point(66, 17)
        RadioButton12.Name = "RadioButton12"
        RadioButton12.Size = New Size(109, 17)
        RadioButton12.TabIndex = 90
        RadioButton12.TabStop = True
        RadioButton12.Text = "RAGEPluginHook"
        RadioButton12.UseVisualStyleBackColor = True
        ' 
        ' RadioButton11
        ' 
        RadioButton11.AutoSize = True
        RadioButton11.FlatStyle = FlatStyle.Popup
        RadioButton11.Location = New Point(7, 17)
        RadioButton11.Name = "RadioButton11"
        RadioButton11.Size = New Size(56, 17)
        RadioButton11.TabIndex = 89
        RadioButton11.TabStop = True
        RadioButton11.Text = "GTA V"
        RadioButton11.UseVisualStyleBackColor = True
        ' 
        ' CheckBox1
        ' 
        CheckBox1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        CheckBox1.AutoSize = True
        CheckBox1.Location = New Point(303, 108)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New Size(44, 17)
        CheckBox1.TabIndex = 91
        CheckBox1.Text = "      "
        ToolTip1.SetToolTip(CheckBox1, "Activates the ""Launch"" settings")
        CheckBox1.UseVisualStyleBackColor = True
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Location = New Point(152, 29)
        Label12.Name = "Label12"
        Label12.Size = New Size(45, 13)
        Label12.TabIndex = 92
        Label12.Text = "Label12"
        Label12.Visible = False
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Location = New Point(198, 29)
        Label13.Name = "Label13"
        Label13.Size = New Size(45, 13)
        Label13.TabIndex = 93
        Label13.Text = "Label13"
        Label13.Visible = False
        ' 
        ' Timer1
        ' 
        Timer1.Interval = 500
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Location = New Point(249, 29)
        Label14.Name = "Label14"
        Label14.Size = New Size(45, 13)
        Label14.TabIndex = 94
        Label14.Text = "Label14"
        Label14.Visible = False
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(330, 210)
        Controls.Add(CheckBox1)
        Controls.Add(GroupBox1)
        Controls.Add(Button1)
        Controls.Add(ComboBox1)
        Controls.Add(Label1)
        Controls.Add(TextBox1)
        Controls.Add(Button6)
        Controls.Add(Button11)
        Controls.Add(Button10)
        Controls.Add(Button9)
        Controls.Add(Button7)
        Controls.Add(Button8)
        Controls.Add(Button5)
        Controls.Add(Button4)
        Controls.Add(Button3)
        Controls.Add(Button2)
        Controls.Add(TextBox11)
        Controls.Add(Label11)
        Controls.Add(TextBox10)
        Controls.Add(Label10)
        Controls.Add(TextBox9)
        Controls.Add(Label9)
        Controls.Add(TextBox7)
        Controls.Add(Label8)
        Controls.Add(TextBox8)
        Controls.Add(Label7)
        Controls.Add(TextBox5)
        Controls.Add(Label6)
        Controls.Add(TextBox6)
        Controls.Add(Label5)
        Controls.Add(TextBox4)
        Controls.Add(Label4)
        Controls.Add(TextBox3)
        Controls.Add(Label3)
        Controls.Add(TextBox2)
        Controls.Add(Label2)
        Controls.Add(MenuStrip1)
        Controls.Add(Label14)
        Controls.Add(Label13)
        Controls.Add(Label12)
        Controls.Add(RadioButton10)
        Controls.Add(RadioButton9)
        Controls.Add(RadioButton8)
        Controls.Add(RadioButton6)
        Controls.Add(RadioButton7)
        Controls.Add(RadioButton4)
        Controls.Add(RadioButton5)
        Controls.Add(RadioButton3)
        Controls.Add(RadioButton2)
        Controls.Add(RadioButton1)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        MinimizeBox = False
        Name = "Form1"
        StartPosition = FormStartPosition.CenterScreen
        Text = "GTA V InstallPath Tool"
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Button3 As Button
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents OpenInstalledPathToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents OpenSettingsPathToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteSettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolSettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents Button1 As Button
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents Button4 As Button
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents Button5 As Button
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents Button6 As Button
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents Button7 As Button
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents Button8 As Button
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents Button9 As Button
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents Button10 As Button
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents Button11 As Button
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioButton11 As RadioButton
    Friend WithEvents RadioButton12 As RadioButton
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents QuickLaunchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label14 As Label
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ExitToolWhenPathIsSelectedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveToolPositionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
End Class
End Namespace
