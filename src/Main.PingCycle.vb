Imports System.IO
Imports System.Net
Imports System.Net.Mail
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles each PingTimer tick and does everything in sequence: pings, log writes, config
    ''' reads, mail and message boxes. A slow ping or an open message box therefore holds up the
    ''' rest of the cycle. The status label texts serve as each monitor's last result and are read
    ''' back by the later steps of the same tick.
    ''' </summary>
    Private Sub PingTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PingTimer.Tick
        ' These five locals are declared once for the whole method and shared by all twelve mail
        ' blocks. Within one tick, a later monitor whose SMTP.cfg read fails still holds the
        ' values read for an earlier monitor. If no read has succeeded yet in this call, the
        ' strings are Nothing and SSL is False.
        Dim SMTPServer As String
        Dim SMTPPort As String
        Dim SSL As Boolean
        Dim SMTPUsername As String
        Dim SMTPPassword As String
        ' A message box below lets the timer tick again before it is answered. That tick is
        ' skipped, so that pings and alerts never run inside one another.
        If Pinging Then Exit Sub
        ' Held True for the whole cycle, including the mail and web page steps, and cleared only
        ' by the method's last statement.
        Pinging = True
        ' Restarts the progress bar at zero at the start of each cycle; nothing else in this
        ' method moves it.
        ProgressBar1.Value = 0
        ' A monitor is handled only when its test flag is True. A skipped monitor's status label
        ' keeps whatever text it already had, and that text still counts in the all-clear check,
        ' the counter reset and the web page below.
        If cantest1 = True Then
            Dim Test1 As Boolean
            Try
                ' Ping returns True only when a reply comes back, and it can throw, for example
                ' for an address it cannot resolve. The Catch turns any such exception into a
                ' failed test, so a bad address shows as DOWN instead of stopping the tick.
                Test1 = My.Computer.Network.Ping(IPAddress1.Text)
            Catch
                Test1 = False
            End Try
            ' The label texts written here, "OK" and "DOWN", are what the all-clear check, the
            ' reset block and the web page compare against later in this tick. Changing these
            ' strings means changing those comparisons too.
            If Test1 = True Then
                Status1.Text = "OK"
                Status1.ForeColor = Color.Green
            Else
                Status1.Text = "DOWN"
                Status1.ForeColor = Color.Red
                ' Any one down monitor turns IconTimer on. Only the all-clear check after the
                ' twelfth monitor turns it off, so it keeps running while any label reads
                ' something other than OK or NA.
                IconTimer.Enabled = True
                ' Counts consecutive failed ticks for this monitor. The reset block sets it back
                ' to 0 on the first tick where Status1 reads OK or NA, so failures before and
                ' after a recovery are never added together.
                PacketLoss1 = PacketLoss1 + 1
                ' AppendText creates log.txt in the current working directory when it is missing.
                ' Each down monitor adds one timestamped line per tick, so an outage lasting four
                ' ticks leaves four lines for that monitor.
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName1.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                ' Mail is tried only from the second consecutive failure, and at most once per
                ' outage. Example: tick 1 fails, PacketLoss1 becomes 1, and 1 > 1 is false, so no
                ' mail is sent. Tick 2 fails, PacketLoss1 becomes 2, the mail is tried and
                ' cannotify1 is cleared. Tick 3 fails and the counter reaches 3, but the flag is
                ' False, so nothing is sent until an OK tick re-arms it. VB's And evaluates both
                ' sides, which makes no difference here.
                If cannotify1 = True And PacketLoss1 > 1 Then
                    Try
                        ' SMTP.cfg is reopened for every notification rather than cached, so an
                        ' edit takes effect at the next mail. Its lines are positional: server,
                        ' port, SSL flag, user name, password. A file with fewer lines makes
                        ' ReadLine return Nothing for the missing ones.
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            ' The SSL line is converted to Boolean on assignment. Text such as
                            ' "True" or "False" converts; text that does not throws here and ends
                            ' in the Catch below with the same missing-configuration message.
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            ' The Using block disposes the reader again after this Close, and
                            ' calling both on a StreamReader is allowed.
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        ' MsgBox is modal. The remaining monitors, the reset and the web page all
                        ' wait until the box is dismissed.
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    ' If the configuration read failed, the message box has already been shown and
                    ' the variables keep whatever they held before; the mail is still attempted. A
                    ' mail that these settings cannot build, like one that cannot be sent, ends in
                    ' the message box below.
                    Try
                        ' Each notification builds a new client and message from the values just
                        ' read, or from those left by an earlier read.
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        ' The port text is converted to Integer on assignment. A non-numeric line
                        ' throws, and the outer Catch reports it as a send failure.
                        Client.Port = SMTPPort
                        ' The sender address is the SMTP user name, so that config line must be a
                        ' well-formed e-mail address. MailAddress throws on anything else, and the
                        ' mail is abandoned through the outer Catch.
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            ' The inner Try lets a bad recipient show its own message without
                            ' leaving the block, and To.Add also accepts several comma-separated
                            ' addresses. If nothing was added, Send throws because the message has
                            ' no recipient. The outer Catch then shows its message too, so the
                            ' user sees two boxes.
                            msg.To.Add(Email1.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 1")
                        End Try
                        ' The subject is the same for all twelve monitors; only the body's
                        ' friendly name tells which monitor failed.
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName1.Text
                        ' A failed build or send only shows a message box. Nothing is retried on
                        ' later ticks while this outage lasts.
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    ' Re-armed only by the reset block further down, on a tick where Status1 reads
                    ' OK or NA. Until then PacketLoss1 keeps growing with no further effect.
                    cannotify1 = False
                End If
            End If
        End If
        ' Monitor 2 repeats monitor 1's steps with its own controls and fields numbered 2. A
        ' change to the steps has to be made in all twelve copies to keep them alike.
        If cantest2 = True Then
            Dim Test2 As Boolean
            Try
                ' Monitors are pinged one after another in the same handler. Each unresponsive
                ' address adds its wait before the next monitor is tried.
                Test2 = My.Computer.Network.Ping(IPAddress2.Text)
            Catch
                Test2 = False
            End Try
            If Test2 = True Then
                Status2.Text = "OK"
                Status2.ForeColor = Color.Green
            Else
                Status2.Text = "DOWN"
                Status2.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss2 = PacketLoss2 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName2.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                If cannotify2 = True And PacketLoss2 > 1 Then
                    Try
                        ' The SMTP locals are shared with monitor 1's block. If this read fails
                        ' but monitor 1 read the file earlier in the same tick, monitor 1's
                        ' settings are used for this mail.
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email2.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 2")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName2.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify2 = False
                End If
            End If
        End If
        ' Monitor 3, the same sequence with the controls and fields numbered 3.
        If cantest3 = True Then
            Dim Test3 As Boolean
            Try
                Test3 = My.Computer.Network.Ping(IPAddress3.Text)
            Catch
                Test3 = False
            End Try
            If Test3 = True Then
                Status3.Text = "OK"
                Status3.ForeColor = Color.Green
            Else
                Status3.Text = "DOWN"
                Status3.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss3 = PacketLoss3 + 1
                ' Every monitor appends to the same log.txt. Lines written in one tick appear in
                ' monitor order with nearly the same timestamp.
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName3.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                ' Each monitor has its own counter and notify flag. When two monitors fail
                ' together, each sends its own mail on its own second failed tick.
                If cannotify3 = True And PacketLoss3 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email3.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 3")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName3.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify3 = False
                End If
            End If
        End If
        ' Monitor 4, the same sequence with the controls and fields numbered 4.
        If cantest4 = True Then
            Dim Test4 As Boolean
            Try
                Test4 = My.Computer.Network.Ping(IPAddress4.Text)
            Catch
                Test4 = False
            End Try
            If Test4 = True Then
                Status4.Text = "OK"
                Status4.ForeColor = Color.Green
            Else
                Status4.Text = "DOWN"
                Status4.ForeColor = Color.Red
                ' IconTimer may already be on from an earlier monitor or tick; setting Enabled to
                ' True again leaves it running.
                IconTimer.Enabled = True
                PacketLoss4 = PacketLoss4 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName4.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                If cannotify4 = True And PacketLoss4 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email4.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 4")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName4.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify4 = False
                End If
            End If
        End If
        ' Monitor 5, the same sequence with the controls and fields numbered 5.
        If cantest5 = True Then
            Dim Test5 As Boolean
            Try
                Test5 = My.Computer.Network.Ping(IPAddress5.Text)
            Catch
                Test5 = False
            End Try
            If Test5 = True Then
                Status5.Text = "OK"
                Status5.ForeColor = Color.Green
            Else
                Status5.Text = "DOWN"
                Status5.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss5 = PacketLoss5 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName5.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                ' Example: if monitor 5 fails on ticks 7, 8 and 9, mail is tried on tick 8 only.
                ' Another mail needs an OK tick first, then two more failed ticks in a row.
                If cannotify5 = True And PacketLoss5 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email5.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 5")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName5.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify5 = False
                End If
            End If
        End If
        ' Monitor 6 uses the same log.txt and SMTP.cfg as every other monitor; only the controls
        ' and fields numbered 6 differ.
        If cantest6 = True Then
            Dim Test6 As Boolean
            Try
                Test6 = My.Computer.Network.Ping(IPAddress6.Text)
            Catch
                Test6 = False
            End Try
            If Test6 = True Then
                Status6.Text = "OK"
                Status6.ForeColor = Color.Green
            Else
                Status6.Text = "DOWN"
                Status6.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss6 = PacketLoss6 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName6.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                If cannotify6 = True And PacketLoss6 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email6.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 6")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName6.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify6 = False
                End If
            End If
        End If
        ' Monitor 7. Only this tested branch writes Status7. A DOWN label therefore stays until a
        ' later successful ping, even if the test flag is cleared in between, and meanwhile it
        ' keeps the tray alert on.
        If cantest7 = True Then
            Dim Test7 As Boolean
            Try
                Test7 = My.Computer.Network.Ping(IPAddress7.Text)
            Catch
                Test7 = False
            End Try
            If Test7 = True Then
                Status7.Text = "OK"
                Status7.ForeColor = Color.Green
            Else
                Status7.Text = "DOWN"
                Status7.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss7 = PacketLoss7 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName7.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                If cannotify7 = True And PacketLoss7 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email7.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 7")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName7.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify7 = False
                End If
            End If
        End If
        ' Monitor 8. When several monitors fail in one tick, each mail block reopens SMTP.cfg and
        ' builds its own client, one after another.
        If cantest8 = True Then
            Dim Test8 As Boolean
            Try
                Test8 = My.Computer.Network.Ping(IPAddress8.Text)
            Catch
                Test8 = False
            End Try
            If Test8 = True Then
                Status8.Text = "OK"
                Status8.ForeColor = Color.Green
            Else
                Status8.Text = "DOWN"
                Status8.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss8 = PacketLoss8 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName8.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                If cannotify8 = True And PacketLoss8 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email8.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 8")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName8.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify8 = False
                End If
            End If
        End If
        ' Monitor 9. PacketLoss9 is compared only with 1 here, so its exact value beyond 2 changes
        ' nothing in this method.
        If cantest9 = True Then
            Dim Test9 As Boolean
            Try
                Test9 = My.Computer.Network.Ping(IPAddress9.Text)
            Catch
                Test9 = False
            End Try
            If Test9 = True Then
                Status9.Text = "OK"
                Status9.ForeColor = Color.Green
            Else
                Status9.Text = "DOWN"
                Status9.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss9 = PacketLoss9 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName9.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                If cannotify9 = True And PacketLoss9 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email9.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 9")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName9.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify9 = False
                End If
            End If
        End If
        ' Monitor 10. A ping that throws and a ping with no reply take the same DOWN path, and the
        ' log line does not tell them apart.
        If cantest10 = True Then
            Dim Test10 As Boolean
            Try
                Test10 = My.Computer.Network.Ping(IPAddress10.Text)
            Catch
                Test10 = False
            End Try
            If Test10 = True Then
                Status10.Text = "OK"
                Status10.ForeColor = Color.Green
            Else
                Status10.Text = "DOWN"
                Status10.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss10 = PacketLoss10 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName10.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                If cannotify10 = True And PacketLoss10 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email10.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 10")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName10.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify10 = False
                End If
            End If
        End If
        ' Monitor 11. Email11 and FriendlyName11 are read at the moment of the mail, so edits to
        ' those boxes apply to the next notification without touching the timer.
        If cantest11 = True Then
            Dim Test11 As Boolean
            Try
                Test11 = My.Computer.Network.Ping(IPAddress11.Text)
            Catch
                Test11 = False
            End Try
            If Test11 = True Then
                Status11.Text = "OK"
                Status11.ForeColor = Color.Green
            Else
                Status11.Text = "DOWN"
                Status11.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss11 = PacketLoss11 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName11.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                If cannotify11 = True And PacketLoss11 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email11.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 11")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName11.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify11 = False
                End If
            End If
        End If
        ' Monitor 12 is the last. After this block all twelve labels hold their final text for the
        ' tick, and the steps below read only those labels.
        If cantest12 = True Then
            Dim Test12 As Boolean
            Try
                Test12 = My.Computer.Network.Ping(IPAddress12.Text)
            Catch
                Test12 = False
            End Try
            If Test12 = True Then
                Status12.Text = "OK"
                Status12.ForeColor = Color.Green
            Else
                Status12.Text = "DOWN"
                Status12.ForeColor = Color.Red
                IconTimer.Enabled = True
                PacketLoss12 = PacketLoss12 + 1
                Dim objLogWriter As IO.TextWriter = IO.File.AppendText("log.txt")
                objLogWriter.WriteLine(DateTime.Now() & ": Connection issue detected for " & FriendlyName12.Text)
                objLogWriter.Flush()
                objLogWriter.Close()
                If cannotify12 = True And PacketLoss12 > 1 Then
                    Try
                        Using SMTPConfig As New IO.StreamReader("SMTP.cfg")
                            SMTPServer = SMTPConfig.ReadLine
                            SMTPPort = SMTPConfig.ReadLine
                            SSL = SMTPConfig.ReadLine
                            SMTPUsername = SMTPConfig.ReadLine
                            SMTPPassword = SMTPConfig.ReadLine
                            SMTPConfig.Close()
                        End Using
                    Catch ex As Exception
                        MsgBox("No SMTP configuration found.  Please configure SMTP settings.")
                    End Try
                    Try
                        Dim Client As New SmtpClient(SMTPServer)
                        Dim msg As New System.Net.Mail.MailMessage
                        Client.Credentials = New NetworkCredential(SMTPUsername, SMTPPassword)
                        Client.EnableSsl = SSL
                        Client.Port = SMTPPort
                        msg.From = New System.Net.Mail.MailAddress(SMTPUsername)
                        Try
                            msg.To.Add(Email12.Text)
                        Catch
                            MsgBox("Invalid email address used for Monitor 12")
                        End Try
                        msg.Subject = "Internet Connection Monitor Notification"
                        msg.Body = "A connection issue has been detected with " & FriendlyName12.Text
                        Client.Send(msg)
                    Catch ex As Exception
                        MsgBox("Unable to send notification email.  Please check SMTP Settings")
                    End Try
                    cannotify12 = False
                End If
            End If
        End If
        ' All-clear test: IconTimer stops and the normal icon is restored only when every label
        ' reads OK or NA. Example: labels 1 to 11 read OK, and Status12 still reads DOWN from an
        ' earlier tick because monitor 12 is no longer tested. The test fails and the timer keeps
        ' running. Or and And evaluate every comparison, with the same outcome as OrElse and
        ' AndAlso.
        If (Status1.Text = "OK" Or Status1.Text = "NA") And (Status2.Text = "OK" Or Status2.Text = "NA") And (Status3.Text = "OK" Or Status3.Text = "NA") And (Status4.Text = "OK" Or Status4.Text = "NA") And (Status5.Text = "OK" Or Status5.Text = "NA") And (Status6.Text = "OK" Or Status6.Text = "NA") And (Status7.Text = "OK" Or Status7.Text = "NA") And (Status8.Text = "OK" Or Status8.Text = "NA") And (Status9.Text = "OK" Or Status9.Text = "NA") And (Status10.Text = "OK" Or Status10.Text = "NA") And (Status11.Text = "OK" Or Status11.Text = "NA") And (Status12.Text = "OK" Or Status12.Text = "NA") Then
            IconTimer.Enabled = False
            ' Icon.ico is loaded from the current working directory on every tick where the
            ' all-clear holds, not only when an alert ends.
            TrayIcon.Icon = New Icon("Icon.ico")
        End If
        ' The reset runs after all pings and mails, so it sees this tick's results. A monitor that
        ' failed this tick keeps its counter and its spent flag, and one that answered is
        ' re-armed. Example: PacketLoss1 is 3 and cannotify1 is False; a successful ping sets
        ' Status1 to OK, so here the counter drops to 0 and the flag returns to True. The next
        ' outage then mails again on its second failed tick.
        If Status1.Text = "OK" Or Status1.Text = "NA" Then
            cannotify1 = True
            PacketLoss1 = 0
        End If
        If Status2.Text = "OK" Or Status2.Text = "NA" Then
            cannotify2 = True
            PacketLoss2 = 0
        End If
        If Status3.Text = "OK" Or Status3.Text = "NA" Then
            cannotify3 = True
            PacketLoss3 = 0
        End If
        ' A label reading NA, such as one for an unused monitor, is held at zero with its flag set
        ' on every tick.
        If Status4.Text = "OK" Or Status4.Text = "NA" Then
            cannotify4 = True
            PacketLoss4 = 0
        End If
        If Status5.Text = "OK" Or Status5.Text = "NA" Then
            cannotify5 = True
            PacketLoss5 = 0
        End If
        If Status6.Text = "OK" Or Status6.Text = "NA" Then
            cannotify6 = True
            PacketLoss6 = 0
        End If
        If Status7.Text = "OK" Or Status7.Text = "NA" Then
            cannotify7 = True
            PacketLoss7 = 0
        End If
        If Status8.Text = "OK" Or Status8.Text = "NA" Then
            cannotify8 = True
            PacketLoss8 = 0
        End If
        If Status9.Text = "OK" Or Status9.Text = "NA" Then
            cannotify9 = True
            PacketLoss9 = 0
        End If
        If Status10.Text = "OK" Or Status10.Text = "NA" Then
            cannotify10 = True
            PacketLoss10 = 0
        End If
        If Status11.Text = "OK" Or Status11.Text = "NA" Then
            cannotify11 = True
            PacketLoss11 = 0
        End If
        ' Any other label text, DOWN included, leaves that monitor's counter and notify flag as
        ' they are.
        If Status12.Text = "OK" Or Status12.Text = "NA" Then
            cannotify12 = True
            PacketLoss12 = 0
        End If
        ' The web page step runs on every tick while the box is checked, after the all-clear and
        ' reset steps, and reads the same label texts.
        If WWWEnabled.Checked = True Then
            Dim CopyPath As String
            Dim DestinationFile As String
            Try
                Dim WWWConfig As New IO.StreamReader("WWW.cfg")
                CopyPath = WWWConfig.ReadLine
                DestinationFile = WWWConfig.ReadLine
                WWWConfig.Close()
                Try
                    Dim Result1 As String
                    Dim Result2 As String
                    Dim Result3 As String
                    Dim Result4 As String
                    Dim Result5 As String
                    Dim Result6 As String
                    Dim Result7 As String
                    Dim Result8 As String
                    Dim Result9 As String
                    Dim Result10 As String
                    Dim Result11 As String
                    Dim Result12 As String
                    ' The page shows each label as it reads, except that NA becomes an empty cell.
                    ' OK, DOWN or any other text appears unchanged.
                    Result1 = Status1.Text
                    Result2 = Status2.Text
                    Result3 = Status3.Text
                    Result4 = Status4.Text
                    Result5 = Status5.Text
                    Result6 = Status6.Text
                    Result7 = Status7.Text
                    Result8 = Status8.Text
                    Result9 = Status9.Text
                    Result10 = Status10.Text
                    Result11 = Status11.Text
                    Result12 = Status12.Text
                    If Result1 = "NA" Then
                        Result1 = ""
                    End If
                    If Result2 = "NA" Then
                        Result2 = ""
                    End If
                    If Result3 = "NA" Then
                        Result3 = ""
                    End If
                    If Result4 = "NA" Then
                        Result4 = ""
                    End If
                    If Result5 = "NA" Then
                        Result5 = ""
                    End If
                    If Result6 = "NA" Then
                        Result6 = ""
                    End If
                    If Result7 = "NA" Then
                        Result7 = ""
                    End If
                    If Result8 = "NA" Then
                        Result8 = ""
                    End If
                    If Result9 = "NA" Then
                        Result9 = ""
                    End If
                    If Result10 = "NA" Then
                        Result10 = ""
                    End If
                    If Result11 = "NA" Then
                        Result11 = ""
                    End If
                    If Result12 = "NA" Then
                        Result12 = ""
                    End If
                    Dim objStreamWriter As StreamWriter
                    ' The two config lines are joined with no separator added, so the folder line
                    ' has to end with a path separator. Without one, the folder's last part and
                    ' the file name run together into a single name. A StreamWriter opened on a
                    ' path alone overwrites any existing file, so the page holds only this tick's
                    ' snapshot.
                    objStreamWriter = New StreamWriter(CopyPath & DestinationFile)
                    ' The table always has twelve rows in monitor order, including monitors that
                    ' are not tested. Friendly names and status texts are inserted as they stand.
                    objStreamWriter.WriteLine("<html><head><meta name=""viewport""content=""width=320; initial-scale=1.0; maximum-scale=1.0; user-scalable=0;""><meta content=""text/html; charset=ISO-8859-1""http-equiv=""content-type""> <title>ICM Status</title></head><body><table style = ""text-align: left; background-color: rgb(255, 255, 255); width: 320px;"" border=""0"" cellpadding=""2"" cellspacing=""2""><tbody><tr><td style = ""width: 90%; background-color: rgb(204, 204, 204); text-align: left;""><span style = ""font-weight: bold; text-decoration: underline;"">Website Name</span></td><td style = ""text-align: center; background-color: rgb(204, 204, 204);""><span style=""font-weight: bold; text-decoration: underline;"">Status</span></td></tr><tr><td>" & FriendlyName1.Text & "</td><td style=""text-align: center;"">" & Result1 & "</td></tr><tr><td>" & FriendlyName2.Text & "</td><td style=""text-align: center;"">" & Result2 & "</td></tr><tr><td>" & FriendlyName3.Text & "</td><td style=""text-align: center;"">" & Result3 & "</td></tr><tr><td>" & FriendlyName4.Text & "</td><td style=""text-align: center;"">" & Result4 & "</td></tr><tr><td>" & FriendlyName5.Text & "</td><td style=""text-align: center;"">" & Result5 & "</td></tr><tr><td>" & FriendlyName6.Text & "</td><td style=""text-align: center;"">" & Result6 & "</td></tr><tr><td>" & FriendlyName7.Text & "</td><td style=""text-align: center;"">" & Result7 & "</td></tr><tr><td>" & FriendlyName8.Text & "</td><td style=""text-align: center;"">" & Result8 & "</td></tr><tr><td>" & FriendlyName9.Text & "</td><td style=""text-align: center;"">" & Result9 & "</td></tr><tr><td>" & FriendlyName10.Text & "</td><td style=""text-align: center;"">" & Result10 & "</td></tr><tr><td>" & FriendlyName11.Text & "</td><td style=""text-align: center;"">" & Result11 & "</td></tr><tr><td>" & FriendlyName12.Text & "</td><td style=""text-align: center;"">" & Result12 & "</td></tr></tbody></table></body></html>")
                    ' Close flushes the buffered page to the file. A failure to open or write it
                    ' ends in the Catch below.
                    objStreamWriter.Close()
                Catch
                    MsgBox("Cannot write to destination folder!")
                End Try
            Catch
                MsgBox("No WWW configuration found!  Please configure web server settings")
            End Try
        End If
        ' Cleared last, after the page is written, so the next tick can start a new cycle. Until
        ' then every tick returns at the guard.
        Pinging = False
    End Sub
End Class
