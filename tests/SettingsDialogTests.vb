''' <summary>Jobs 15 and 16 of JOBS.md: the e-mail and web server settings.</summary>
Public Class SettingsDialogTests
    Inherits FormTest

    <Fact>
    Public Sub EmailSettingsLoadSendATestAndSave()
        Using mail As New MailServer
            ' SMTP.cfg is written before the dialog opens, so the dialog is expected to load this
            ' server's address, port and SSL setting.
            mail.WriteConfig()
            Dim form = StartMain()
            Dim loaded As String = Nothing

            ' ShowDialog blocks inside PerformClick, so the dialog is driven from Answering's
            ' watch timer: the answer works on the open dialog, and the Success! box from the test
            ' mail is closed and recorded.
            Dim messages = Answering(Sub() form.ConfigureEmailSettingsToolStripMenuItem.PerformClick(),
                                     Sub(window)
                                         Dim settings = DirectCast(window, SMTP)
                                         loaded = settings.SMTPAddress.Text & " " & settings.Port.Text & " " & settings.SSL.Checked
                                         settings.TestAddress.Text = "admin@localhost"
                                         ' The test mail goes to the TestAddress box, and the save
                                         ' after it writes that address as the sixth line of
                                         ' SMTP.cfg in place of test@localhost.
                                         settings.SendTestEmail.PerformClick()
                                         settings.SaveSMTPSettings.PerformClick()
                                     End Sub)

            Assert.Equal("127.0.0.1 " & mail.Port & " False", loaded)
            Assert.Equal({"Success!"}, messages)
            Dim test = mail.Received().Single()
            Assert.Contains("From: icm@localhost", test)
            Assert.Contains("To: admin@localhost", test)
            Assert.Contains("Subject: Test Email", test)
            Assert.Equal({"127.0.0.1", mail.Port.ToString(), "False", "icm@localhost", "secret", "admin@localhost"}, File.ReadAllLines("SMTP.cfg"))
        End Using
    End Sub

    <Fact>
    Public Sub EmailSettingsWithoutAFileOrAServerSaySo()
        Dim form = StartMain()

        ' With no SMTP.cfg the dialog shows a notice on opening. Both sends are then expected to
        ' fail: first with an empty port, then with a released port where nothing listens.
        Dim messages = Answering(Sub() form.ConfigureEmailSettingsToolStripMenuItem.PerformClick(),
                                 Sub(window)
                                     Dim settings = DirectCast(window, SMTP)
                                     Try
                                         settings.SMTPAddress.Text = "127.0.0.1"
                                         settings.Port.Text = ""
                                         settings.SendTestEmail.PerformClick()
                                         settings.Port.Text = MailServer.FreePort().ToString()
                                         settings.SSL.Checked = False
                                         settings.SendTestEmail.PerformClick()
                                     Finally
                                         ' Closing in Finally ends the modal dialog even when a
                                         ' step throws; otherwise the menu item's PerformClick
                                         ' would not return.
                                         settings.Close()
                                     End Try
                                 End Sub)

        Assert.Equal({"No SMTP configuration found.  Default settings restored.", "Unable to send test message.  Please check your settings and try again.", "Unable to send test message.  Please check your settings and try again."}, messages)
        ' The dialog restores its defaults without saving them to a file.
        Assert.False(File.Exists("SMTP.cfg"))
    End Sub

    <Fact>
    Public Sub WebServerSettingsBrowseForTheFolderAndSave()
        Dim www = Directory.CreateDirectory(Path.Combine(Folder, "www")).FullName
        Dim form = StartMain()

        Dim messages = Answering(Sub() form.WebServerSettingsToolStripMenuItem.PerformClick(),
                                 Sub(window)
                                     If TypeOf window Is WebServerSettings Then
                                         Dim settings = DirectCast(window, WebServerSettings)
                                         settings.FolderBrowser.SelectedPath = www
                                         settings.BrowseWWW.PerformClick()
                                         settings.ICMButton.Checked = True
                                         settings.SaveWWWSettings.PerformClick()
                                     Else
                                         ' Any other window that is not a message box is accepted
                                         ' with its AcceptButton, so the SelectedPath set
                                         ' beforehand stays the chosen folder.
                                         window.AcceptButton.PerformClick()
                                     End If
                                 End Sub)

        Assert.Equal({"No configuration detected.  Please choose the location of the Web Server folder and click on the Save Settings button"}, messages)
        Assert.Equal({www, "\ICM_Status.html"}, File.ReadAllLines("WWW.cfg"))
        Dim reopened As New WebServerSettings
        reopened.Show()
        Assert.Equal(www, reopened.WWWFolder.Text)
        Assert.True(reopened.ICMButton.Checked)
    End Sub
End Class
