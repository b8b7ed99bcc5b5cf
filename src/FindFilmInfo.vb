' Gathers details for the film selected in Main.FilmView from several web sources and writes them
' out through Utils.WriteToXml. FindInfo drives the run. It resolves a title page, either through
' FindGoogle or by parsing the search results in Web1FindLink and FindFilm. Web2FindInfo extracts
' fields from that page, and FindInNyTimes, FindYahoo, the nfo search in Web3FindPicAndPlot and
' FindTrailer then fill the gaps. The stages share state only through the class fields, so a later
' stage reads what an earlier one stored, and the order of assignments decides which source wins.
' Most extractors are built on Find, which cuts text between marker strings.
Imports System.Collections.Generic
Imports Microsoft.Win32

Public Class FindFilmInfo

#Region "Declare Variables"

    ''' <summary>
    ''' Current page address. FindInfo first sets it to the chosen title page or the search URL,
    ''' then reuses it for the nfo search query.
    ''' </summary>
    Dim _url As String = ""
    Dim _BaseUrl As String = "http://www.imdb.com"
    ''' <summary>
    ''' Search prefix; FindInfo appends the URL-encoded film name to it.
    ''' </summary>
    Dim _ImdbUrl As String = "http://www.imdb.com/find?s=all&q="
    Dim _BaseNfoUrl As String = "http://www.nfo.co.il/modules.php?name=Edonkey&d_op=search&query="
    Dim _TrailerSearchUrl As String = ""
    Dim _urlContent As String = ""
    Dim _title As String = ""
    Dim _genre As String = ""
    Dim _userRating As String = ""
    ''' <summary>
    ''' Rating before the slash, kept as text; it stays "0" when FindGoldStars can't read a number.
    ''' </summary>
    Dim _gold As String = "0"
    Dim _halfGold As Integer
    Dim _usrcom As String = ""
    ''' <summary>
    ''' Filled by FindRecommended and FindRecommendedTxt. Either can be Nothing when the page has
    ''' fewer than five entries after the anchor.
    ''' </summary>
    Dim _recomended As ArrayList
    Dim _recomendedTxt As ArrayList
    Dim _plot As String = ""
    Dim _nfoPicPath As String = ""
    Dim _imdbPicPath As String = ""
    Dim _YahooPicPath As String = ""
    Dim _nyPicPath As String = ""
    ''' <summary>
    ''' Whichever picture path FindInfo's fallback chain settled on; this is the path written out.
    ''' </summary>
    Dim _selectedPic As String = ""
    ''' <summary>
    ''' Scratch value for the FindNfoPicPath candidates; NotFound also writes a marker text into it.
    ''' </summary>
    Dim _PicturePath As String = ""
    Dim _TrailerLink As String = ""
    Dim _Utils As Utils = New Utils
    Dim _FilmName As String = ""
    Dim _OrginalFilmName As String = ""
    ''' <summary>
    ''' Positional results from FindInNyTimes, read by index in FindInfo: 0 picture, 1 plot, 2
    ''' trailer, 3 cast, 4 time, 5 parental guide, 6 year.
    ''' </summary>
    Dim _NyResults As ArrayList
    ''' <summary>
    ''' Positional results from FindYahoo: 0 picture, 1 critics, 2 box office, 3 users, 4 parental
    ''' guide.
    ''' </summary>
    Dim _YahooResults As ArrayList
    Dim _Time As String = ""
    Dim _Cast As String = ""
    Dim _Director As String = ""
    Dim _Country As String = ""
    Dim _Critics As String = ""
    Dim _Users As String = ""
    Dim _BoxOffice As String = ""
    ''' <summary>
    ''' Title as the site spells it. FindFilm sets it when it picks a result; otherwise Web2FindInfo
    ''' cuts it from the page title. It is the preferred name for the NY lookup.
    ''' </summary>
    Dim _WebName As String = ""
    Dim _Runtime As String
    Dim _YahooParental As String = ""
    Dim _NyParental As String = ""
    ''' <summary>
    ''' Taken from the NY results and passed to FindYahoo; it stays 0 when NY returns nothing.
    ''' </summary>
    Dim _Year As Integer = 0
    ''' <summary>
    ''' Cast extracted from the title page; when it is non-empty it replaces the NY cast before
    ''' writing.
    ''' </summary>
    Dim _ImdbCast As String = ""

#End Region

#Region "Find Info"

    ''' <summary>
    ''' FilmName is the search text; the selected node's own text is kept apart for exact-title
    ''' matching. Data reaches WriteToXml only when Web2FindInfo succeeds and Main.Abort stays clear
    ''' at every checkpoint.
    ''' </summary>
    Public Function FindInfo(ByVal FilmName As String) As Boolean

        FindProgress.Show()
        ' Unencoded node text. FindGoogle and FindYahoo receive it, FindInNyTimes gets it
        ' alongside the web name, and FindFilm compares result titles against the node text
        ' directly.
        _OrginalFilmName = Main.FilmView.SelectedNode.Text

        FindProgress.LblLog.Text = "Searching " & FilmName

        FilmName = FilmName.TrimEnd(" ")

        Dim ContainsChar As Boolean = FilmName.Contains("&")
        ' '&' is encoded before spaces so that it can't split the query string.
        If ContainsChar = True Then FilmName = FilmName.Replace("&", "%26")
        FilmName = FilmName.Replace(" ", "%20")
        ' Example: "Rocky II Returns " becomes "rocky%20ii%20returns" and then
        ' "rocky%202%20returns". A trailing "II" is not rewritten: "Rocky II" stays "rocky%20ii"
        ' because the space after it was trimmed.
        FilmName = FilmName.ToLower.Replace("%20ii%20", "%202%20")

        Dim f As FindGoogle = New FindGoogle

        _url = f.FindFilmInGoogle(_OrginalFilmName)

        ' The FindGoogle answer is kept only when it is a short relative title path: non-empty,
        ' containing "/title" and under 20 characters. Anything else is dropped so that the
        ' search-page route runs.
        If _url <> "" And _url.ToLower.Contains("/title") And _url.Length < 20 Then
            _url = _BaseUrl & _url
        Else
            _url = ""
        End If

        ' Lets the progress window repaint and the abort flag change between stages. Exiting at a
        ' checkpoint skips every later stage, including the write.
        Application.DoEvents()

        If Main.Abort = True Then Exit Function

        Dim WebUrl As New Uri(_ImdbUrl & FilmName)

        ' Search route. Web1FindLink either keeps the fetched page in _urlContent, because the
        ' search landed straight on a title page, or clears it and points _url at the chosen
        ' result. In the second case the title page is fetched here.
        If _url = "" Then
            _url = _ImdbUrl & FilmName

            Web1FindLink(_Utils.GetPageAsString(WebUrl, "Displaying"))

            If _urlContent = "" Then
                WebUrl = New Uri(_url)
                _urlContent = _Utils.GetPageAsString(WebUrl, "IMDb User Rating:")
            End If
        Else
            WebUrl = New Uri(_url)
            _urlContent = _Utils.GetPageAsString(WebUrl, "IMDb User Rating:")
        End If

        Try
            ' The trailer URL is derived from the shape of _url. When _url is still the search
            ' URL, the id after the first "title/" in the content is used. Any failure leaves
            ' _TrailerSearchUrl empty, and Web2FindInfo then fills it from the page's own trailer
            ' link.
            If _url.EndsWith("/") = True Then
                _TrailerSearchUrl = _url & "trailers"
            ElseIf _url.Contains("/title/") Then
                _TrailerSearchUrl = _url & "/trailers"
            Else
                Dim TrailerUrlContent As String = _urlContent.Remove(0, _urlContent.IndexOf("title/"))
                _TrailerSearchUrl = _BaseUrl & "/title/" & Find(TrailerUrlContent, "/", "tt", "/", ">", "", False, 0, 0, 1) & "/trailers"
            End If
        Catch ex As Exception
        End Try

        Application.DoEvents()

        If Main.Abort = True Then Exit Function

        ' Web2FindInfo returns True even when the rating marker is missing. In that case the later
        ' sources still run with the page fields at their defaults.
        If Web2FindInfo(_urlContent) = True Then

            If Main.Abort = True Then Exit Function


            Dim FindInNyTimes As FindInNyTimes = New FindInNyTimes
            ' Prefers the site's spelling of the title when one is known; the director and the
            ' node text go along with it.
            _NyResults = FindInNyTimes.FindFilmInNy(IIf(_WebName = "", _OrginalFilmName, _WebName), _Director, _OrginalFilmName)

            ' Only the picture is guarded against empty values. Trailer, cast and parental guide
            ' are taken as given, plot is replaced only when empty or when FullPlot is set, and
            ' time falls back to the title-page runtime.
            If _NyResults.Count > 0 Then
                If _NyResults(0) <> "" Then _nyPicPath = _NyResults(0)
                If _plot = "" Or My.Settings.FullPlot = True Then _plot = _NyResults(1)
                _TrailerLink = _NyResults(2)
                _Cast = _NyResults(3)
                _Time = IIf((_NyResults(4) = ""), _Runtime, _NyResults(4))
                _NyParental = _NyResults(5)
                ' The target is an Integer field, so the seventh entry must convert to a number.
                _Year = _NyResults(6)
            End If

            Application.DoEvents()

            If Main.Abort = True Then Exit Function


            Dim FindYahoo As FindYahoo = New FindYahoo
            _YahooResults = FindYahoo.FindFilmInYahoo(_OrginalFilmName, _Year)

            ' Each Yahoo value overrides the field only when it is non-empty.
            If _YahooResults IsNot Nothing Then
                If _YahooResults(0) <> "" Then _YahooPicPath = _YahooResults(0)
                If _YahooResults(1) <> "" Then _Critics = _YahooResults(1)
                If _YahooResults(2) <> "" Then _BoxOffice = _YahooResults(2)
                If _YahooResults(3) <> "" Then _Users = _YahooResults(3)
                If _YahooResults(4) <> "" Then _YahooParental = _YahooResults(4)
            End If

            Application.DoEvents()

            If Main.Abort = True Then Exit Function

            ' The nfo fallback runs when the title-page picture or plot is missing, or when the NY
            ' picture path is shorter than 13 characters.
            If _imdbPicPath = "" Or _plot = "" Or _nyPicPath.Length < 13 Then

                _url = FilmName.TrimEnd(" ")
                _url = FilmName.Replace(" ", "%20")
                _url = FilmName.Replace("%26", "&")
                ' The query ends up as FilmName with %26 turned back into '&' while spaces stay
                ' %20. The trailer URL was already derived from the earlier _url, so it is
                ' unaffected.
                _url = _BaseNfoUrl & _url

                WebUrl = New Uri(_url)
                Web3FindPicAndPlot(_Utils.GetPageAsString(WebUrl, "הורדות"))

            End If

            Application.DoEvents()

            If Main.Abort = True Then Exit Function

            Try
                ' The FindTrailer result wins. When it is empty, the NY trailer entry is used. Any
                ' exception here, including indexing an empty NY list, leaves no trailer.
                If _TrailerSearchUrl <> "" Then

                    Dim FindTrailer As FindTrailer = New FindTrailer

                    _TrailerLink = FindTrailer.FindLink(_TrailerSearchUrl)

                    If _TrailerLink = "" Then
                        _TrailerLink = IIf(_NyResults(2) Is Nothing, "", _NyResults(2))
                    End If
                End If
            Catch ex As Exception
                _TrailerLink = ""
            End Try


            Dim SubLoc1, SubLoc2, SubLoc3, SubLoc4 As String
            ' Reads the first two grandchildren under each of the selected node's first two
            ' children. A missing node throws and gives "".
            Try
                SubLoc1 = Main.FilmView.SelectedNode.Nodes.Item(0).Nodes.Item(0).Text
            Catch ex As Exception
                SubLoc1 = ""
            End Try
            Try
                SubLoc2 = Main.FilmView.SelectedNode.Nodes.Item(0).Nodes.Item(1).Text
            Catch ex As Exception
                SubLoc2 = ""
            End Try
            Try
                SubLoc3 = Main.FilmView.SelectedNode.Nodes.Item(1).Nodes.Item(0).Text
            Catch ex As Exception
                SubLoc3 = ""
            End Try
            Try
                SubLoc4 = Main.FilmView.SelectedNode.Nodes.Item(1).Nodes.Item(1).Text
            Catch ex As Exception
                SubLoc4 = ""
            End Try

            Application.DoEvents()

            If Main.Abort = True Then Exit Function

            ' Tries pictures from NY, then the title page, then Yahoo, then nfo. Each attempt uses
            ' a new PictureBox, and noError reports whether the load worked. The nfo path is
            ' chosen without checking its own load.
            Dim pic As PictureBox = New PictureBox
            Dim noError As Boolean = True

            _Utils.LoadWebImageToPictureBox(pic, _nyPicPath, False, noError)

            If noError = False Then
                pic = New PictureBox
                _Utils.LoadWebImageToPictureBox(pic, _imdbPicPath, False, noError)
                If noError = False Then
                    pic = New PictureBox
                    _Utils.LoadWebImageToPictureBox(pic, _YahooPicPath, False, noError)
                    If noError = False Then
                        pic = New PictureBox
                        _Utils.LoadWebImageToPictureBox(pic, _nfoPicPath, False, noError)
                        _selectedPic = _nfoPicPath
                    Else
                        _selectedPic = _YahooPicPath
                    End If
                Else
                    _selectedPic = _imdbPicPath
                End If
            Else
                _selectedPic = _nyPicPath
            End If

            Dim ParentalGuide As String
            ' The NY parental guide takes precedence over Yahoo's.
            If _NyParental <> "" Then
                ParentalGuide = _NyParental
            ElseIf _YahooParental <> "" Then
                ParentalGuide = _YahooParental
            Else
                ParentalGuide = ""
            End If

            If _ImdbCast <> "" Then _Cast = _ImdbCast

            If _Time = "" Then _Time = _Runtime

            Application.DoEvents()

            If Main.Abort = True Then Exit Function

            ' FilmName here is the encoded, lower-cased search text built at the top, not the node
            ' text.
            _Utils.WriteToXml(FilmName, SubLoc1, SubLoc2, SubLoc3, SubLoc4, _selectedPic, _genre, _gold, _plot, _recomended, _recomendedTxt, _userRating, _usrcom, _TrailerLink, _Cast, _Time, _Director, _Country, _Critics, _BoxOffice, _Users, ParentalGuide)

        End If

    End Function

    Private Function Web1FindLink(ByVal UrlContent As String) As Boolean

        FindProgress.LblLog.Text = "Searching .."

        ' Progress advances by Main.ProgVal and is clamped: at 95 with a step of 10 it becomes
        ' 100, not 105.
        If (FindProgress.FindProg.Value + Main.ProgVal) > 100 Then
            FindProgress.FindProg.Value = 100
        Else
            FindProgress.FindProg.Value += Main.ProgVal
        End If


        Application.DoEvents()

        ' A result list, detected by a case-sensitive "Displaying", is parsed by FindFilm. A page
        ' with a <title> and no "displaying" in any case is kept as a title page, so FindInfo
        ' skips its second fetch.
        If UrlContent.Contains("Displaying") Then

            Try
                _urlContent = ""

                Dim ImdbUrl As String = FindFilm(UrlContent)

                If ImdbUrl = "" Then
                    ' _url already holds the search URL that FindInfo set, so it is kept.
                Else
                    _url = _BaseUrl & ImdbUrl
                End If

            Catch ex As Exception
                ' On a parse failure, NotFound marks _PicturePath and the function returns
                ' Nothing, which means False. FindInfo discards the return value and fetches _url
                ' anyway.
                NotFound()
                Return Nothing
            End Try

        ElseIf UrlContent.ToLower.Contains("<title>") And Not UrlContent.ToLower.Contains("displaying") Then
            _urlContent = UrlContent
        End If

        Return True

    End Function

    Private Function Web2FindInfo(ByVal UrlContent As String) As Boolean

        FindProgress.LblLog.Text = "Searching ..."


        If (FindProgress.FindProg.Value + Main.ProgVal) > 100 Then
            FindProgress.FindProg.Value = 100
        Else
            FindProgress.FindProg.Value += Main.ProgVal
        End If

        Application.DoEvents()

        Try


            ' Order matters. FindDirector, FindCast, FindCountry and FindRecommended take
            ' UrlContent ByRef and cut it at their anchors, so each later extractor sees only the
            ' text after the previous cut. FindRecommendedTxt reads what FindRecommended left.
            ' Moving a call changes what the later calls find.
            If UrlContent.Contains("IMDb User Rating:") Then

                If _WebName = "" Then
                    _title = FindTitle(UrlContent)
                    ' The web name is the title up to the first "(" with trailing spaces dropped,
                    ' so "Heat (1995)" gives "Heat". A title without "(" throws, and the whole
                    ' method then returns False.
                    _WebName = _title.Substring(0, _title.IndexOf("(")).TrimEnd(" ")
                End If

                ' Filled only when FindInfo couldn't derive the trailer URL from _url.
                If _TrailerSearchUrl = "" Then _TrailerSearchUrl = _BaseUrl & FindTrailerUrl(UrlContent)

                _Runtime = FindRuntime(UrlContent)

                _imdbPicPath = FindPicPath(UrlContent)

                _usrcom = FindUserComment(UrlContent)

                _Director = FindDirector(UrlContent)
                ' These entity codes are removed rather than replaced, so the accented letter
                ' drops out of the name.
                _Director = _Director.Replace("&#246;", "")
                _Director = _Director.Replace("&#237;", "")
                _Director = _Director.Replace("&#241;", "")
                _Director = _Director.Replace("&#233;", "")

                _genre = FindGenre(UrlContent)

                _plot = FindImdbPlot(UrlContent)

                _userRating = FindUserRating(UrlContent)

                _gold = FindGoldStars(_userRating)

                _ImdbCast = FindCast(UrlContent)

                _Country = FindCountry(UrlContent)

                ' FindRecommended receives UrlContent already cut by FindCountry and cuts it
                ' further before FindRecommendedTxt runs.
                _recomended = FindRecommended(UrlContent)

                _recomendedTxt = FindRecommendedTxt(UrlContent)

            End If

            Return True

        Catch ex As Exception
            ' Nothing converts to False here. Fields assigned before the failure keep their
            ' values.
            Return Nothing
        End Try


    End Function

    Private Sub Web3FindPicAndPlot(ByVal UrlContent As String)

        FindProgress.LblLog.Text = "Searching ...."

        ' Runs only when the page has the first marker and lacks the second one. The text is then
        ' cut to start at the third marker before extraction.
        If UrlContent.Contains("הורדות") And Not UrlContent.Contains("לא נמצאו התאמות") Then
            Try
                UrlContent = UrlContent.Remove(0, UrlContent.IndexOf("תוצאות"))

                ' The nfo picture is taken only when the title-page picture is empty or shorter
                ' than 13 characters, and the plot only when it is still empty. Any exception
                ' leaves both unchanged.
                If _imdbPicPath = "" Or _imdbPicPath.Length < 13 Then _nfoPicPath = FindNfoPicPath(UrlContent)
                If _plot = "" Then _plot = FindNfoPlot(UrlContent)
            Catch ex As Exception
            End Try

        End If

    End Sub

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Cuts at the first "/trailers" in any case, then returns the text from the next "/title" to
    ''' the first quote-bracket. For example, `/trailers ... href="/title/tt1/trailers"&gt;` gives
    ''' "/title/tt1/trailers". If the closing mark comes first, the length is negative and "" is
    ''' returned.
    ''' </summary>
    Private Function FindTrailerUrl(ByVal WebSource As String) As String

        Dim StartSentence = "/trailers"

        If WebSource.ToLower.Contains(StartSentence.ToLower) Then
            Try
                WebSource = WebSource.Remove(0, WebSource.ToLower.IndexOf(StartSentence))

                Return WebSource.Substring(WebSource.IndexOf("/title"), (WebSource.IndexOf(""">") - WebSource.IndexOf("/title")))
            Catch ex As Exception
            End Try
        End If

        Return ""

    End Function

    ''' <summary>
    ''' ByRef: the caller's text is cut to start at "country:". The result is the text between the
    ''' first quote-bracket and "&lt;/a", upper-cased, so `Country: &lt;a
    ''' href="/c"&gt;usa&lt;/a&gt;` gives "USA".
    ''' </summary>
    Private Function FindCountry(ByRef WebSource As String) As String

        Dim StartSentence = "country:"

        If WebSource.ToLower.Contains(StartSentence) Then
            Try
                WebSource = WebSource.Remove(0, WebSource.ToLower.IndexOf(StartSentence))

                Return WebSource.Substring(WebSource.IndexOf(""">") + 2, WebSource.IndexOf("</a") - (WebSource.IndexOf(""">") + 2)).ToUpper

            Catch ex As Exception
            End Try
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Same cut-and-extract pattern as FindCountry, without upper-casing; the caller's text is left
    ''' starting at "director:".
    ''' </summary>
    Private Function FindDirector(ByRef WebSource As String) As String

        Dim StartSentence = "director:"

        If WebSource.ToLower.Contains(StartSentence) Then
            Try
                WebSource = WebSource.Remove(0, WebSource.ToLower.IndexOf(StartSentence))

                Return WebSource.Substring(WebSource.IndexOf(""">") + 2, WebSource.IndexOf("</a") - (WebSource.IndexOf(""">") + 2))

            Catch ex As Exception
            End Try
        End If

        Return ""

    End Function

    Private Function FindRuntime(ByVal WebSource As String) As String

        Dim StartSentence = "runtime:"
        Dim RunTime As String = ""

        If WebSource.ToLower.Contains(StartSentence) Then
            Try
                WebSource = WebSource.Remove(0, WebSource.ToLower.IndexOf(StartSentence))

                ' The value starts two characters past the first ">" and runs to the first "min".
                ' Example: "runtime:</h5> 117 min" gives "117 ", which the trims reduce to "117".
                RunTime = WebSource.Substring(WebSource.IndexOf(">") + 2, WebSource.IndexOf("min") - (WebSource.IndexOf(">") + 2))

                RunTime = RunTime.Trim(" ")
                RunTime = RunTime.Trim(vbCr)
                RunTime = RunTime.Trim(vbCr)

                Return RunTime
            Catch ex As Exception

            End Try
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Returns Word only when it is present and its position precedes both "popular results" and
    ''' "exact matches". A missing marker has index -1, so the word is then always treated as
    ''' following it and "" is returned.
    ''' </summary>
    Private Function FindCompanyInWebSource(ByRef WebSource As String, ByVal Word As String) As String

        If WebSource.ToLower.Contains(Word.ToLower) Then
            Try
                If WebSource.ToLower.IndexOf(Word.ToLower) > WebSource.ToLower.IndexOf("popular results") Or WebSource.ToLower.IndexOf(Word.ToLower) > WebSource.ToLower.IndexOf("exact matches") Then Return ""
                WebSource = WebSource.ToLower.Remove(0, WebSource.IndexOf(Word.ToLower))
            Catch ex As Exception
            End Try
            Return Word
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Returns Word whenever it appears in any case. The ByRef source is lowered and cut to start
    ''' at the word. The cut position is looked up in the un-lowered text, so on a case mismatch
    ''' Remove throws and the source stays as it was.
    ''' </summary>
    Private Function FindWordInWebSource(ByRef WebSource As String, ByVal Word As String) As String

        If WebSource.ToLower.Contains(Word.ToLower) Then
            Try
                WebSource = WebSource.ToLower.Remove(0, WebSource.IndexOf(Word.ToLower))
            Catch ex As Exception
            End Try
            Return Word
        End If

        Return ""

    End Function

    Private Function FindLinkUrl(ByRef WebSource As String, ByVal NumOfResults As Integer, ByVal result As String) As String

        Dim SPageLinks As SortedList(Of Integer, String) = New SortedList(Of Integer, String)
        Dim Link As String = ""
        Dim Year As String = ""
        Dim res As String = ""

        Try
            ' With several results, non-TV entries are keyed by year, and the newest year's link
            ' is returned at the end. A repeated year makes Add throw, and the function then
            ' returns "".
            If NumOfResults > 1 Then
                For i As Integer = 1 To NumOfResults

                    Link = Find(WebSource, "href", "=", "onclick", "</ol>")
                    Year = Find(WebSource, "/title", "a>", ")<", "<em>")
                    Link = Link.Trim(""" ")

                    If Not Year.ToLower.Contains("(tv") Then
                        Try
                            Year = Year.Substring(0, Year.IndexOf(" "))
                        Catch ex As Exception
                        End Try
                        If Year.Contains("/") Then Year = Year.Substring(0, Year.IndexOf("/"))
                        Year = Year.Trim("()TtVv ")
                        SPageLinks.Add(Year, Link)
                    End If

                    WebSource = WebSource.Remove(0, WebSource.IndexOf("/title") + 6)
                Next

                res = SPageLinks(SPageLinks.Keys(SPageLinks.Count - 1))

            Else

                ' With a single result, an exact match reads its link up to "</ol>", and popular
                ' or unnamed results read it up to "<em>".
                Select Case result
                    Case "Exact Match"
                        If NumOfResults <= 1 Then
                            res = Find(WebSource, "href", "=", "onclick", "</ol>")
                            res = res.Trim(""" ")
                        End If
                    Case "Popular Results", ""
                        res = Find(WebSource, "href", "=", "onclick", "<em>")
                        res = res.Trim(""" ")
                End Select


            End If


        Catch ex As Exception
        End Try

        Return res

    End Function

    Private Function FindUserRating(ByRef WebSource As String) As String

        Try
            ' Reads _urlContent rather than the parameter. Example: "<b>7.5/10</b>" after the
            ' rating marker gives "7.5/10". Anything over seven characters counts as not found.
            Dim Rating As String = Find(_urlContent, "starbar static", "b>", "</b>", "votes", "Rating : ", False, 0, 2, 20)

            If Rating.Length > 7 Then Return ""

            Return Rating

        Catch ex As Exception
        End Try

        Return ""

    End Function

    Private Function FindTitle(ByRef WebSource As String) As String

        Try
            ' Example: "<title>Heat (1995)</title>" gives "Heat (1995)". AddToWhat 1 and
            ' AddToStart 1 skip past "<" and ">".
            Dim Title As String = Find(_urlContent, "<title>", ">", "<", "more", "", False, 0, 1, 1)
            Return Title

        Catch ex As Exception
        End Try

        Return ""

    End Function

    Private Function FindPicPath(ByRef WebSource As String) As String


        Try
            ' A page marked as having no poster yields no path. Otherwise the photo-gallery link
            ' is tried first and the "poster" image source second.
            If WebSource.Contains("Poster Not Submitted") Then Return ""

            Dim imgPath As String = Find(WebSource, "photogallery"" title=", "http", "height", "width", "", False, 0, 0)

            If imgPath = "" Then imgPath = Find(WebSource, "poster", "src=", "height", "width", "", False, 0, 4)

            ' Cut just after the first ".jpg", and any quotes are removed.
            imgPath = imgPath.Substring(0, imgPath.IndexOf(".jpg") + 4)
            imgPath = imgPath.Replace("""", "")

            Return imgPath

        Catch ex As Exception
        End Try

        Return ""

    End Function

    Private Function FindGenre(ByRef WebSource As String) As String

        Try
            ' Multi mode with the "Genre : " tag lets Find join several link texts with "/".
            Dim GenreExpression As String = Find(WebSource, "genre:", """>", "</a>", "<br>", "Genre : ", True)
            Return GenreExpression

        Catch ex As Exception
        End Try

        Return ""

    End Function

    Private Function FindUserComment(ByRef WebSource As String) As String

        Try
            ' Takes the text after the "user comments:" marker up to the next "<a". A stock
            ' placeholder sentence counts as no comment. Any other comment comes back lower-cased
            ' with some entity fragments replaced.
            Dim Comment As String = Find(WebSource, "user comments:", ">", "<a", "href", "User Comments :", False, 0, 1)

            If Comment.ToLower = "i have seen this movie and would" Then
                Comment = ""
            Else
                Comment = Comment.ToLower.Replace("#39;", "'")
                Comment = Comment.ToLower.Replace("&#38;", " ")
                Comment = Comment.ToLower.Replace("quot;", " ")
                Comment = Comment.ToLower.Replace("""", "")
            End If

            Return Comment

        Catch ex As Exception
        End Try

        Return ""

    End Function

    Private Function FindRecommended(ByRef WebSource As String) As ArrayList

        Dim Recomendation As ArrayList = New ArrayList
        Dim RecName As String
        Dim ind2 As Integer


        Try

            ' ByRef: the caller's text is cut at the "If you enjoyed this title" anchor. Each of
            ' the five passes takes the text from "http" to the first "></", then skips ten
            ' characters past it. Fewer than five entries throws, and the partial list is dropped
            ' in favour of Nothing.
            WebSource = WebSource.Remove(0, WebSource.IndexOf("If you enjoyed this title"))

            For i As Integer = 1 To 5

                ind2 = WebSource.IndexOf("http")
                RecName = WebSource.Substring(ind2, WebSource.IndexOf("></") - ind2)
                RecName = RecName.Trim("""")

                Recomendation.Add(RecName)

                WebSource = WebSource.Remove(0, WebSource.IndexOf("></") + 10)

            Next i

            Return Recomendation

        Catch ex As Exception
        End Try

        Return Nothing

    End Function

    Private Function FindRecommendedTxt(ByVal WebSource As String) As ArrayList

        Dim Recomendation As ArrayList = New ArrayList
        Dim RecText As String
        Dim ind2 As Integer

        Try

            ' Five passes take the text between the first slash-quote-bracket (plus three) and
            ' "</a>", strip entity fragments, then skip ten characters past "</a>". A failing pass
            ' returns Nothing rather than a partial list.
            For i As Integer = 1 To 5

                ind2 = WebSource.IndexOf("/"">") + 3
                RecText = WebSource.Substring(ind2, WebSource.IndexOf("</a>") - ind2)
                RecText = RecText.Trim("""")
                RecText = RecText.Replace("&#34", "")
                RecText = RecText.Replace(";", "")
                RecText = RecText.Replace("&#36", "")
                RecText = RecText.Replace("&#38", "")
                RecText = RecText.Replace("&#238", "")
                RecText = RecText.Replace("&#234", "")
                RecText = RecText.Replace("&#243", "")

                Recomendation.Add(RecText)

                WebSource = WebSource.Remove(0, WebSource.IndexOf("</a>") + 10)

            Next i

            Return Recomendation

        Catch ex As Exception
        End Try

        Return Nothing

    End Function

    Private Function FindGoldStars(ByVal Rating As String) As String

        Try

            ' Example: "7.5/10" gives "7.5". CInt serves only as a numeric check: text without a
            ' slash, or a leading part CInt can't convert, throws and yields "0".
            Dim gold As String = Rating.Substring(0, Rating.IndexOf("/"))
            If CInt(gold) = 0 Then
            End If
            Return gold

        Catch ex As Exception
        End Try

        Return "0"

    End Function

    Private Function FindCast(ByRef WebSource As String) As String

        Dim ActorName, Character, Cast As String
        Cast = ""

        Try

            ' ByRef: the caller's text is cut at "cast.gif". Each of the three rows reads the name
            ' link text and then the character cell, and each row is advanced past its `char"`
            ' marker.
            WebSource = WebSource.Remove(0, WebSource.IndexOf("cast.gif"))

            For i As Integer = 1 To 3

                ActorName = Find(WebSource, """/name", ">", "<", "</td>", "", False, 0, 1)
                Character = Find(WebSource, "char""", ">", "<", "</tr>", "", False, 0, 1)
                ' Each row becomes a line such as "Actor A - Role B" followed by CRLF.
                Cast = Cast & ActorName & " - " & Character & vbCrLf
                WebSource = WebSource.Remove(0, WebSource.IndexOf("char""") + 5)

            Next

            If Cast.Length > 0 Then

                Cast = Cast.Replace("&#231", "")
                Cast = Cast.Replace("&#233", "")
                Cast = Cast.Replace("&#234", "")
                Cast = Cast.Replace("&#237", "")
                Cast = Cast.Replace("&#238", "")
                Cast = Cast.Replace("&#241", "")
                Cast = Cast.Replace("&#243", "")
                Cast = Cast.Replace("&#246", "")
                Cast = Cast.Replace("""", "")
                Cast = Cast.Replace("&#34", "")
                Cast = Cast.Replace("&#36", "")
                ' "&#38;" becomes a space before the bare "&#38" and ";" are removed. "#39;" must
                ' also become an apostrophe before ";" is stripped.
                Cast = Cast.Replace("&#38;", " ")
                Cast = Cast.Replace("&#38", "")
                Cast = Cast.Replace("#39;", "'")
                Cast = Cast.Replace("quot;", " ")
                Cast = Cast.Replace(";", "")

                Return Cast
            Else
                Return ""
            End If

        Catch ex As Exception
        End Try

        Return ""

    End Function

    Private Function FindNfoPicPath(ByRef WebSource As String) As String


        Dim UrlContent As String = WebSource

        Try


            ' Four anchored attempts run in order, and the first non-empty one wins. Relative
            ' paths get the nfo site's base address in front. The last attempt restarts from the
            ' unmodified WebSource.
            Dim ImgPath As String = Find(UrlContent, "סרטי", "http:", "target=", "תנסה לחפש", "", False, 8, 0)

            If ImgPath = "" Then
                _PicturePath = Find(UrlContent, "סדרות", "a href=", "target=", "תנסה לחפש", "", False, 8, 0)
                If _PicturePath <> "" Then
                    If Not _PicturePath.Contains("http") Then ImgPath = "http://www.nfo.co.il/" & _PicturePath Else ImgPath = _PicturePath
                End If
            End If

            If ImgPath = "" Then
                _PicturePath = Find(UrlContent, "תרגומים", "a href=", "target=", "תנסה לחפש", "", False, 8, 2)
                If _PicturePath <> "" Then
                    If _PicturePath.Contains("href") Then
                        _PicturePath = _PicturePath.Replace("href", "")
                        _PicturePath = _PicturePath.Replace("=", "")
                        _PicturePath = _PicturePath.Trim("""")
                    End If
                    If Not _PicturePath.Contains("http") Then ImgPath = "http://www.nfo.co.il/" & _PicturePath Else ImgPath = _PicturePath
                End If
            End If

            If ImgPath = "" Then
                UrlContent = WebSource
                _PicturePath = Find(UrlContent, "סרטי", "href=""", "target=", "תנסה לחפש", "", False, 8, 2)
                If _PicturePath <> "" Then
                    If _PicturePath.Contains("href") Then
                        ' When the candidate still carries the "href" text, its first six
                        ' characters are dropped.
                        _PicturePath = _PicturePath.Remove(0, 6)
                    End If
                    If Not _PicturePath.Contains("http") Then ImgPath = "http://www.nfo.co.il/" & _PicturePath Else ImgPath = _PicturePath
                End If
            End If

            Return ImgPath

        Catch ex As Exception
        End Try

        Return ""
    End Function

    Private Function FindImdbPlot(ByVal WebSource As String) As String

        Try
            ' Three plot anchors are tried in turn. The result is cut at its first "<", a few
            ' entities are fixed, brackets and semicolons are removed, and anything from "user
            ' comm" onward is dropped.
            Dim plotexp As String = Find(WebSource, "Plot Outline:", ">", "<a", "more")

            If plotexp = "" Then plotexp = Find(WebSource, "plot outline:", "b>", "<a", "href=")

            If plotexp = "" Then plotexp = Find(WebSource, "Plot Summary:", ">", "<a", "href", "", False, 0, 1)

            If Not plotexp.IndexOf("<") = -1 Then
                plotexp = plotexp.Substring(0, plotexp.IndexOf("<"))
            End If

            plotexp = plotexp.Replace("&#38", "&")
            plotexp = plotexp.Replace("&#34;", "")

            plotexp = plotexp.Replace("<", "")
            plotexp = plotexp.Replace(">", "")
            plotexp = plotexp.Replace(";", "")
            plotexp = plotexp.Replace("<br>", "")
            plotexp = plotexp.Replace("class=", "")
            plotexp = plotexp.Replace("<b", "")
            plotexp = plotexp.Replace("</b>", "")

            If Not plotexp.ToLower.IndexOf("user comm") = -1 Then plotexp = plotexp.Substring(0, plotexp.ToLower.IndexOf("user comm"))

            Return plotexp

        Catch ex As Exception
        End Try

        Return ""


    End Function

    Private Function FindNfoPlot(ByVal WebSource As String) As String


        Dim thestring As String = WebSource

        Try

            ' A candidate is accepted only at 20 characters or more; shorter or empty results fall
            ' through to the next anchor.
            Dim plotexp As String = Find(thestring, "<b><p", "2>", "</", "תנסה לחפש", "", False, 2, 2)

            If plotexp = "" Or plotexp.Length < 20 Then

                plotexp = Find(thestring, "<b><p", ">", "<", "תנסה לחפש", "", False, 4, 1)

                If plotexp = "" Or plotexp.Length < 20 Then
                    plotexp = Find(thestring, "סרטי", "><b>", "<b><", "תנסה לחפש", "", False, 4, 1)
                    If plotexp = "" Or plotexp.Length < 20 Then
                        plotexp = Find(thestring, "סרטי", "rtl><b>", "המשך", "תנסה לחפש", "", False, 4, 1)
                    Else
                        ' When the third attempt succeeds, its text is cut two characters before
                        ' its first "<p".
                        If plotexp.ToLower.Contains("<p") Then
                            plotexp = plotexp.Substring(0, plotexp.ToLower.IndexOf("<p") - 2)
                        End If
                    End If
                End If
            End If

            If plotexp = "" Or plotexp.Length < 20 Then
                ' Last attempt over the original page text.
                plotexp = Find(WebSource, "><b", ">", "<b>", "תנסה לחפש", "", False, 3, 1)
            End If

            ' A text with a bold tag is cut to at most 300 characters.
            If plotexp.ToLower.Contains("<strong>") Then plotexp = plotexp.ToLower.Substring(0, Math.Min(300, plotexp.Length))

            ' Leading and trailing '<' characters are trimmed and leftover tag fragments removed;
            ' the returned plot is lower case.
            plotexp = plotexp.ToLower.Trim("<<<")
            plotexp = plotexp.ToLower.Replace("<p>", "")
            plotexp = plotexp.ToLower.Replace("</p>", "")
            plotexp = plotexp.ToLower.Replace("<strong>", "")
            plotexp = plotexp.ToLower.Replace("strong>", "")
            plotexp = plotexp.ToLower.Replace("<br>", "")
            plotexp = plotexp.ToLower.Replace("b>", "")
            plotexp = plotexp.ToLower.Replace("tl><", "")

            Return plotexp

        Catch ex As Exception
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Core extractor. It finds What, cuts the text there, then returns the slice from
    ''' StartSentence (plus AddToStart) up to EndSentence. Any exception returns "".
    ''' </summary>
    Private Function Find(ByVal WebContent As String, ByVal What As String, ByVal StartSentence As String, ByVal EndSentence As String, ByVal EndOfString As String, Optional ByVal Found As String = "", Optional ByVal Multi As Boolean = False, Optional ByVal AddToFirstTrim As Integer = 0, Optional ByVal AddToStart As Integer = 2, Optional ByVal AddToWhat As Integer = 0) As String

        Try
            Dim WebSource As String = WebContent.ToLower
            ' The lowered copy is used for every search, and both strings are cut by the same
            ' counts, so positions found in the copy are applied to the original.
            Dim startind As Integer = WebSource.IndexOf(What.ToLower)

            ' Removes startind + AddToWhat characters beginning at AddToFirstTrim, keeping that
            ' many leading characters. If What is missing, startind is -1: with AddToWhat 0,
            ' Remove throws and Find returns "". With AddToWhat 1, nothing is removed and the
            ' whole text is searched.
            WebContent = WebContent.Remove(0 + AddToFirstTrim, startind + AddToWhat)
            WebSource = WebSource.Remove(0 + AddToFirstTrim, startind + AddToWhat)

            ' The rating lookup needs one more hop: it skips to "rating:" and ten characters past
            ' it.
            If What = "starbar static" Then
                startind = WebSource.IndexOf("rating:")
                WebContent = WebContent.Remove(0, startind + 10)
                WebSource = WebSource.Remove(0, startind + 10)
            End If

            Dim Res As String = ""
            Dim index, Start, index2 As Integer

            ' Multi mode collects slices while StartSentence precedes EndOfString. After each
            ' slice the text is cut three characters past EndSentence. With the "Genre : " tag a
            ' "/" separator is added, and "/more" is stripped, which ends the loop.
            If Multi = True Then

                While WebSource.IndexOf(StartSentence) < WebSource.IndexOf(EndOfString)

                    Start = WebSource.IndexOf(StartSentence) + AddToStart
                    Res = Res & WebContent.Substring(Start, WebSource.IndexOf(EndSentence) - Start)
                    index = WebSource.IndexOf(EndSentence) + 3
                    WebContent = WebContent.Remove(0, index)
                    WebSource = WebSource.Remove(0, index)

                    If Found = "Genre : " And Not Res.Contains("more") And Not WebSource.StartsWith(">") Then
                        Res = Res & "/"
                    ElseIf Res.Contains("more") Then
                        Res = Res.Replace("/more", "")
                        Exit While
                    Else
                        Exit While
                    End If

                End While

            Else
                ' Single mode: EndSentence is searched from the start of the cut text, not after
                ' StartSentence, and EndOfString is not used.
                index2 = WebSource.IndexOf(StartSentence) + AddToStart
                Res = Res & WebContent.Substring(index2, WebSource.IndexOf(EndSentence) - index2).TrimStart(" ")
            End If

            ' Trailing quotes and carriage returns are trimmed.
            Res = Res.TrimEnd("""")
            Res = Res.TrimEnd(vbCr)

            ' AddToFirstTrim 8 is passed only by the nfo picture lookups, and it also cuts the
            ' result just after ".jpg"; a result without ".jpg" is kept whole.
            If AddToFirstTrim = 8 Then
                If Res.Contains(".jpg") And Not (Res.IndexOf(".jpg") + 4) = Res.Length Then Res = Res.Substring(0, Res.IndexOf(".jpg") + 4)
            End If

            Return Res
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Parses a search result list. It returns either a direct exact-title match or the best link
    ''' collected per year. The result is a relative link, or "" when nothing can be chosen.
    ''' </summary>
    Private Function FindFilm(ByRef WebSource As String) As String

        Dim SPageLinks As SortedList(Of Integer, String) = New SortedList(Of Integer, String)
        Dim SPageTitles As SortedList(Of Integer, String) = New SortedList(Of Integer, String)
        Dim Link As String = ""
        Dim FilmName As String = ""
        Dim FilmTitle As String = ""
        Dim Url As String = ""
        Dim Year As String = ""
        Dim ThisYear As String = Now.Year.ToString


        Try
            Dim NumOfResults As Integer

            ' Sections are scanned until a direct match is found. The result count after
            ' "Displaying" sets how many entries each pass reads.
            While ((WebSource.ToLower.Contains("popular results") Or _
                    WebSource.ToLower.Contains("exact match") Or _
                    WebSource.ToLower.Contains("partial matches")) _
                    And FilmTitle = "")

                Try
                    ' Reads the number after "Displaying" (ten letters) as the result count, e.g.
                    ' "Displaying 12 results" gives 12. A non-number ends the scan.
                    NumOfResults = WebSource.Substring(WebSource.IndexOf("Displaying") + 10, 4).Trim.Split(" ")(0)
                Catch ex As Exception
                    Exit While
                End Try

                Try
                    WebSource = WebSource.Substring(WebSource.IndexOf("Displaying"), WebSource.Length - WebSource.IndexOf("Displaying"))
                Catch ex As Exception
                End Try

                For i As Integer = 1 To NumOfResults

                    FilmName = ""

                    Link = Find(WebSource, "href", "=", "><", "<li>")

                    If Link <> "" Then
                        Try
                            ' Links marked "-tiny" cause the text to skip 20 characters past the
                            ' next "/title" first.
                            If Link.ToLower.Contains("-tiny") Then WebSource = WebSource.Remove(0, WebSource.IndexOf("/title") + 20)
                            Link = Link.Substring(Link.IndexOf("/title/"), Link.Length - Link.IndexOf("/title/"))
                        Catch ex As Exception
                        End Try
                    End If

                    FilmName = Find(WebSource, "/title", """>", "</", "a>")
                    Year = Find(WebSource, "/title", "(", ")<", "<em>", "", False, 0, 1)

                    Link = Link.Trim("""" & " ")
                    Try
                        Link = Link.Substring(0, Link.IndexOf(""">"))
                    Catch ex As Exception
                    End Try

                    Try
                        Year = Year.Substring(0, Year.IndexOf(" "))
                    Catch ex As Exception
                    End Try

                    ' Year cleanup: "2009/I" gives "2009", and "2005 TV" keeps "2005" after the
                    ' cut at the space.
                    If Year.ToLower.Contains("tv") Then Year = Year.ToLower.Replace("tv", "")

                    If Year.Contains("/") Then Year = Year.Substring(0, Year.IndexOf("/"))

                    Year = Year.Trim("()TtVv ,")
                    FilmName = FilmName.ToLower.Replace(" and ", " & ")

                    ' Direct pick: the name equals the node text ignoring case (after " and "
                    ' becomes " & "), has no quote entity, and the year is above 2004 and not
                    ' above the current year. Because And evaluates every operand, a year CInt
                    ' can't convert throws even when the names differ, and the outer handler then
                    ' skips the final selection.
                    If Not (FilmName.Contains("&#34;")) And FilmName.ToLower = Main.FilmView.SelectedNode.Text.ToLower And FilmTitle = "" And CInt(Year) > 2004 And CInt(Year) <= ThisYear Then
                        FilmTitle = Link
                        _WebName = FilmName
                    End If

                    ' Only the first link per year is kept, and the lists stay sorted by ascending
                    ' year.
                    If Not SPageLinks.ContainsKey(Year) And Not FilmName.Contains("&#34;") And CInt(Year) <= ThisYear Then
                        SPageLinks.Add(Year, Link)
                        SPageTitles.Add(Year, FilmName)
                    End If

                    Try
                        WebSource = WebSource.Remove(0, WebSource.IndexOf("</a>") + 6)
                    Catch ex As Exception
                    End Try

                Next

            End While

            ' Approximate matches are read only when no link was parsed at all.
            If Link = "" And WebSource.ToLower.Contains("approx matches") Then

                WebSource = WebSource.Substring(WebSource.IndexOf("Displaying"), WebSource.Length - WebSource.IndexOf("Displaying"))

                FilmName = ""

                Link = Find(WebSource, "href", "=", "onclick", "results")
                FilmName = Find(WebSource, """>", ">", "</", "a>", "", False, 0, 1)
                Year = Find(WebSource, "/title", "a>", ")<", "<em>")

                Link = Link.Trim("""" & " ")

                Try
                    Year = Year.Substring(0, Year.IndexOf(" "))
                Catch ex As Exception
                End Try

                If Year.ToLower.Contains("tv") Then Year = Year.ToLower.Replace("tv", "")

                If Year.Contains("/") Then Year = Year.Substring(0, Year.IndexOf("/"))

                Year = Year.Trim("()TtVv ,")

                If FilmName.ToLower = Main.FilmView.SelectedNode.Text.ToLower And FilmTitle = "" And CInt(Year) > 2004 Then
                    FilmTitle = Link
                    _WebName = FilmName
                End If

                If Not SPageLinks.ContainsKey(Year) And Not FilmName.Contains("&#34;") And CInt(Year) <= ThisYear Then
                    SPageLinks.Add(Year, Link)
                    SPageTitles.Add(Year, FilmName)
                End If

            End If

            Try
                Dim i As Integer
                ' Scans from newest to oldest year for an exact name. Example: 1995 "heat" and
                ' 2009 "heat 2" with node "Heat" selects the 1995 link.
                For i = SPageTitles.Count - 1 To 0 Step -1
                    If SPageTitles.Values(i).ToLower = Main.FilmView.SelectedNode.Text.ToLower Then
                        Url = SPageLinks(SPageLinks.Keys(i))
                        If _WebName = "" Then _WebName = SPageTitles.Values(i)
                        Exit For
                    End If
                Next
                ' The loop ran out without a match, so the newest year's entry is used.
                If i = -1 Then
                    Url = SPageLinks(SPageLinks.Keys(SPageLinks.Count - 1))
                    If _WebName = "" Then _WebName = SPageTitles(SPageTitles.Keys(SPageTitles.Count - 1))
                End If

            Catch ex As Exception
                ' Same fallback. With an empty list this throws too, and the outer handler leaves
                ' Url as "".
                Url = SPageLinks(SPageLinks.Keys(SPageLinks.Count - 1))
                If _WebName = "" Then _WebName = SPageTitles(SPageTitles.Keys(SPageTitles.Count - 1))
            End Try

        Catch ex As Exception
        End Try

        ' A direct pick takes precedence over the year-based choice.
        If FilmTitle = "" Then
            Return Url
        Else
            Return FilmTitle
        End If

    End Function

    Private Sub NotFound()

        ' Called by Web1FindLink when parsing the result list fails.
        _PicturePath = "niet"

    End Sub

#End Region

End Class
