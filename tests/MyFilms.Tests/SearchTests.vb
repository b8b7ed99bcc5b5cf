''' <summary>
''' The search dialog: ButSearch opens SearchMovie, which lists the films that match.
''' </summary>
<Collection("World")>
Public Class SearchTests
    ''' <summary>
    ''' Heat costs $67,436,818 and runs 170 minutes, and Ronin costs $41,610,884 and runs 122. So
    ''' only Heat passes "&gt;= 50000000" and only Ronin passes "&lt;= 150".
    ''' </summary>
    <Theory>
    <InlineData("Movie", "ron", ">=", "Ronin")>
    <InlineData("Director", "mann", ">=", "Heat")>
    <InlineData("Cast", "de niro", ">=", "Heat|Ronin")>
    <InlineData("BoxOffice", "50000000", ">=", "Heat")>
    <InlineData("Time", "150", "<=", "Ronin")>
    <InlineData("Critics", "B", ">=", "Heat")>
    <InlineData("Users", "C", "<=", "Ronin")>
    Public Sub SearchListsTheFilmsThatMatchEachCriterion(ByVal Criterion As String, ByVal Value As String, ByVal Compare As String, ByVal Expected As String)
        World.Reset()
        ' Cast keeps one actor per line, and the lowercase "de niro" is expected to match both
        ' films.
        Catalogue.Save("MyFilms.db",
            Catalogue.Film("Heat", "Director", "Michael Mann", "Cast", "Al Pacino - Vincent" & vbNewLine & "Robert De Niro - Neil", "BoxOffice", "$67,436,818", "Time", "170", "Critics", "a", "Users", "b", "Auto", "FALSE"),
            Catalogue.Film("Ronin", "Director", "John Frankenheimer", "Cast", "Robert De Niro - Sam", "BoxOffice", "$41,610,884", "Time", "122", "Critics", "c", "Users", "c", "Auto", "FALSE"))
        Dim Window = World.StartMain()
        OnDialog(Sub()
                     Dim Search = MyFilms.My.MyProject.Forms.SearchMovie
                     Select Case Criterion
                         Case "Movie" : Search.RadMovie.Checked = True : Search.TxtMovieName.Text = Value
                         Case "Director" : Search.RadDirector.Checked = True : Search.TxtDirector.Text = Value
                         Case "Cast" : Search.RadCast.Checked = True : Search.TxtCast.Text = Value
                         Case "BoxOffice" : Search.RadBoxOffice.Checked = True : Search.TxtBoxOffice.Text = Value
                         Case "Time" : Search.RadTime.Checked = True : Search.TxtTime.Text = Value
                         Case "Critics" : Search.RadCritics.Checked = True : Search.CmbCritics.Text = Value
                         Case "Users" : Search.RadUsers.Checked = True : Search.CmbUsers.Text = Value
                     End Select
                     ' Any other Compare selects RadUsBigger.
                     If Compare = "<=" Then Search.RadUsLower.Checked = True Else Search.RadUsBigger.Checked = True
                     Search.ButSearch.PerformClick()
                 End Sub)
        Window.ButSearch.PerformClick()
        ' The names are sorted, so the tree's order does not matter: "Heat|Ronin".
        Assert.Equal(Expected, String.Join("|", Window.FilmView.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(t) t)))
        ' Splitting "Heat|Ronin" gives 2, so the label must read "2 Films".
        Assert.Equal(Expected.Split("|"c).Length & " Films", Window.LblTotal.Text)
    End Sub
End Class
