''' <summary>
''' Find info, Find all, Top Ten and the update check against the web sites'
''' stand-in, which the test starts and MyFilms reaches as its HTTP proxy.
''' </summary>
<Collection("World")>
Public Class WebTests
    Implements IDisposable

    Private ReadOnly Server As Process
    Private ReadOnly CatalogueFile As String

    Public Sub New()
        Dim Port As Integer = 18700 + New Random().Next(200)
        CatalogueFile = Path.Combine(World.Home, "WebCatalogue.txt")
        File.Copy(RepoPath("stubs", "WebSites", "Catalogue.txt"), CatalogueFile, True)
        Dim Start As New ProcessStartInfo("mono", """" & RepoPath("stubs", "WebSites", "bin", "Debug", "net48", "WebSites.exe") & """ " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Start.EnvironmentVariables("WEBSITES_CATALOGUE") = CatalogueFile
        Server = Process.Start(Start)
        Server.BeginOutputReadLine()
        Threading.Thread.Sleep(1500)
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & Port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Net.WebRequest.DefaultWebProxy = Nothing
        Server.Kill()
        File.Delete(CatalogueFile)
    End Sub

    ''' <summary>
    ''' Adds a film that the review site knows to the stand-in's catalogue.
    ''' </summary>
    Private Sub AddToCatalogue(ByVal Title As String, ByVal Year As Integer, ByVal Director As String, ByVal Runtime As Integer)
        File.AppendAllText(CatalogueFile, String.Format("{0}Title={1}{0}Year={2}{0}Director={3}{0}Runtime={4}{0}Plot=A film.{0}", vbLf, Title, Year, Director, Runtime))
    End Sub

    Private Shared Function Row(ByVal Window As MyFilms.Main, ByVal Name As String) As MyFilms.MyFilmsData.FilmsTableRow
        Return Window.MyFilmsData1.FilmsTable.FindByFilmName(Name)
    End Function

    <Fact>
    Public Sub FindInfoSavesTheFilmsDetailsAndPictures()
        World.Reset()
        World.AddFile("The.Glass.Orchard.DVDRip.avi")
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, "The Glass Orchard")
        Window.TSFindInfo.PerformClick()

        Dim Film = Row(Window, "The Glass Orchard")
        Assert.Equal("Martin Kessler", Film.Director)
        Assert.Equal("7.8", Film.Gold)
        Assert.Equal("USA", Film.Country)
        Assert.NotEqual("", Film.Plot)
        Assert.NotEqual("", Film.Cast)
        Assert.EndsWith(".mov", Film.TrailerLink)
        Assert.Equal(Path.Combine(World.Movies, "The.Glass.Orchard.DVDRip.avi"), Film.FilmPath)
        Assert.Contains("Martin Kessler", File.ReadAllText(Path.Combine(World.Home, "MyFilms.db")))
        Assert.True(File.Exists(Path.Combine(World.Home, "Graphics", "The Glass Orchard.jpg")))
        Assert.True(File.Exists(Path.Combine(World.Home, "Graphics", "The Glass OrchardRec5.jpg")))
        Assert.Equal("Martin Kessler", Window.LblDirector.Text)
        Assert.NotNull(Window.PicFilm.Image)
    End Sub

    ''' <summary>
    ''' Each trailer site's chain ends in a .mov link, and a title the film database holds twice is
    ''' picked by its year: the newest exact match, or the one after 2004 in the search results.
    ''' </summary>
    <Theory>
    <InlineData("Harbour.of.Thieves.avi", "Harbour of Thieves", "Graham Whitlock", "http://movies.apple.com/")>
    <InlineData("Midnight.on.the.Rhone.avi", "Midnight on the Rhone", "Claude Marchand", "http://www.moviemaze.de/media/")>
    <InlineData("Letters.from.the.Edge.of.the.Northern.Sea.avi", "Letters from the Edge of the Northern Sea", "Siobhan Kearney", "http://")>
    <InlineData("The.Quiet.Hours.of.Doctor.Ambrose.Fairweather.avi", "The Quiet Hours of Doctor Ambrose Fairweather", "Nicholas Penrose", "")>
    Public Sub FindInfoFollowsTheTrailerChainAndPicksTheTitleByYear(ByVal FileName As String, ByVal Name As String, ByVal Director As String, ByVal Trailer As String)
        World.Reset()
        World.AddFile(FileName)
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, Name)
        Window.TSFindInfo.PerformClick()
        Dim Film = Row(Window, Name)
        Assert.Equal(Director, Film.Director)
        Assert.StartsWith(Trailer, Film.TrailerLink)
        If Trailer <> "" Then Assert.EndsWith(".mov", Film.TrailerLink) Else Assert.Equal("", Film.TrailerLink)
    End Sub

    ''' <summary>
    ''' The search engine writes "&amp;" in its listing, and the review site's entries spell "and":
    ''' the older film is picked over a newer one whose name holds it (the review site writes "&" as
    ''' "&#38;", so only "and" reaches its running time).
    ''' </summary>
    <Theory>
    <InlineData("Bread.&.Circus.avi", "Bread & Circus", "Mara Quist", Nothing)>
    <InlineData("Salt.and.Pepper.avi", "Salt & Pepper", "Ivo Brandt", "88")>
    Public Sub FindInfoPicksATitleWithAnAmpersandOnEverySite(ByVal FileName As String, ByVal Name As String, ByVal Director As String, ByVal Time As String)
        AddToCatalogue("Bread & Circus", 2006, "Mara Quist", 96)
        AddToCatalogue("Bread & Circus Returns", 2009, "Olaf Berg", 121)
        AddToCatalogue("Salt and Pepper", 2006, "Ivo Brandt", 88)
        AddToCatalogue("Salt and Pepper Returns", 2009, "Nina Sholl", 133)
        World.Reset()
        World.AddFile(FileName)
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, Name)
        Window.TSFindInfo.PerformClick()
        Assert.Equal(Director, Row(Window, Name).Director)
        If Time IsNot Nothing Then Assert.Equal(Time, Row(Window, Name).Time)
    End Sub

    ''' <summary>
    ''' A long title (the search engine gives no page for it) that the film database holds ten times,
    ''' the newest of them not out yet: the search page counts ten results, and the one after 2004
    ''' that follows the newest is picked.
    ''' </summary>
    <Fact>
    Public Sub FindInfoReadsEveryResultOfATwoDigitCount()
        Const Name As String = "A Long Journey Down the River of Forgotten Kings"
        AddToCatalogue(Name, Now.Year + 1, "Ada Vogel", 90)
        AddToCatalogue(Name, 2006, "Petra Lind", 90)
        For Year As Integer = 1995 To 2002
            AddToCatalogue(Name, Year, "Karl Ott", 90)
        Next
        World.Reset()
        World.AddFile(Name.Replace(" ", ".") & ".avi")
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, Name)
        Window.TSFindInfo.PerformClick()
        Assert.Equal("Petra Lind", Row(Window, Name).Director)
    End Sub

    <Fact>
    Public Sub AFilmNoSiteKnowsGetsNoDetails()
        World.Reset()
        World.AddFile("Some.Unknown.Film.avi")
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Some Unknown Film")
        Window.TSFindInfo.PerformClick()
        ' FindInfo saves a row whatever the sites answered (only an exception stops it), here an empty one.
        Dim Film = Row(Window, "Some Unknown Film")
        Assert.Equal("0", Film.Gold)
        Assert.Equal("", Film.Director & Film.Plot & Film.TrailerLink)
        Assert.Equal("", Window.LblDirector.Text & Window.TxtPlot.Text)
    End Sub

    <Theory>
    <InlineData("FALSE", "Kept")>
    <InlineData("TRUE", "Peter Connolly")>
    Public Sub FindAllSearchesEveryFilmOrOnlyThoseNotInTheCatalogue(ByVal FindAll As String, ByVal SaltRoadDirector As String)
        World.Reset()
        World.WriteSettings(FindAll:=FindAll)
        World.AddFile("Salt.Road.avi")
        World.AddFile("Iron.Meridian.avi")
        Catalogue.Save("MyFilms.db", Catalogue.Film("Salt Road", "Director", "Kept", "FilmPath", Path.Combine(World.Movies, "Salt.Road.avi"), "Auto", "TRUE"))
        Dim Window = World.StartMain()
        Window.TSFindAll.PerformClick()
        Assert.Equal(SaltRoadDirector, Row(Window, "Salt Road").Director)
        Assert.NotEqual("", Row(Window, "Iron Meridian").Director)
    End Sub

    <Fact>
    Public Sub AbortStopsFindAll()
        World.Reset()
        World.AddFile("Salt.Road.avi")
        World.AddFile("Iron.Meridian.avi")
        World.AddFile("The.Glass.Orchard.avi")
        Dim Window = World.StartMain()
        Dim Watch As New Timer With {.Interval = 50}
        AddHandler Watch.Tick, Sub()
                                   If MyFilms.My.MyProject.Forms.FindProgress.Visible Then
                                       Watch.Stop()
                                       MyFilms.My.MyProject.Forms.FindProgress.ButAbort.PerformClick()
                                   End If
                               End Sub
        Watch.Start()
        Window.TSFindAll.PerformClick()
        Watch.Stop()
        Assert.True(Window.Abort)
        Assert.Empty(Window.MyFilmsData1.FilmsTable.Rows)
    End Sub

    ''' <summary>
    ''' Salt Road is unknown to the review site (its poster stays empty), and the long title, whose
    ''' page the search engine does not give, follows films whose pages it gives: each other poster
    ''' still shows its own film.
    ''' </summary>
    <Fact>
    Public Sub TopTenShowsTenPostersAndAFilmsDetails()
        World.Reset()
        Dim Text As String = File.ReadAllText(CatalogueFile).Replace("Year=2009", "Year=2005")
        File.WriteAllText(CatalogueFile, System.Text.RegularExpressions.Regex.Replace(Text, "Plot=Tom Keane.*", "Plot="))
        Dim Window = World.StartMain()
        Dim Header As String = "", Plot As String = "", Trailer As String = "", Posters As Integer, Ticks As Integer
        Dim Directors As New Dictionary(Of String, String)
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick, Sub()
                     ' Its Load reads the ten films one after the other; the test waits up to a minute.
                     Dim Top = MyFilms.My.MyProject.Forms.TopTen
                     Ticks += 1
                     Posters = {Top.PicFilm1, Top.PicFilm2, Top.PicFilm3, Top.PicFilm4, Top.PicFilm5, Top.PicFilm6, Top.PicFilm7, Top.PicFilm8, Top.PicFilm9, Top.PicFilm10}.Count(Function(p) p.Image IsNot Nothing)
                     ' Load ends by showing the first film's details.
                     If Top.LblFilmName.Text = "" AndAlso Ticks < 300 Then Exit Sub
                     Watch.Stop()
                     Header = Top.LblHeader.Text
                     Plot = Top.TxtPlot.Text
                     Trailer = Top.WMP.URL
                     For Each Poster In {Top.PicFilm1, Top.PicFilm2, Top.PicFilm3, Top.PicFilm4, Top.PicFilm5, Top.PicFilm6, Top.PicFilm7, Top.PicFilm8, Top.PicFilm9, Top.PicFilm10}
                         GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Poster, {EventArgs.Empty})
                         Directors(Top.LblFilmName.Text) = Top.LblDirector.Text
                     Next
                     Top.Close()
                 End Sub
        Watch.Start()
        Window.TSTopTen.PerformClick()
        Assert.Matches("^Top 10 Movies For \w+ \d+", Header)
        Assert.Equal(9, Posters)
        Assert.NotEqual("", Plot)
        Assert.NotEqual("", Trailer)
        Assert.Equal("Martin Kessler", Directors("The Glass Orchard"))
        Assert.Equal("", Directors("Letters from the Edge of the Northern Sea"))
    End Sub

    ''' <summary>
    ''' Without the top-ten page there is nothing to show: the user is told and both windows close.
    ''' </summary>
    <Fact>
    Public Sub TopTenWithoutItsPageSaysSoAndCloses()
        World.Reset()
        Dim Window = World.StartMain()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1")
        Dim Opened As Boolean
        Dim Watch As New Timer With {.Interval = 500}
        AddHandler Watch.Tick, Sub()
                                   For Each Top In Application.OpenForms.OfType(Of MyFilms.TopTen).Where(Function(f) f.Visible).ToList
                                       Opened = True
                                       Top.Close()
                                   Next
                               End Sub
        Watch.Start()
        Dim Shown As Integer = Messages(Sub() Window.TSTopTen.PerformClick())
        Watch.Stop()
        Assert.Equal(1, Shown)
        Assert.False(Opened)
        Assert.Empty(Application.OpenForms.OfType(Of MyFilms.Top10Progress).Where(Function(f) f.Visible))
    End Sub

    <Fact>
    Public Sub TheUpdateCheckOpensVersionUpdateOnlyForAnotherVersion()
        World.Reset()
        Dim Window = World.StartMain()
        Dim Opened As Integer = 0
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick, Sub()
                                   If MyFilms.My.MyProject.Forms.VersionUpdate.Visible Then
                                       Opened += 1
                                       MyFilms.My.MyProject.Forms.VersionUpdate.Close()
                                   End If
                               End Sub
        Watch.Start()
        Window.TSUpdates.PerformClick()
        Assert.Equal(0, Opened)
        File.WriteAllText(CatalogueFile, File.ReadAllText(CatalogueFile).Replace("Version=4.2.0.0", "Version=4.3.0.0"))
        Window.TSUpdates.PerformClick()
        Watch.Stop()
        Assert.Equal(1, Opened)
    End Sub
End Class
