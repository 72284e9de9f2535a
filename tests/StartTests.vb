''' <summary>Jobs 1 to 4 and 22 of JOBS.md: the start, one copy at a time, the licence and the close.</summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub StartRewritesTheLogFillsTheRowsAndShowsThreeRows()
        ' An old log line and a 36-line ICM.cfg, rows Host 1 to Host 12, are written before the
        ' window loads.
        File.WriteAllText("log.txt", "an earlier run" & vbCrLf)
        File.WriteAllLines("ICM.cfg", Enumerable.Range(1, 12).SelectMany(Function(n) {"Host " & n, "127.0.0." & n, "ops" & n & "@localhost"}))

        Dim form = StartMain()

        ' StartsWith on the whole file shows the earlier run's line was replaced, not added to.
        Assert.StartsWith("Program Started ", File.ReadAllText("log.txt"))
        Assert.Equal({"Host 1", "127.0.0.1", "ops1@localhost"}, {form.FriendlyName1.Text, form.IPAddress1.Text, form.Email1.Text})
        Assert.Equal({"Host 12", "127.0.0.12", "ops12@localhost"}, {form.FriendlyName12.Text, form.IPAddress12.Text, form.Email12.Text})
        ' Without a licence the form keeps a 977 by 245 size with the unlock button showing, and
        ' only three rows are visible, although all twelve were filled from the file.
        Assert.Equal(New Size(977, 245), form.Size)
        Assert.True(form.Activation.Visible)
        Assert.Equal("Unlock Full Version!", form.Activation.Text)
        Assert.True(form.Enabled3.Visible)
        Assert.False(form.Enabled4.Visible)
    End Sub

    <Fact>
    Public Sub ACopyStartedWhileTheProgramRunsSaysSoAndCloses()
        ' The README way: Mono's runtime under the program's name, so that each copy is listed so.
        Dim runtime = Path.Combine(Folder, "Internet Connection Monitor")
        File.Copy("/usr/bin/mono-sgen", runtime)
        Dim program = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Internet Connection Monitor.exe")
        ' This test's own process is listed under the test runner's name, so two copies stand for
        ' the one that runs and this one.
        Dim copies = {1, 2}.Select(Function(n) Process.Start(New ProcessStartInfo(runtime, """" & program & """") With {.UseShellExecute = False})).ToArray()
        Try
            For tries = 1 To 100
                ' Waits up to 100 tries of 100 ms, ten seconds in all, for both copies to be
                ' listed.
                If Process.GetProcessesByName("Internet Connection Monitor").Length = 2 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' A process listed after the copies that ends while the message shows, as a short one may.
            Dim passing = Process.Start("/bin/sleep", "60")
            Dim form As Main = Nothing
            Dim errors As New List(Of Exception)
            ' Exceptions raised on the UI thread while the message shows are collected, so the
            ' test can check that none occurred.
            Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) errors.Add(e.Exception)
            AddHandler Application.ThreadException, onError

            ' whileShown ends the sleep process while the message box is still open.
            Dim messages = Answering(Sub() form = StartMain(), whileShown:=Sub()
                                                                               passing.Kill()
                                                                               passing.WaitForExit()
                                                                           End Sub)

            RemoveHandler Application.ThreadException, onError
            Assert.Equal({"Another instance of ICM is already running!"}, messages)
            Assert.Empty(errors)
            ' After the message the new window is expected to close itself and be disposed.
            Assert.True(form.IsDisposed)
        Finally
            ' The copies are killed in Finally, so no program process outlives a failing test.
            For Each copy In copies
                copy.Kill()
                copy.WaitForExit()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub AnyOtherLicenceKeepsTheRowsLocked()
        ' A key that does not match leaves the locked layout: the unlock button shows and row 12
        ' stays hidden.
        File.WriteAllLines("license.file", {"NOT-THE-KEY", "second line"})

        Dim form = StartMain()

        Assert.True(form.Activation.Visible)
        Assert.Equal(New Size(977, 245), form.Size)
        Assert.False(form.FriendlyName12.Visible)
    End Sub

    <Fact>
    Public Sub UnlockSavesTheTypedKeyAndTheNextStartDecides()
        Dim form = StartMain()

        ' The activation window only saves the typed key; whether it unlocks is decided when a new
        ' main window loads license.file.
        Answering(Sub() form.Activation.PerformClick(),
                  Sub(window)
                      Dim activation = DirectCast(window, ActivationWindow)
                      activation.LicenseKey.Text = "WRONG-KEY-1234"
                      activation.SaveLicense.PerformClick()
                  End Sub)

        Assert.Equal({"WRONG-KEY-1234"}, File.ReadAllLines("license.file"))
        Dim restarted = StartMain()
        Assert.True(restarted.Activation.Visible)
        Assert.False(restarted.Enabled4.Visible)
    End Sub

    <Fact>
    Public Sub CloseAddsToTheLog()
        Dim form = StartMain()

        ' Close is expected to add a second line after the start line, not to rewrite the log.
        form.Close()

        Dim log = File.ReadAllLines("log.txt")
        Assert.StartsWith("Program Started ", log(0))
        Assert.StartsWith("Program closed ", log(1))
    End Sub
End Class
