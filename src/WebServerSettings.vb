Imports System.IO

Public Class WebServerSettings

    Private Sub BrowseWWW_Click(sender As Object, e As EventArgs) Handles BrowseWWW.Click
        If FolderBrowser.ShowDialog() = DialogResult.OK Then WWWFolder.Text = FolderBrowser.SelectedPath
    End Sub

    Private Sub SaveWWWSettings_Click(sender As Object, e As EventArgs) Handles SaveWWWSettings.Click
        Dim WWWOut As New StreamWriter("WWW.cfg")
        If IndexButton.Checked = True Then
            WWWOut.WriteLine(WWWFolder.Text)
            ' The load handler compares against these exact strings, leading backslash included.
            WWWOut.WriteLine("\index.html")
        End If
        ' If neither button is checked, nothing is written and the file ends up empty.
        If ICMButton.Checked = True Then
            WWWOut.WriteLine(WWWFolder.Text)
            WWWOut.WriteLine("\ICM_Status.html")
        End If
        ' Closing flushes the two lines to disk before the form goes away.
        WWWOut.Close()
        Me.Close()
    End Sub

    Private Sub WebServerSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim WWWIn As New StreamReader("WWW.cfg")

            ' On an empty file ReadLine returns Nothing, which leaves the folder box blank.
            WWWFolder.Text = WWWIn.ReadLine()

            Dim WebPageFile As String = WWWIn.ReadLine()
            ' If neither matches, the designer default of index.html stays checked.
            If WebPageFile = "\index.html" Then IndexButton.Checked = True
            If WebPageFile = "\ICM_Status.html" Then ICMButton.Checked = True

            WWWIn.Close()
        Catch
            MsgBox("No configuration detected.  Please choose the location of the Web Server folder and click on the Save Settings button")
        End Try

    End Sub
End Class
