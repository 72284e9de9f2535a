''' <summary>Jobs 5 to 7, 12 to 14 and 17 of JOBS.md: the rows, the File menu and the tray.</summary>
Public Class RowTests
    Inherits FormTest

    ''' <summary>
    ''' Fills one row's three boxes without ticking it, so nothing is pinged until the caller ticks
    ''' the row.
    ''' </summary>
    Private Shared Sub Fill(name As TextBox, address As TextBox, email As TextBox, host As String)
        name.Text = "Router"
        address.Text = host
        email.Text = "ops@localhost"
    End Sub

    <Fact>
    Public Sub EnablingAFullRowPingsItOnce()
        Dim form = StartMain()
        Fill(form.FriendlyName1, form.IPAddress1, form.Email1, "127.0.0.1")

        form.Enabled1.Checked = True

        Assert.Equal("OK", form.Status1.Text)
        Assert.Equal(Color.Green, form.Status1.ForeColor)
        Assert.False(form.IconTimer.Enabled)
    End Sub

    <Fact>
    Public Sub AnEmptyFieldTurnsRedAndIsNotPinged()
        Dim form = StartMain()
        form.FriendlyName2.Text = "Router"
        form.IPAddress2.Text = "down.invalid"

        ' Email2 is left empty, so only that box turns red and the ping is skipped; the status
        ' keeps NA and the flash stays off, although down.invalid would fail.
        form.Enabled2.Checked = True

        Assert.Equal({Color.White, Color.White, Color.Red}, {form.FriendlyName2.BackColor, form.IPAddress2.BackColor, form.Email2.BackColor})
        Assert.Equal("NA", form.Status2.Text)
        Assert.False(form.IconTimer.Enabled)
    End Sub

    <Fact>
    Public Sub ADownRowFlashesTheTrayAndUntickingShowsNA()
        Dim form = StartMain()
        form.IPAddress12.Text = "down.invalid"
        form.Email12.Text = "ops@localhost"
        ' The first tick has no name, so it only marks FriendlyName12 red. Unticking and ticking
        ' again runs the check once more on the now full row, because each toggle checks and pings
        ' once.
        form.Enabled12.Checked = True
        Assert.Equal(Color.Red, form.FriendlyName12.BackColor)
        form.Enabled12.Checked = False
        form.FriendlyName12.Text = "Router"

        form.Enabled12.Checked = True

        Assert.Equal("DOWN", form.Status12.Text)
        Assert.Equal(Color.Red, form.Status12.ForeColor)
        Assert.True(form.IconTimer.Enabled)
        ' Unticking sets the status back to a black NA.
        form.Enabled12.Checked = False
        Assert.Equal("NA", form.Status12.Text)
        Assert.Equal(Color.Black, form.Status12.ForeColor)
    End Sub

    <Fact>
    Public Sub AllTicksEveryRowThenUnticksEveryRow()
        Dim form = StartMain()
        Dim boxes = {form.Enabled1, form.Enabled2, form.Enabled3, form.Enabled4, form.Enabled5, form.Enabled6, form.Enabled7, form.Enabled8, form.Enabled9, form.Enabled10, form.Enabled11, form.Enabled12}

        ' EnableAll is flipped rather than set, so the test holds whatever its starting state;
        ' each flip should give all twelve row boxes that same state.
        form.EnableAll.Checked = Not form.EnableAll.Checked
        Assert.All(boxes, Sub(box) Assert.True(box.Checked))
        form.EnableAll.Checked = Not form.EnableAll.Checked
        Assert.All(boxes, Sub(box) Assert.False(box.Checked))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheRowAndUnticksIt()
        Dim form = StartMain()
        Fill(form.FriendlyName3, form.IPAddress3, form.Email3, "127.0.0.1")
        form.Enabled3.Checked = True

        ' Clear on a ticked row should empty its three boxes and untick it, which shows NA.
        form.Clear3.PerformClick()

        Assert.Equal({"", "", ""}, {form.FriendlyName3.Text, form.IPAddress3.Text, form.Email3.Text})
        Assert.False(form.Enabled3.Checked)
        Assert.Equal("NA", form.Status3.Text)
    End Sub

    <Fact>
    Public Sub SaveConfigurationWritesEveryRowAndRestoreReadsItBack()
        Dim form = StartMain()
        Fill(form.FriendlyName1, form.IPAddress1, form.Email1, "127.0.0.1")
        Fill(form.FriendlyName12, form.IPAddress12, form.Email12, "down.invalid")

        form.SaveConfigFileToolStripMenuItem.PerformClick()

        Dim lines = File.ReadAllLines("ICM.cfg")
        Assert.Equal(36, lines.Length)
        Assert.Equal({"Router", "127.0.0.1", "ops@localhost", ""}, lines.Take(4))
        Assert.Equal({"Router", "down.invalid", "ops@localhost"}, lines.Skip(33))
        ' Row 1 is cleared before the restore, so its address can only come back from ICM.cfg.
        form.Clear1.PerformClick()
        form.RestoreConfigurationToolStripMenuItem.PerformClick()
        Assert.Equal("127.0.0.1", form.IPAddress1.Text)
    End Sub

    <Fact>
    Public Sub RestoreWithoutAConfigurationSaysSo()
        Dim form = StartMain()

        ' The fresh folder holds no ICM.cfg, so the restore shows exactly one message box.
        Dim messages = Answering(Sub() form.RestoreConfigurationToolStripMenuItem.PerformClick())

        Assert.Equal({"No configuration found.  Please save your settings"}, messages)
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        Dim form As New Main
        ' As in the program, the window runs in Application.Run, on a thread of its own here, so
        ' that the end of that run is all that Application.Exit ends.
        AddHandler form.Shown, Sub() form.ExitToolStripMenuItem.PerformClick()
        Dim own As New Threading.Thread(Sub() Application.Run(form))
        own.Start()

        ' Join waits up to ten seconds for Application.Run to end. The form should then be
        ' disposed, with a close line last in the log.
        Assert.True(own.Join(10000))
        Assert.True(form.IsDisposed)
        Assert.StartsWith("Program closed ", File.ReadAllLines("log.txt").Last())
    End Sub

    <Fact>
    Public Sub MinimizeHidesTheWindowAndTheTrayIconShowsIt()
        Dim form = StartMain()

        form.MinimizeToSystemTrayToolStripMenuItem.PerformClick()
        Assert.False(form.Visible)
        ' The protected OnMouseClick raises MouseClick as a real left click would, which runs
        ' TrayIcon_MouseClick and shows the window again.
        GetType(NotifyIcon).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.TrayIcon, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Assert.True(form.Visible)
    End Sub
End Class
