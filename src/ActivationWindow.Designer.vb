<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActivationWindow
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LicenseKey = New System.Windows.Forms.TextBox()
        Me.SaveLicense = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "License Key:"
        '
        'LicenseKey
        '
        Me.LicenseKey.Location = New System.Drawing.Point(86, 6)
        Me.LicenseKey.Name = "LicenseKey"
        Me.LicenseKey.Size = New System.Drawing.Size(280, 20)
        Me.LicenseKey.TabIndex = 1
        '
        'SaveLicense
        '
        Me.SaveLicense.Location = New System.Drawing.Point(126, 38)
        Me.SaveLicense.Name = "SaveLicense"
        Me.SaveLicense.Size = New System.Drawing.Size(128, 31)
        Me.SaveLicense.TabIndex = 2
        Me.SaveLicense.Text = "Activate"
        Me.SaveLicense.UseVisualStyleBackColor = True
        '
        'ActivationWindow
        '
        Me.AcceptButton = Me.SaveLicense
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 81)
        Me.Controls.Add(Me.SaveLicense)
        Me.Controls.Add(Me.LicenseKey)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ActivationWindow"
        Me.Text = "Unlock Full Version"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents SaveLicense As System.Windows.Forms.Button
End Class
