' Handles the form's menu commands and tray icon, and checks one monitored host when its Enabled
' box is ticked. Ticking first checks the name, address and email fields. If all three are filled
' in, it pings the address. A failed ping marks the host DOWN, adds one to PacketLoss1 and starts
' IconTimer, whose ticks swap the tray icon between two files so that it flashes. Hiding the form
' leaves the tray icon as the way to show it again.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub ConfigureEmailSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigureEmailSettingsToolStripMenuItem.Click
        ' The SMTP dialog is shown modally, so Dispose runs only after the user closes it.
        Dim EmailSettings As New SMTP
        EmailSettings.ShowDialog()
        EmailSettings.Dispose()

    End Sub

    Private Sub MinimizeToSystemTrayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinimizeToSystemTrayToolStripMenuItem.Click
        ' Hiding the form keeps the application running, and a click on the tray icon makes it
        ' visible again.
        Me.Visible = False

    End Sub

    Private Sub TrayIcon_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseClick
        Me.Visible = True

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        System.Windows.Forms.Application.Exit()

    End Sub

    Private Sub Enabled1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enabled1.CheckedChanged
        If Enabled1.Checked = True Then
            ' cantest1 starts true and any empty field clears it, so all three fields get marked
            ' red or white before the ping decision is made.
            cantest1 = True
            If FriendlyName1.Text = "" Then
                FriendlyName1.BackColor = Color.Red
                cantest1 = False
            Else
                FriendlyName1.BackColor = Color.White
            End If
            If IPAddress1.Text = "" Then
                IPAddress1.BackColor = Color.Red
                cantest1 = False
            Else
                IPAddress1.BackColor = Color.White
            End If
            If Email1.Text = "" Then
                Email1.BackColor = Color.Red
                cantest1 = False
            Else
                Email1.BackColor = Color.White
            End If
            If cantest1 = True Then

                Dim PingOK As Boolean
                Try
                    ' A ping that throws is treated the same as a ping with no reply, so both show
                    ' DOWN.
                    PingOK = My.Computer.Network.Ping(IPAddress1.Text)
                Catch ex As Exception
                    PingOK = False

                End Try
                If PingOK = True Then
                    Status1.Text = "OK"
                    Status1.ForeColor = Color.Green
                Else
                    Status1.Text = "DOWN"
                    Status1.ForeColor = Color.Red
                    ' Starting the timer begins the icon flashing, and a later successful ping
                    ' here does not reset PacketLoss1.
                    IconTimer.Enabled = True
                    PacketLoss1 = PacketLoss1 + 1

                End If
            End If

        Else
            ' Unticking clears any red marks and sets the status to NA, so no stale result stays
            ' on screen.
            FriendlyName1.BackColor = Color.White
            IPAddress1.BackColor = Color.White
            Email1.BackColor = Color.White
            Status1.Text = "NA"
            Status1.ForeColor = Color.Black
            cantest1 = False
        End If
    End Sub

    Private Sub IconTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IconTimer.Tick
        ' Each tick loads the icon by file name from the current folder, and it throws if the file
        ' is missing. The icon that it replaces is disposed.
        Dim OldIcon As Icon = TrayIcon.Icon
        ' IconIsOn records which icon is showing, so successive ticks alternate between Icon2.ico
        ' and Icon.ico.
        If IconIsOn = True Then
            TrayIcon.Icon = New Icon("Icon2.ico")
            IconIsOn = False
        Else
            TrayIcon.Icon = New Icon("Icon.ico")
            IconIsOn = True
        End If
        OldIcon.Dispose()

    End Sub
End Class
