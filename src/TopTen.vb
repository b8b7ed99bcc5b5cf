' Builds a window showing ten films, each with its poster and details. On load it fills FilmRes
' from FindTopTen. For each film name it asks FindGoogle for an IMDb title path and scrapes that
' page into the per-film fields. It then appends those fields to the list returned by
' FindInNyTimes and stores that list in MajorResults. MajorResults, pics and the thumbnail
' tooltips share the same zero-based film order, so a click on thumbnail n reads entry n - 1 of
' each. Every parser extracts text through the shared Find helper, and any failure yields an empty
' string instead of an error.
Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Windows.Forms

Public Class TopTen
    Private _Utils As Utils
    ''' <summary>
    ''' One ArrayList per film, in thumbnail order. Entries 0 to 6 come from FindFilmInNy, and 7 to
    ''' 11 are the IMDb poster, genre, rating, rating number and director appended in Load.
    ''' </summary>
    Private MajorResults As ArrayList
    ''' <summary>
    ''' Holds the last downloaded IMDb page. FindUserRating reads this field rather than its own
    ''' argument.
    ''' </summary>
    Private _urlContent As String
    Private _url As String
    Private _BaseUrl As String
    Private _ImdbUrl As String
    Private _imdbPicPath As String
    Private _genre As String
    Private _userRating As String
    ''' <summary>
    ''' The part of the rating before the "/", such as "7.8" from "7.8/10". LoadInfo turns it into
    ''' stars.
    ''' </summary>
    Private _gold As String
    Private _Director As String
    ''' <summary>
    ''' Thumbnail boxes, filled in Load so that pics(i - 1) is the box for film i.
    ''' </summary>
    Dim pics As ArrayList


    Public Sub New()
        _Utils = New Utils
        MajorResults = New ArrayList
        _BaseUrl = "http://www.imdb.com"
        _ImdbUrl = "http://www.imdb.com/find?s=all&q="
        pics = New ArrayList
        InitializeComponent()
    End Sub

    Private Sub TopTen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Top10Progress = Nothing
        ' Stops the player so a loaded clip does not keep running once the window is gone.
        WMP.Ctlcontrols.stop()
    End Sub
    Private Sub TopTen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Show Search Progress 
        Top10Progress.Show()

        'Load Colors
        Dim _colors As colors = colors.Instance
        _colors.LoadTopTenColors()

        Dim _FindNewMoviesDBObject As FindTopTen
        Dim Movie As String

        Dim FilmRes = New ArrayList
        Dim TopTenOk As Boolean
        _FindNewMoviesDBObject = New FindTopTen

        Try
            ' FindNewFilms fills FilmRes, with the list's title at index 0 and film names at 1 to
            ' 10. An exception here leaves TopTenOk False, so it is handled like a failed search.
            TopTenOk = _FindNewMoviesDBObject.FindNewFilms(FilmRes)
        Catch ex As Exception
        End Try
        ' Without the list there is nothing to show: the progress window closes, the user is told
        ' and this window closes.
        If Not TopTenOk Then
            Top10Progress.Close()
            MsgBox("Failed To Find Top Ten", MsgBoxStyle.Critical)
            Me.Close()
            Return
        End If
        TopTenOk = False
        LblHeader.Text = "Top 10 Movies For " + FilmRes(0)
        pics.Add(PicFilm1)
        pics.Add(PicFilm2)
        pics.Add(PicFilm3)
        pics.Add(PicFilm4)
        pics.Add(PicFilm5)
        pics.Add(PicFilm6)
        pics.Add(PicFilm7)
        pics.Add(PicFilm8)
        pics.Add(PicFilm9)
        pics.Add(PicFilm10)

        For indexer = 1 To 10
            Try

                ' Reset for each film so a page that is not found does not carry over the previous
                ' film's poster, genre, rating or director.
                _imdbPicPath = ""
                _genre = ""
                _userRating = ""
                _gold = ""
                _Director = ""

                Try
                    ' Each progress bar update is wrapped because setting a value outside the
                    ' bar's range throws, and a progress display should not abort the film.
                    Top10Progress.ProgBarMovie.Value = 1
                Catch ex As Exception

                End Try
                Top10Progress.LblSearching.Text = "Searching " + FilmRes(indexer) + "..."
                ' The loop runs on the UI thread, so DoEvents lets the progress window repaint
                ' between slow web calls.
                Application.DoEvents()

                Movie = FilmRes(indexer)

                Dim _FindInGoogleDBObject As FindGoogle
                _FindInGoogleDBObject = New FindGoogle
                _url = _FindInGoogleDBObject.FindFilmInGoogle(FilmRes(indexer))


                ' Only a short relative path containing "/title" is accepted. It is made absolute
                ' by prefixing the site root. Anything else leaves the IMDb fields at their reset
                ' values.
                If _url <> "" And _url.ToLower.Contains("/title") And _url.Length < 20 Then
                    _url = _BaseUrl & _url
                    Dim _uri As Uri = New Uri(_url)
                    _urlContent = _Utils.GetPageAsString(_uri, "IMDb User Rating:")
                    ' Web2FindInfo fills the shared fields _imdbPicPath, _genre, _userRating,
                    ' _gold and _Director, which are read a few lines below.
                    Web2FindInfo(_urlContent)
                    Try
                        Top10Progress.ProgBarMovie.Value = 2
                    Catch ex As Exception
                    End Try
                    Application.DoEvents()
                End If

                'Now Search for Film On "New York Times"
                Dim _NyDBObject As FindInNyTimes
                _NyDBObject = New FindInNyTimes
                Dim NyResults As New ArrayList
                NyResults = _NyDBObject.FindFilmInNy(FilmRes(indexer), "", FilmRes(indexer))
                Try
                    Top10Progress.ProgBarMovie.Value = 3
                Catch ex As Exception
                End Try
                Application.DoEvents()
                'Add To Results
                NyResults.Add(_imdbPicPath)
                NyResults.Add(_genre)
                NyResults.Add(_userRating)

                NyResults.Add(_gold)
                NyResults.Add(_Director)

                ' The IMDb poster is preferred. When it is empty, entry 0 of the FindFilmInNy
                ' results is used as the image address instead.
                If NyResults(7) = "" Then
                    _Utils.LoadWebImageToPictureBox(pics(indexer - 1), NyResults(0), False, True)
                Else
                    _Utils.LoadWebImageToPictureBox(pics(indexer - 1), NyResults(7), False, True)
                End If

                ' The tooltip is the only place the film's name is kept for display. LoadInfo
                ' reads it back into LblFilmName.
                ToolTip1.SetToolTip(pics(indexer - 1), FilmRes(indexer))
                ' MajorResults(i - 1) matches pics(i - 1): a film that fails before this Add gets
                ' an empty entry in the Catch below.
                MajorResults.Add(NyResults)
                Try
                    Top10Progress.ProgBarAll.Value = indexer
                Catch ex As Exception
                End Try
                Application.DoEvents()
            Catch ex As Exception
                ' The count check avoids adding a second entry when the exception came after the
                ' Add had already succeeded.
                If MajorResults.Count < indexer Then MajorResults.Add(New ArrayList)
            End Try

        Next
        Top10Progress.Close()
        ' Shows the first film's details once all ten are loaded, as if its thumbnail had been
        ' clicked.
        PicFilm1_Click(Nothing, Nothing)
    End Sub

    Private Function Web2FindInfo(ByVal UrlContent As String) As Boolean


        Try
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''' PARSE URL's FOR USER RATING, PIC Genre, Score  ''
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If UrlContent.Contains("IMDb User Rating:") Then

                ' Order matters here. FindDirector takes the text ByRef and cuts away everything
                ' before "director:", so FindGenre only searches what follows that marker.
                ' FindUserRating reads the untouched _urlContent field instead.
                _imdbPicPath = FindPicPath(UrlContent)


                'Find Director
                _Director = FindDirector(UrlContent)
                ' The numeric character references are dropped from the name, except &#229;, which
                ' becomes a plain "a".
                _Director = _Director.Replace("&#246;", "")
                _Director = _Director.Replace("&#237;", "")
                _Director = _Director.Replace("&#241;", "")
                _Director = _Director.Replace("&#229;", "a")

                'Find Genre
                _genre = FindGenre(UrlContent)

                'Find User Rating
                _userRating = FindUserRating(UrlContent)

                'Find Gold Stars
                _gold = FindGoldStars(_userRating)

            End If
            ' Returns True even when the page lacks the rating marker. In that case the fields
            ' keep the empty values set by Load.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Private Function FindPicPath(ByRef WebSource As String) As String
        Try

            If WebSource.Contains("Poster Not Submitted") Then
                Return ""
            End If
            Dim RelevantSource As String
            ' The first attempt takes the text from "http" up to "height" after the photogallery
            ' marker. The fallback takes the text right after "src=" (AddToStart 4 equals its
            ' length) following "poster".
            RelevantSource = Find(WebSource, "photogallery"" title=", "http", "height", "width", "", False, 0, 0)
            If RelevantSource = "" Then
                RelevantSource = Find(WebSource, "poster", "src=", "height", "width", "", False, 0, 4)
            End If

            ' Everything after ".jpg" and every double quote is removed, leaving just the image
            ' address.
            If RelevantSource.Contains(".jpg") Then RelevantSource = RelevantSource.Substring(0, RelevantSource.IndexOf(".jpg") + 4)
            RelevantSource = RelevantSource.Replace(Chr(34), "")
            Return RelevantSource
        Catch ex As Exception
        End Try
        Return ""
    End Function
    ''''''''''''''''''''
    '' Find Genre   ''
    ''''''''''''''''''''
    Private Function FindGenre(ByRef WebSource As String) As String
        Try
            'Genre : </b> <a href="/Sections/Genres/Mystery/">Mystery</a> | <a href="/Sections/Genres/Thriller/">Thriller</a><br>
            Dim RelevantSource As String
            ' This is the only call in Multi mode. Genre names are collected from each "\">" up to
            ' "</a>" until "<br>" is reached, with Find joining them by "/".
            RelevantSource = Find(WebSource, "genre:", Chr(34) + ">", "</a>", "<br>", "Genre : ", True, 0, 2)
            Return RelevantSource

        Catch ex As Exception
        End Try

        Return ""
    End Function

    '''''''''''''''''''']
    '' Find User Rating
    '''''''''''''''''''']
    Private Function FindUserRating(ByRef WebSource As String) As String
        Try
            Dim RelevantSource As String
            RelevantSource = Find(_urlContent, "starbar static", "b>", "</b>", "votes", "Rating : ", False, 20, 2)
            ' A rating such as "7.8/10" has six characters. Longer text means the markers matched
            ' something other than a rating, so it is discarded.
            If RelevantSource.Length > 7 Then Return ""
            Return RelevantSource
        Catch ex As Exception
        End Try
        Return ""

    End Function

    Private Function FindGoldStars(ByVal Rating As String) As String
        Try

            Dim nOfGoldStars As String
            ' Takes the text before the first "/", so "7.8/10" gives "7.8". An empty rating or one
            ' without "/" makes Substring throw, and the result becomes "0".
            nOfGoldStars = Rating.Substring(0, Rating.IndexOf("/"))
            If CInt(nOfGoldStars) = 0 Then
            End If
            Return nOfGoldStars
        Catch ex As Exception
        End Try
        Return "0"
    End Function


    ''''''''''''''''''''''
    '' Find Director   ''
    ''''''''''''''''''''''
    Private Function FindDirector(ByRef WebSource As String) As String
        Dim sFind As String = "director:"
        If WebSource.ToLower.Contains(sFind) Then
            Try
                ' Because WebSource is ByRef, this cut also shortens the caller's string. The name
                ' is then the text between the first "\">" and the first "</a" after the marker.
                WebSource = WebSource.Remove(0, WebSource.ToLower.IndexOf(sFind))
                Return WebSource.Substring(WebSource.IndexOf(Chr(34) + ">") + 2, WebSource.IndexOf("</a") - (WebSource.IndexOf(Chr(34) + ">") + 2))
            Catch ex As Exception
            End Try

        End If
        Return ""

    End Function

    ''' <summary>
    ''' Each pass puts the image into the first empty star box, so successive calls lay out gold,
    ''' half and gray stars from left to right. This works only because CleanUp emptied all ten
    ''' boxes first. Requests beyond ten are ignored. An unknown Star leaves Pict as Nothing, so it
    ''' has no effect.
    ''' </summary>
    Public Sub LoadStars(ByVal Star As String, ByVal HowMany As Integer)
        Try

            Dim Pict As Image = Nothing
            ''''''''''''''''''''''''''''''''''''
            ''' Set The relevant star pic    ''
            ''''''''''''''''''''''''''''''''''''
            Select Case Star
                Case "Gold" : Pict = My.Resources.goldstar
                Case "Gray" : Pict = My.Resources.greystar
                Case "Half" : Pict = My.Resources.halfgold
            End Select

            '''''''''''''''''''''''''''''''''''''''''''''''''''
            ''' Set The First Empty One                      ''
            '''''''''''''''''''''''''''''''''''''''''''''''''''
            For i As Integer = 1 To HowMany
                If PicStar1.Image Is Nothing Then
                    PicStar1.Image = Pict
                Else
                    If PicStar2.Image Is Nothing Then
                        PicStar2.Image = Pict
                    Else
                        If PicStar3.Image Is Nothing Then
                            PicStar3.Image = Pict
                        Else
                            If PicStar4.Image Is Nothing Then
                                PicStar4.Image = Pict
                            Else
                                If PicStar5.Image Is Nothing Then
                                    PicStar5.Image = Pict
                                Else
                                    If PicStar6.Image Is Nothing Then
                                        PicStar6.Image = Pict
                                    Else
                                        If PicStar7.Image Is Nothing Then
                                            PicStar7.Image = Pict
                                        Else
                                            If PicStar8.Image Is Nothing Then
                                                PicStar8.Image = Pict
                                            Else
                                                If PicStar9.Image Is Nothing Then
                                                    PicStar9.Image = Pict
                                                Else
                                                    If PicStar10.Image Is Nothing Then
                                                        PicStar10.Image = Pict
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            Next

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' index is one-based. Each field is read in its own Try, so a film stored as an empty
    ''' ArrayList, or with a missing entry, just leaves that part blank after CleanUp.
    ''' </summary>
    Private Sub LoadInfo(ByVal index As Integer)

        ' Clean Up
        CleanUp()

        Try
            Me.TxtPlot.Text = MajorResults(index - 1)(1)
        Catch ex As Exception
        End Try
        Try
            If MajorResults(index - 1)(2).Contains("localhost") Then
                ' The "localhost" host in the clip address is replaced before it is given to the
                ' player.
                WMP.URL = MajorResults(index - 1)(2).Replace("localhost", "www.totaleclips.com")
            Else
                WMP.URL = MajorResults(index - 1)(2)
            End If
            ' Setting URL can start playback. Stopping right after leaves the clip loaded but
            ' waiting for the user.
            WMP.Ctlcontrols.stop()
        Catch ex As Exception

        End Try

        Try
            Me.LblCast.Text = MajorResults(index - 1)(3)
        Catch ex As Exception

        End Try
        Try
            Me.LblTime.Text = MajorResults(index - 1)(4) + " Minutes"
            ' An empty running time would otherwise show just " Minutes", so the label is cleared
            ' instead.
            If LblTime.Text = " Minutes" Then LblTime.Text = ""
        Catch ex As Exception
        End Try

        Try
            Me.LblParental.Text = "Parental Rating : " + MajorResults(index - 1)(5)
            If LblParental.Text = "Parental Rating : " Then LblParental.Text = ""
        Catch ex As Exception

        End Try

        Try
            Me.LblGenre.Text = MajorResults(index - 1)(8)
        Catch ex As Exception
        End Try
        Try
            Me.LblRating.Text = MajorResults(index - 1)(9)
        Catch ex As Exception

        End Try

        Try
            Dim RateIMDB As String = MajorResults(index - 1)(10)
            ' The last character decides whether a half star is shown. For "7.8" it is "8", which
            ' is above 5: CInt rounds 7.8 to 8, giving 7 gold, 1 half and 2 gray. For "7.3" the
            ' result is 7 gold and 3 gray, and for "7.5" it is 7 gold, 1 half and 2 gray. The
            ' fallback "0" gives 10 gray.
            Dim sGold As String = RateIMDB.Substring(RateIMDB.Length - 1, 1)
            If CInt(sGold) > 5 Then
                LoadStars("Gold", CInt(RateIMDB) - 1)
                LoadStars("Half", 1)
                LoadStars("Gray", 10 - CInt(RateIMDB))
            Else
                LoadStars("Gold", Int(RateIMDB))
                If CInt(sGold) = 5 Then
                    LoadStars("Half", 1)
                    LoadStars("Gray", 10 - Int(RateIMDB) - 1)
                Else
                    LoadStars("Gray", 10 - CInt(RateIMDB))
                End If
            End If

        Catch ex As Exception
        End Try
        Try
            Me.LblDirector.Text = MajorResults(index - 1)(11)
        Catch ex As Exception
        End Try
        Try
            LblFilmName.Text = ToolTip1.GetToolTip(pics(index - 1))
        Catch ex As Exception
        End Try

    End Sub


    Private Sub PicFilm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm1.Click

        LoadInfo(1)
        ' The image is copied after LoadInfo because CleanUp inside it sets MajorPic.Image to
        ' Nothing.
        Me.MajorPic.Image = Me.PicFilm1.Image
        MajorPic.Refresh()
    End Sub


    Private Sub PicFilm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm2.Click
        LoadInfo(2)
        Me.MajorPic.Image = Me.PicFilm2.Image
        MajorPic.Refresh()
    End Sub

    Private Sub PicFilm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm3.Click

        LoadInfo(3)
        Me.MajorPic.Image = Me.PicFilm3.Image
        MajorPic.Refresh()
    End Sub

    Private Sub PicFilm4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm4.Click

        LoadInfo(4)
        Me.MajorPic.Image = Me.PicFilm4.Image
        MajorPic.Refresh()
    End Sub

    Private Sub PicFilm5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm5.Click
        LoadInfo(5)
        Me.MajorPic.Image = Me.PicFilm5.Image
        MajorPic.Refresh()
    End Sub
    Private Sub PicFilm6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm6.Click
        LoadInfo(6)
        Me.MajorPic.Image = Me.PicFilm6.Image
        MajorPic.Refresh()
    End Sub
    Private Sub PicFilm7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm7.Click
        LoadInfo(7)
        Me.MajorPic.Image = Me.PicFilm7.Image
        MajorPic.Refresh()
    End Sub
    Private Sub PicFilm8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm8.Click
        LoadInfo(8)
        Me.MajorPic.Image = Me.PicFilm8.Image
        MajorPic.Refresh()
    End Sub
    Private Sub PicFilm9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm9.Click
        LoadInfo(9)
        Me.MajorPic.Image = Me.PicFilm9.Image
        MajorPic.Refresh()
    End Sub
    Private Sub PicFilm10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFilm10.Click
        LoadInfo(10)
        Me.MajorPic.Image = Me.PicFilm10.Image
        MajorPic.Refresh()
    End Sub

    Private Sub CleanUp()
        ''''''''''''''''''''''''''''''''''''''''''
        ''' Clear All Fields for a new Search  ''
        ''''''''''''''''''''''''''''''''''''''''''
        Try
            LblGenre.Text = ""
            LblRating.Text = ""
            TxtPlot.Text = ""
            MajorPic.Image = Nothing
            ' The star boxes must be emptied before LoadStars runs, because it only writes into
            ' boxes whose Image is Nothing.
            PicStar1.Image = Nothing
            PicStar2.Image = Nothing
            PicStar3.Image = Nothing
            PicStar4.Image = Nothing
            PicStar5.Image = Nothing
            PicStar6.Image = Nothing
            PicStar7.Image = Nothing
            PicStar8.Image = Nothing
            PicStar9.Image = Nothing
            PicStar10.Image = Nothing
            WMP.URL = ""
            LblCast.Text = ""
            LblTime.Text = ""
            LblDirector.Text = ""
            LblParental.Text = ""
            LblFilmName.Text = ""
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Extracts the text between StartSentence (skipping AddToStart characters past it) and
    ''' EndSentence, searched after the first What marker. Matching is case-insensitive because
    ''' every search uses the lowercased copy, while the text is cut from the original. Any failure,
    ''' including a marker that is missing or out of order, returns "".
    ''' </summary>
    Private Function Find(ByVal WebContent As String, ByVal What As String, ByVal StartSentence As String, ByVal EndSentence As String, ByVal EndOfString As String, ByVal Found As String, ByVal Multi As Boolean, Optional ByVal AddToFirstTrim As Integer = 0, Optional ByVal AddToStart As Integer = 2) As String
        Dim SmallCase As String
        Dim Start As Integer
        Dim [End] As Integer
        Dim Current As Integer
        Try


            SmallCase = WebContent.ToLower
            Start = SmallCase.IndexOf(What.ToLower)
            ' This removes Start characters beginning at AddToFirstTrim, so the text keeps its
            ' first AddToFirstTrim characters followed by everything from the marker on. With 0,
            ' the text simply begins at the marker. A missing What gives Start = -1, which throws
            ' and leads to "".
            WebContent = WebContent.Remove(0 + AddToFirstTrim, Start)
            SmallCase = SmallCase.Remove(0 + AddToFirstTrim, Start)

            ' For the rating, the search moves on to "rating:" and skips ten characters past where
            ' it begins, before looking for StartSentence.
            If What = "starbar static" Then
                Start = SmallCase.IndexOf("rating:")
                WebContent = WebContent.Remove(0, Start + 10)
                SmallCase = SmallCase.Remove(0, Start + 10)
            End If

            Dim Resault As String = ""
            If Multi Then
                ' The loop continues while the next StartSentence comes before EndOfString. Each
                ' pass appends one piece and drops the text through EndSentence plus three
                ' characters, so the next search starts after it.
                While SmallCase.IndexOf(StartSentence) < (SmallCase.IndexOf(EndOfString))
                    Start = SmallCase.IndexOf(StartSentence) + AddToStart
                    Resault += WebContent.Substring(Start, SmallCase.IndexOf(EndSentence) - Start)
                    [End] = SmallCase.IndexOf(EndSentence) + 3
                    WebContent = WebContent.Remove(0, [End])
                    SmallCase = SmallCase.Remove(0, [End])

                    ' For genres, a "/" separator is added unless the remaining text starts with
                    ' ">". A piece containing "more" has "/more" removed and ends the loop.
                    If Found = "Genre : " And Not Resault.Contains("more") And Not SmallCase.StartsWith(">") Then
                        Resault += "/"
                    ElseIf Resault.Contains("more") Then
                        Resault = Resault.Replace("/more", "")
                        Exit While
                    Else
                        Exit While
                    End If
                End While
            Else

                Current = SmallCase.IndexOf(StartSentence) + AddToStart
                ' EndSentence must appear after the start point. Otherwise the length is negative,
                ' Substring throws, and the result is "".
                Resault += WebContent.Substring(Current, SmallCase.IndexOf(EndSentence) - Current).TrimStart(" "c)
            End If


            ' Trailing quotes and a carriage return left by the cut are removed.
            Resault = Resault.TrimEnd(""""c)
            Resault = Resault.TrimEnd(ControlChars.Cr)


            If AddToFirstTrim = 8 Then
                If Resault.IndexOf(".jpg") + 4 <> Resault.Length Then
                    Resault = Resault.Substring(0, Resault.IndexOf(".jpg") + 4)
                End If
            End If

            Return Resault

        Catch ex As Exception
            Return ""

        End Try


    End Function

End Class
