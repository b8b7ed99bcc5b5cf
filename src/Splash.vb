Public Class Splash
    ''' <summary>
    ''' Runs on every Leave, each time replacing the default Main with a new one: the default
    ''' form takes only Nothing, and the next read creates the new one.
    ''' </summary>
    Private Sub Splash_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        My.Forms.Main = Nothing
        My.Forms.Main.Show()
    End Sub
End Class
