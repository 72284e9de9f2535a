Partial Class Main
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.IPAddress1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Status1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.FriendlyName1 = New System.Windows.Forms.TextBox()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveConfigFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureEmailSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebServerSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimizeToSystemTrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHelpFileRequiresAdobeReaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitSupportPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Clear1 = New System.Windows.Forms.Button()
        Me.Enabled1 = New System.Windows.Forms.CheckBox()
        Me.IconTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PingTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Email1 = New System.Windows.Forms.TextBox()
        Me.Email2 = New System.Windows.Forms.TextBox()
        Me.Enabled2 = New System.Windows.Forms.CheckBox()
        Me.Clear2 = New System.Windows.Forms.Button()
        Me.FriendlyName2 = New System.Windows.Forms.TextBox()
        Me.Status2 = New System.Windows.Forms.Label()
        Me.IPAddress2 = New System.Windows.Forms.TextBox()
        Me.Email3 = New System.Windows.Forms.TextBox()
        Me.Enabled3 = New System.Windows.Forms.CheckBox()
        Me.Clear3 = New System.Windows.Forms.Button()
        Me.FriendlyName3 = New System.Windows.Forms.TextBox()
        Me.Status3 = New System.Windows.Forms.Label()
        Me.IPAddress3 = New System.Windows.Forms.TextBox()
        Me.EnableAll = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ProgressTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Interval = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SetInterval = New System.Windows.Forms.Button()
        Me.Activation = New System.Windows.Forms.Button()
        Me.Email6 = New System.Windows.Forms.TextBox()
        Me.Enabled6 = New System.Windows.Forms.CheckBox()
        Me.Clear6 = New System.Windows.Forms.Button()
        Me.FriendlyName6 = New System.Windows.Forms.TextBox()
        Me.Status6 = New System.Windows.Forms.Label()
        Me.IPAddress6 = New System.Windows.Forms.TextBox()
        Me.Email5 = New System.Windows.Forms.TextBox()
        Me.Enabled5 = New System.Windows.Forms.CheckBox()
        Me.Clear5 = New System.Windows.Forms.Button()
        Me.FriendlyName5 = New System.Windows.Forms.TextBox()
        Me.Status5 = New System.Windows.Forms.Label()
        Me.IPAddress5 = New System.Windows.Forms.TextBox()
        Me.Email4 = New System.Windows.Forms.TextBox()
        Me.Enabled4 = New System.Windows.Forms.CheckBox()
        Me.Clear4 = New System.Windows.Forms.Button()
        Me.FriendlyName4 = New System.Windows.Forms.TextBox()
        Me.Status4 = New System.Windows.Forms.Label()
        Me.IPAddress4 = New System.Windows.Forms.TextBox()
        Me.Email9 = New System.Windows.Forms.TextBox()
        Me.Enabled9 = New System.Windows.Forms.CheckBox()
        Me.Clear9 = New System.Windows.Forms.Button()
        Me.FriendlyName9 = New System.Windows.Forms.TextBox()
        Me.Status9 = New System.Windows.Forms.Label()
        Me.IPAddress9 = New System.Windows.Forms.TextBox()
        Me.Email8 = New System.Windows.Forms.TextBox()
        Me.Enabled8 = New System.Windows.Forms.CheckBox()
        Me.Clear8 = New System.Windows.Forms.Button()
        Me.FriendlyName8 = New System.Windows.Forms.TextBox()
        Me.Status8 = New System.Windows.Forms.Label()
        Me.IPAddress8 = New System.Windows.Forms.TextBox()
        Me.Email7 = New System.Windows.Forms.TextBox()
        Me.Enabled7 = New System.Windows.Forms.CheckBox()
        Me.Clear7 = New System.Windows.Forms.Button()
        Me.FriendlyName7 = New System.Windows.Forms.TextBox()
        Me.Status7 = New System.Windows.Forms.Label()
        Me.IPAddress7 = New System.Windows.Forms.TextBox()
        Me.Email12 = New System.Windows.Forms.TextBox()
        Me.Enabled12 = New System.Windows.Forms.CheckBox()
        Me.Clear12 = New System.Windows.Forms.Button()
        Me.FriendlyName12 = New System.Windows.Forms.TextBox()
        Me.Status12 = New System.Windows.Forms.Label()
        Me.IPAddress12 = New System.Windows.Forms.TextBox()
        Me.Email11 = New System.Windows.Forms.TextBox()
        Me.Enabled11 = New System.Windows.Forms.CheckBox()
        Me.Clear11 = New System.Windows.Forms.Button()
        Me.FriendlyName11 = New System.Windows.Forms.TextBox()
        Me.Status11 = New System.Windows.Forms.Label()
        Me.IPAddress11 = New System.Windows.Forms.TextBox()
        Me.Email10 = New System.Windows.Forms.TextBox()
        Me.Enabled10 = New System.Windows.Forms.CheckBox()
        Me.Clear10 = New System.Windows.Forms.Button()
        Me.FriendlyName10 = New System.Windows.Forms.TextBox()
        Me.Status10 = New System.Windows.Forms.Label()
        Me.IPAddress10 = New System.Windows.Forms.TextBox()
        Me.WWWEnabled = New System.Windows.Forms.CheckBox()
        Me.ViewLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'IPAddress1
        '
        Me.IPAddress1.Location = New System.Drawing.Point(298, 110)
        Me.IPAddress1.Name = "IPAddress1"
        Me.IPAddress1.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(329, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Domain Name / IP Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(579, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Email Address to Notify"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(850, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Current Status"
        '
        'Status1
        '
        Me.Status1.AutoSize = True
        Me.Status1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status1.Location = New System.Drawing.Point(887, 113)
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(24, 13)
        Me.Status1.TabIndex = 5
        Me.Status1.Text = "NA"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(139, 81)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 17)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Friendly Name"
        '
        'FriendlyName1
        '
        Me.FriendlyName1.Location = New System.Drawing.Point(86, 110)
        Me.FriendlyName1.Name = "FriendlyName1"
        Me.FriendlyName1.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName1.TabIndex = 2
        '
        'TrayIcon
        '
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        Me.TrayIcon.Text = "Internet Connection Monitor"
        Me.TrayIcon.Visible = True
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(961, 24)
        Me.MainMenu.TabIndex = 35
        Me.MainMenu.Text = "MainMenu"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveConfigFileToolStripMenuItem, Me.RestoreConfigurationToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SaveConfigFileToolStripMenuItem
        '
        Me.SaveConfigFileToolStripMenuItem.Name = "SaveConfigFileToolStripMenuItem"
        Me.SaveConfigFileToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SaveConfigFileToolStripMenuItem.Text = "Save Configuration"
        '
        'RestoreConfigurationToolStripMenuItem
        '
        Me.RestoreConfigurationToolStripMenuItem.Name = "RestoreConfigurationToolStripMenuItem"
        Me.RestoreConfigurationToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.RestoreConfigurationToolStripMenuItem.Text = "Restore Configuration"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigureEmailSettingsToolStripMenuItem, Me.WebServerSettingsToolStripMenuItem, Me.MinimizeToSystemTrayToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ConfigureEmailSettingsToolStripMenuItem
        '
        Me.ConfigureEmailSettingsToolStripMenuItem.Name = "ConfigureEmailSettingsToolStripMenuItem"
        Me.ConfigureEmailSettingsToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.ConfigureEmailSettingsToolStripMenuItem.Text = "SMTP Settings"
        '
        'WebServerSettingsToolStripMenuItem
        '
        Me.WebServerSettingsToolStripMenuItem.Name = "WebServerSettingsToolStripMenuItem"
        Me.WebServerSettingsToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.WebServerSettingsToolStripMenuItem.Text = "Web Server Settings"
        '
        'MinimizeToSystemTrayToolStripMenuItem
        '
        Me.MinimizeToSystemTrayToolStripMenuItem.Name = "MinimizeToSystemTrayToolStripMenuItem"
        Me.MinimizeToSystemTrayToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.MinimizeToSystemTrayToolStripMenuItem.Text = "Minimize to System Tray"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewHelpFileRequiresAdobeReaderToolStripMenuItem, Me.VisitSupportPageToolStripMenuItem, Me.ViewLogFileToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ViewHelpFileRequiresAdobeReaderToolStripMenuItem
        '
        Me.ViewHelpFileRequiresAdobeReaderToolStripMenuItem.Name = "ViewHelpFileRequiresAdobeReaderToolStripMenuItem"
        Me.ViewHelpFileRequiresAdobeReaderToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ViewHelpFileRequiresAdobeReaderToolStripMenuItem.Text = "Quick Start Guide (Requires PDF Reader)"
        '
        'VisitSupportPageToolStripMenuItem
        '
        Me.VisitSupportPageToolStripMenuItem.Name = "VisitSupportPageToolStripMenuItem"
        Me.VisitSupportPageToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.VisitSupportPageToolStripMenuItem.Text = "Contact Support"
        '
        'Clear1
        '
        Me.Clear1.Location = New System.Drawing.Point(5, 108)
        Me.Clear1.Name = "Clear1"
        Me.Clear1.Size = New System.Drawing.Size(75, 23)
        Me.Clear1.TabIndex = 1
        Me.Clear1.Text = "Clear"
        Me.Clear1.UseVisualStyleBackColor = True
        '
        'Enabled1
        '
        Me.Enabled1.AutoSize = True
        Me.Enabled1.Location = New System.Drawing.Point(771, 112)
        Me.Enabled1.Name = "Enabled1"
        Me.Enabled1.Size = New System.Drawing.Size(65, 17)
        Me.Enabled1.TabIndex = 5
        Me.Enabled1.Text = "Enabled"
        Me.Enabled1.UseVisualStyleBackColor = True
        '
        'IconTimer
        '
        Me.IconTimer.Interval = 500
        '
        'PingTimer
        '
        Me.PingTimer.Enabled = True
        Me.PingTimer.Interval = 60000
        '
        'Email1
        '
        Me.Email1.Location = New System.Drawing.Point(544, 110)
        Me.Email1.Name = "Email1"
        Me.Email1.Size = New System.Drawing.Size(221, 20)
        Me.Email1.TabIndex = 4
        '
        'Email2
        '
        Me.Email2.Location = New System.Drawing.Point(544, 136)
        Me.Email2.Name = "Email2"
        Me.Email2.Size = New System.Drawing.Size(221, 20)
        Me.Email2.TabIndex = 9
        '
        'Enabled2
        '
        Me.Enabled2.AutoSize = True
        Me.Enabled2.Location = New System.Drawing.Point(771, 138)
        Me.Enabled2.Name = "Enabled2"
        Me.Enabled2.Size = New System.Drawing.Size(65, 17)
        Me.Enabled2.TabIndex = 10
        Me.Enabled2.Text = "Enabled"
        Me.Enabled2.UseVisualStyleBackColor = True
        '
        'Clear2
        '
        Me.Clear2.Location = New System.Drawing.Point(5, 134)
        Me.Clear2.Name = "Clear2"
        Me.Clear2.Size = New System.Drawing.Size(75, 23)
        Me.Clear2.TabIndex = 6
        Me.Clear2.Text = "Clear"
        Me.Clear2.UseVisualStyleBackColor = True
        '
        'FriendlyName2
        '
        Me.FriendlyName2.Location = New System.Drawing.Point(86, 136)
        Me.FriendlyName2.Name = "FriendlyName2"
        Me.FriendlyName2.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName2.TabIndex = 7
        '
        'Status2
        '
        Me.Status2.AutoSize = True
        Me.Status2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status2.Location = New System.Drawing.Point(887, 139)
        Me.Status2.Name = "Status2"
        Me.Status2.Size = New System.Drawing.Size(24, 13)
        Me.Status2.TabIndex = 41
        Me.Status2.Text = "NA"
        '
        'IPAddress2
        '
        Me.IPAddress2.Location = New System.Drawing.Point(298, 136)
        Me.IPAddress2.Name = "IPAddress2"
        Me.IPAddress2.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress2.TabIndex = 8
        '
        'Email3
        '
        Me.Email3.Location = New System.Drawing.Point(544, 162)
        Me.Email3.Name = "Email3"
        Me.Email3.Size = New System.Drawing.Size(221, 20)
        Me.Email3.TabIndex = 14
        '
        'Enabled3
        '
        Me.Enabled3.AutoSize = True
        Me.Enabled3.Location = New System.Drawing.Point(771, 164)
        Me.Enabled3.Name = "Enabled3"
        Me.Enabled3.Size = New System.Drawing.Size(65, 17)
        Me.Enabled3.TabIndex = 15
        Me.Enabled3.Text = "Enabled"
        Me.Enabled3.UseVisualStyleBackColor = True
        '
        'Clear3
        '
        Me.Clear3.Location = New System.Drawing.Point(5, 160)
        Me.Clear3.Name = "Clear3"
        Me.Clear3.Size = New System.Drawing.Size(75, 23)
        Me.Clear3.TabIndex = 11
        Me.Clear3.Text = "Clear"
        Me.Clear3.UseVisualStyleBackColor = True
        '
        'FriendlyName3
        '
        Me.FriendlyName3.Location = New System.Drawing.Point(86, 162)
        Me.FriendlyName3.Name = "FriendlyName3"
        Me.FriendlyName3.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName3.TabIndex = 12
        '
        'Status3
        '
        Me.Status3.AutoSize = True
        Me.Status3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status3.Location = New System.Drawing.Point(887, 165)
        Me.Status3.Name = "Status3"
        Me.Status3.Size = New System.Drawing.Size(24, 13)
        Me.Status3.TabIndex = 47
        Me.Status3.Text = "NA"
        '
        'IPAddress3
        '
        Me.IPAddress3.Location = New System.Drawing.Point(298, 162)
        Me.IPAddress3.Name = "IPAddress3"
        Me.IPAddress3.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress3.TabIndex = 13
        '
        'EnableAll
        '
        Me.EnableAll.AutoSize = True
        Me.EnableAll.Location = New System.Drawing.Point(771, 82)
        Me.EnableAll.Name = "EnableAll"
        Me.EnableAll.Size = New System.Drawing.Size(37, 17)
        Me.EnableAll.TabIndex = 0
        Me.EnableAll.Text = "All"
        Me.EnableAll.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(853, 33)
        Me.ProgressBar1.Maximum = 60
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(96, 20)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 48
        '
        'ProgressTimer
        '
        Me.ProgressTimer.Enabled = True
        Me.ProgressTimer.Interval = 1000
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Ping Interval (Seconds):"
        '
        'Interval
        '
        Me.Interval.Location = New System.Drawing.Point(138, 33)
        Me.Interval.Name = "Interval"
        Me.Interval.Size = New System.Drawing.Size(48, 20)
        Me.Interval.TabIndex = 61
        Me.Interval.Text = "60"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(718, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(129, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Progress to next ping test:"
        '
        'SetInterval
        '
        Me.SetInterval.Location = New System.Drawing.Point(192, 31)
        Me.SetInterval.Name = "SetInterval"
        Me.SetInterval.Size = New System.Drawing.Size(58, 23)
        Me.SetInterval.TabIndex = 62
        Me.SetInterval.Text = "Set"
        Me.SetInterval.UseVisualStyleBackColor = True
        '
        'Activation
        '
        Me.Activation.BackColor = System.Drawing.Color.Red
        Me.Activation.Location = New System.Drawing.Point(400, 27)
        Me.Activation.Name = "Activation"
        Me.Activation.Size = New System.Drawing.Size(160, 37)
        Me.Activation.TabIndex = 18
        Me.Activation.Text = "Unlock Full Version!"
        Me.Activation.UseVisualStyleBackColor = False
        '
        'Email6
        '
        Me.Email6.Location = New System.Drawing.Point(544, 240)
        Me.Email6.Name = "Email6"
        Me.Email6.Size = New System.Drawing.Size(221, 20)
        Me.Email6.TabIndex = 29
        Me.Email6.Tag = "activated"
        '
        'Enabled6
        '
        Me.Enabled6.AutoSize = True
        Me.Enabled6.Location = New System.Drawing.Point(771, 242)
        Me.Enabled6.Name = "Enabled6"
        Me.Enabled6.Size = New System.Drawing.Size(65, 17)
        Me.Enabled6.TabIndex = 30
        Me.Enabled6.Tag = "activated"
        Me.Enabled6.Text = "Enabled"
        Me.Enabled6.UseVisualStyleBackColor = True
        '
        'Clear6
        '
        Me.Clear6.Location = New System.Drawing.Point(5, 238)
        Me.Clear6.Name = "Clear6"
        Me.Clear6.Size = New System.Drawing.Size(75, 23)
        Me.Clear6.TabIndex = 26
        Me.Clear6.Tag = "activated"
        Me.Clear6.Text = "Clear"
        Me.Clear6.UseVisualStyleBackColor = True
        '
        'FriendlyName6
        '
        Me.FriendlyName6.Location = New System.Drawing.Point(86, 240)
        Me.FriendlyName6.Name = "FriendlyName6"
        Me.FriendlyName6.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName6.TabIndex = 27
        Me.FriendlyName6.Tag = "activated"
        '
        'Status6
        '
        Me.Status6.AutoSize = True
        Me.Status6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status6.Location = New System.Drawing.Point(887, 243)
        Me.Status6.Name = "Status6"
        Me.Status6.Size = New System.Drawing.Size(24, 13)
        Me.Status6.TabIndex = 69
        Me.Status6.Tag = "activated"
        Me.Status6.Text = "NA"
        '
        'IPAddress6
        '
        Me.IPAddress6.Location = New System.Drawing.Point(298, 240)
        Me.IPAddress6.Name = "IPAddress6"
        Me.IPAddress6.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress6.TabIndex = 28
        Me.IPAddress6.Tag = "activated"
        '
        'Email5
        '
        Me.Email5.Location = New System.Drawing.Point(544, 214)
        Me.Email5.Name = "Email5"
        Me.Email5.Size = New System.Drawing.Size(221, 20)
        Me.Email5.TabIndex = 24
        Me.Email5.Tag = "activated"
        '
        'Enabled5
        '
        Me.Enabled5.AutoSize = True
        Me.Enabled5.Location = New System.Drawing.Point(771, 216)
        Me.Enabled5.Name = "Enabled5"
        Me.Enabled5.Size = New System.Drawing.Size(65, 17)
        Me.Enabled5.TabIndex = 25
        Me.Enabled5.Tag = "activated"
        Me.Enabled5.Text = "Enabled"
        Me.Enabled5.UseVisualStyleBackColor = True
        '
        'Clear5
        '
        Me.Clear5.Location = New System.Drawing.Point(5, 212)
        Me.Clear5.Name = "Clear5"
        Me.Clear5.Size = New System.Drawing.Size(75, 23)
        Me.Clear5.TabIndex = 21
        Me.Clear5.Tag = "activated"
        Me.Clear5.Text = "Clear"
        Me.Clear5.UseVisualStyleBackColor = True
        '
        'FriendlyName5
        '
        Me.FriendlyName5.Location = New System.Drawing.Point(86, 214)
        Me.FriendlyName5.Name = "FriendlyName5"
        Me.FriendlyName5.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName5.TabIndex = 22
        Me.FriendlyName5.Tag = "activated"
        '
        'Status5
        '
        Me.Status5.AutoSize = True
        Me.Status5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status5.Location = New System.Drawing.Point(887, 217)
        Me.Status5.Name = "Status5"
        Me.Status5.Size = New System.Drawing.Size(24, 13)
        Me.Status5.TabIndex = 68
        Me.Status5.Tag = "activated"
        Me.Status5.Text = "NA"
        '
        'IPAddress5
        '
        Me.IPAddress5.Location = New System.Drawing.Point(298, 214)
        Me.IPAddress5.Name = "IPAddress5"
        Me.IPAddress5.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress5.TabIndex = 23
        Me.IPAddress5.Tag = "activated"
        '
        'Email4
        '
        Me.Email4.Location = New System.Drawing.Point(544, 188)
        Me.Email4.Name = "Email4"
        Me.Email4.Size = New System.Drawing.Size(221, 20)
        Me.Email4.TabIndex = 19
        Me.Email4.Tag = "activated"
        '
        'Enabled4
        '
        Me.Enabled4.AutoSize = True
        Me.Enabled4.Location = New System.Drawing.Point(771, 190)
        Me.Enabled4.Name = "Enabled4"
        Me.Enabled4.Size = New System.Drawing.Size(65, 17)
        Me.Enabled4.TabIndex = 20
        Me.Enabled4.Tag = "activated"
        Me.Enabled4.Text = "Enabled"
        Me.Enabled4.UseVisualStyleBackColor = True
        '
        'Clear4
        '
        Me.Clear4.Location = New System.Drawing.Point(5, 186)
        Me.Clear4.Name = "Clear4"
        Me.Clear4.Size = New System.Drawing.Size(75, 23)
        Me.Clear4.TabIndex = 16
        Me.Clear4.Tag = "activated"
        Me.Clear4.Text = "Clear"
        Me.Clear4.UseVisualStyleBackColor = True
        '
        'FriendlyName4
        '
        Me.FriendlyName4.Location = New System.Drawing.Point(86, 188)
        Me.FriendlyName4.Name = "FriendlyName4"
        Me.FriendlyName4.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName4.TabIndex = 17
        Me.FriendlyName4.Tag = "activated"
        '
        'Status4
        '
        Me.Status4.AutoSize = True
        Me.Status4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status4.Location = New System.Drawing.Point(887, 191)
        Me.Status4.Name = "Status4"
        Me.Status4.Size = New System.Drawing.Size(24, 13)
        Me.Status4.TabIndex = 57
        Me.Status4.Tag = "activated"
        Me.Status4.Text = "NA"
        '
        'IPAddress4
        '
        Me.IPAddress4.Location = New System.Drawing.Point(298, 188)
        Me.IPAddress4.Name = "IPAddress4"
        Me.IPAddress4.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress4.TabIndex = 18
        Me.IPAddress4.Tag = "activated"
        '
        'Email9
        '
        Me.Email9.Location = New System.Drawing.Point(544, 318)
        Me.Email9.Name = "Email9"
        Me.Email9.Size = New System.Drawing.Size(221, 20)
        Me.Email9.TabIndex = 44
        Me.Email9.Tag = "activated"
        '
        'Enabled9
        '
        Me.Enabled9.AutoSize = True
        Me.Enabled9.Location = New System.Drawing.Point(771, 320)
        Me.Enabled9.Name = "Enabled9"
        Me.Enabled9.Size = New System.Drawing.Size(65, 17)
        Me.Enabled9.TabIndex = 45
        Me.Enabled9.Tag = "activated"
        Me.Enabled9.Text = "Enabled"
        Me.Enabled9.UseVisualStyleBackColor = True
        '
        'Clear9
        '
        Me.Clear9.Location = New System.Drawing.Point(5, 316)
        Me.Clear9.Name = "Clear9"
        Me.Clear9.Size = New System.Drawing.Size(75, 23)
        Me.Clear9.TabIndex = 41
        Me.Clear9.Tag = "activated"
        Me.Clear9.Text = "Clear"
        Me.Clear9.UseVisualStyleBackColor = True
        '
        'FriendlyName9
        '
        Me.FriendlyName9.Location = New System.Drawing.Point(86, 318)
        Me.FriendlyName9.Name = "FriendlyName9"
        Me.FriendlyName9.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName9.TabIndex = 42
        Me.FriendlyName9.Tag = "activated"
        '
        'Status9
        '
        Me.Status9.AutoSize = True
        Me.Status9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status9.Location = New System.Drawing.Point(887, 321)
        Me.Status9.Name = "Status9"
        Me.Status9.Size = New System.Drawing.Size(24, 13)
        Me.Status9.TabIndex = 87
        Me.Status9.Tag = "activated"
        Me.Status9.Text = "NA"
        '
        'IPAddress9
        '
        Me.IPAddress9.Location = New System.Drawing.Point(298, 318)
        Me.IPAddress9.Name = "IPAddress9"
        Me.IPAddress9.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress9.TabIndex = 43
        Me.IPAddress9.Tag = "activated"
        '
        'Email8
        '
        Me.Email8.Location = New System.Drawing.Point(544, 292)
        Me.Email8.Name = "Email8"
        Me.Email8.Size = New System.Drawing.Size(221, 20)
        Me.Email8.TabIndex = 39
        Me.Email8.Tag = "activated"
        '
        'Enabled8
        '
        Me.Enabled8.AutoSize = True
        Me.Enabled8.Location = New System.Drawing.Point(771, 294)
        Me.Enabled8.Name = "Enabled8"
        Me.Enabled8.Size = New System.Drawing.Size(65, 17)
        Me.Enabled8.TabIndex = 40
        Me.Enabled8.Tag = "activated"
        Me.Enabled8.Text = "Enabled"
        Me.Enabled8.UseVisualStyleBackColor = True
        '
        'Clear8
        '
        Me.Clear8.Location = New System.Drawing.Point(5, 290)
        Me.Clear8.Name = "Clear8"
        Me.Clear8.Size = New System.Drawing.Size(75, 23)
        Me.Clear8.TabIndex = 36
        Me.Clear8.Tag = "activated"
        Me.Clear8.Text = "Clear"
        Me.Clear8.UseVisualStyleBackColor = True
        '
        'FriendlyName8
        '
        Me.FriendlyName8.Location = New System.Drawing.Point(86, 292)
        Me.FriendlyName8.Name = "FriendlyName8"
        Me.FriendlyName8.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName8.TabIndex = 37
        Me.FriendlyName8.Tag = "activated"
        '
        'Status8
        '
        Me.Status8.AutoSize = True
        Me.Status8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status8.Location = New System.Drawing.Point(887, 295)
        Me.Status8.Name = "Status8"
        Me.Status8.Size = New System.Drawing.Size(24, 13)
        Me.Status8.TabIndex = 86
        Me.Status8.Tag = "activated"
        Me.Status8.Text = "NA"
        '
        'IPAddress8
        '
        Me.IPAddress8.Location = New System.Drawing.Point(298, 292)
        Me.IPAddress8.Name = "IPAddress8"
        Me.IPAddress8.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress8.TabIndex = 38
        Me.IPAddress8.Tag = "activated"
        '
        'Email7
        '
        Me.Email7.Location = New System.Drawing.Point(544, 266)
        Me.Email7.Name = "Email7"
        Me.Email7.Size = New System.Drawing.Size(221, 20)
        Me.Email7.TabIndex = 34
        Me.Email7.Tag = "activated"
        '
        'Enabled7
        '
        Me.Enabled7.AutoSize = True
        Me.Enabled7.Location = New System.Drawing.Point(771, 268)
        Me.Enabled7.Name = "Enabled7"
        Me.Enabled7.Size = New System.Drawing.Size(65, 17)
        Me.Enabled7.TabIndex = 35
        Me.Enabled7.Tag = "activated"
        Me.Enabled7.Text = "Enabled"
        Me.Enabled7.UseVisualStyleBackColor = True
        '
        'Clear7
        '
        Me.Clear7.Location = New System.Drawing.Point(5, 264)
        Me.Clear7.Name = "Clear7"
        Me.Clear7.Size = New System.Drawing.Size(75, 23)
        Me.Clear7.TabIndex = 31
        Me.Clear7.Tag = "activated"
        Me.Clear7.Text = "Clear"
        Me.Clear7.UseVisualStyleBackColor = True
        '
        'FriendlyName7
        '
        Me.FriendlyName7.Location = New System.Drawing.Point(86, 266)
        Me.FriendlyName7.Name = "FriendlyName7"
        Me.FriendlyName7.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName7.TabIndex = 32
        Me.FriendlyName7.Tag = "activated"
        '
        'Status7
        '
        Me.Status7.AutoSize = True
        Me.Status7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status7.Location = New System.Drawing.Point(887, 269)
        Me.Status7.Name = "Status7"
        Me.Status7.Size = New System.Drawing.Size(24, 13)
        Me.Status7.TabIndex = 75
        Me.Status7.Tag = "activated"
        Me.Status7.Text = "NA"
        '
        'IPAddress7
        '
        Me.IPAddress7.Location = New System.Drawing.Point(298, 266)
        Me.IPAddress7.Name = "IPAddress7"
        Me.IPAddress7.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress7.TabIndex = 33
        Me.IPAddress7.Tag = "activated"
        '
        'Email12
        '
        Me.Email12.Location = New System.Drawing.Point(544, 396)
        Me.Email12.Name = "Email12"
        Me.Email12.Size = New System.Drawing.Size(221, 20)
        Me.Email12.TabIndex = 59
        Me.Email12.Tag = "activated"
        '
        'Enabled12
        '
        Me.Enabled12.AutoSize = True
        Me.Enabled12.Location = New System.Drawing.Point(771, 398)
        Me.Enabled12.Name = "Enabled12"
        Me.Enabled12.Size = New System.Drawing.Size(65, 17)
        Me.Enabled12.TabIndex = 60
        Me.Enabled12.Tag = "activated"
        Me.Enabled12.Text = "Enabled"
        Me.Enabled12.UseVisualStyleBackColor = True
        '
        'Clear12
        '
        Me.Clear12.Location = New System.Drawing.Point(5, 394)
        Me.Clear12.Name = "Clear12"
        Me.Clear12.Size = New System.Drawing.Size(75, 23)
        Me.Clear12.TabIndex = 56
        Me.Clear12.Tag = "activated"
        Me.Clear12.Text = "Clear"
        Me.Clear12.UseVisualStyleBackColor = True
        '
        'FriendlyName12
        '
        Me.FriendlyName12.Location = New System.Drawing.Point(86, 396)
        Me.FriendlyName12.Name = "FriendlyName12"
        Me.FriendlyName12.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName12.TabIndex = 57
        Me.FriendlyName12.Tag = "activated"
        '
        'Status12
        '
        Me.Status12.AutoSize = True
        Me.Status12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status12.Location = New System.Drawing.Point(887, 399)
        Me.Status12.Name = "Status12"
        Me.Status12.Size = New System.Drawing.Size(24, 13)
        Me.Status12.TabIndex = 105
        Me.Status12.Tag = "activated"
        Me.Status12.Text = "NA"
        '
        'IPAddress12
        '
        Me.IPAddress12.Location = New System.Drawing.Point(298, 396)
        Me.IPAddress12.Name = "IPAddress12"
        Me.IPAddress12.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress12.TabIndex = 58
        Me.IPAddress12.Tag = "activated"
        '
        'Email11
        '
        Me.Email11.Location = New System.Drawing.Point(544, 370)
        Me.Email11.Name = "Email11"
        Me.Email11.Size = New System.Drawing.Size(221, 20)
        Me.Email11.TabIndex = 54
        Me.Email11.Tag = "activated"
        '
        'Enabled11
        '
        Me.Enabled11.AutoSize = True
        Me.Enabled11.Location = New System.Drawing.Point(771, 372)
        Me.Enabled11.Name = "Enabled11"
        Me.Enabled11.Size = New System.Drawing.Size(65, 17)
        Me.Enabled11.TabIndex = 55
        Me.Enabled11.Tag = "activated"
        Me.Enabled11.Text = "Enabled"
        Me.Enabled11.UseVisualStyleBackColor = True
        '
        'Clear11
        '
        Me.Clear11.Location = New System.Drawing.Point(5, 368)
        Me.Clear11.Name = "Clear11"
        Me.Clear11.Size = New System.Drawing.Size(75, 23)
        Me.Clear11.TabIndex = 51
        Me.Clear11.Tag = "activated"
        Me.Clear11.Text = "Clear"
        Me.Clear11.UseVisualStyleBackColor = True
        '
        'FriendlyName11
        '
        Me.FriendlyName11.Location = New System.Drawing.Point(86, 370)
        Me.FriendlyName11.Name = "FriendlyName11"
        Me.FriendlyName11.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName11.TabIndex = 52
        Me.FriendlyName11.Tag = "activated"
        '
        'Status11
        '
        Me.Status11.AutoSize = True
        Me.Status11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status11.Location = New System.Drawing.Point(887, 373)
        Me.Status11.Name = "Status11"
        Me.Status11.Size = New System.Drawing.Size(24, 13)
        Me.Status11.TabIndex = 104
        Me.Status11.Tag = "activated"
        Me.Status11.Text = "NA"
        '
        'IPAddress11
        '
        Me.IPAddress11.Location = New System.Drawing.Point(298, 370)
        Me.IPAddress11.Name = "IPAddress11"
        Me.IPAddress11.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress11.TabIndex = 53
        Me.IPAddress11.Tag = "activated"
        '
        'Email10
        '
        Me.Email10.Location = New System.Drawing.Point(544, 344)
        Me.Email10.Name = "Email10"
        Me.Email10.Size = New System.Drawing.Size(221, 20)
        Me.Email10.TabIndex = 49
        Me.Email10.Tag = "activated"
        '
        'Enabled10
        '
        Me.Enabled10.AutoSize = True
        Me.Enabled10.Location = New System.Drawing.Point(771, 346)
        Me.Enabled10.Name = "Enabled10"
        Me.Enabled10.Size = New System.Drawing.Size(65, 17)
        Me.Enabled10.TabIndex = 50
        Me.Enabled10.Tag = "activated"
        Me.Enabled10.Text = "Enabled"
        Me.Enabled10.UseVisualStyleBackColor = True
        '
        'Clear10
        '
        Me.Clear10.Location = New System.Drawing.Point(5, 342)
        Me.Clear10.Name = "Clear10"
        Me.Clear10.Size = New System.Drawing.Size(75, 23)
        Me.Clear10.TabIndex = 46
        Me.Clear10.Tag = "activated"
        Me.Clear10.Text = "Clear"
        Me.Clear10.UseVisualStyleBackColor = True
        '
        'FriendlyName10
        '
        Me.FriendlyName10.Location = New System.Drawing.Point(86, 344)
        Me.FriendlyName10.Name = "FriendlyName10"
        Me.FriendlyName10.Size = New System.Drawing.Size(206, 20)
        Me.FriendlyName10.TabIndex = 47
        Me.FriendlyName10.Tag = "activated"
        '
        'Status10
        '
        Me.Status10.AutoSize = True
        Me.Status10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status10.Location = New System.Drawing.Point(887, 347)
        Me.Status10.Name = "Status10"
        Me.Status10.Size = New System.Drawing.Size(24, 13)
        Me.Status10.TabIndex = 93
        Me.Status10.Tag = "activated"
        Me.Status10.Text = "NA"
        '
        'IPAddress10
        '
        Me.IPAddress10.Location = New System.Drawing.Point(298, 344)
        Me.IPAddress10.Name = "IPAddress10"
        Me.IPAddress10.Size = New System.Drawing.Size(240, 20)
        Me.IPAddress10.TabIndex = 48
        Me.IPAddress10.Tag = "activated"
        '
        'WWWEnabled
        '
        Me.WWWEnabled.AutoSize = True
        Me.WWWEnabled.Location = New System.Drawing.Point(15, 59)
        Me.WWWEnabled.Name = "WWWEnabled"
        Me.WWWEnabled.Size = New System.Drawing.Size(172, 17)
        Me.WWWEnabled.TabIndex = 106
        Me.WWWEnabled.Text = "Enable Web Server Integration"
        Me.WWWEnabled.UseVisualStyleBackColor = True
        '
        'ViewLogFileToolStripMenuItem
        '
        Me.ViewLogFileToolStripMenuItem.Name = "ViewLogFileToolStripMenuItem"
        Me.ViewLogFileToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ViewLogFileToolStripMenuItem.Text = "View Log File"
        '
        'Main
        '
        Me.AcceptButton = Me.SetInterval
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ClientSize = New System.Drawing.Size(961, 437)
        Me.Controls.Add(Me.WWWEnabled)
        Me.Controls.Add(Me.Email12)
        Me.Controls.Add(Me.Enabled12)
        Me.Controls.Add(Me.Clear12)
        Me.Controls.Add(Me.FriendlyName12)
        Me.Controls.Add(Me.Status12)
        Me.Controls.Add(Me.IPAddress12)
        Me.Controls.Add(Me.Email11)
        Me.Controls.Add(Me.Enabled11)
        Me.Controls.Add(Me.Clear11)
        Me.Controls.Add(Me.FriendlyName11)
        Me.Controls.Add(Me.Status11)
        Me.Controls.Add(Me.IPAddress11)
        Me.Controls.Add(Me.Email10)
        Me.Controls.Add(Me.Enabled10)
        Me.Controls.Add(Me.Clear10)
        Me.Controls.Add(Me.FriendlyName10)
        Me.Controls.Add(Me.Status10)
        Me.Controls.Add(Me.IPAddress10)
        Me.Controls.Add(Me.Email9)
        Me.Controls.Add(Me.Enabled9)
        Me.Controls.Add(Me.Clear9)
        Me.Controls.Add(Me.FriendlyName9)
        Me.Controls.Add(Me.Status9)
        Me.Controls.Add(Me.IPAddress9)
        Me.Controls.Add(Me.Email8)
        Me.Controls.Add(Me.Enabled8)
        Me.Controls.Add(Me.Clear8)
        Me.Controls.Add(Me.FriendlyName8)
        Me.Controls.Add(Me.Status8)
        Me.Controls.Add(Me.IPAddress8)
        Me.Controls.Add(Me.Email7)
        Me.Controls.Add(Me.Enabled7)
        Me.Controls.Add(Me.Clear7)
        Me.Controls.Add(Me.FriendlyName7)
        Me.Controls.Add(Me.Status7)
        Me.Controls.Add(Me.IPAddress7)
        Me.Controls.Add(Me.Email6)
        Me.Controls.Add(Me.Enabled6)
        Me.Controls.Add(Me.Clear6)
        Me.Controls.Add(Me.FriendlyName6)
        Me.Controls.Add(Me.Status6)
        Me.Controls.Add(Me.IPAddress6)
        Me.Controls.Add(Me.Email5)
        Me.Controls.Add(Me.Enabled5)
        Me.Controls.Add(Me.Clear5)
        Me.Controls.Add(Me.FriendlyName5)
        Me.Controls.Add(Me.Status5)
        Me.Controls.Add(Me.IPAddress5)
        Me.Controls.Add(Me.Email4)
        Me.Controls.Add(Me.Enabled4)
        Me.Controls.Add(Me.Clear4)
        Me.Controls.Add(Me.FriendlyName4)
        Me.Controls.Add(Me.Status4)
        Me.Controls.Add(Me.IPAddress4)
        Me.Controls.Add(Me.Activation)
        Me.Controls.Add(Me.SetInterval)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Interval)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.EnableAll)
        Me.Controls.Add(Me.Email3)
        Me.Controls.Add(Me.Enabled3)
        Me.Controls.Add(Me.Clear3)
        Me.Controls.Add(Me.FriendlyName3)
        Me.Controls.Add(Me.Status3)
        Me.Controls.Add(Me.IPAddress3)
        Me.Controls.Add(Me.Email2)
        Me.Controls.Add(Me.Enabled2)
        Me.Controls.Add(Me.Clear2)
        Me.Controls.Add(Me.FriendlyName2)
        Me.Controls.Add(Me.Status2)
        Me.Controls.Add(Me.IPAddress2)
        Me.Controls.Add(Me.Email1)
        Me.Controls.Add(Me.Enabled1)
        Me.Controls.Add(Me.Clear1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.FriendlyName1)
        Me.Controls.Add(Me.Status1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.IPAddress1)
        Me.Controls.Add(Me.MainMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        Me.ShowInTaskbar = False
        Me.Text = "Internet Connection Monitor"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
