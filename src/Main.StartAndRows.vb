' Manages the main window's twelve monitor rows, each made of a name box, an IP address box, an
' email box, an Enabled check box and a status label. Load does four things: it refuses a second
' running copy, reads license.file to decide whether rows 4 to 12 are shown, refills every row
' from ICM.cfg and starts log.txt afresh. FormClosing then appends to that log. ICM.cfg holds 36
' lines, three per row in row order, so the save handler, the restore handler and Load must keep
' exactly the same order. Checking a row's Enabled box validates its three boxes and pings the
' address once, which sets the status label and that row's PacketLoss counter; EnableAll drives
' those handlers for every row at once, and SetInterval restarts PingTimer and ProgressTimer
' together from one seconds value.
Imports System.IO

Partial Public Class Main
    Inherits Form

    Private Sub SaveConfigFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveConfigFileToolStripMenuItem.Click
        ' Writes 36 lines for rows 1 to 12, each row as name, then IP, then email. The restore
        ' handler and Load read them back in exactly this order, so a field added or moved here
        ' must be added or moved there too. The relative path puts ICM.cfg in the current working
        ' directory, and an existing file there is overwritten rather than appended to.
        Dim Writer As New System.IO.StreamWriter("ICM.cfg")
        Writer.WriteLine(FriendlyName1.Text)
        Writer.WriteLine(IPAddress1.Text)
        Writer.WriteLine(Email1.Text)
        Writer.WriteLine(FriendlyName2.Text)
        Writer.WriteLine(IPAddress2.Text)
        Writer.WriteLine(Email2.Text)
        Writer.WriteLine(FriendlyName3.Text)
        Writer.WriteLine(IPAddress3.Text)
        Writer.WriteLine(Email3.Text)
        Writer.WriteLine(FriendlyName4.Text)
        Writer.WriteLine(IPAddress4.Text)
        Writer.WriteLine(Email4.Text)
        Writer.WriteLine(FriendlyName5.Text)
        Writer.WriteLine(IPAddress5.Text)
        Writer.WriteLine(Email5.Text)
        Writer.WriteLine(FriendlyName6.Text)
        Writer.WriteLine(IPAddress6.Text)
        Writer.WriteLine(Email6.Text)
        Writer.WriteLine(FriendlyName7.Text)
        Writer.WriteLine(IPAddress7.Text)
        Writer.WriteLine(Email7.Text)
        Writer.WriteLine(FriendlyName8.Text)
        Writer.WriteLine(IPAddress8.Text)
        Writer.WriteLine(Email8.Text)
        Writer.WriteLine(FriendlyName9.Text)
        Writer.WriteLine(IPAddress9.Text)
        Writer.WriteLine(Email9.Text)
        Writer.WriteLine(FriendlyName10.Text)
        Writer.WriteLine(IPAddress10.Text)
        Writer.WriteLine(Email10.Text)
        Writer.WriteLine(FriendlyName11.Text)
        Writer.WriteLine(IPAddress11.Text)
        Writer.WriteLine(Email11.Text)
        Writer.WriteLine(FriendlyName12.Text)
        Writer.WriteLine(IPAddress12.Text)
        Writer.WriteLine(Email12.Text)
        ' Close flushes the buffered text to disk; until it runs the file may still be short or
        ' empty.
        Writer.Close()
    End Sub

    Private Sub RestoreConfigurationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RestoreConfigurationToolStripMenuItem.Click
        Try
            ' A missing ICM.cfg makes this constructor throw before any box is changed, so the
            ' catch shows its message and every row keeps the text it already had.
            Dim Reader As New System.IO.StreamReader("ICM.cfg")
            ' Lines are consumed in the order the save handler wrote them. If the file has fewer
            ' than 36 lines, ReadLine returns Nothing for the rest, and those boxes show as empty.
            ' Restoring text neither checks Enabled boxes nor pings, so statuses stay as they
            ' were.
            FriendlyName1.Text = Reader.ReadLine()
            IPAddress1.Text = Reader.ReadLine()
            Email1.Text = Reader.ReadLine()
            FriendlyName2.Text = Reader.ReadLine()
            IPAddress2.Text = Reader.ReadLine()
            Email2.Text = Reader.ReadLine()
            FriendlyName3.Text = Reader.ReadLine()
            IPAddress3.Text = Reader.ReadLine()
            Email3.Text = Reader.ReadLine()
            FriendlyName4.Text = Reader.ReadLine()
            IPAddress4.Text = Reader.ReadLine()
            Email4.Text = Reader.ReadLine()
            FriendlyName5.Text = Reader.ReadLine()
            IPAddress5.Text = Reader.ReadLine()
            Email5.Text = Reader.ReadLine()
            FriendlyName6.Text = Reader.ReadLine()
            IPAddress6.Text = Reader.ReadLine()
            Email6.Text = Reader.ReadLine()
            FriendlyName7.Text = Reader.ReadLine()
            IPAddress7.Text = Reader.ReadLine()
            Email7.Text = Reader.ReadLine()
            FriendlyName8.Text = Reader.ReadLine()
            IPAddress8.Text = Reader.ReadLine()
            Email8.Text = Reader.ReadLine()
            FriendlyName9.Text = Reader.ReadLine()
            IPAddress9.Text = Reader.ReadLine()
            Email9.Text = Reader.ReadLine()
            FriendlyName10.Text = Reader.ReadLine()
            IPAddress10.Text = Reader.ReadLine()
            Email10.Text = Reader.ReadLine()
            FriendlyName11.Text = Reader.ReadLine()
            IPAddress11.Text = Reader.ReadLine()
            Email11.Text = Reader.ReadLine()
            FriendlyName12.Text = Reader.ReadLine()
            IPAddress12.Text = Reader.ReadLine()
            Email12.Text = Reader.ReadLine()
            Reader.Close()
        Catch ex As Exception
            ' Any exception reaches this message, not only a missing file; a read failure partway
            ' through leaves the rows before it already restored.
            MsgBox("No configuration found.  Please save your settings")
        End Try
    End Sub


    ''' <summary>
    ''' The row's three boxes are cleared first and its Enabled box unchecked after; CheckedChanged
    ''' fires only if that box was checked before.
    ''' </summary>
    Private Sub Clear1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Clear1.Click
        FriendlyName1.Text = ""
        IPAddress1.Text = ""
        Email1.Text = ""
        Enabled1.Checked = False
    End Sub

    ''' <summary>
    ''' Unchecking Enabled2 runs the else branch of Enabled2_CheckedChanged, which whitens the boxes
    ''' and sets Status2 to NA. If the box was already unchecked, nothing beyond the cleared text
    ''' happens.
    ''' </summary>
    Private Sub Clear2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Clear2.Click
        FriendlyName2.Text = ""
        IPAddress2.Text = ""
        Email2.Text = ""
        Enabled2.Checked = False
    End Sub

    ''' <summary>
    ''' Runs whenever Enabled2 flips either way, including when EnableAll or Clear2 set it from
    ''' code. Checking it validates the row and pings once; unchecking resets the row's colours and
    ''' status.
    ''' </summary>
    Private Sub Enabled2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enabled2.CheckedChanged
        If Enabled2.Checked Then
            ' cantest2 starts True and stays True only when name, IP and email are all non-empty.
            ' Each empty box is marked red, so all missing fields show at once.
            cantest2 = True
            ' Only an exactly empty string counts as missing; a box holding just spaces passes and
            ' goes on to the ping.
            If FriendlyName2.Text = "" Then
                FriendlyName2.BackColor = Color.Red
                cantest2 = False
            Else
                FriendlyName2.BackColor = Color.White
            End If
            If IPAddress2.Text = "" Then
                IPAddress2.BackColor = Color.Red
                cantest2 = False
            Else
                IPAddress2.BackColor = Color.White
            End If
            If Email2.Text = "" Then
                Email2.BackColor = Color.Red
                cantest2 = False
            Else
                Email2.BackColor = Color.White
            End If
            ' Only a row with all three fields filled is pinged. With any field missing, Status2
            ' keeps whatever it showed before and PacketLoss2 is unchanged.
            If cantest2 Then
                Dim Result2 As Boolean
                Try
                    ' Ping blocks the UI thread until a reply arrives or it times out. Text that
                    ' is not a usable host can make it throw, and the catch turns that into a
                    ' failed result.
                    Result2 = My.Computer.Network.Ping(IPAddress2.Text)
                Catch
                    Result2 = False
                End Try
                ' Example: IPAddress2 holds a host name that cannot be resolved, so Ping throws,
                ' Result2 becomes False, Status2 shows DOWN in red and PacketLoss2 goes from 0 to
                ' 1.
                If Result2 Then
                    Status2.Text = "OK"
                    Status2.ForeColor = Color.Green
                Else
                    Status2.Text = "DOWN"
                    Status2.ForeColor = Color.Red
                    ' Any row's failure switches IconTimer on; none of the handlers here switch it
                    ' off.
                    IconTimer.Enabled = True
                    ' PacketLoss2 counts failed checks for this row and is not reset here, so it
                    ' keeps growing across repeated checks.
                    PacketLoss2 += 1
                End If
            End If
        Else
            ' Unchecking removes any red marks and shows NA, and cantest2 is left False to match
            ' an unchecked row.
            FriendlyName2.BackColor = Color.White
            IPAddress2.BackColor = Color.White
            Email2.BackColor = Color.White
            Status2.Text = "NA"
            Status2.ForeColor = Color.Black
            cantest2 = False
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Enabled2_CheckedChanged, applied to row 3 through cantest3, Status3 and
    ''' PacketLoss3.
    ''' </summary>
    Private Sub Enabled3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enabled3.CheckedChanged
        If Enabled3.Checked Then
            cantest3 = True
            If FriendlyName3.Text = "" Then
                FriendlyName3.BackColor = Color.Red
                cantest3 = False
            Else
                FriendlyName3.BackColor = Color.White
            End If
            If IPAddress3.Text = "" Then
                IPAddress3.BackColor = Color.Red
                cantest3 = False
            Else
                IPAddress3.BackColor = Color.White
            End If
            If Email3.Text = "" Then
                Email3.BackColor = Color.Red
                cantest3 = False
            Else
                Email3.BackColor = Color.White
            End If
            If cantest3 Then
                Dim Result3 As Boolean
                Try
                    ' A throw from Ping, for example on malformed address text, becomes a DOWN
                    ' result below.
                    Result3 = My.Computer.Network.Ping(IPAddress3.Text)
                Catch
                    Result3 = False
                End Try
                If Result3 Then
                    Status3.Text = "OK"
                    Status3.ForeColor = Color.Green
                Else
                    Status3.Text = "DOWN"
                    Status3.ForeColor = Color.Red
                    IconTimer.Enabled = True
                    ' Each failed check adds exactly one to PacketLoss3, whether the ping timed
                    ' out or threw.
                    PacketLoss3 += 1
                End If
            End If
        Else
            ' The three fields are whitened here even if they were never marked red.
            FriendlyName3.BackColor = Color.White
            IPAddress3.BackColor = Color.White
            Email3.BackColor = Color.White
            Status3.Text = "NA"
            Status3.ForeColor = Color.Black
            cantest3 = False
        End If

    End Sub

    ''' <summary>
    ''' Like Clear2, unchecking Enabled3 from code runs Enabled3_CheckedChanged, which resets the
    ''' colours and sets Status3 to NA.
    ''' </summary>
    Private Sub Clear3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Clear3.Click
        FriendlyName3.Text = ""
        IPAddress3.Text = ""
        Email3.Text = ""
        Enabled3.Checked = False
    End Sub

    ''' <summary>
    ''' Each assignment below raises that row's CheckedChanged only when the value actually changes,
    ''' so a row already in the target state is not validated or pinged again.
    ''' </summary>
    Private Sub EnableAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles EnableAll.CheckedChanged
        ' The AllEnabled flag, not EnableAll.Checked, decides whether this clears or sets every
        ' row.
        If AllEnabled = True Then
            Enabled1.Checked = False
            Enabled2.Checked = False
            Enabled3.Checked = False
            Enabled4.Checked = False
            Enabled5.Checked = False
            Enabled6.Checked = False
            Enabled7.Checked = False
            Enabled8.Checked = False
            Enabled9.Checked = False
            Enabled10.Checked = False
            Enabled11.Checked = False
            Enabled12.Checked = False
            ' AllEnabled flips only after all rows are set, so the next click does the opposite,
            ' no matter which row boxes were toggled by hand in between.
            AllEnabled = False
        Else
            ' Checking all rows runs up to twelve pings one after another on the UI thread, and
            ' the window waits until they finish. Example: with rows 2 and 5 already checked, only
            ' the other ten rows raise CheckedChanged.
            Enabled1.Checked = True
            Enabled2.Checked = True
            Enabled3.Checked = True
            Enabled4.Checked = True
            Enabled5.Checked = True
            Enabled6.Checked = True
            Enabled7.Checked = True
            Enabled8.Checked = True
            Enabled9.Checked = True
            Enabled10.Checked = True
            Enabled11.Checked = True
            Enabled12.Checked = True
            AllEnabled = True
        End If

    End Sub

    ''' <summary>
    ''' ProgressBar.Increment stops at Maximum, so the bar stays full until SetInterval resets Value
    ''' to 0.
    ''' </summary>
    Private Sub ProgressTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ProgressTimer.Tick
        ProgressBar1.Increment(1)
    End Sub

    Private Sub SetInterval_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SetInterval.Click
        ' Interval.Text is converted to a number here. Anything under 30 seconds, or text that is
        ' not a number, becomes 30.
        If Not IsNumeric(Interval.Text) OrElse Interval.Text < 30 Then
            Interval.Text = 30
        End If
        ' Example: 45 gives PingTimer.Interval 45000 ms and ProgressBar1.Maximum 45; entering 10
        ' or abc first becomes 30, giving 30000 ms and a maximum of 30.
        PingTimer.Interval = Interval.Text * 1000
        ProgressBar1.Maximum = Interval.Text
        ProgressBar1.Value = 0
        ' Turning both timers off and then on restarts their counts from zero, so the bar and the
        ' ping period begin together even if both were already running.
        ProgressTimer.Enabled = False
        PingTimer.Enabled = False
        ProgressTimer.Enabled = True
        PingTimer.Enabled = True

    End Sub

    Private Sub ViewHelpFileRequiresAdobeReaderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewHelpFileRequiresAdobeReaderToolStripMenuItem.Click
        Try
            ' The relative name is resolved against the working directory and opened by the
            ' program the system associates with that file type; a missing file throws and reaches
            ' the catch.
            Process.Start("Help.pdf")
        Catch ex As Exception
            MsgBox("Help file not found.  Please reinstall the application or contact support.")
        End Try
    End Sub

    Private Sub VisitSupportPageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VisitSupportPageToolStripMenuItem.Click
        ' Opens a fixed web address through the shell, normally in the default browser; no handler
        ' here catches a failure.
        Process.Start("http://www.gallatec.com/contact-us.html")
    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' AppendText creates log.txt if it is absent and writes at its end. Load truncates the
        ' file at each start, so after a normal run it holds this session's start line followed by
        ' this close line.
        Dim writer As TextWriter = File.AppendText("log.txt")
        writer.WriteLine("Program closed " & Date.Now)
        writer.Flush()
        writer.Close()
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Counts running processes whose name equals the fixed string below. One match is allowed,
        ' and the second match ends Load.
        Dim Duplicates As Integer = 0
        For Each RunningProcess As Process In Process.GetProcesses

            If RunningProcess.ProcessName = "Internet Connection Monitor" Then
                Duplicates += 1
                If Duplicates > 1 Then
                    MsgBox("Another instance of ICM is already running!")
                    ' Close is requested from inside Load. Load stops here, so the running copy's
                    ' log.txt is not rewritten, and a process that ended while the message showed
                    ' is not asked its name.
                    Me.Close()
                    Exit Sub
                End If
            End If
        Next

        Try
            ' Only the first line of license.file matters. A missing or unreadable file lands in
            ' the catch, and an empty file gives Nothing from ReadLine; both leave
            ' ProductActivated False.
            Dim myStreamReader As New System.IO.StreamReader("license.file")
            Dim License As String
            License = myStreamReader.ReadLine
            myStreamReader.Close()
            If License = "LICENSE_KEY_PLACEHOLDER" Then
                ProductActivated = True
            Else
                ProductActivated = False
            End If
        Catch
            ProductActivated = False
        End Try

        ' Activation decides the window height and whether rows 4 to 12, with their Clear, Enabled
        ' and Status controls, are shown; rows 1 to 3 are not touched here.
        If ProductActivated Then
            Activation.Visible = False
            Me.Size = New Size(977, 475)
            Clear4.Visible = True
            Clear5.Visible = True
            Clear6.Visible = True
            Clear7.Visible = True
            Clear8.Visible = True
            Clear9.Visible = True
            Clear10.Visible = True
            Clear11.Visible = True
            Clear12.Visible = True
            FriendlyName4.Visible = True
            FriendlyName5.Visible = True
            FriendlyName6.Visible = True
            FriendlyName7.Visible = True
            FriendlyName8.Visible = True
            FriendlyName9.Visible = True
            FriendlyName10.Visible = True
            FriendlyName11.Visible = True
            FriendlyName12.Visible = True
            IPAddress4.Visible = True
            IPAddress5.Visible = True
            IPAddress6.Visible = True
            IPAddress7.Visible = True
            IPAddress8.Visible = True
            IPAddress9.Visible = True
            IPAddress10.Visible = True
            IPAddress11.Visible = True
            IPAddress12.Visible = True
            Email4.Visible = True
            Email5.Visible = True
            Email6.Visible = True
            Email7.Visible = True
            Email8.Visible = True
            Email9.Visible = True
            Email10.Visible = True
            Email11.Visible = True
            Email12.Visible = True
            Enabled4.Visible = True
            Enabled5.Visible = True
            Enabled6.Visible = True
            Enabled7.Visible = True
            Enabled8.Visible = True
            Enabled9.Visible = True
            Enabled10.Visible = True
            Enabled11.Visible = True
            Enabled12.Visible = True
            Status4.Visible = True
            Status5.Visible = True
            Status6.Visible = True
            Status7.Visible = True
            Status8.Visible = True
            Status9.Visible = True
            Status10.Visible = True
            Status11.Visible = True
            Status12.Visible = True
        Else
            Activation.Visible = True
            ' The shorter height goes with only rows 1 to 3 showing, and the Activation button is
            ' made visible.
            Me.Size = New Size(977, 245)
            Clear4.Visible = False
            Clear5.Visible = False
            Clear6.Visible = False
            Clear7.Visible = False
            Clear8.Visible = False
            Clear9.Visible = False
            Clear10.Visible = False
            Clear11.Visible = False
            Clear12.Visible = False
            FriendlyName4.Visible = False
            FriendlyName5.Visible = False
            FriendlyName6.Visible = False
            FriendlyName7.Visible = False
            FriendlyName8.Visible = False
            FriendlyName9.Visible = False
            FriendlyName10.Visible = False
            FriendlyName11.Visible = False
            FriendlyName12.Visible = False
            IPAddress4.Visible = False
            IPAddress5.Visible = False
            IPAddress6.Visible = False
            IPAddress7.Visible = False
            IPAddress8.Visible = False
            IPAddress9.Visible = False
            IPAddress10.Visible = False
            IPAddress11.Visible = False
            IPAddress12.Visible = False
            Email4.Visible = False
            Email5.Visible = False
            Email6.Visible = False
            Email7.Visible = False
            Email8.Visible = False
            Email9.Visible = False
            Email10.Visible = False
            Email11.Visible = False
            Email12.Visible = False
            Enabled4.Visible = False
            Enabled5.Visible = False
            Enabled6.Visible = False
            Enabled7.Visible = False
            Enabled8.Visible = False
            Enabled9.Visible = False
            Enabled10.Visible = False
            Enabled11.Visible = False
            Enabled12.Visible = False
            Status4.Visible = False
            Status5.Visible = False
            Status6.Visible = False
            Status7.Visible = False
            Status8.Visible = False
            Status9.Visible = False
            Status10.Visible = False
            Status11.Visible = False
            Status12.Visible = False
        End If

        Try
            ' Same 36-line read as the restore menu, but a missing or bad file is ignored without
            ' a message, so a first start shows empty rows. Hidden rows 4 to 12 are still filled.
            ' No Enabled box is checked here, so no ping runs.
            Dim Reader As New System.IO.StreamReader("ICM.cfg")
            FriendlyName1.Text = Reader.ReadLine()
            IPAddress1.Text = Reader.ReadLine()
            Email1.Text = Reader.ReadLine()
            FriendlyName2.Text = Reader.ReadLine()
            IPAddress2.Text = Reader.ReadLine()
            Email2.Text = Reader.ReadLine()
            FriendlyName3.Text = Reader.ReadLine()
            IPAddress3.Text = Reader.ReadLine()
            Email3.Text = Reader.ReadLine()
            FriendlyName4.Text = Reader.ReadLine()
            IPAddress4.Text = Reader.ReadLine()
            Email4.Text = Reader.ReadLine()
            FriendlyName5.Text = Reader.ReadLine()
            IPAddress5.Text = Reader.ReadLine()
            Email5.Text = Reader.ReadLine()
            FriendlyName6.Text = Reader.ReadLine()
            IPAddress6.Text = Reader.ReadLine()
            Email6.Text = Reader.ReadLine()
            FriendlyName7.Text = Reader.ReadLine()
            IPAddress7.Text = Reader.ReadLine()
            Email7.Text = Reader.ReadLine()
            FriendlyName8.Text = Reader.ReadLine()
            IPAddress8.Text = Reader.ReadLine()
            Email8.Text = Reader.ReadLine()
            FriendlyName9.Text = Reader.ReadLine()
            IPAddress9.Text = Reader.ReadLine()
            Email9.Text = Reader.ReadLine()
            FriendlyName10.Text = Reader.ReadLine()
            IPAddress10.Text = Reader.ReadLine()
            Email10.Text = Reader.ReadLine()
            FriendlyName11.Text = Reader.ReadLine()
            IPAddress11.Text = Reader.ReadLine()
            Email11.Text = Reader.ReadLine()
            FriendlyName12.Text = Reader.ReadLine()
            IPAddress12.Text = Reader.ReadLine()
            Email12.Text = Reader.ReadLine()
            Reader.Close()
        Catch
        End Try

        ' StreamWriter without append truncates log.txt, so each start throws away the earlier
        ' run's entries before writing this start line.
        Dim Writer As New System.IO.StreamWriter("log.txt")
        Writer.WriteLine("Program Started " & Date.Now)
        Writer.Close()
    End Sub

    Private Sub Activation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Activation.Click
        ' The local variable shadows the Activation button field inside this method. ShowDialog
        ' blocks this window until the activation window closes.
        Dim Activation As New ActivationWindow
        Activation.ShowDialog()
    End Sub

    ''' <summary>
    ''' Row 4 version of the Enabled2 handler. Rows 4 to 12 are hidden without activation, but this
    ''' still runs when Enabled4 is set from code, as EnableAll does.
    ''' </summary>
    Private Sub Enabled4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enabled4.CheckedChanged
        If Enabled4.Checked Then
            cantest4 = True
            If FriendlyName4.Text = "" Then
                FriendlyName4.BackColor = Color.Red
                cantest4 = False
            Else
                FriendlyName4.BackColor = Color.White
            End If
            If IPAddress4.Text = "" Then
                IPAddress4.BackColor = Color.Red
                cantest4 = False
            Else
                IPAddress4.BackColor = Color.White
            End If
            If Email4.Text = "" Then
                Email4.BackColor = Color.Red
                cantest4 = False
            Else
                Email4.BackColor = Color.White
            End If
            If cantest4 Then
                Dim Result4 As Boolean
                Try
                    ' A host that cannot be reached or parsed ends up as DOWN either way, through
                    ' a False return or through the catch.
                    Result4 = My.Computer.Network.Ping(IPAddress4.Text)
                Catch
                    Result4 = False
                End Try
                If Result4 Then
                    Status4.Text = "OK"
                    Status4.ForeColor = Color.Green
                Else
                    Status4.Text = "DOWN"
                    Status4.ForeColor = Color.Red
                    IconTimer.Enabled = True
                    ' PacketLoss4 grows by one per failed check and is not cleared by unchecking
                    ' the row.
                    PacketLoss4 += 1
                End If
            End If
        Else
            FriendlyName4.BackColor = Color.White
            IPAddress4.BackColor = Color.White
            Email4.BackColor = Color.White
            Status4.Text = "NA"
            Status4.ForeColor = Color.Black
            cantest4 = False
        End If
    End Sub

    ''' <summary>
    ''' Row 5 copy of the same validate-then-ping steps, using cantest5, Status5 and PacketLoss5.
    ''' </summary>
    Private Sub Enabled5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enabled5.CheckedChanged
        If Enabled5.Checked Then
            cantest5 = True
            If FriendlyName5.Text = "" Then
                FriendlyName5.BackColor = Color.Red
                cantest5 = False
            Else
                FriendlyName5.BackColor = Color.White
            End If
            If IPAddress5.Text = "" Then
                IPAddress5.BackColor = Color.Red
                cantest5 = False
            Else
                IPAddress5.BackColor = Color.White
            End If
            If Email5.Text = "" Then
                Email5.BackColor = Color.Red
                cantest5 = False
            Else
                Email5.BackColor = Color.White
            End If
            ' cantest5 is True here only when none of the three checks above cleared it.
            If cantest5 Then
                Dim Result5 As Boolean
                Try
                    Result5 = My.Computer.Network.Ping(IPAddress5.Text)
                Catch
                    Result5 = False
                End Try
                If Result5 Then
                    Status5.Text = "OK"
                    Status5.ForeColor = Color.Green
                Else
                    Status5.Text = "DOWN"
                    Status5.ForeColor = Color.Red
                    IconTimer.Enabled = True
                    ' As in the other rows, a failure also turns IconTimer on.
                    PacketLoss5 += 1
                End If
            End If
        Else
            FriendlyName5.BackColor = Color.White
            IPAddress5.BackColor = Color.White
            Email5.BackColor = Color.White
            Status5.Text = "NA"
            Status5.ForeColor = Color.Black
            cantest5 = False
        End If
    End Sub

    ''' <summary>
    ''' Row 6 copy of the same handler; the red marking shows every empty field at once, not just
    ''' the first.
    ''' </summary>
    Private Sub Enabled6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enabled6.CheckedChanged
        If Enabled6.Checked Then
            cantest6 = True
            If FriendlyName6.Text = "" Then
                FriendlyName6.BackColor = Color.Red
                cantest6 = False
            Else
                FriendlyName6.BackColor = Color.White
            End If
            If IPAddress6.Text = "" Then
                IPAddress6.BackColor = Color.Red
                cantest6 = False
            Else
                IPAddress6.BackColor = Color.White
            End If
            If Email6.Text = "" Then
                Email6.BackColor = Color.Red
                cantest6 = False
            Else
                Email6.BackColor = Color.White
            End If
            ' With a field missing the ping is skipped entirely, so Status6 keeps its earlier
            ' text.
            If cantest6 Then
                Dim Result6 As Boolean
                Try
                    Result6 = My.Computer.Network.Ping(IPAddress6.Text)
                Catch
                    Result6 = False
                End Try
                If Result6 Then
                    Status6.Text = "OK"
                    Status6.ForeColor = Color.Green
                Else
                    Status6.Text = "DOWN"
                    Status6.ForeColor = Color.Red
                    IconTimer.Enabled = True
                    ' PacketLoss6 counts failed checks only; a successful ping leaves it as it is.
                    PacketLoss6 += 1
                End If
            End If
        Else
            FriendlyName6.BackColor = Color.White
            IPAddress6.BackColor = Color.White
            Email6.BackColor = Color.White
            Status6.Text = "NA"
            Status6.ForeColor = Color.Black
            cantest6 = False
        End If
    End Sub

    ''' <summary>
    ''' Row 7 copy of the same handler, using cantest7, Status7 and PacketLoss7.
    ''' </summary>
    Private Sub Enabled7_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enabled7.CheckedChanged
        If Enabled7.Checked Then
            cantest7 = True
            If FriendlyName7.Text = "" Then
                FriendlyName7.BackColor = Color.Red
                cantest7 = False
            Else
                FriendlyName7.BackColor = Color.White
            End If
            If IPAddress7.Text = "" Then
                IPAddress7.BackColor = Color.Red
                cantest7 = False
            Else
                IPAddress7.BackColor = Color.White
            End If
            If Email7.Text = "" Then
                Email7.BackColor = Color.Red
                cantest7 = False
            Else
                Email7.BackColor = Color.White
            End If
            If cantest7 Then
                Dim Result7 As Boolean
                Try
                    ' The call waits for a reply or a timeout, holding the UI thread for that
                    ' long.
                    Result7 = My.Computer.Network.Ping(IPAddress7.Text)
                Catch
                    Result7 = False
                End Try
                If Result7 Then
                    Status7.Text = "OK"
                    Status7.ForeColor = Color.Green
                Else
                    Status7.Text = "DOWN"
                    Status7.ForeColor = Color.Red
                    IconTimer.Enabled = True
                    ' IconTimer is turned on again even if an earlier row already turned it on.
                    PacketLoss7 += 1
                End If
            End If
        Else
            FriendlyName7.BackColor = Color.White
            IPAddress7.BackColor = Color.White
            Email7.BackColor = Color.White
            Status7.Text = "NA"
            Status7.ForeColor = Color.Black
            cantest7 = False
        End If
    End Sub

    ''' <summary>
    ''' Row 8 copy of the same handler; as with the others, it fires only when Enabled8 actually
    ''' changes state.
    ''' </summary>
    Private Sub Enabled8_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enabled8.CheckedChanged
        If Enabled8.Checked Then
            cantest8 = True
            If FriendlyName8.Text = "" Then
                FriendlyName8.BackColor = Color.Red
                cantest8 = False
            Else
                FriendlyName8.BackColor = Color.White
            End If
            If IPAddress8.Text = "" Then
                IPAddress8.BackColor = Color.Red
                cantest8 = False
            Else
                IPAddress8.BackColor = Color.White
            End If
            If Email8.Text = "" Then
                Email8.BackColor = Color.Red
                cantest8 = False
            Else
                Email8.BackColor = Color.White
            End If
            ' Example: a name and an IP but an empty Email8 turns Email8 red, leaves cantest8
            ' False and skips the ping.
            If cantest8 Then
                Dim Result8 As Boolean
                Try
                    Result8 = My.Computer.Network.Ping(IPAddress8.Text)
                Catch
                    Result8 = False
                End Try
                If Result8 Then
                    Status8.Text = "OK"
                    Status8.ForeColor = Color.Green
                Else
                    Status8.Text = "DOWN"
                    Status8.ForeColor = Color.Red
                    IconTimer.Enabled = True
                    PacketLoss8 += 1
                End If
            End If
        Else
            ' Unchecking resets the colours and status but leaves PacketLoss8 untouched.
            FriendlyName8.BackColor = Color.White
            IPAddress8.BackColor = Color.White
            Email8.BackColor = Color.White
            Status8.Text = "NA"
            Status8.ForeColor = Color.Black
            cantest8 = False
        End If
    End Sub


End Class
