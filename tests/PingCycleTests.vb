''' <summary>Jobs 8 to 11 and 18 of JOBS.md: the interval, the ping cycle, the status page, the progress bar and the tray flash.</summary>
Public Class PingCycleTests
    Inherits FormTest

    ''' <summary>Row 1 filled and ticked; its first ping is the one that ticking makes.</summary>
    Private Function StartWithRow(host As String) As Main
        ' The row's three boxes are filled before Enabled1 is ticked, because ticking runs the
        ' field check and the first ping; ticking first would turn the empty boxes red and skip
        ' that ping.
        Dim form = StartMain()
        form.FriendlyName1.Text = "Router"
        form.IPAddress1.Text = host
        form.Email1.Text = "ops@localhost"
        form.Enabled1.Checked = True
        Return form
    End Function

    ''' <summary>
    ''' Counts only log lines for the name Router. The ping made by ticking the box writes no log
    ''' line, so each counted line comes from a failed PingTimer tick.
    ''' </summary>
    Private Shared Function Issues() As Integer
        Return File.ReadAllLines("log.txt").Count(Function(line) line.EndsWith(": Connection issue detected for Router"))
    End Function

    <Fact>
    Public Sub SetRestartsThePingTimerAndTheProgressBar()
        Dim form = StartMain()
        ' The bar is moved off zero first, so that the check that Set puts it back to 0 can fail.
        form.ProgressBar1.Value = 5
        form.Interval.Text = "45"

        ' Entering 45 should give a 45000 ms ping period and a bar maximum of 45, one step for
        ' each second, with both timers running.
        form.SetInterval.PerformClick()

        Assert.Equal(45000, form.PingTimer.Interval)
        Assert.Equal(45, form.ProgressBar1.Maximum)
        Assert.Equal(0, form.ProgressBar1.Value)
        Assert.True(form.PingTimer.Enabled And form.ProgressTimer.Enabled)
    End Sub

    <Fact>
    Public Sub AnIntervalUnder30OrEmptyBecomesThirtySeconds()
        Dim form = StartMain()
        ' Both a value under 30 and an empty box are expected to be replaced by 30 in the box
        ' itself, which gives a 30000 ms period.
        For Each entered In {"10", ""}
            form.Interval.Text = entered

            form.SetInterval.PerformClick()

            Assert.Equal("30", form.Interval.Text)
            Assert.Equal(30000, form.PingTimer.Interval)
        Next
    End Sub

    <Fact>
    Public Sub TheSecondFailureInARowLogsAndMailsTheRowsAddress()
        Using mail As New MailServer
            mail.WriteConfig()
            ' The ping made by ticking the box is the first failure, since down.invalid uses the
            ' reserved .invalid domain and never resolves; the timer tick is then the second
            ' failure in a row, so it alone logs and mails Email1.
            Dim form = StartWithRow("down.invalid")

            ' An empty list means the tick showed no message box, so the mail was sent without
            ' error.
            Assert.Empty(Tick(form.PingTimer))

            Assert.Equal("DOWN", form.Status1.Text)
            Assert.Equal(1, Issues())
            Dim alert = mail.Received().Single()
            Assert.Contains("To: ops@localhost", alert)
            Assert.Contains("Subject: Internet Connection Monitor Notification", alert)
            Assert.Contains("A connection issue has been detected with Router", alert)
        End Using
    End Sub

    <Fact>
    Public Sub OneAlertAnOutageAndOkStartsTheCountAgain()
        Using mail As New MailServer
            mail.WriteConfig()
            ' The row is ticked while its address answers, so that ping counts no failure; the
            ' address is changed afterwards so only the timer's pings fail.
            Dim form = StartWithRow("127.0.0.1")
            form.IPAddress1.Text = "down.invalid"

            ' Failure one is logged but not mailed, failure two mails, and failure three logs
            ' again without a second mail for the same outage.
            Tick(form.PingTimer)
            Assert.Equal(1, Issues())
            Assert.Empty(mail.Received())
            Tick(form.PingTimer)
            Tick(form.PingTimer)
            Assert.Equal(3, Issues())
            Assert.Single(mail.Received())

            form.IPAddress1.Text = "127.0.0.1"
            ' An OK ping starts the count again, so the next failure sends nothing and the one
            ' after it sends the second alert.
            Tick(form.PingTimer)
            Assert.Equal("OK", form.Status1.Text)
            form.IPAddress1.Text = "down.invalid"
            Tick(form.PingTimer)
            Assert.Single(mail.Received())
            Tick(form.PingTimer)
            Assert.Equal(2, mail.Received().Length)
        End Using
    End Sub

    <Fact>
    Public Sub AnAlertWithoutUsableSMTPSettingsSaysSo()
        Dim form = StartWithRow("down.invalid")

        ' With no SMTP.cfg the tick shows two boxes in this order: the missing-configuration
        ' notice, then the send failure.
        Assert.Equal({"No SMTP configuration found.  Please configure SMTP settings.", "Unable to send notification email.  Please check SMTP Settings"}, Tick(form.PingTimer))

        ' A plain login as the user name, which is also the sender's address.
        File.WriteAllLines("SMTP.cfg", {"127.0.0.1", MailServer.FreePort().ToString(), "False", "icm", "secret", "test@localhost"})
        ' Row 2's ticking ping is its first failure, so the next tick is its second in a row and
        ' tries to mail through a port released just before, where nothing answers. Row 1 is at
        ' its third failure and sends nothing, so one box is expected.
        form.FriendlyName2.Text = "Printer"
        form.IPAddress2.Text = "down.invalid"
        form.Email2.Text = "ops@localhost"
        form.Enabled2.Checked = True
        Assert.Equal({"Unable to send notification email.  Please check SMTP Settings"}, Tick(form.PingTimer))
    End Sub

    <Fact>
    Public Sub TheFlashStopsWhenEveryRowReadsOkOrNA()
        Dim form = StartWithRow("down.invalid")
        Tick(form.IconTimer)
        Tick(form.IconTimer)
        ' After two flash ticks the icon shows the red picture again, so the green one seen later
        ' can only come from the flash stopping.
        Assert.Equal(Color.FromArgb(255, 0, 0), Colour(form.TrayIcon.Icon))

        form.IPAddress1.Text = "127.0.0.1"
        ' With row 1 OK and every other row NA, this ping tick is expected to turn IconTimer off
        ' and leave the green icon in place.
        Tick(form.PingTimer)

        Assert.Equal("OK", form.Status1.Text)
        Assert.False(form.IconTimer.Enabled)
        Assert.Equal(Color.FromArgb(0, 128, 0), Colour(form.TrayIcon.Icon))
    End Sub

    <Fact>
    Public Sub TheTrayIconSwapsEveryTick()
        Dim form = StartWithRow("down.invalid")
        ' The down result from ticking starts IconTimer; each 500 ms tick swaps the icon file,
        ' green on the first tick and red on the second.
        Assert.True(form.IconTimer.Enabled)
        Assert.Equal(500, form.IconTimer.Interval)

        Tick(form.IconTimer)
        Assert.Equal(Color.FromArgb(0, 128, 0), Colour(form.TrayIcon.Icon))
        Tick(form.IconTimer)
        Assert.Equal(Color.FromArgb(255, 0, 0), Colour(form.TrayIcon.Icon))
    End Sub

    <Fact>
    Public Sub TheStatusPageListsEveryRowWithNAAsABlankCell()
        Dim www = Directory.CreateDirectory(Path.Combine(Folder, "www")).FullName
        ' The first line holds the folder and the second the page name, which is written into that
        ' folder.
        File.WriteAllLines("WWW.cfg", {www, "\ICM_Status.html"})
        Dim form = StartWithRow("127.0.0.1")
        ' Row 2 has a name but is never ticked, so its NA status is written as an empty cell.
        form.FriendlyName2.Text = "Printer"
        form.WWWEnabled.Checked = True

        Tick(form.PingTimer)

        Dim page = File.ReadAllText(Path.Combine(www, "ICM_Status.html"))
        Assert.Contains("<tr><td>Router</td><td style=""text-align: center;"">OK</td></tr><tr><td>Printer</td><td style=""text-align: center;""></td></tr>", page)
        ' Splitting on <tr> gives one piece more than the number of markers, so 13 table rows are
        ' expected.
        Assert.Equal(13, page.Split({"<tr>"}, StringSplitOptions.None).Length - 1)
    End Sub

    <Fact>
    Public Sub TheProgressBarMovesEverySecondAndStartsAgainAtEachPing()
        Dim form = StartMain()
        Assert.Equal(1000, form.ProgressTimer.Interval)

        ' Each ProgressTimer tick adds one, so two ticks give 2; the ping tick then sets the bar
        ' back to 0.
        Tick(form.ProgressTimer)
        Tick(form.ProgressTimer)
        Assert.Equal(2, form.ProgressBar1.Value)
        Tick(form.PingTimer)
        Assert.Equal(0, form.ProgressBar1.Value)
    End Sub
End Class
