''' <summary>
''' The main window's lists and details, through Main and the classes it calls.
''' </summary>
<Collection("World")>
Public Class ListTests
    ''' <summary>
    ''' Sorted child texts, so comparisons do not depend on the order in which the tree was filled.
    ''' </summary>
    Private Shared Function Children(ByVal Node As TreeNode) As String()
        Return Node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(t) t).ToArray
    End Function

    ''' <summary>
    ''' Alien's second part lies in a second movie folder, and the cut words end with a comma.
    ''' </summary>
    <Fact>
    Public Sub ViewAllListsCutNamesSecondPartsSubtitlesRenamedAndManualFilms()
        ' Settings name two movie folders, and the cut words end with a comma. Alien's CD2 is
        ' moved into the second folder, Heat's file carries a year and a cut word, Renamed.txt
        ' turns Heat into Heat 1995, and Home Video exists only in the catalogue.
        World.Reset()
        Dim Other As String = Path.Combine(World.Home, "OtherMovies")
        World.WriteSettings(World.Movies & "," & Other, WordsToCut:="dvdrip,xvid,cd1,cd2,")
        Dim Matrix = World.AddFile("The.Matrix.DVDRip.XviD.avi")
        Dim MatrixSubs = World.AddFile("The.Matrix.srt")
        Dim Cd1 = World.AddFile(Path.Combine("Alien", "Alien.CD1.avi"))
        Directory.CreateDirectory(Other)
        Dim Cd2 = Path.Combine(Other, "Alien.CD2.avi")
        File.Move(World.AddFile("Alien.CD2.avi"), Cd2)
        Dim Subs1 = World.AddFile(Path.Combine("Alien", "Alien.CD1.srt"))
        Dim Subs2 = World.AddFile(Path.Combine("Alien", "Alien.CD2.srt"))
        World.AddFile("heat [2002] xvid.avi")
        File.WriteAllText(Path.Combine(World.Home, "Renamed.txt"), "Heat|Heat 1995" & vbCrLf)
        Catalogue.Save("MyFilms.db", Catalogue.Film("Home Video", "FilmPath", "/videos/home.avi", "Auto", "FALSE"))

        Dim Window = World.StartMain()

        ' Four films result: Alien with both parts merged from two folders, Heat under its new
        ' title, the catalogue-only Home Video, and The Matrix with its cut words dropped and dots
        ' turned to spaces.
        Assert.Equal({"Alien", "Heat 1995", "Home Video", "The Matrix"}, Listed(Window))
        Assert.Equal("4 Films", Window.LblTotal.Text)
        Dim Alien = World.FindNode(Window, "Alien")
        Assert.Equal({"Files", "SubTitles"}, Alien.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
        Assert.Equal(Color.Gold, Alien.Nodes(0).ForeColor)
        Assert.Equal(Color.Cyan, Alien.Nodes(1).ForeColor)
        ' The expected files are sorted to match Children. The subtitles need no sorting, since
        ' CD1 already sorts before CD2 in the same folder.
        Assert.Equal({Cd1, Cd2}.OrderBy(Function(t) t), Children(Alien.Nodes(0)))
        Assert.Equal({Subs1, Subs2}, Children(Alien.Nodes(1)))
        Dim TheMatrix = World.FindNode(Window, "The Matrix")
        Assert.Equal({Matrix}, Children(TheMatrix.Nodes(0)))
        Assert.Equal({MatrixSubs}, Children(TheMatrix.Nodes(1)))
        ' Heat has no subtitle, so it gets a single child node.
        Assert.Single(World.FindNode(Window, "Heat 1995").Nodes)
        Assert.True(TheMatrix.NodeFont.Bold)
    End Sub

    <Fact>
    Public Sub ViewAllWithAMissingMovieFolderListsNothing()
        World.Reset()
        ' A movie folder that does not exist gives an empty list.
        World.WriteSettings(Path.Combine(World.Movies, "gone"))
        Dim Window = World.StartMain()
        Assert.Equal("0 Films", Window.LblTotal.Text)
    End Sub

    <Fact>
    Public Sub SelectingAFilmShowsItsDetailsAndCleanUpClearsThem()
        World.Reset()
        World.AddFile("Heat.avi")
        ' Each field exercises a conversion checked below: the critics grade shown in capitals,
        ' Minutes appended to the time, prefixes on box office and parental rating, and a comment
        ' long enough to be broken across lines.
        Catalogue.Save("MyFilms.db", Catalogue.Film("Heat", "Genre", "Crime/Drama", "Gold", "8.2", "Plot", "A thief and a detective.",
            "Director", "Michael Mann", "Time", "170", "Critics", "a", "Users", "b+", "BoxOffice", "$67,436,818",
            "Country", "USA", "UserComment", "A long comment that runs well past the sixty characters of one line of the label",
            "Parental", "R", "RecTxt1", "Ronin", "UserRating", "8.2/10", "Auto", "TRUE"))
        Dim Window = World.StartMain()

        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat")

        Assert.Equal("Crime/Drama", Window.LblGenre.Text)
        Assert.Equal("170 Minutes", Window.LblTime.Text)
        Assert.Equal("Michael Mann", Window.LblDirector.Text)
        Assert.Equal("A", Window.LblCriticsRating.Text)
        Assert.Equal("U.S. Box Office : $67,436,818", Window.LblBoxOffice.Text)
        Assert.Equal("Parental Rating : R", Window.LblParental.Text)
        Assert.Equal("Ronin", Window.TxtRec1.Text)
        Assert.Contains(vbNewLine, Window.LblUsrCom.Text)
        Assert.True(Window.LblCritics.Visible AndAlso Window.LblUsers.Visible AndAlso Window.LblBoxOffice.Visible AndAlso Window.LblCountry.Visible)
        Assert.NotNull(Window.PicCountry.Image)
        Assert.NotNull(Window.PicStar10.Image)

        ' CleanUp must empty the texts and star images and hide the labels that selecting showed.
        Window.CleanUp()
        Assert.Equal("", Window.LblGenre.Text & Window.TxtPlot.Text & Window.TxtRec1.Text)
        Assert.Null(Window.PicStar1.Image)
        Assert.False(Window.LblCritics.Visible OrElse Window.LblUsers.Visible OrElse Window.LblBoxOffice.Visible OrElse Window.LblCountry.Visible)
    End Sub

    ''' <summary>
    ''' The rating's last digit picks the half star: above 5, exactly 5 and below 5, and a half in
    ''' the Favourites and Viewed lists too.
    ''' </summary>
    <Theory>
    <InlineData("7.8", 7, 1, 2, "MyFilms.db")>
    <InlineData("7.5", 7, 1, 2, "MyFilms.db")>
    <InlineData("7.2", 7, 0, 3, "MyFilms.db")>
    <InlineData("7.5", 7, 1, 2, "Favourits.db")>
    <InlineData("7.5", 7, 1, 2, "Viewed.db")>
    Public Sub TheRatingIsSplitIntoGoldHalfAndGrayStars(ByVal Gold As String, ByVal GoldStars As Integer, ByVal HalfStars As Integer, ByVal GrayStars As Integer, ByVal Db As String)
        ' For 7.8 the whole part gives 7 gold stars, the 8 gives a half and 2 gray follow, ten in
        ' all. 7.5 also gives a half, while 7.2 gives none and 3 gray. Each list is opened before
        ' the film is selected.
        World.Reset()
        Catalogue.Save(Db, Catalogue.Film("Heat", "Gold", Gold, "Auto", "FALSE"))
        Dim Window = World.StartMain()
        If Db = "Favourits.db" Then Window.TSFavourits.PerformClick()
        If Db = "Viewed.db" Then Window.TSViewed.PerformClick()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat")
        Dim Kinds = {Window.PicStar1, Window.PicStar2, Window.PicStar3, Window.PicStar4, Window.PicStar5, Window.PicStar6, Window.PicStar7, Window.PicStar8, Window.PicStar9, Window.PicStar10}.Select(Function(p) StarKind(p.Image)).ToList
        Assert.Equal(Enumerable.Repeat("Gold", GoldStars).Concat(Enumerable.Repeat("Half", HalfStars)).Concat(Enumerable.Repeat("Gray", GrayStars)), Kinds)
    End Sub

    Private Shared Function Listed(ByVal Window As MyFilms.Main) As String()
        Return Window.FilmView.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(t) t).ToArray
    End Function

    ''' <summary>
    ''' Adding a favourite writes Favourits.db. A restart then lists Heat with its cast, and
    ''' clearing removes both the entries and the file.
    ''' </summary>
    <Fact>
    Public Sub FavouritesAreAddedListedShownAndCleared()
        World.Reset()
        World.AddFile("Heat.avi")
        World.AddFile("Ronin.avi")
        Catalogue.Save("MyFilms.db", Catalogue.Film("Heat", "Cast", "Al Pacino - Vincent", "Auto", "TRUE"), Catalogue.Film("Ronin", "Auto", "TRUE"))
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat")
        Window.TSAddFavourite.PerformClick()
        Assert.True(File.Exists(Path.Combine(World.Home, "Favourits.db")))

        Window = World.StartMain()
        Window.TSFavourits.PerformClick()
        Assert.Equal({"Heat"}, Listed(Window))
        Assert.Equal("1 Films", Window.LblTotal.Text)
        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat")
        Assert.Equal("Al Pacino - Vincent", Window.LblCast.Text)

        Window.TSClearFavourits.PerformClick()
        Assert.Empty(Listed(Window))
        Assert.False(File.Exists(Path.Combine(World.Home, "Favourits.db")))
    End Sub

    <Fact>
    Public Sub AnAutomaticFilmWhoseFileIsGoneMovesToViewed()
        ' Ronin is automatic and its file is missing, so it must leave the main list and be
        ' written to Viewed.db. Home Video is not automatic and stays listed, although its path
        ' lies outside the movie folders.
        World.Reset()
        World.AddFile("Heat.avi")
        Dim Gone As String = Path.Combine(World.Movies, "Ronin.avi")
        Catalogue.Save("MyFilms.db", Catalogue.Film("Heat", "FilmPath", Path.Combine(World.Movies, "Heat.avi"), "Auto", "TRUE"),
            Catalogue.Film("Ronin", "FilmPath", Gone, "Cast", "Robert De Niro - Sam", "Auto", "TRUE"),
            Catalogue.Film("Home Video", "FilmPath", "/videos/home.avi", "Auto", "FALSE"))
        Dim Window = World.StartMain()
        Assert.Equal({"Heat", "Home Video"}, Listed(Window))
        Assert.Contains("Ronin", File.ReadAllText(Path.Combine(World.Home, "Viewed.db")))

        Window.TSViewed.PerformClick()
        Assert.Equal({"Ronin"}, Listed(Window))
        Window.FilmView.SelectedNode = World.FindNode(Window, "Ronin")
        Assert.Equal("Robert De Niro - Sam", Window.LblCast.Text)
    End Sub

    ''' <summary>
    ''' Only Heat at 8.2 is top rated and only Gigli at 2.4 low rated, with Ronin at 7.0 in neither.
    ''' Genres are split on the slash and listed once each, sorted, so Crime lists both Heat and
    ''' Ronin.
    ''' </summary>
    <Fact>
    Public Sub TopRatedLowRatedAndGenreListTheirFilms()
        World.Reset()
        Catalogue.Save("MyFilms.db", Catalogue.Film("Heat", "Gold", "8.2", "Genre", "Crime/Drama", "Auto", "FALSE"),
            Catalogue.Film("Ronin", "Gold", "7.0", "Genre", "Action/Crime", "Auto", "FALSE"),
            Catalogue.Film("Gigli", "Gold", "2.4", "Genre", "Comedy", "Auto", "FALSE"))
        Dim Window = World.StartMain()
        Window.TSTopRated.PerformClick()
        Assert.Equal({"Heat"}, Listed(Window))
        Window.TSLowRated.PerformClick()
        Assert.Equal({"Gigli"}, Listed(Window))
        Assert.Equal("1 Films", Window.LblTotal.Text)
        Assert.Equal({"Action", "Comedy", "Crime", "Drama"}, Window.CmbGenre.Items.Cast(Of String).ToArray)
        Window.CmbGenre.SelectedItem = "Crime"
        Assert.Equal({"Heat", "Ronin"}, Listed(Window))
    End Sub

    ''' <summary>
    ''' Samples the star three pixels from its right edge at mid-height and compares it with the
    ''' same point of each resource image. Half also needs a match two pixels from the left edge, so
    ''' both ends must agree with that image. A star matching none gives a question mark, which
    ''' fails the theory's comparison.
    ''' </summary>
    Private Shared Function StarKind(ByVal Star As Image) As String
        Dim Pixel As Color = CType(Star, Bitmap).GetPixel(Star.Width - 3, Star.Height \ 2)
        For Each Kind In {("Gold", MyFilms.My.Resources.goldstar), ("Half", MyFilms.My.Resources.halfgold), ("Gray", MyFilms.My.Resources.greystar)}
            If Kind.Item2.GetPixel(Star.Width - 3, Star.Height \ 2) = Pixel AndAlso (Kind.Item1 <> "Half" OrElse Kind.Item2.GetPixel(2, Star.Height \ 2) = CType(Star, Bitmap).GetPixel(2, Star.Height \ 2)) Then Return Kind.Item1
        Next
        Return "?"
    End Function
End Class
