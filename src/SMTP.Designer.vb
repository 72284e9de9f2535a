<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMTP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMTP))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SMTPAddress = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Port = New System.Windows.Forms.TextBox()
        Me.Username = New System.Windows.Forms.TextBox()
        Me.Password = New System.Windows.Forms.TextBox()
        Me.SendTestEmail = New System.Windows.Forms.Button()
        Me.SaveSMTPSettings = New System.Windows.Forms.Button()
        Me.TestAddress = New System.Windows.Forms.TextBox()
        Me.SSL = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "SMTP Server:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Username:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Password:"
        '
        'SMTPAddress
        '
        Me.SMTPAddress.Location = New System.Drawing.Point(93, 10)
        Me.SMTPAddress.Name = "SMTPAddress"
        Me.SMTPAddress.Size = New System.Drawing.Size(169, 20)
        Me.SMTPAddress.TabIndex = 1
        Me.SMTPAddress.Text = "smtp.gmail.com"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "SMTP Port:"
        '
        'Port
        '
        Me.Port.Location = New System.Drawing.Point(93, 42)
        Me.Port.Name = "Port"
        Me.Port.Size = New System.Drawing.Size(49, 20)
        Me.Port.TabIndex = 2
        Me.Port.Text = "587"
        '
        'Username
        '
        Me.Username.Location = New System.Drawing.Point(93, 88)
        Me.Username.Name = "Username"
        Me.Username.Size = New System.Drawing.Size(169, 20)
        Me.Username.TabIndex = 4
        Me.Username.Text = "username@gmail.com"
        '
        'Password
        '
        Me.Password.Location = New System.Drawing.Point(93, 119)
        Me.Password.Name = "Password"
        Me.Password.Size = New System.Drawing.Size(169, 20)
        Me.Password.TabIndex = 5
        Me.Password.Text = "password"
        '
        'SendTestEmail
        '
        Me.SendTestEmail.Location = New System.Drawing.Point(171, 162)
        Me.SendTestEmail.Name = "SendTestEmail"
        Me.SendTestEmail.Size = New System.Drawing.Size(95, 23)
        Me.SendTestEmail.TabIndex = 7
        Me.SendTestEmail.Text = "Send Test Email"
        Me.SendTestEmail.UseVisualStyleBackColor = True
        '
        'SaveSMTPSettings
        '
        Me.SaveSMTPSettings.Location = New System.Drawing.Point(66, 201)
        Me.SaveSMTPSettings.Name = "SaveSMTPSettings"
        Me.SaveSMTPSettings.Size = New System.Drawing.Size(147, 31)
        Me.SaveSMTPSettings.TabIndex = 8
        Me.SaveSMTPSettings.Text = "Save Settings"
        Me.SaveSMTPSettings.UseVisualStyleBackColor = True
        '
        'TestAddress
        '
        Me.TestAddress.Location = New System.Drawing.Point(16, 164)
        Me.TestAddress.Name = "TestAddress"
        Me.TestAddress.Size = New System.Drawing.Size(145, 20)
        Me.TestAddress.TabIndex = 6
        Me.TestAddress.Text = "testaddress@gmail.com"
        '
        'SSL
        '
        Me.SSL.AutoSize = True
        Me.SSL.Checked = True
        Me.SSL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SSL.Location = New System.Drawing.Point(171, 44)
        Me.SSL.Name = "SSL"
        Me.SSL.Size = New System.Drawing.Size(74, 17)
        Me.SSL.TabIndex = 3
        Me.SSL.Text = "Use SSL?"
        Me.SSL.UseVisualStyleBackColor = True
        '
        'SMTP
        '
        Me.AcceptButton = Me.SaveSMTPSettings
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(278, 244)
        Me.Controls.Add(Me.SSL)
        Me.Controls.Add(Me.TestAddress)
        Me.Controls.Add(Me.SaveSMTPSettings)
        Me.Controls.Add(Me.SendTestEmail)
        Me.Controls.Add(Me.Password)
        Me.Controls.Add(Me.Username)
        Me.Controls.Add(Me.Port)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SMTPAddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SMTP"
        Me.Text = "SMTP Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SMTPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Port As System.Windows.Forms.TextBox
    Friend WithEvents Username As System.Windows.Forms.TextBox
    Friend WithEvents Password As System.Windows.Forms.TextBox
    Friend WithEvents SendTestEmail As System.Windows.Forms.Button
    Friend WithEvents SaveSMTPSettings As System.Windows.Forms.Button
    Friend WithEvents TestAddress As System.Windows.Forms.TextBox
    Friend WithEvents SSL As System.Windows.Forms.CheckBox
End Class
