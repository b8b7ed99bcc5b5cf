Imports System.IO

''' <summary>
''' The main window: the film list on the left, the selected film's details on the right, and one
''' ToolStrip1 item for each command. The details are filled by Utils; this form only picks which table
''' the selected name is looked up in.
''' </summary>
Public Class Main
    ''' <summary>
    ''' The step each search stage adds to FindProgress's bar; one film takes about ten steps.
    ''' </summary>
    Public ProgVal As Integer = 9
    ''' <summary>
    ''' Set by FindProgress's Abort button; every search stage checks it.
    ''' </summary>
    Public Abort As Boolean = False
    ''' <summary>
    ''' The table the listed films come from: "All" (FilmsTable), "Favourits" or "Viewed".
    ''' </summary>
    Private ListState As String = "All"
    Private _Utils As New Utils

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Resources.MyFilms1
        Settings.LoadSettings()
        If File.Exists(Application.StartupPath & "\MyFilms.db") Then MyFilmsData1.FilmsTable.ReadXml(Application.StartupPath & "\MyFilms.db")
        If File.Exists(Application.StartupPath & "\Favourits.db") Then MyFilmsData1.Favourits.ReadXml(Application.StartupPath & "\Favourits.db")
        If File.Exists(Application.StartupPath & "\Viewed.db") Then MyFilmsData1.Viewed.ReadXml(Application.StartupPath & "\Viewed.db")
        ' View All applies the colours from Settings.txt before it lists the films.
        TSViewAll_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Lists the films found in the movie folders, with their second parts and subtitles, then the
    ''' manual films. Also called with Nothing, Nothing after the settings are saved.
    ''' </summary>
    Public Sub TSViewAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSViewAll.Click
        ListState = "All"
        Colors.Instance.LoadMainColors()
        ' The items that do not fit the bar show in its overflow menu, in the bar's colours.
        ToolStrip1.OverflowButton.DropDown.BackColor = ToolStrip1.BackColor
        CleanUp()
        FilmView.Nodes.Clear()
        ' With the list still empty, FindViewed's node removal can not take a film that is on disk.
        _Utils.FindViewed()
        Try
            Dim FilmNames As New ArrayList, FilesNames As New ArrayList, Part2Paths As New ArrayList, Part2Indexs As New ArrayList
            Dim MyNames As New Names(FilmNames, FilesNames, Part2Paths, Part2Indexs)
            MyNames.GetNames()
            Dim MySubTitles As New SubTitles(New ArrayList, New ArrayList)
            For i As Integer = 0 To FilmNames.Count - 1
                Dim Name As String = _Utils.FindRenamed(FilmNames(i))
                If Name = "" Then Name = FilmNames(i)
                Dim Part2 As Integer = MyNames.GetPart2Indexs.IndexOf(i)
                Dim Subs1 As String = "", Subs2 As String = ""
                If MySubTitles.FindSubTitles(FilmNames(i)) Then
                    If MySubTitles.GetSubTitles.Count > 0 Then Subs1 = MySubTitles.GetSubTitles(0)
                    If MySubTitles.GetSubTitles2.Count > 0 Then Subs2 = MySubTitles.GetSubTitles2(0)
                End If
                AddFilm(Name, MyNames.GetFilesNames(i), If(Part2 >= 0, MyNames.GetPart2Paths(Part2), ""), Subs1, Subs2)
            Next
        Catch ex As Exception
            ' A missing movie folder leaves the list with the films found so far.
        End Try
        _Utils.LoadAllManual()
        FillGenres()
        ShowTotal()
    End Sub

    ''' <summary>
    ''' Adds one bold film node shaped as SearchMovie.AddFilm builds it: "Files" (gold) first, then
    ''' "SubTitles" (cyan) when there is a first subtitle.
    ''' </summary>
    Private Sub AddFilm(ByVal Name As String, ByVal Path As String, ByVal Path2 As String, ByVal Subs As String, ByVal Subs2 As String)
        Dim NewTitleNode As New TreeNode(Name)
        NewTitleNode.Nodes.Add("Files")
        NewTitleNode.Nodes(0).ForeColor = Color.Gold
        NewTitleNode.Nodes(0).Nodes.Add(Path)
        If Path2 <> "" Then NewTitleNode.Nodes(0).Nodes.Add(Path2)
        If Subs <> "" Then
            NewTitleNode.Nodes.Add("SubTitles")
            NewTitleNode.Nodes(1).ForeColor = Color.Cyan
            NewTitleNode.Nodes(1).Nodes.Add(Subs)
            If Subs2 <> "" Then NewTitleNode.Nodes(1).Nodes.Add(Subs2)
        End If
        NewTitleNode.NodeFont = New Font("Arial", 9, FontStyle.Bold)
        FilmView.Nodes.Add(NewTitleNode)
    End Sub

    ''' <summary>
    ''' Shows how many films the list holds, as "N Films".
    ''' </summary>
    Private Sub ShowTotal()
        LblTotal.Text = FilmView.Nodes.Count.ToString & " Films"
    End Sub

    ''' <summary>
    ''' Lists the rows of one table that Include accepts, and shows their count.
    ''' </summary>
    Private Sub ListRows(ByVal State As String, ByVal Table As DataTable, ByVal Include As Func(Of DataRow, Boolean))
        ListState = State
        CleanUp()
        FilmView.Nodes.Clear()
        For Each Row As DataRow In Table.Rows
            Try
                If Include(Row) Then AddFilm(Row("FilmName"), "" & Row("FilmPath"), "" & Row("FilmPath2"), "" & Row("FilmSubs"), "" & Row("FilmSubs2"))
            Catch ex As Exception
            End Try
        Next
        ShowTotal()
    End Sub

    ''' <summary>
    ''' Fills the genre box with every genre named in the catalogue.
    ''' </summary>
    Private Sub FillGenres()
        CmbGenre.Items.Clear()
        For Each Row As MyFilmsData.FilmsTableRow In MyFilmsData1.FilmsTable.Rows
            For Each Genre As String In ("" & Row("Genre")).Split("/"c, "|"c, ","c)
                Genre = Genre.Trim
                If Genre <> "" AndAlso Not CmbGenre.Items.Contains(Genre) Then CmbGenre.Items.Add(Genre)
            Next
        Next
        CmbGenre.Sorted = True
    End Sub

    Private Sub CmbGenre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbGenre.SelectedIndexChanged
        If CmbGenre.SelectedIndex < 0 Then Exit Sub
        ListRows("All", MyFilmsData1.FilmsTable, Function(Row) ("" & Row("Genre")).ToLower.Contains(CmbGenre.Text.ToLower))
    End Sub

    Private Sub TSTopRated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSTopRated.Click
        ListRows("All", MyFilmsData1.FilmsTable, Function(Row) CDbl(Row("Gold")) > CDbl(My.Settings.TopRated))
    End Sub

    Private Sub TSLowRated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSLowRated.Click
        ListRows("All", MyFilmsData1.FilmsTable, Function(Row) CDbl(Row("Gold")) < CDbl(My.Settings.LowRated))
    End Sub

    Private Sub TSFavourits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSFavourits.Click
        ListRows("Favourits", MyFilmsData1.Favourits, Function(Row) True)
    End Sub

    Private Sub TSViewed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSViewed.Click
        ListRows("Viewed", MyFilmsData1.Viewed, Function(Row) True)
    End Sub

    Private Sub TSAddFavourite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSAddFavourite.Click
        If FilmView.SelectedNode IsNot Nothing Then _Utils.AddToFavourits(FilmView.SelectedNode.Text)
    End Sub

    Private Sub TSClearFavourits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSClearFavourits.Click
        _Utils.ClearFavourits()
        If ListState = "Favourits" Then TSFavourits_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Shows the selected film's details from the table the list came from. Utils also calls it with
    ''' Nothing, Nothing to reload them.
    ''' </summary>
    Public Sub FilmView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FilmView.AfterSelect
        If FilmView.SelectedNode Is Nothing Then Exit Sub
        CleanUp()
        Select Case ListState
            Case "Favourits"
                _Utils.FindInFavorits(FilmView.SelectedNode.Text, True)
            Case "Viewed"
                _Utils.FindInViewed(FilmView.SelectedNode.Text, True)
            Case Else
                _Utils.FindInXml(FilmView.SelectedNode.Text, True)
        End Select
    End Sub

    ''' <summary>
    ''' Clears every detail that the Utils routines fill, and hides the labels they only ever show.
    ''' </summary>
    Public Sub CleanUp()
        For Each Pic As PictureBox In New PictureBox() {PicFilm, PicCountry, PicRec1, PicRec2, PicRec3, PicRec4, PicRec5, PicStar1, PicStar2, PicStar3, PicStar4, PicStar5, PicStar6, PicStar7, PicStar8, PicStar9, PicStar10}
            Pic.Image = Nothing
        Next
        For Each Txt As Control In New Control() {LblGenre, LblTime, LblCast, LblDirector, LblUsrCom, LblRating, LblParental, LblUsersRating, LblCriticsRating, LblBoxOffice, TxtPlot, TxtRec1, TxtRec2, TxtRec3, TxtRec4, TxtRec5}
            Txt.Text = ""
        Next
        LblCritics.Visible = False
        LblUsers.Visible = False
        LblBoxOffice.Visible = False
        LblCountry.Visible = False
    End Sub

    ''' <summary>
    ''' Searches the web for the selected film, under its original name when it was renamed.
    ''' </summary>
    Private Sub FindSelectedFilm()
        Dim Name As String = _Utils.GetRenamed(FilmView.SelectedNode.Text)
        If Name = "" Then Name = FilmView.SelectedNode.Text
        Dim Finder As New FindFilmInfo
        Finder.FindInfo(Name)
    End Sub

    Private Sub TSFindInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSFindInfo.Click
        If FilmView.SelectedNode Is Nothing Then Exit Sub
        Abort = False
        FindSelectedFilm()
    End Sub

    ''' <summary>
    ''' Searches every listed film, or with FindAll off only those not yet in MyFilms.db, until Abort.
    ''' </summary>
    Private Sub TSFindAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSFindAll.Click
        Abort = False
        For Each Film As TreeNode In FilmView.Nodes
            If Abort Then Exit For
            If My.Settings.FindAll OrElse Not _Utils.FindInXml(Film.Text) Then
                FilmView.SelectedNode = Film
                FindSelectedFilm()
            End If
        Next
    End Sub

    ''' <summary>
    ''' A path under the film node: Group 0 is "Files", 1 is "SubTitles". A manual film listed by
    ''' Utils.LoadAllManual holds its one path directly under the film.
    ''' </summary>
    Private Function FilmPath(ByVal Film As TreeNode, ByVal Group As Integer, ByVal Index As Integer) As String
        Try
            If Film.Nodes(Group).Nodes.Count = 0 Then Return If(Group = 0 And Index = 0, Film.Nodes(0).Text, "")
            Return Film.Nodes(Group).Nodes(Index).Text
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The total frames of an AVI file, a 32-bit little-endian number at byte 48 of its header; ""
    ''' when the file has none.
    ''' </summary>
    Private Function GetFrames(ByVal Path As String) As String
        Try
            Using Reader As New BinaryReader(File.OpenRead(Path))
                If New String(Reader.ReadChars(4)) <> "RIFF" Then Return ""
                Reader.BaseStream.Seek(48, SeekOrigin.Begin)
                Return Reader.ReadInt32().ToString
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub TSPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPlay.Click
        If FilmView.SelectedNode Is Nothing Then Exit Sub
        Dim Film As TreeNode = FilmView.SelectedNode
        Dim Cd1 As String = FilmPath(Film, 0, 0), Cd2 As String = FilmPath(Film, 0, 1)
        _Utils.PlayFile(Cd1, GetFrames(Cd1), Cd2, If(Cd2 <> "", GetFrames(Cd2), ""), FilmPath(Film, 1, 0), FilmPath(Film, 1, 1))
    End Sub

    Private Sub TSTrailer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSTrailer.Click
        If FilmView.SelectedNode Is Nothing Then Exit Sub
        Dim Link As String = _Utils.GetTrailerLink(FilmView.SelectedNode.Text)
        If Link <> "" Then Shell("explorer.exe " & Link)
    End Sub

    ''' <summary>
    ''' AddMovie lists the new film and writes Manual.txt; the catalogue keeps it so that
    ''' Utils.LoadAllManual lists it after a restart.
    ''' </summary>
    Private Sub TSAddMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSAddMovie.Click
        Dim Count As Integer = FilmView.Nodes.Count
        AddMovie.ShowDialog()
        If FilmView.Nodes.Count > Count Then
            Dim Added As TreeNode = FilmView.Nodes(FilmView.Nodes.Count - 1)
            If Added.Text <> "" Then _Utils.AddMovieToDb(Added.Text, FilmPath(Added, 0, 0))
            ShowTotal()
        End If
    End Sub

    Private Sub TSRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSRename.Click
        Rename.ShowDialog()
    End Sub

    Private Sub TSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEdit.Click
        EditMovieInfo.State = IIf(ListState = "Viewed", "Viewed", "All")
        EditMovieInfo.ShowDialog()
        FilmView_AfterSelect(Nothing, Nothing)
    End Sub

    Private Sub TSRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSRemove.Click
        If FilmView.SelectedNode Is Nothing Then Exit Sub
        _Utils.RemoveMovieFromDb(FilmView.SelectedNode.Text)
        _Utils.DeleteGraphics(FilmView.SelectedNode.Text)
        FilmView.SelectedNode.Remove()
        ShowTotal()
    End Sub

    Private Sub ButSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSearch.Click
        ListState = "All"
        SearchMovie.ShowDialog()
    End Sub

    Private Sub TSTopTen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSTopTen.Click
        TopTen.ShowDialog()
    End Sub

    Private Sub TSReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSReport.Click
        Report.ShowDialog()
    End Sub

    Private Sub TSSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSettings.Click
        Settings.ShowDialog()
    End Sub

    Private Sub TSUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSUpdates.Click
        Dim Updater As New Update
        Updater.CheckUpdates()
    End Sub

    Private Sub TSAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSAbout.Click
        About.ShowDialog()
    End Sub

End Class
