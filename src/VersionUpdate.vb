''' <summary>
''' Button4 opens the download page through explorer.exe, then closes this form.
''' </summary>
Public Class VersionUpdate

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Shell("explorer.exe http://www.filmsite.example/download.htm")
        Close()
    End Sub
End Class
