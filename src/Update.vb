Public Class Update
    Private url As String = "http://www.updates.example/success.htm"
    Dim _Utils As New Utils()

    Public Function CheckUpdates() As Boolean

        Try

            Dim uriPage As Uri = New Uri(url)
            Dim HtmlChapter As String
            'Get the page html
            HtmlChapter = _Utils.GetPageAsString(uriPage, "</html>")
            ' The page must contain this build's full version string; if it does not, the update
            ' dialog opens and True is returned. Any failure while fetching or reading is swallowed.
            If Not HtmlChapter.Contains(Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString) Then
                VersionUpdate.ShowDialog()
                Return True
            End If


        Catch ex As Exception
        End Try

    End Function

End Class
