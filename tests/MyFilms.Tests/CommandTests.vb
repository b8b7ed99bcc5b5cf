''' <summary>
''' The main window's film commands and dialogs.
''' </summary>
<Collection("World")>
Public Class CommandTests
    Private Shared Function Forms() As MyFilms.My.MyProject.MyForms
        Return MyFilms.My.MyProject.Forms
    End Function

    ''' <summary>
    ''' Starts a fresh world with the player folder in settings and a two-part film, Alien, whose
    ''' CD1 and CD2 videos and subtitles share one folder. It then selects that film so that Play
    ''' has a target. The numbers passed for the two videos are expected back as the Frames entries.
    ''' </summary>
    Private Shared Function AlienWindow(ByVal PlayerDir As String) As MyFilms.Main
        World.Reset()
        World.WriteSettings(PlayerDir:=PlayerDir)
        World.AddFile(Path.Combine("Alien", "Alien.CD1.avi"), 4321)
        World.AddFile(Path.Combine("Alien", "Alien.CD2.avi"), 8765)
        World.AddFile(Path.Combine("Alien", "Alien.CD1.srt"))
        World.AddFile(Path.Combine("Alien", "Alien.CD2.srt"))
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Alien")
        Return Window
    End Function

    <Fact>
    Public Sub PlayWritesTheMv2PlayerConfigAndStartsThePlayer()
        Dim Player As String = Path.Combine(World.Home, "Player")
        Dim Window = AlienWindow(Player)
        Directory.CreateDirectory(Path.Combine(Player, "Config"))
        File.Copy(RepoPath("stubs", "Mv2Player", "bin", "Mv2PlayerPlus.exe"), Path.Combine(Player, "Mv2PlayerPlus.exe"))
        Environment.SetEnvironmentVariable("PLAYER_LOG_DIR", Player)
        Dim Cd1 = Path.Combine(World.Movies, "Alien", "Alien.CD1.avi")

        Window.TSPlay.PerformClick()

        ' The config is read as lines, so each Contains needs a whole line to match exactly. The
        ' title is the CD1 file name without its extension, and the CD2 subtitle path must appear.
        Dim Config = File.ReadAllLines(Path.Combine(Player, "Config", "LastSet.mv2"))
        Assert.Contains("Title=Alien.CD1", Config)
        Assert.Contains("File=" & Cd1, Config)
        Assert.Contains("Frames=4321", Config)
        Assert.Contains("Frames=8765", Config)
        Assert.Contains("[SUBTITLE=1]", Config)
        Assert.Contains("File=" & Path.Combine(World.Movies, "Alien", "Alien.CD2.srt"), Config)
        ' The log is waited on for the CD1 path rather than read at once.
        Assert.Contains(Cd1, WaitForText(Path.Combine(Player, "Mv2Player.log"), Cd1))
    End Sub

    ''' <summary>
    ''' An empty bsplayer.exe is enough here, because only the playlists written beside it are
    ''' checked. There is one .bsi per CD, and each names its own CD, video and subtitle and states
    ''' the total of two CDs.
    ''' </summary>
    <Fact>
    Public Sub PlayWithBSPlayerWritesOnePlaylistForEachCd()
        Dim Player As String = Path.Combine(World.Home, "BSPlayer")
        Dim Window = AlienWindow(Player)
        Directory.CreateDirectory(Player)
        File.WriteAllText(Path.Combine(Player, "bsplayer.exe"), "")

        Window.TSPlay.PerformClick()

        Dim Folder = Path.Combine(World.Movies, "Alien")
        ' Lines are compared in order and in full, spacing included, such as the spaces around the
        ' equals sign in NumberCDs = 2 that the other keys lack.
        Assert.Equal({"[Main]", "Version=2.00", "NumberCDs = 2", "CD=1", "[Movie]", "Title=Alien.CD1", "Directory=" & Folder, "FName=Alien.CD1.avi",
                      "[SubTitles]", "Directory=" & Folder, "Sub1=EN|Alien.CD1.srt", "DefaultSub=1"}, File.ReadAllLines(Path.Combine(Player, "1.bsi")))
        Assert.Equal({"[Main]", "Version=2.00", "NumberCDs = 2", "CD=2", "[Movie]", "Title=Alien.CD2", "Directory=" & Folder, "FName=Alien.CD2.avi",
                      "[SubTitles]", "Directory=" & Folder, "Sub1=EN|Alien.CD2.srt", "DefaultSub=1"}, File.ReadAllLines(Path.Combine(Player, "2.bsi")))
    End Sub

    <Fact>
    Public Sub TrailerReportAndAboutOpenTheirPagesThroughExplorer()
        World.Reset()
        Dim Log = ExplorerLog()
        Catalogue.Save("MyFilms.db", Catalogue.Film("Heat", "TrailerLink", "http://trailers.example/heat.mov", "Plot", "Crime in L.A.", "Auto", "FALSE"))
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat")
        Window.TSTrailer.PerformClick()
        Assert.Contains("http://trailers.example/heat.mov", WaitForText(Log, "heat.mov"))

        ' The report handler is set before the Report click and saves films.html into this folder.
        ' The file must then hold Heat's plot, and the log must name its full path.
        Dim Reports As String = Path.Combine(World.Home, "Reports")
        Directory.CreateDirectory(Reports)
        OnDialog(Sub()
                     Forms.Report.TxtPath.Text = Reports
                     Forms.Report.TxtName.Text = "films"
                     Forms.Report.ButSave.PerformClick()
                 End Sub)
        Window.TSReport.PerformClick()
        Assert.Contains("Crime in L.A.", File.ReadAllText(Path.Combine(Reports, "films.html")))
        Assert.Contains(Path.Combine(Reports, "films.html"), WaitForText(Log, "films.html"))

        ' The updates button should log the updates address, and the same handler then closes the
        ' About dialog.
        OnDialog(Sub()
                     Forms.About.ButUpdates.PerformClick()
                     Forms.About.Close()
                 End Sub)
        Window.TSAbout.PerformClick()
        Assert.Contains("http://www.updates.example", WaitForText(Log, "updates"))
    End Sub

    ''' <summary>
    ''' Also a subtitle for CD 2 alone, and a name that a longer listed name contains.
    ''' </summary>
    <Fact>
    Public Sub AnAddedMovieIsKeptAndListedAfterARestart()
        ' Manual.txt starts with Home Videos, a name that contains the one added here. Contains on
        ' the array of lines needs an exact line, so only a line reading Home Video passes the
        ' last file check.
        World.Reset()
        File.WriteAllText(Path.Combine(World.Home, "Manual.txt"), "Home Videos" & vbCrLf)
        Dim Window = World.StartMain()
        ' Only a CD1 file and a CD2 subtitle are given, so the subtitle becomes the only child of
        ' the film's second node.
        OnDialog(Sub()
                     Forms.AddMovie.TxtMovieName.Text = "Home Video"
                     Forms.AddMovie.TxtMovieCd1Location.Text = "/videos/home.avi"
                     Forms.AddMovie.TxtSubsCd2Location.Text = "/videos/home.srt"
                     Forms.AddMovie.ButAdd.PerformClick()
                     ' A failed add leaves the dialog open.
                     Forms.AddMovie.Close()
                 End Sub)
        ' Zero means the add raised no message box. The world holds no other film, so the total is
        ' 1 Films.
        Assert.Equal(0, Messages(Sub() Window.TSAddMovie.PerformClick()))
        Assert.Equal("1 Films", Window.LblTotal.Text)
        Assert.Equal("/videos/home.srt", World.FindNode(Window, "Home Video").Nodes(1).Nodes(0).Text)
        Assert.Contains("Home Video", File.ReadAllLines(Path.Combine(World.Home, "Manual.txt")))

        ' A second start shows that the film was stored: its first child node now reads the CD1
        ' path.
        Window = World.StartMain()
        Assert.Equal("/videos/home.avi", World.FindNode(Window, "Home Video").Nodes(0).Text)
    End Sub

    ''' <summary>
    ''' Renamed.txt records old name, a bar, then new name. After a restart the film is found under
    ''' the new name and still shows the director stored under its old catalogue entry.
    ''' </summary>
    <Fact>
    Public Sub RenameKeepsTheNewNameAcrossARestart()
        World.Reset()
        World.AddFile("Heat.avi")
        Catalogue.Save("MyFilms.db", Catalogue.Film("Heat", "Director", "Michael Mann", "Auto", "TRUE"))
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat")
        OnDialog(Sub()
                     Forms.Rename.TxtMovieName.Text = "Heat 1995"
                     Forms.Rename.ButRename.PerformClick()
                 End Sub)
        Window.TSRename.PerformClick()
        Assert.Equal("Heat|Heat 1995", File.ReadAllLines(Path.Combine(World.Home, "Renamed.txt"))(0))

        Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat 1995")
        Assert.Equal("Michael Mann", Window.LblDirector.Text)
    End Sub

    ''' <summary>
    ''' With no selection, the click must neither write Renamed.txt nor drop the listed film.
    ''' </summary>
    <Fact>
    Public Sub RenameWithNoFilmSelectedChangesNothing()
        World.Reset()
        World.AddFile("Heat.avi")
        Dim Window = World.StartMain()
        Window.TSRename.PerformClick()
        Assert.False(File.Exists(Path.Combine(World.Home, "Renamed.txt")))
        Assert.NotNull(World.FindNode(Window, "Heat"))
    End Sub

    ''' <summary>
    ''' Runs once per list, All backed by MyFilms.db and Viewed by Viewed.db. The editor must report
    ''' the list it came from, and Save must write to that list's own catalogue.
    ''' </summary>
    <Theory>
    <InlineData("All", "MyFilms.db")>
    <InlineData("Viewed", "Viewed.db")>
    Public Sub EditSavesTheDetailsToTheListsTable(ByVal List As String, ByVal Db As String)
        World.Reset()
        Catalogue.Save(Db, Catalogue.Film("Heat", "Director", "Mann", "Auto", "FALSE"))
        ' A 10 by 10 poster is stored first, so finding a 20 by 30 image at the same path
        ' afterwards shows that the save replaced it.
        Directory.CreateDirectory(Path.Combine(World.Home, "Graphics"))
        Using Old As New Bitmap(10, 10)
            Old.Save(Path.Combine(World.Home, "Graphics", "Heat.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Dim Window = World.StartMain()
        ' The Viewed case switches lists before selecting, since the film is stored only in
        ' Viewed.db.
        If List = "Viewed" Then Window.TSViewed.PerformClick()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat")
        Dim PosterPath As String = Path.Combine(World.Home, "poster.jpg")
        Using Poster As New Bitmap(20, 30)
            Poster.Save(PosterPath, Imaging.ImageFormat.Jpeg)
        End Using
        OnDialog(Sub()
                     Assert.Equal(List, Forms.EditMovieInfo.State)
                     Forms.EditMovieInfo.TxtDirector.Text = "Michael Mann"
                     Forms.EditMovieInfo.PicFilm.Image = Image.FromFile(PosterPath)
                     Forms.EditMovieInfo.ButSave.PerformClick()
                 End Sub)
        Window.TSEdit.PerformClick()
        Assert.Contains("Michael Mann", File.ReadAllText(Path.Combine(World.Home, Db)))
        Assert.Equal(New Size(20, 30), Image.FromFile(Path.Combine(World.Home, "Graphics", "Heat.jpg")).Size)
    End Sub

    ''' <summary>
    ''' A film without a poster file opens with its details; a save that can not write the
    ''' catalogue says so and keeps the editor open.
    ''' </summary>
    <Fact>
    Public Sub EditWithoutAPosterAndAFailedSaveKeepsTheEdits()
        ' No Graphics folder is made, so Heat has no poster file.
        World.Reset()
        Catalogue.Save("MyFilms.db", Catalogue.Film("Heat", "Director", "Mann", "Auto", "FALSE"))
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat")
        ' After the window has loaded the catalogue, MyFilms.db is swapped for a folder of the
        ' same name, so any write to that path fails.
        File.Delete(Path.Combine(World.Home, "MyFilms.db"))
        Directory.CreateDirectory(Path.Combine(World.Home, "MyFilms.db"))
        ' Values are captured inside the handler and checked only after the Edit click has
        ' returned.
        Dim Loaded As String = "", Shown As Integer, StillOpen As Boolean
        OnDialog(Sub()
                     Loaded = Forms.EditMovieInfo.TxtDirector.Text
                     Forms.EditMovieInfo.TxtDirector.Text = "Michael Mann"
                     ' The failed save should show one message and leave the editor visible; the
                     ' handler then closes it itself.
                     Shown = Messages(Sub() Forms.EditMovieInfo.ButSave.PerformClick())
                     StillOpen = Forms.EditMovieInfo.Visible
                     Forms.EditMovieInfo.Close()
                 End Sub)
        Window.TSEdit.PerformClick()
        ' The folder is removed before the assertions, so it is gone even when one of them fails.
        Directory.Delete(Path.Combine(World.Home, "MyFilms.db"))
        Assert.Equal("Mann", Loaded)
        Assert.Equal(1, Shown)
        Assert.True(StillOpen)
    End Sub

    ''' <summary>
    ''' Two films are stored so that removing one leaves 1 Films. Ronin's record does not contain
    ''' the text Heat, so DoesNotContain holds only once Heat's record is gone, and its poster must
    ''' be deleted too.
    ''' </summary>
    <Fact>
    Public Sub RemoveTakesTheFilmOutOfTheCatalogue()
        World.Reset()
        Catalogue.Save("MyFilms.db", Catalogue.Film("Heat", "Auto", "FALSE"), Catalogue.Film("Ronin", "Auto", "FALSE"))
        Directory.CreateDirectory(Path.Combine(World.Home, "Graphics"))
        File.WriteAllText(Path.Combine(World.Home, "Graphics", "Heat.jpg"), "")
        Dim Window = World.StartMain()
        Window.FilmView.SelectedNode = World.FindNode(Window, "Heat")
        Window.TSRemove.PerformClick()
        Assert.Null(World.FindNode(Window, "Heat"))
        Assert.Equal("1 Films", Window.LblTotal.Text)
        Assert.DoesNotContain("Heat", File.ReadAllText(Path.Combine(World.Home, "MyFilms.db")))
        Assert.False(File.Exists(Path.Combine(World.Home, "Graphics", "Heat.jpg")))
    End Sub

    <Fact>
    Public Sub SettingsAreSavedWithDefaultsAndRedrawTheWindow()
        World.Reset()
        Dim Window = World.StartMain()
        Dim Other As String = Path.Combine(World.Home, "OtherMovies")
        Directory.CreateDirectory(Other)
        ' Heat.avi lies in the usual movie folder and a copy named Ronin.avi in a second one, so
        ' listing both folders gives 2 Films, both at once and after a restart.
        File.Copy(World.AddFile("Heat.avi"), Path.Combine(Other, "Ronin.avi"), True)
        OnDialog(Sub()
                     Dim Dialog = Forms.Settings
                     ' A button on a hidden tab page takes no click, as for a user.
                     CType(Dialog.ButDefaults.Parent.Parent, TabControl).SelectedTab = CType(Dialog.ButDefaults.Parent, TabPage)
                     Dialog.ButDefaults.PerformClick()
                     Dialog.TopRatingNum.Value = 8
                     Dialog.ChkGradient.Checked = True
                     Dialog.MDirectories = World.Movies & "," & Other
                     Dialog.ButSave.PerformClick()
                 End Sub)
        Window.TSSettings.PerformClick()

        ' Settings.txt is checked by position: the first line holds the top rating set here, the
        ' eighth the TitleBar value, and the nineteenth must read TRUE.
        Dim Lines = File.ReadAllLines(Path.Combine(World.Home, "Settings.txt"))
        Assert.Equal("8", Lines(0))
        Assert.Equal(MyFilms.My.Settings.TitleBar, Lines(7))
        Assert.Equal("TRUE", Lines(18))
        ' The saved values also reach My.Settings and the open window, whose panel gradient turns
        ' horizontal.
        Assert.Equal(8D, MyFilms.My.Settings.TopRated)
        Assert.Equal("2 Films", Window.LblTotal.Text)
        Assert.Equal(MyFilms.LinearGradientMode.Horizontal, Window.MainPanel.GradientMode)
        Window = World.StartMain()
        Assert.Equal("2 Films", Window.LblTotal.Text)
    End Sub

    ''' <summary>
    ''' Three handlers are nested, one for each dialog opened from the previous one: Settings, then
    ''' Directories from its Browse button, then Browse For Folder from Add, which is cancelled.
    ''' </summary>
    <Fact>
    Public Sub CancellingTheFolderDialogAddsNoMovieFolder()
        World.Reset()
        Dim Window = World.StartMain()
        ' Starting at -1 means a handler that never ran cannot pass; after the cancel the count
        ' must be 1.
        Dim Listed As Integer = -1
        OnDialog(Sub()
                     OnDialog(Sub()
                                  OnDialog(Sub()
                                               ' The folder browser is found among the open forms
                                               ' by its caption and given a Cancel result.
                                               Dim Folders = Application.OpenForms.Cast(Of Form).First(Function(f) f.Text = "Browse For Folder")
                                               Folders.DialogResult = DialogResult.Cancel
                                           End Sub)
                                  Forms.Directories.ButAdd.PerformClick()
                                  Listed = Forms.Directories.LstDirectories.Items.Count
                                  Forms.Directories.Close()
                              End Sub)
                     Forms.Settings.ButBrowse.PerformClick()
                     Forms.Settings.Close()
                 End Sub)
        Window.TSSettings.PerformClick()
        Assert.Equal(1, Listed)
    End Sub

    ''' <summary>
    ''' The private handler is invoked by reflection with a null sender, and the report it opens is
    ''' read and closed by the handler set up first.
    ''' </summary>
    <Fact>
    Public Sub AnUnhandledExceptionOpensTheErrorReport()
        Dim Shown As String = ""
        OnDialog(Sub()
                     Shown = Forms.Message.ErrorItem & "|" & Forms.Message.TxtErrorDes.Text
                     Forms.Message.Close()
                 End Sub)
        Dim App As New MyFilms.My.MyApplication
        Dim Handler = GetType(MyFilms.My.MyApplication).GetMethod("MyApplication_UnhandledException", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Handler.Invoke(App, {Nothing, New ApplicationServices.UnhandledExceptionEventArgs(False, New InvalidOperationException("disk full"))})
        ' Shown joins the error item and the description with a bar, so this checks both fields,
        ' and the exception text must appear within the description.
        Assert.StartsWith("UNKOWN|Please Enter Steps To Recreate The Error", Shown)
        Assert.Contains("Exception : disk full", Shown)
    End Sub
End Class
