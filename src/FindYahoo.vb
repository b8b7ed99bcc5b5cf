''' <summary>
''' Looks up a film on the Yahoo! Movies search page, picks one result link, then scrapes a poster
''' URL, critics' and users' letter grades, box office and MPAA rating from that film's page.
''' FindFilmInYahoo builds the search URL; Web1FindLink and FindFilm choose the link; Web2FindInfo
''' runs the Find* extractors over the second page, and most of these extractors use Find to cut
''' text between markers. Results pass through fields such as _link, _picPath and _critics rather
''' than return values, so each call relies on them being reset or overwritten. Progress is shown on
''' FindProgress, and candidate titles are compared with the text of Main.FilmView's selected node,
''' not with the name passed in.
''' </summary>
Public Class FindYahoo
    Private _BaseUrl As String = "http://movies.yahoo.com/mv/search?p="
    Private _urlContent, _url As String
    Private _Utils As New Utils
    Private _FilmName, _OriginalFilmName As String

    Private _name, _link, _WebName As String

    Private _picPath, _boxOffice, _critics, _users As String
    Private _parental As String

    Private _year As Integer

    ''' <summary>
    ''' Holds five strings in a fixed order (poster, critics, box office, users, rating) and is
    ''' rebuilt on every lookup.
    ''' </summary>
    Private _Results As ArrayList

    ''' <summary>
    ''' Returns the five-entry list on success, or Nothing when a page lacks the expected markers or
    ''' anything throws. A Year of 0 turns off the exact-year filter in FindFilm.
    ''' </summary>
    Public Function FindFilmInYahoo(ByVal FilmName As String, ByVal Year As Integer) As ArrayList
        Try

            _year = Year
            ' _picPath is only assigned when the page contains ".jpg", so clearing it keeps an
            ' earlier lookup's poster out of this result.
            _picPath = ""

            _Results = New ArrayList

            _OriginalFilmName = FilmName
            _FilmName = FilmName.Replace("&#34;", "")
            ' The check runs on lowercased text and cuts at the last comma, so "Orfanato,El"
            ' becomes "Orfanato".
            If _FilmName.ToLower.Contains(",el") Then
                _FilmName = _FilmName.Substring(0, _FilmName.LastIndexOf(","))
            End If
            _FilmName = _FilmName.TrimEnd(" ")

            ' Query encoding example: "Rock & Roll's" becomes "Rock+%26+Roll%27s". Other
            ' characters pass through unchanged.
            _FilmName = _FilmName.Replace("&", "%26")
            _FilmName = _FilmName.Replace("'", "%27")
            FilmName = _FilmName.Replace(" ", "+")
            _url = _BaseUrl & FilmName
            Dim urlAddress As New Uri(_url)
            ' If FindFilm yields an empty link, New Uri throws here and the Catch returns Nothing.
            If Web1FindLink(_Utils.GetPageAsString(urlAddress, "</html>")) Then
                urlAddress = New Uri(_link)
                _urlContent = _Utils.GetPageAsString(urlAddress, "</html>")
                If Web2FindInfo(_urlContent) Then Return _Results
            End If
        Catch ex As Exception
            Return Nothing
        End Try
        Return Nothing
    End Function
#Region "Includes"
    Private Function FindPicPath(ByRef WebSource As String) As String
        Dim PicPath As String
        Try
            ' Cuts the shared page to 200 characters before the first ".jpg", keeping its case. If
            ' ".jpg" sits within the first 200 characters, the negative count throws and "" is
            ' returned with the page unchanged.
            WebSource = WebSource.Remove(0, WebSource.ToLower.IndexOf(".jpg") - 200)
            PicPath = WebSource.Substring(WebSource.ToLower.IndexOf("http:"), WebSource.ToLower.IndexOf(".jpg") - WebSource.ToLower.IndexOf("http:"))

            PicPath &= ".jpg"
            Return PicPath
        Catch ex As Exception

        End Try
        Return ""
    End Function

    Private Function FindCritics(ByRef WebSource As String) As String
        Try
            Dim critics As String

            ' Because WebSource is ByRef, FindUsers and FindBoxOffice later search from this
            ' marker onward, in lowercase. A missing marker makes Remove(0, -1) throw, and the
            ' page stays unchanged.
            WebSource = WebSource.ToLower.Remove(0, WebSource.ToLower.IndexOf("the critics:"))

            ' Takes the text between the first "<b>" after the marker and the following "</b>", so
            ' "<b>B+</b>" gives "b+".
            critics = Find(WebSource, "<b>", ">", "</b>", "<a", "", False, 0, 1, 0)
            ' Only a value starting with a, b, c, d or f is kept. An empty value makes Substring
            ' throw, which gives "".
            If critics.ToLower.Substring(0, 1).Contains("a") Or _
            critics.ToLower.Substring(0, 1).Contains("b") Or _
            critics.ToLower.Substring(0, 1).Contains("c") Or _
            critics.ToLower.Substring(0, 1).Contains("d") Or _
            critics.ToLower.Substring(0, 1).Contains("f") Then
                Return critics
            Else
                critics = ""
                Return critics
            End If
        Catch ex As Exception

        End Try
        Return ""
    End Function

    Private Function FindUsers(ByRef WebSource As String) As String
        Try
            Dim users As String
            ' Searches from where FindCritics left the shared page and applies the same grade
            ' rule.
            WebSource = WebSource.ToLower.Remove(0, WebSource.ToLower.IndexOf("yahoo! users:"))

            users = Find(WebSource, "<b>", ">", "</b>", "<a", "", False, 0, 1, 0)
            If users.ToLower.Substring(0, 1).Contains("a") Or _
            users.ToLower.Substring(0, 1).Contains("b") Or _
            users.ToLower.Substring(0, 1).Contains("c") Or _
            users.ToLower.Substring(0, 1).Contains("d") Or _
            users.ToLower.Substring(0, 1).Contains("f") Then
                Return users
            Else
                users = ""
                Return users
            End If
        Catch ex As Exception

        End Try
        Return ""
    End Function

    Private Function FindBoxOffice(ByRef WebSource As String) As String
        Try
            Dim boxOffice As String

            'find $ sign
            WebSource = WebSource.ToLower.Remove(0, WebSource.ToLower.IndexOf("$"))

            ' From "$1,234,567</td>" this gives "$1,234,567". A missing "$" or "<" throws and
            ' gives "".
            boxOffice = WebSource.Substring(0, WebSource.ToLower.IndexOf("<"))

            Return boxOffice
        Catch ex As Exception

        End Try
        Return ""
    End Function

    Private Function FindParental(ByVal WebSource As String) As String
        Try
            Dim parental As String
            ' Uses a case-sensitive search on the unaltered page, because Web2FindInfo calls this
            ' before the other extractors lowercase and cut the text.
            WebSource = WebSource.Remove(0, WebSource.IndexOf("MPAA Rating"))

            ' Returns the text between the first ">" and the first "<" after the first "-1" past
            ' the marker. The "property" end marker only matters in Multi mode.
            parental = Find(WebSource, "-1", ">", "<", "property", "", False, 0, 1, 0)

            Return parental
        Catch ex As Exception

        End Try
        Return ""
    End Function

    Private Function Web2FindInfo(ByVal UrlContent As String) As Boolean
        FindProgress.LblLog.Text = "Searching ..."
        ' Adds Main.ProgVal to the bar, capped at 100. DoEvents lets the form repaint between the
        ' blocking downloads.
        If FindProgress.FindProg.Value + Main.ProgVal > 100 Then
            FindProgress.FindProg.Value = 100
        Else
            FindProgress.FindProg.Value += Main.ProgVal
        End If
        Application.DoEvents()
        Try

            ' Order matters here: FindPicPath, FindCritics, FindUsers and FindBoxOffice each cut
            ' UrlContent through ByRef, so each one searches from where the previous one stopped.
            _parental = FindParental(UrlContent)

            If UrlContent.ToLower.Contains(".jpg") Then
                _picPath = FindPicPath(UrlContent)
            End If

            _critics = FindCritics(UrlContent)
            _users = FindUsers(UrlContent)
            _boxOffice = FindBoxOffice(UrlContent)
            ' The list order differs from the extraction order: 0 poster, 1 critics, 2 box office,
            ' 3 users, 4 rating.
            _Results.Add(_picPath)
            _Results.Add(_critics)
            _Results.Add(_boxOffice)
            _Results.Add(_users)
            _Results.Add(_parental)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


#End Region

#Region "Find Link"
    'Get link of the film
    Private Function Web1FindLink(ByVal UrlContent As String) As Boolean
        FindProgress.LblLog.Text = "Searching ."
        If FindProgress.FindProg.Value + Main.ProgVal > 100 Then
            FindProgress.FindProg.Value = 100
        Else
            FindProgress.FindProg.Value += Main.ProgVal
        End If
        Application.DoEvents()
        ' Dropping the text before this section means FindFilm only sees the matches. True is
        ' returned even when FindFilm gives "".
        If UrlContent.ToLower.Contains("top matching movie") Then
            Try
                UrlContent = UrlContent.Remove(0, UrlContent.ToLower.IndexOf("top matching movie"))
                _urlContent = ""
                _link = FindFilm(UrlContent)

                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Scans result entries, each beginning at a "*", for a link containing "/info". It returns the
    ''' first whose title equals the selected node and whose year passes the filter. Otherwise it
    ''' falls back to per-year lists, and returns "" when nothing is usable.
    ''' </summary>
    Private Function FindFilm(ByRef WebSource As String) As String
        'find link and title
        Dim list As New SortedList(Of Integer, String)
        Dim listName As New SortedList(Of Integer, String)
        Dim LinkName As String = ""
        Dim linkResult As String = ""
        Dim year As String = ""
        Dim CurrentYear As String = Now.Year.ToString
        Dim Title As String = ""
        Dim link As String = ""
        Try
            While WebSource.ToLower.Contains("*") And linkResult = ""
                Title = ""
                ' The link runs from the first "http" after the "*" up to the next double quote.
                LinkName = Find(WebSource, "*", "http", """", "span", "", False, 0, 0, 0)

                ' "<b>Pride and Prejudice</b> (2005)" becomes "pride and prejudice</b> " here,
                ' then "pride & prejudice" after the replacements and trim below.
                Title = Find(WebSource, "<b>", ">", "(", "a>", "", False, 0, 1, 0)
                year = Find(WebSource, "*", "(", ")", "a>", "", False, 0, 1, 0)

                LinkName = LinkName.Trim("""", " ")
                ' "(TV 2005)" yields "TV 2005", and trimming T, V and spaces leaves "2005".
                year = year.Trim("(", ")", "T", "t", "V", "v", " ", ",")

                Title = Title.ToLower.Replace(" and ", " & ")
                Title = Title.Replace("<b>", "")
                Title = Title.Replace("</b>", "")
                Title = Title.TrimEnd(" ")

                If LinkName.Contains("/info") Then

                    Try
                        Dim YearOk As Boolean
                        ' When a year is given it must match exactly; otherwise any year from 2005
                        ' to the current year passes. A non-numeric year makes CInt throw, and the
                        ' Catch ends the whole scan.
                        If _year <> 0 Then
                            YearOk = IIf(CInt(year) = _year, True, False)
                        Else
                            YearOk = IIf(CInt(year) > 2004 And CInt(year) <= CurrentYear, True, False)
                        End If
                        ' The first entry whose lowercased title equals the selected node's text,
                        ' has no "&#34;" and has a matching year ends the loop.
                        If Not Title.Contains("&#34;") And Title.ToLower = Main.FilmView.SelectedNode.Text.ToLower And linkResult = "" And YearOk Then
                            linkResult = LinkName
                            _WebName = Title
                        End If
                        ' Keeps the first link seen for each year up to the current year. Both
                        ' lists share the same keys, so the same index refers to the same entry in
                        ' each.
                        If Not list.ContainsKey(CInt(year)) And Not Title.Contains("&#34;") And CInt(year) <= CurrentYear Then
                            list.Add(CInt(year), LinkName)
                            listName.Add(CInt(year), Title)
                        End If
                    Catch
                        Exit While
                    End Try
                End If
                Try
                    ' Skips past the entry's "</a>" plus two more characters. When "</a>" is
                    ' missing, -1 + 6 removes only the first 5 characters.
                    WebSource = WebSource.Remove(0, WebSource.IndexOf("</a>") + 6)
                Catch ex As Exception

                End Try
            End While

            Try
                Dim i As Integer
                ' The fallback walks from the newest year to the oldest and takes the first title
                ' that equals the selected node.
                For i = listName.Count - 1 To 0 Step -1
                    If listName(listName.Keys(i)).ToLower = Main.FilmView.SelectedNode.Text.ToLower Then
                        link = list(list.Keys(i))
                        If _WebName = "" Then _WebName = listName(listName.Keys(i))
                        Exit For
                    End If
                Next
                ' When no title matched, i ends at -1 and the newest year's link is used. With
                ' empty lists, list.Keys(-1) throws, the Catch throws again, and the outer Catch
                ' leaves link as "".
                If i = -1 Then
                    link = list(list.Keys(list.Count - 1))
                    If _WebName = "" Then _WebName = listName(listName.Keys(listName.Count - 1))
                End If
            Catch ex As Exception
                link = list(list.Keys(list.Count - 1))
                If _WebName = "" Then _WebName = listName(listName.Keys(listName.Count - 1))
            End Try
        Catch ex As Exception

        End Try

        ' An exact match found during the scan wins over the fallback.
        If linkResult = "" Then
            Return link
        Else
            Return linkResult
        End If
    End Function

    ''' <summary>
    ''' Cuts WebContent at the first What, then returns the text from StartSentence plus AddToStart
    ''' up to the first EndSentence. Positions come from a lowercased copy and are applied to the
    ''' original, so both strings are cut in step. A missing marker or a negative length throws and
    ''' gives "".
    ''' </summary>
    Private Function Find(ByVal WebContent As String,
                                 ByVal What As String,
                                 ByVal StartSentence As String,
                                 ByVal EndSentence As String,
                                 ByVal EndOfString As String,
                                 ByVal Found As String,
                                 ByVal Multi As Boolean,
                                 Optional ByVal AddToFirstTrim As Integer = 0,
                                  Optional ByVal AddToStart As Integer = 2,
                                 Optional ByVal AddToWhat As Integer = 0) As String
        Try
            Dim start, Increm As Integer
            Dim SearchString As String = WebContent.ToLower
            Dim Search As Integer = SearchString.IndexOf(What.ToLower)

            ' Remove starts at AddToFirstTrim, so that many leading characters survive. With What
            ' at index 40 and both offsets 0, the first 40 characters are dropped.
            WebContent = WebContent.Remove(0 + AddToFirstTrim, Search + AddToWhat)
            SearchString = SearchString.Remove(0 + AddToFirstTrim, Search + AddToWhat)
            If What = "starbar static" Then
                Search = SearchString.IndexOf("rating:")
                WebContent = WebContent.Remove(0, Search + 10)
                SearchString = SearchString.Remove(0, Search + 10)
            End If
            Dim found1 As String = ""
            If Multi Then
                ' Collects consecutive segments while StartSentence appears before EndOfString.
                ' Each pass skips three characters past EndSentence.
                While SearchString.IndexOf(StartSentence) < SearchString.IndexOf(EndOfString)
                    start = SearchString.IndexOf(StartSentence) + AddToStart
                    found1 &= WebContent.Substring(start, SearchString.IndexOf(EndSentence) - start)
                    Increm = SearchString.IndexOf(EndSentence) + 3
                    WebContent = WebContent.Remove(0, Increm)
                    SearchString = SearchString.Remove(0, Increm)
                    ' Genre lists get "/" between items, and a segment containing "more" ends the
                    ' list after "/more" is removed.
                    If Found = "Genre : " And Not found1.Contains("more") And Not SearchString.StartsWith(">") Then
                        found1 &= "/"
                    ElseIf found1.Contains("more") Then
                        found1 = found1.Replace("/more", "")
                        Exit While
                    Else
                        Exit While
                    End If
                End While
            Else

                start = SearchString.IndexOf(StartSentence) + AddToStart
                ' EndSentence is located from the start of the cut text, not from start. If it
                ' comes first, the length is negative and "" is returned.
                found1 &= WebContent.Substring(start, SearchString.IndexOf(EndSentence) - start).TrimStart(" ")
            End If

            found1 = found1.TrimEnd(""""c)
            found1 = found1.TrimEnd(vbCr)
            ' An AddToFirstTrim of 8 marks a picture value, so anything after the first ".jpg" is
            ' dropped.
            If AddToFirstTrim = 8 Then
                If found1.IndexOf(".jpg") + 4 <> found1.Length Then
                    found1 = found1.Substring(0, found1.IndexOf(".jpg") + 4)
                End If
            End If

            Return found1
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region
End Class
