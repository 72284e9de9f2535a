' The form keeps SMTP settings in a six-line text file: it reads them on load, writes them on
' save, and can send a test message using whatever the fields hold at the time. Save and load must
' use the same line order: server, port, SSL flag, user name, password, test address.
Imports System.IO
Imports System.Net.Mail

Public Class SMTP

    Private Sub SaveSMTPSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSMTPSettings.Click
        ' A relative path resolves against the current working directory, so load finds the file
        ' only if that directory stays the same.
        Dim writer As New StreamWriter("SMTP.cfg")
        writer.WriteLine(SMTPAddress.Text)
        writer.WriteLine(Port.Text)
        ' The Boolean is written as True or False, which CBool reads back on load.
        writer.WriteLine(SSL.Checked)
        writer.WriteLine(Username.Text)
        writer.WriteLine(Password.Text)
        writer.WriteLine(TestAddress.Text)
        writer.Close()
        Me.Close()
    End Sub

    Private Sub SendTestEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendTestEmail.Click
        Dim mail As MailMessage
        ' A port that is not a number or an address that is not in e-mail form fails like a send.
        Try
            Dim client As New SmtpClient(SMTPAddress.Text)
            mail = New MailMessage
            client.Credentials = New System.Net.NetworkCredential(Username.Text, Password.Text)
            client.EnableSsl = SSL.Checked
            client.Port = Port.Text
            ' The user name also serves as the sender address, so it must be in e-mail form.
            mail.From = New MailAddress(Username.Text)
            mail.To.Add(TestAddress.Text)
            mail.Subject = "Test Email"
            mail.Body = "Congratulations!  You have successfully configured Internet Connection Monitor!"
            client.Send(mail)
            MsgBox("Success!")
        Catch ex As Exception
            MsgBox("Unable to send test message.  Please check your settings and try again.")
        End Try
    End Sub

    Private Sub SMTP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using reader As New StreamReader("SMTP.cfg")
                SMTPAddress.Text = reader.ReadLine
                Port.Text = reader.ReadLine
                ' If this line cannot be read as a Boolean, the catch below runs, and the fields
                ' filled above keep their new values.
                SSL.Checked = CBool(reader.ReadLine)
                Username.Text = reader.ReadLine
                Password.Text = reader.ReadLine
                TestAddress.Text = reader.ReadLine
                reader.Close()
            End Using
        Catch ex As Exception
            MsgBox("No SMTP configuration found.  Default settings restored.")
        End Try
    End Sub
End Class
