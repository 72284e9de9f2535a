Public Class ActivationWindow

    Private Sub SaveLicense_Click(sender As Object, e As EventArgs) Handles SaveLicense.Click
        ' The key is not checked here. Main_Load compares the first line of license.file at the
        ' next start.
        Dim LicenseOut As New IO.StreamWriter("license.file")
        LicenseOut.WriteLine(LicenseKey.Text)
        LicenseOut.Close()
        Me.Close()
    End Sub
End Class
