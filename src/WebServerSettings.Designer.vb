<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WebServerSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WebServerSettings))
        Me.WWWFolder = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BrowseWWW = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.IndexButton = New System.Windows.Forms.RadioButton()
        Me.ICMButton = New System.Windows.Forms.RadioButton()
        Me.SaveWWWSettings = New System.Windows.Forms.Button()
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'WWWFolder
        '
        Me.WWWFolder.Location = New System.Drawing.Point(117, 6)
        Me.WWWFolder.Name = "WWWFolder"
        Me.WWWFolder.Size = New System.Drawing.Size(425, 20)
        Me.WWWFolder.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Web Server Folder:"
        '
        'BrowseWWW
        '
        Me.BrowseWWW.Location = New System.Drawing.Point(548, 4)
        Me.BrowseWWW.Name = "BrowseWWW"
        Me.BrowseWWW.Size = New System.Drawing.Size(75, 23)
        Me.BrowseWWW.TabIndex = 2
        Me.BrowseWWW.Text = "Browse"
        Me.BrowseWWW.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(169, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "File Name to Use:"
        '
        'IndexButton
        '
        Me.IndexButton.AutoSize = True
        Me.IndexButton.Checked = True
        Me.IndexButton.Location = New System.Drawing.Point(274, 41)
        Me.IndexButton.Name = "IndexButton"
        Me.IndexButton.Size = New System.Drawing.Size(72, 17)
        Me.IndexButton.TabIndex = 4
        Me.IndexButton.TabStop = True
        Me.IndexButton.Text = "index.html"
        Me.IndexButton.UseVisualStyleBackColor = True
        '
        'ICMButton
        '
        Me.ICMButton.AutoSize = True
        Me.ICMButton.Location = New System.Drawing.Point(364, 41)
        Me.ICMButton.Name = "ICMButton"
        Me.ICMButton.Size = New System.Drawing.Size(102, 17)
        Me.ICMButton.TabIndex = 5
        Me.ICMButton.Text = "ICM_Status.html"
        Me.ICMButton.UseVisualStyleBackColor = True
        '
        'SaveWWWSettings
        '
        Me.SaveWWWSettings.Location = New System.Drawing.Point(243, 78)
        Me.SaveWWWSettings.Name = "SaveWWWSettings"
        Me.SaveWWWSettings.Size = New System.Drawing.Size(148, 33)
        Me.SaveWWWSettings.TabIndex = 6
        Me.SaveWWWSettings.Text = "Save Settings"
        Me.SaveWWWSettings.UseVisualStyleBackColor = True
        '
        'FolderBrowser
        '
        Me.FolderBrowser.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'WebServerSettings
        '
        Me.AcceptButton = Me.SaveWWWSettings
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 123)
        Me.Controls.Add(Me.SaveWWWSettings)
        Me.Controls.Add(Me.ICMButton)
        Me.Controls.Add(Me.IndexButton)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BrowseWWW)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.WWWFolder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "WebServerSettings"
        Me.Text = "Web Server Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WWWFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BrowseWWW As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents IndexButton As System.Windows.Forms.RadioButton
    Friend WithEvents ICMButton As System.Windows.Forms.RadioButton
    Friend WithEvents SaveWWWSettings As System.Windows.Forms.Button
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
End Class
