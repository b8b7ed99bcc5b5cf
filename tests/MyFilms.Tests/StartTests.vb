''' <summary>
''' Starting from two movie files and the default Settings.txt, the main window counts both films
''' and takes its look from that file.
''' </summary>
<Collection("World")>
Public Class StartTests
    <Fact>
    Public Sub StartShowsThemedMainWindowWithFilmsFromTheMovieFolder()
        World.Reset()
        World.AddFile("The.Matrix.DVDRip.avi")
        World.AddFile("Heat.avi")
        Dim Window = World.StartMain()
        Assert.Equal("2 Films", Window.LblTotal.Text)
        ' WriteSettings writes "1,2,3" and "45,45,48" as colour lines and Gradient "FALSE", hence
        ' these colours and no gradient.
        Assert.Equal(Color.FromArgb(45, 45, 48).ToArgb, Window.MainPanel.BackColor.ToArgb)
        Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb, Window.ToolStrip1.BackColor.ToArgb)
        Assert.Equal(MyFilms.LinearGradientMode.None, Window.MainPanel.GradientMode)
    End Sub
End Class
