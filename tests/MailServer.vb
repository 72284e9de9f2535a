''' <summary>
''' A real SMTP server on 127.0.0.1 for one test: Debian's aiosmtpd, which prints each message that
''' it receives. It is started on a free port and stopped by its id.
''' </summary>
Public Class MailServer
    Implements IDisposable

    Public ReadOnly Port As Integer = FreePort()
    Private ReadOnly Output As New Text.StringBuilder
    Private ReadOnly Server As Process

    Public Sub New()
        Server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-u -m aiosmtpd -n -l 127.0.0.1:" & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler Server.OutputDataReceived, Sub(sender, e)
                                                  SyncLock Output
                                                      Output.AppendLine(e.Data)
                                                  End SyncLock
                                              End Sub
        Server.BeginOutputReadLine()
        For tries = 1 To 100
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Shared Function FreePort() As Integer
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
    End Function

    ''' <summary>SMTP.cfg as the SMTP dialog saves it, pointing at this server.</summary>
    Public Sub WriteConfig()
        File.WriteAllLines("SMTP.cfg", {"127.0.0.1", Port.ToString(), "False", "icm@localhost", "secret", "test@localhost"})
    End Sub

    ''' <summary>The messages received so far, each as the server printed it.</summary>
    Public Function Received() As String()
        Threading.Thread.Sleep(500)
        SyncLock Output
            Return Output.ToString().Split({"---------- MESSAGE FOLLOWS ----------"}, StringSplitOptions.None).Skip(1).ToArray()
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        Server.WaitForExit()
    End Sub
End Class
