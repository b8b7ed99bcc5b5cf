Public Class Splash
    ''' <summary>
    ''' Runs on every Leave, each time replacing the default Main with a new one.
    ''' </summary>
    Private Sub Splash_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        My.Forms.Main = New Main
        My.Forms.Main.Show()
    End Sub
End Class
