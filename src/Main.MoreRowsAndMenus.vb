Imports System.Net.Mail
Imports System.Threading


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time entry 9 is ticked or unticked. Ticking checks the three fields, then pings
    ''' the address once; unticking resets the display. The handlers for entries 10, 11 and 12
    ''' follow the same steps with their own controls, flag and counter.
    ''' </summary>
    Private Sub Enabled9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Enabled9.CheckedChanged
        ' This is the monitoring that takes place when the record is enabled or disabled

        If Enabled9.Checked = True Then ' This section will only happen is the record select in enabled so the monitoring only occurs on selected records


            ' This must be set True before the checks because they can only set it False. Without
            ' it, a False left by an earlier failed attempt would block an entry that is now
            ' complete.
            cantest9 = True ' Set cantest to true to begin, if the validation below fails then cantest is set to False


            ' Start of our validation - Essentially if there are any fields empty then they get highlighted red and the record gets disabled


            If FriendlyName9.Text = "" Then ' If FriendlyName is empty set the background colour as red

                FriendlyName9.BackColor = Color.Red

                cantest9 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                FriendlyName9.BackColor = Color.White

            End If


            If IPAddress9.Text = "" Then ' If IPAddress is empty set the background colour as red

                IPAddress9.BackColor = Color.Red

                cantest9 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                IPAddress9.BackColor = Color.White

            End If

            ' The email is not used by the ping, but an entry without one is still not tested.
            If Email9.Text = "" Then ' If email is empty set the background colour as red

                Email9.BackColor = Color.Red

                cantest9 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                Email9.BackColor = Color.White

            End If


            ' End of the validation - The code below will only be run if all areas of the record have some infomation stored in it as if the record is not filled out then the ping fails


            If cantest9 = True Then ' Start of the monitoring

                ' Here we try ping the IPAddress of the record and deal with a failed ping below

                Dim ping9 As Boolean

                Try
                    ' This ping runs on the UI thread, so the form stops responding until the host
                    ' replies or the ping times out. It is sent once per change to ticked and is
                    ' not repeated here, so the status reflects that single ping.
                    ping9 = My.Computer.Network.Ping(IPAddress9.Text)

                Catch

                    ' Any exception, such as a malformed address or a name that cannot be
                    ' resolved, is treated as a failed ping. A bad entry therefore shows DOWN and
                    ' adds to the failure count instead of raising an error.
                    ping9 = False

                End Try

                ' Section deals with the status box

                If ping9 = True Then ' Section deals with the connected state 
                    Status9.Text = "OK"

                    Status9.ForeColor = Color.Green
                Else
                    Status9.Text = "DOWN" ' Section deals with the failed state

                    Status9.ForeColor = Color.Red

                    ' One timer is shared by all entries, and any single failure starts it.
                    ' Setting Enabled again while it is already running has no further effect, and
                    ' a later OK result in this handler does not stop it.
                    IconTimer.Enabled = True

                    ' The count only goes up. Unticking or clearing the entry leaves it unchanged,
                    ' so it keeps adding across every tick of the box for the life of the form.
                    PacketLoss9 = PacketLoss9 + 1


                End If


            End If

        Else

            ' Unticking removes any red highlight and shows NA, so the entry looks idle whatever
            ' its last result was.
            FriendlyName9.BackColor = Color.White

            IPAddress9.BackColor = Color.White

            Email9.BackColor = Color.White

            Status9.Text = "NA"

            Status9.ForeColor = Color.Black

            cantest9 = False ' Set cantest to False so the monitoring will not take place

        End If

    End Sub

    ''' <summary>
    ''' Same steps as entry 9, using entry 10's controls, flag and counter.
    ''' </summary>
    Private Sub Enabled10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Enabled10.CheckedChanged
        ' This is the monitoring that takes place when the record is enabled or disabled

        If Enabled10.Checked = True Then ' This section will only happen is the record select in enabled so the monitoring only occurs on selected records


            cantest10 = True ' Set cantest to true to begin, if the validation below fails then cantest is set to False


            ' Start of our validation - Essentially if there are any fields empty then they get highlighted red and the record gets disabled


            If FriendlyName10.Text = "" Then ' If FriendlyName is empty set the background colour as red

                FriendlyName10.BackColor = Color.Red

                cantest10 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                FriendlyName10.BackColor = Color.White

            End If


            If IPAddress10.Text = "" Then ' If IPAddress is empty set the background colour as red

                IPAddress10.BackColor = Color.Red

                cantest10 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                IPAddress10.BackColor = Color.White

            End If

            If Email10.Text = "" Then ' If email is empty set the background colour as red

                Email10.BackColor = Color.Red

                cantest10 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                Email10.BackColor = Color.White

            End If


            ' End of the validation - The code below will only be run if all areas of the record have some infomation stored in it as if the record is not filled out then the ping fails


            If cantest10 = True Then ' Start of the monitoring

                ' Here we try ping the IPAddress of the record and deal with a failed ping below

                Dim ping10 As Boolean

                Try
                    ping10 = My.Computer.Network.Ping(IPAddress10.Text)

                Catch

                    ping10 = False

                End Try

                ' Section deals with the status box

                If ping10 = True Then ' Section deals with the connected state 
                    Status10.Text = "OK"

                    Status10.ForeColor = Color.Green
                Else
                    Status10.Text = "DOWN" ' Section deals with the failed state

                    Status10.ForeColor = Color.Red

                    IconTimer.Enabled = True

                    PacketLoss10 = PacketLoss10 + 1


                End If


            End If

        Else

            FriendlyName10.BackColor = Color.White

            IPAddress10.BackColor = Color.White

            Email10.BackColor = Color.White

            Status10.Text = "NA"

            Status10.ForeColor = Color.Black

            cantest10 = False ' Set cantest to False so the monitoring will not take place

        End If

    End Sub

    ''' <summary>
    ''' Same steps as entry 9, using entry 11's controls, flag and counter.
    ''' </summary>
    Private Sub Enabled11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Enabled11.CheckedChanged
        ' This is the monitoring that takes place when the record is enabled or disabled

        If Enabled11.Checked = True Then ' This section will only happen is the record select in enabled so the monitoring only occurs on selected records


            cantest11 = True ' Set cantest to true to begin, if the validation below fails then cantest is set to False


            ' Start of our validation - Essentially if there are any fields empty then they get highlighted red and the record gets disabled


            If FriendlyName11.Text = "" Then ' If FriendlyName is empty set the background colour as red

                FriendlyName11.BackColor = Color.Red

                cantest11 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                FriendlyName11.BackColor = Color.White

            End If


            If IPAddress11.Text = "" Then ' If IPAddress is empty set the background colour as red

                IPAddress11.BackColor = Color.Red

                cantest11 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                IPAddress11.BackColor = Color.White

            End If

            If Email11.Text = "" Then ' If email is empty set the background colour as red

                Email11.BackColor = Color.Red

                cantest11 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                Email11.BackColor = Color.White

            End If


            ' End of the validation - The code below will only be run if all areas of the record have some infomation stored in it as if the record is not filled out then the ping fails


            If cantest11 = True Then ' Start of the monitoring

                ' Here we try ping the IPAddress of the record and deal with a failed ping below

                Dim ping11 As Boolean

                Try
                    ping11 = My.Computer.Network.Ping(IPAddress11.Text)

                Catch

                    ping11 = False

                End Try

                ' Section deals with the status box

                If ping11 = True Then ' Section deals with the connected state 
                    Status11.Text = "OK"

                    Status11.ForeColor = Color.Green
                Else
                    Status11.Text = "DOWN" ' Section deals with the failed state

                    Status11.ForeColor = Color.Red

                    IconTimer.Enabled = True

                    PacketLoss11 = PacketLoss11 + 1


                End If


            End If

        Else

            FriendlyName11.BackColor = Color.White

            IPAddress11.BackColor = Color.White

            Email11.BackColor = Color.White

            Status11.Text = "NA"

            Status11.ForeColor = Color.Black

            cantest11 = False ' Set cantest to False so the monitoring will not take place

        End If

    End Sub

    ''' <summary>
    ''' Same steps as entry 9, using entry 12's controls, flag and counter.
    ''' </summary>
    Private Sub Enabled12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Enabled12.CheckedChanged
        ' This is the monitoring that takes place when the record is enabled or disabled

        If Enabled12.Checked = True Then ' This section will only happen is the record select in enabled so the monitoring only occurs on selected records


            cantest12 = True ' Set cantest to true to begin, if the validation below fails then cantest is set to False


            ' Start of our validation - Essentially if there are any fields empty then they get highlighted red and the record gets disabled


            If FriendlyName12.Text = "" Then ' If FriendlyName is empty set the background colour as red

                FriendlyName12.BackColor = Color.Red

                cantest12 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                FriendlyName12.BackColor = Color.White

            End If


            If IPAddress12.Text = "" Then ' If IPAddress is empty set the background colour as red

                IPAddress12.BackColor = Color.Red

                cantest12 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                IPAddress12.BackColor = Color.White

            End If

            If Email12.Text = "" Then ' If email is empty set the background colour as red

                Email12.BackColor = Color.Red

                cantest12 = False ' Set cantest to False so the monitoring will not take place

            Else ' Otherwise clear the hightlight

                Email12.BackColor = Color.White

            End If


            ' End of the validation - The code below will only be run if all areas of the record have some infomation stored in it as if the record is not filled out then the ping fails


            If cantest12 = True Then ' Start of the monitoring

                ' Here we try ping the IPAddress of the record and deal with a failed ping below

                Dim ping12 As Boolean

                Try
                    ping12 = My.Computer.Network.Ping(IPAddress12.Text)

                Catch

                    ping12 = False

                End Try

                ' Section deals with the status box

                If ping12 = True Then ' Section deals with the connected state 
                    Status12.Text = "OK"

                    Status12.ForeColor = Color.Green
                Else
                    Status12.Text = "DOWN" ' Section deals with the failed state

                    Status12.ForeColor = Color.Red

                    IconTimer.Enabled = True

                    PacketLoss12 = PacketLoss12 + 1


                End If


            End If

        Else

            FriendlyName12.BackColor = Color.White

            IPAddress12.BackColor = Color.White

            Email12.BackColor = Color.White

            Status12.Text = "NA"

            Status12.ForeColor = Color.Black

            cantest12 = False ' Set cantest to False so the monitoring will not take place

        End If

    End Sub

    ''' <summary>
    ''' Setting Checked to False raises CheckedChanged only when the box was ticked, so an already
    ''' unticked entry gets no event.
    ''' </summary>
    Private Sub Clear4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear4.Click

        FriendlyName4.Text = ""
        IPAddress4.Text = ""
        Email4.Text = ""
        Enabled4.Checked = False

    End Sub

    Private Sub Clear5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear5.Click

        FriendlyName5.Text = ""
        IPAddress5.Text = ""
        Email5.Text = ""
        Enabled5.Checked = False

    End Sub

    Private Sub Clear6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear6.Click

        FriendlyName6.Text = ""
        IPAddress6.Text = ""
        Email6.Text = ""
        Enabled6.Checked = False

    End Sub

    Private Sub Clear7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear7.Click

        FriendlyName7.Text = ""
        IPAddress7.Text = ""
        Email7.Text = ""
        Enabled7.Checked = False

    End Sub



    Private Sub Clear8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear8.Click

        FriendlyName8.Text = ""
        IPAddress8.Text = ""
        Email8.Text = ""
        Enabled8.Checked = False

    End Sub

    Private Sub Clear9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear9.Click

        ' The text is cleared first, then the box is unticked. If the box was ticked, this raises
        ' CheckedChanged, which removes the highlights and shows NA. If it was already unticked,
        ' no event fires and the display is left as it is.
        FriendlyName9.Text = ""
        IPAddress9.Text = ""
        Email9.Text = ""
        Enabled9.Checked = False

    End Sub

    Private Sub Clear10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear10.Click

        FriendlyName10.Text = ""
        IPAddress10.Text = ""
        Email10.Text = ""
        Enabled10.Checked = False

    End Sub

    Private Sub Clear11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear11.Click

        FriendlyName11.Text = ""
        IPAddress11.Text = ""
        Email11.Text = ""
        Enabled11.Checked = False

    End Sub

    Private Sub Clear12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear12.Click

        FriendlyName12.Text = ""
        IPAddress12.Text = ""
        Email12.Text = ""
        Enabled12.Checked = False

    End Sub

    Private Sub WebServerSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebServerSettingsToolStripMenuItem.Click

        ' A new settings form is created on every click, and ShowDialog blocks the main form until
        ' it is closed.
        Dim WSSettings As New WebServerSettings

        WSSettings.ShowDialog()

    End Sub

    Private Sub ViewLogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLogFileToolStripMenuItem.Click
        ' The relative name is resolved against the process's current directory, which is not
        ' necessarily the program folder. The file opens in whatever program Windows associates
        ' with it. If the file is missing, Process.Start throws, and nothing here catches it.
        System.Diagnostics.Process.Start("log.txt")

    End Sub



End Class
