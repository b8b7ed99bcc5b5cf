''' <summary>
''' Progress of TopTen's search: ProgBarMovie counts the three stages of one film, ProgBarAll the
''' ten films.
''' </summary>
Public Class Top10Progress

    Private Sub Top10Progress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ProgressColors As Colors = Colors.Instance()
        ProgressColors.LoadTop10ProgressColors()
    End Sub

End Class
