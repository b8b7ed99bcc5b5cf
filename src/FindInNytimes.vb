' Searches a movie-review site for one film and scrapes its poster path, plot, trailer link, cast,
' running time, rating and year from the returned HTML by finding fixed text markers. FindFilmInNy
' builds the search URL. Web1FindLink decides from the first page whether it is a result list or a
' single film, and may point _url at the chosen film's page. Web2FindInfo then fetches _url again
' and runs each Get routine on it. The Get routines write straight into the class fields, each
' inside its own Try, so a missing section leaves only its own field at the reset value. Progress
' goes to a shared form's label and progress bar, with DoEvents letting the form process pending
' messages between the blocking fetches.
Imports System

''' <summary>
''' Looks up one film on the movie-review search page and scrapes its details from the HTML by text
''' markers. Results are kept in fields that each search clears first.
''' </summary>
Public Class FindInNyTimes

#Region "Members"

    Private _BaseUrl As String = "http://movies2.nytimes.com"
    Private _NyTimesUrl As String = "http://movies2.nytimes.com/gst/movies/msearch.html?st=t&query="
    Private _EndOfUrl As String = "&by=&sort=year"
    Private _urlContent As String
    Private _url As String
    ''' <summary>
    ''' Web1FindLink appends the movie id to this or clears it, and Web2FindInfo fills it from
    ''' GetTrailer when it is empty; the reset in FindFilmInNy does not touch it.
    ''' </summary>
    Private _TrailerUrl As String = "http://movies2.nytimes.com/gst/movies/trailer.html?"

    Private _Utils As New Utils

    'Film Properties -->
    Private _PicturePath As String
    Private _Plot As String
    Private _MovieID As String
    Private _Trailer As String
    Private _Time As String
    Private _Cast As String
    Private _Results As ArrayList
    Private _FilmName As String
    Private _Director As String
    Private _Parental As String
    ''' <summary>
    ''' Stays 0 when neither the bold year nor the release date on the page gives a number.
    ''' </summary>
    Private _Year As Integer
    Private _OriginalName As String

#End Region


    ''' <summary>
    ''' Returns an empty list when no film is matched. Otherwise it returns seven entries in a fixed
    ''' order: poster path, plot, trailer link, cast, running time, rating, and the year as an
    ''' Integer. Callers read by position, so that order must be kept. A new list is created on
    ''' every call.
    ''' </summary>
    Public Function FindFilmInNy(ByVal FilmName As String, ByVal Director As String, ByVal OriginalName As String) As ArrayList

        'Reset search
        _PicturePath = "" : _Plot = "" : _Trailer = "" : _Cast = "" : _Time = "" : _Parental = "" : _Year = 0
        _OriginalName = OriginalName
        _FilmName = FilmName.Replace("&#34;", "")
        ' A name containing "#" falls back to the original-language name, which FindInTitle also
        ' compares against.
        If _FilmName.Contains("#") Then _FilmName = _OriginalName
        ' A trailing article in "Name, El" form is cut at the last comma, so "Laberinto del fauno,
        ' El" is searched as "Laberinto del fauno".
        If _FilmName.ToLower.Contains(", el") Then _FilmName = _FilmName.Substring(0, _FilmName.LastIndexOf(","))
        _Director = Director
        _Results = New ArrayList

        ' Trailing spaces would otherwise become trailing "+" signs in the query.
        _FilmName = _FilmName.TrimEnd(" ")
        ' "&" is encoded before the " and " swap and before spaces become "+". For example, "Fish
        ' and Chips" becomes "Fish %26 Chips" and then "Fish+%26+Chips". _FilmName keeps the plain
        ' name that the entries are compared with.
        FilmName = _FilmName.Replace("&", "%26")
        FilmName = FilmName.Replace(" and ", " %26 ")
        FilmName = FilmName.Replace("'", "%27")
        FilmName = FilmName.Replace(" ", "+")

        _url = _NyTimesUrl + FilmName + _EndOfUrl

        ' Web1FindLink must run first. On a result list it replaces _url with the chosen film's
        ' page, so the second fetch reads that page. On a single-film hit _url is unchanged, and
        ' the same search page is fetched again, this time with "</html>" passed to
        ' GetPageAsString.
        If Web1FindLink(_Utils.GetPageAsString(New Uri(_url), "Movie Titles")) Then

            Web2FindInfo(_Utils.GetPageAsString(New Uri(_url), "</html>"))
            ' These adds happen whatever Web2FindInfo returns; any detail that was not found keeps
            ' the empty string or 0 set at the start.
            _Results.Add(_PicturePath)
            _Results.Add(_Plot)
            _Results.Add(_Trailer)
            _Results.Add(_Cast)
            _Results.Add(_Time)
            _Results.Add(_Parental)
            _Results.Add(_Year)
        End If

        Return _Results
    End Function

    ''' <summary>
    ''' Returns True when a film page can be read. When "Movie Titles" is present it picks an entry
    ''' with FindFilm; otherwise it accepts the page only if FindInTitle matches its title.
    ''' </summary>
    Private Function Web1FindLink(ByVal UrlContent As String) As Boolean

        FindProgress.LblLog.Text = "Searching ....."
        If FindProgress.FindProg.Value + Main.ProgVal > 100 Then
            FindProgress.FindProg.Value = 100
        Else
            FindProgress.FindProg.Value += Main.ProgVal
        End If

        ' DoEvents lets the form repaint the new label and progress value before the page work
        ' continues.
        Application.DoEvents()

        If UrlContent.Contains("Movie Titles") Then 'multi films

            Try
                _urlContent = ""
                Dim MovieUrl As String = FindFilm(UrlContent)
                ' The movie id is the link's tail from "v_id" on. A link without "v_id" makes
                ' IndexOf return -1, so Substring throws and False is returned. Any exception from
                ' FindFilm, such as an empty result list, also returns False.
                _MovieID = MovieUrl.Substring(MovieUrl.IndexOf("v_id"), MovieUrl.Length - MovieUrl.IndexOf("v_id"))
                _TrailerUrl &= _MovieID
                ' The link from FindFilm is treated as relative and prefixed with _BaseUrl for the
                ' second fetch.
                _url = _BaseUrl + MovieUrl
                Return True
            Catch ex As Exception
                Return False
            End Try

        Else

            If FindInTitle(UrlContent) Then
                ' Clearing _TrailerUrl makes Web2FindInfo look for a trailer id on the film page
                ' itself.
                _TrailerUrl = ""
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' FindFilmInNy ignores the return value; the results are read from the fields.
    ''' </summary>
    Private Function Web2FindInfo(ByVal UrlContent As String) As Boolean
        FindProgress.LblLog.Text = "Searching ......"
        If FindProgress.FindProg.Value + Main.ProgVal > 100 Then
            FindProgress.FindProg.Value = 100
        Else
            FindProgress.FindProg.Value += Main.ProgVal
        End If

        Application.DoEvents()

        Try
            If _TrailerUrl = "" Then _TrailerUrl = GetTrailer(UrlContent)

            'Find Poster Picture-->
            GetPoster(UrlContent)
            GetPlot(UrlContent)
            GetCast(UrlContent)
            GetTime(UrlContent)
            GetParental(UrlContent)
            GetYear(UrlContent)

            ' GetTrailer returns text starting at the "=" after "clipid": for example,
            ' "clipid=e123&x" gives "=e123", which completes the "eclipid" parameter. Without the
            ' marker, _Trailer stays empty.
            If UrlContent.Contains("clipid=e") Then

                Dim Id As String = GetTrailer(UrlContent)

                If Id <> "" Then _Trailer = "http://www.totaleclips.com/Player/Bounce.aspx?eclipid" & Id & "&bitrateid=10&vendorid=225&title=In"

            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For a page without "Movie Titles", the text between "title" and "/title" is stripped of
    ''' punctuation and must contain _OriginalName, ignoring case. Otherwise it returns True.
    ''' </summary>
    Private Function FindInTitle(ByVal WebContent As String) As Boolean
        'Find in title..

        Try
            If Not WebContent.Contains("Movie Titles") Then

                ' Cuts from the first "title" to the first "/title", found ignoring case. If
                ' "/title" is missing the length is negative, Substring throws, and the Catch
                ' returns False. The Replace below removes only lowercase "title".
                Dim Title As String = WebContent.Substring(WebContent.ToLower.IndexOf("title"), WebContent.ToLower.IndexOf("/title") - WebContent.ToLower.IndexOf("title"))
                Title = Title.Replace(":", "")
                Title = Title.Replace("'", "")
                Title = Title.Replace("title", "")
                Title = Title.Replace("<", "")
                Title = Title.Replace(">", "")
                Title = Title.Replace(".", "")
                Title = Title.Replace("-", "")
                ' Turning " and " into " & " lets a page title match an original name written with
                ' an ampersand.
                Title = Title.Replace(" and ", " & ")
                Title = Title.Replace(",", "")
                If Title.ToLower.Contains(_OriginalName.ToLower) Then
                    Return True
                Else
                    Return False
                End If
            End If

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Scans up to 30 entries after "Movie Titles", each an anchor followed by "(year, director)".
    ''' With a director given, the first entry whose name and director both match is returned at
    ''' once. Otherwise it returns, in this order of preference: the newest-year entry whose name
    ''' equals the tree's selected node text, the last entry whose name matches _FilmName, and the
    ''' newest entry. WebSource is ByRef, so the caller's variable is cut down as entries are
    ''' consumed.
    ''' </summary>
    Private Function FindFilm(ByRef WebSource As String) As String

        Dim movieName As String = ""
        Dim movieLink As String
        movieName = ""
        movieLink = ""
        Dim Director As String = ""
        Dim ComingName As String = ""
        Dim Year As String = ""
        Dim ComingLink As String = ""
        ' The two lists share keys, the year converted to Integer, and hold the link and name of
        ' the first entry seen for each year. SortedList keeps ascending order, so the last index
        ' is the newest year.
        Dim dic As New Generic.SortedList(Of Integer, String)()
        Dim dicName As New Generic.SortedList(Of Integer, String)()

        Try

            WebSource = WebSource.Substring(WebSource.IndexOf("Movie Titles"), WebSource.Length - WebSource.IndexOf("Movie Titles"))

            For Index As Integer = 1 To 30

                ' IndexOf gives -1 for a missing marker, so a page without "&nbsp;<a" also takes
                ' this branch; its Find calls then return "" and the "<br><a" fallbacks run.
                If WebSource.IndexOf("&nbsp;<a") < WebSource.IndexOf("<br><a") Then

                    ' Find returns "" on any failure, which is how a miss is detected here. For a
                    ' link the text starts one character after the first "=" and stops before ">",
                    ' so a quoted path keeps its opening quote until the trim further down.
                    movieLink = Find(WebSource, "&nbsp;<a", "=", ">", "</a>", "", False, 0, 1)
                    movieName = Find(WebSource, "&nbsp;<a", ">", "</a>", "<br>", "", False, 0, 1)

                    If movieLink = "" Then
                        movieLink = Find(WebSource, "<br><a", "=", ">", "</a>", "", False, 5, 2)
                        movieName = Find(WebSource, "<br><a", ">", "</a>", "<br>", "", False, 5, 1)
                        If movieLink = "" Then
                            movieLink = Find(WebSource, "<br><a", "=", ">", "</a>", "", False, 0, 1, 7)
                            movieName = Find(WebSource, "<br><a", ">", "</a>", "<br>", "", False, 0, 1, 7)
                        End If
                    End If

                Else
                    movieLink = Find(WebSource, "<br><a", "=", ">", "</a>", "", False, 5, 2)
                    movieName = Find(WebSource, "<br><a", ">", "</a>", "<br>", "", False, 5, 1)
                    If movieLink = "" Then
                        movieLink = Find(WebSource, "<br><a", "=", ">", "</a>", "", False, 0, 1, 7)
                        movieName = Find(WebSource, "<br><a", ">", "</a>", "<br>", "", False, 0, 1, 7)
                    End If
                End If

                Try
                    'For find Director and filmName
                    If WebSource.IndexOf("(20") > WebSource.IndexOf("(") And WebSource.IndexOf("(19") > WebSource.IndexOf("(") Then
                        WebSource = WebSource.Remove(0, WebSource.IndexOf(")") + 1)
                    End If

                    ' For "(1999, Some Director)" this gives Year "1999" and Director "Some
                    ' Director". Both variables are declared outside the loop, so if the split
                    ' fails part-way they keep whatever was already set, from this entry or an
                    ' earlier one.
                    Dim find1 As String = WebSource.Substring(WebSource.IndexOf("(") + 1, WebSource.IndexOf(")") - (WebSource.IndexOf("(") + 1))
                    Dim split() As String = find1.Split(",")
                    Year = split(0)
                    Director = split(1).TrimStart(" ")
                    Director = Director.Replace("&ouml;", "")
                Catch ex As Exception
                    If Year = "" Then Year = ""

                    If Director = "" Then Director = ""
                End Try

                ' Strips the quotes left around the link, so a quoted relative path becomes bare.
                movieLink = movieLink.Trim(Chr(34))

                ' Without a director a name match is only remembered, and a later entry with the
                ' same name overwrites it.
                If _Director <> "" Then
                    If movieName.ToLower = _FilmName.ToLower And _Director.ToLower = Director.ToLower Then
                        Return movieLink
                    End If
                Else
                    If movieName.ToLower = _FilmName.ToLower Then
                        ComingName = movieLink
                    End If
                End If

                Try
                    ' Year converts implicitly to the Integer key. A non-numeric year throws and
                    ' that entry is skipped, and a repeated year keeps its first entry.
                    If Not dic.ContainsKey(Year) Then
                        dic.Add(Year, movieLink)
                        dicName.Add(Year, movieName)
                    End If
                Catch ex As Exception
                End Try

                movieName = ""
                movieLink = ""

                ' Cutting through the next ")" moves on to the next entry. Once no ")" remains,
                ' IndexOf gives -1, nothing is removed, and later passes reread the same text.
                WebSource = WebSource.Remove(0, WebSource.IndexOf(")") + 1)
            Next

        Catch ex As Exception
        End Try

        Try
            ' Walks the years newest first. An exception, such as having no selected node, falls
            ' back to the newest-year link; if dic is empty, that lookup throws out of FindFilm.
            For i As Integer = dicName.Count - 1 To 0 Step -1
                If dicName(dicName.Keys(i)).ToLower = Main.FilmView.SelectedNode.Text.ToLower Then
                    Return dic(dic.Keys(i))
                End If
            Next

            ComingLink = dic(dic.Keys(dic.Count - 1))
        Catch ex As Exception
            ComingLink = dic(dic.Keys(dic.Count - 1))
        End Try

        If ComingName = "" Then
            Return ComingLink
        Else
            Return ComingName
        End If

    End Function

    ''' <summary>
    ''' Drops the text before What, shifted by AddToWhat and starting the removal at AddToFirstTrim.
    ''' It then returns the text from StartSentence plus AddToStart up to the first EndSentence,
    ''' with leading spaces and trailing quotes and carriage returns removed. Searches run on a
    ''' lowercase copy cut in step with the original, so matching ignores case while the result
    ''' keeps the page's casing. A missing marker or negative length returns "".
    ''' </summary>
    Private Function Find(ByVal WebContent As String, ByVal What As String, ByVal StartSentence As String, ByVal EndSentence As String, ByVal EndOfString As String, ByVal Found As String, ByVal Multi As Boolean, Optional ByVal AddToFirstTrim As Integer = 0, Optional ByVal AddToStart As Integer = 2, Optional ByVal AddToWhat As Integer = 0) As String

        Dim foundText As String
        Try
            Dim WebContentLower As String = WebContent.ToLower()

            Dim Place As Integer = WebContentLower.IndexOf(What.ToLower())
            'Remove The webpage till the word
            WebContent = WebContent.Remove(0 + AddToFirstTrim, Place + AddToWhat)
            WebContentLower = WebContentLower.Remove(0 + AddToFirstTrim, Place + AddToWhat)

            If What = "starbar static" Then 'for rate of video
                Place = WebContentLower.IndexOf("rating:")

                WebContent = WebContent.Remove(0, Place + 10)
                WebContentLower = WebContentLower.Remove(0, Place + 10)
            End If

            foundText = ""

            If Multi = True Then

                While WebContentLower.IndexOf(StartSentence) < WebContentLower.IndexOf(EndOfString)

                    Dim start As Integer = WebContentLower.IndexOf(StartSentence) + AddToStart
                    foundText &= WebContent.Substring(start, WebContentLower.IndexOf(EndSentence) - start)

                    Dim trim As Integer = WebContentLower.IndexOf(EndSentence) + 3
                    WebContent = WebContent.Remove(0, trim)
                    WebContentLower = WebContentLower.Remove(0, trim)

                    'Remove more .
                    If Found = "Genre : " And Not foundText.Contains("more") And Not WebContentLower.StartsWith(">") Then
                        foundText &= "/"
                    Else
                        If foundText.Contains("more") Then
                            foundText = foundText.Replace("/more", "")
                        End If
                        Exit While
                    End If

                End While
            Else

                Dim start As Integer = WebContentLower.IndexOf(StartSentence) + AddToStart
                foundText &= WebContent.Substring(start, WebContentLower.IndexOf(EndSentence) - start).TrimStart(" ")
            End If

            foundText = foundText.TrimEnd(Chr(34))
            foundText = foundText.TrimEnd(vbCr)

            If AddToFirstTrim = 8 Then
                If foundText.IndexOf(".jpg") + 4 <> foundText.Length Then
                    foundText = foundText.Substring(0, foundText.IndexOf(".jpg") + 4)
                End If
            End If
            Return foundText

        Catch ex As Exception
            foundText = ""
            Return foundText
        End Try

    End Function

    ''' <summary>
    ''' Takes the first ".jpg" and reads from the first "=" within the 100 characters before it. If
    ''' that path lacks "//images", it tries the next ".jpg", cut from "http", and keeps it only if
    ''' it ends in ".jpg" and contains "//images". A ".jpg" within the page's first 100 characters
    ''' makes the Remove count negative, which throws and clears the path.
    ''' </summary>
    Private Function GetPoster(ByVal WebContent As String) As Boolean

        Try

            WebContent = WebContent.Remove(0, WebContent.IndexOf(".jpg") - 100)

            _PicturePath = WebContent.Substring(WebContent.IndexOf("=") + 1, WebContent.IndexOf(".jpg") + 4 - (WebContent.IndexOf("=") + 1))

            If Not _PicturePath.Contains("//images") Then

                WebContent = WebContent.Remove(0, WebContent.IndexOf(".jpg") + 5) 'move one after the original
                WebContent = WebContent.Remove(0, WebContent.IndexOf(".jpg") - 100) 'move one after the original
                _PicturePath = WebContent.Substring(WebContent.IndexOf("=") + 1, WebContent.IndexOf(".jpg") + 4 - (WebContent.IndexOf("=") + 1))

                _PicturePath = _PicturePath.TrimEnd(Chr(34))
                _PicturePath = _PicturePath.TrimStart(Chr(34))
                _PicturePath = _PicturePath.TrimEnd(vbCr)

                Try
                    _PicturePath = _PicturePath.Substring(_PicturePath.IndexOf("http"), _PicturePath.IndexOf(".jpg") + 4 - _PicturePath.IndexOf("http"))
                Catch ex As Exception

                End Try
                If Not (_PicturePath.EndsWith(".jpg") AndAlso _PicturePath.Contains("//images")) Then
                    _PicturePath = ""
                    Return False
                Else
                    Return True
                End If
            Else

                ' On the first-hit path only quotes are removed, so the value is the text from
                ' just after "=" to ".jpg".
                _PicturePath = _PicturePath.Replace(Chr(34), "")

            End If

        Catch ex As Exception
            _PicturePath = ""
            Return False
        End Try

    End Function

    Private Function GetPlot(ByVal WebContent As String) As Boolean

        Try

            Try
                ' If "review summary" is absent, IndexOf gives -1, Remove throws, and the "plot
                ' description" section is used instead.
                WebContent = WebContent.Remove(0, WebContent.ToLower.IndexOf("review summary"))
            Catch ex As Exception
                WebContent = WebContent.Remove(0, WebContent.ToLower.IndexOf("plot description"))
            End Try
            ' The plot runs from the first quote followed by ">", the end of a tag with a quoted
            ' attribute, up to the first "</p".
            _Plot = WebContent.Substring(WebContent.IndexOf(Chr(34) & ">") + 2, WebContent.IndexOf("</p") - (WebContent.IndexOf(Chr(34) & ">") + 2))
            _Plot = _Plot.Replace("</a>", "")

            ' Removes up to 50 opening anchor tags. When none is left, IndexOf gives -1, Remove
            ' throws, and the loop ends.
            For i As Integer = 1 To 50
                Try

                    _Plot = _Plot.Remove(_Plot.IndexOf("<a"), _Plot.IndexOf(">", _Plot.IndexOf("<a")) + 1 - _Plot.IndexOf("<a"))

                Catch ex As Exception
                    Exit For
                End Try
            Next

            ' Strips fixed character sequences and numeric entities: "&#38" becomes "&" and
            ' "&#146" an apostrophe. The ";" these entities leave behind is removed below along
            ' with stray ">".
            _Plot = _Plot.Replace("ג€" & ChrW(&H9C), "")
            _Plot = _Plot.Replace(",ג€" & ChrW(&H9D), "")
            _Plot = _Plot.Replace("ג€" & ChrW(&H9D), "")
            _Plot = _Plot.Replace("ג€", "")
            _Plot = _Plot.Replace("</a>", "")

            _Plot = _Plot.Replace("The New York Times", "")
            _Plot = _Plot.Replace("the new york times", "")
            _Plot = _Plot.Replace("(", "")
            _Plot = _Plot.Replace(")", "")

            _Plot = _Plot.Replace("&#38", "&")
            _Plot = _Plot.Replace("&#34;", "")
            _Plot = _Plot.Replace("&#151;", "")
            _Plot = _Plot.Replace("&#146", "'")
            _Plot = _Plot.Replace("&#147", "")
            _Plot = _Plot.Replace("&#148", "")

            _Plot = _Plot.Replace(">", "")
            _Plot = _Plot.Replace(";", "")

            ' Text from the first "~" on is dropped; without a "~", Substring throws and the plot
            ' is kept whole.
            Try
                _Plot = _Plot.Substring(0, _Plot.IndexOf("~"))
            Catch ex As Exception

            End Try

            ' A plot over 1500 characters or containing script text is treated as a failed scrape
            ' and cleared.
            If _Plot.Length > 1500 Or _Plot.ToLower.Contains("javascript") Then _Plot = ""

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Function GetCast(ByVal WebContent As String) As Boolean

        Try
            Dim ComingCast As String = ""
            Dim CastName As String = ""

            ' From "cast:" on, reads three linked names: the text between the first ">" and the
            ' first "</a>", then the part after the next ">" inside it, which drops an opening
            ' anchor. For example, "</b><a href=x>Actor</a>" yields "Actor". Names of 20
            ' characters or more are skipped. If fewer than three "</a>" follow, an exception
            ' leaves _Cast empty, even for names already collected.
            WebContent = WebContent.Remove(0, WebContent.ToLower.IndexOf("cast:"))

            For i As Integer = 1 To 3
                CastName = WebContent.Substring(WebContent.IndexOf(">") + 1, WebContent.IndexOf("</a>") - (WebContent.IndexOf(">") + 1))
                CastName = CastName.Substring(CastName.IndexOf(">") + 1, CastName.Length - (CastName.IndexOf(">") + 1))
                CastName = CastName.Replace("</a>", "")
                If CastName.Length < 20 Then ComingCast &= CastName & vbNewLine
                WebContent = WebContent.Remove(0, WebContent.IndexOf("</a>") + 4)
            Next

            _Cast = ComingCast
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Function GetTrailer(ByVal WebContent As String) As String

        Try

            WebContent = WebContent.Remove(0, WebContent.ToLower.IndexOf("clipid=e"))
            ' The result keeps its leading "="; without a following "&" the length is negative and
            ' "" is returned.
            Return WebContent.Substring(WebContent.IndexOf("="), WebContent.IndexOf("&") - WebContent.IndexOf("="))

        Catch ex As Exception

            Return ""
        End Try

    End Function

    Private Function GetTime(ByVal WebContent As String) As Boolean

        Try

            WebContent = WebContent.Remove(0, WebContent.IndexOf("Running Time"))
            ' Reads exactly three characters after the first ">" following "Running Time", so
            ' "122" stays "122". Characters that are not a number, such as "95<", make CInt throw
            ' and _Time stays empty.
            _Time = WebContent.Substring(WebContent.IndexOf(">") + 1, 3)
            _Time = CInt(_Time).ToString

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Function GetYear(ByVal WebContent As String) As Boolean
        Try
            Try
                ' Four characters after the first "<strong>" are taken as the year. Any value that
                ' converts is kept; otherwise _Year stays 0 and the release-date fallback runs.
                _Year = CInt(WebContent.Substring(WebContent.ToLower.IndexOf("<strong>") + 8, 4))
            Catch ex As Exception

            End Try

            If _Year = 0 Then

                WebContent = WebContent.Remove(0, WebContent.IndexOf("Release Date"))

                ' For "Release Date: March 3, 2006<br>", cutting through ":" plus 3 leaves "arch
                ' 3, 2006<br>". The text after "," up to "<", left-trimmed, is "2006".
                Dim Year As String = Find(WebContent, ":", ",", "<", "<br>", "", False, 0, 1, 3)
                _Year = CInt(Year)
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function GetParental(ByVal WebContent As String) As Boolean

        Try

            WebContent = WebContent.Remove(0, WebContent.IndexOf("Rating"))
            ' Takes the text after the first ">" following "Rating" up to the next ")". Line
            ' breaks and trailing spaces or carriage returns are removed, and the ")" that Find
            ' leaves out is added back. A value over 40 characters is treated as a wrong match and
            ' cleared.
            _Parental = Find(WebContent, ">", ">", ")", "span", "", False, 0, 1)
            _Parental = _Parental.Replace(vbNewLine, "")
            _Parental = _Parental.TrimEnd(Chr(32), vbCr, vbCr)

            _Parental &= ")"

            If _Parental.Length > 40 Then _Parental = ""

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

End Class
