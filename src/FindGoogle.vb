' Looks up a film's IMDb link through a web search. FindFilmInGoogle encodes the title into a
' search URL, fetches the results page through Utils, and passes it to Web1FindLink. Web1FindLink
' advances the shared progress form and, when the page mentions an IMDb address, calls FindFilm.
' FindFilm uses the general Find scanner to cut out the link path and the displayed title. The
' link is kept only when that title matches the name passed in, and every failure path yields an
' empty string. The methods pass results through the shared fields _link, _name and
' _OriginalFilmName.
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging


Public Class FindGoogle

#Region "Declarations"

    ''' <summary>
    ''' The encoded title goes between this prefix and _EndOfUrl, which adds "imdb" as an extra
    ''' search term.
    ''' </summary>
    Private _BaseUrl As String = "http://www.google.co.il/search?hl=iw&q="
    Private _EndOfUrl As String = "+imdb&meta="
    Private _urlContent As String
    Private _url As String
    Private _Utils As New Utils
    Private _FilmName As String
    Private _OriginalFilmName As String
    ''' <summary>
    ''' Title parsed from the results page; it is compared with _OriginalFilmName to accept or
    ''' reject the link.
    ''' </summary>
    Private _name As String
    Private _link As String

#End Region

#Region "Find Film in Google"

    Function FindFilmInGoogle(ByVal FilmName As String) As String
        Try
            ' The unmodified name is kept because FindFilm compares against it, not against the
            ' encoded query text.
            _OriginalFilmName = FilmName
            _FilmName = FilmName.Replace("&#34;", "")
            ' Drops a trailing ",el" article for the query only, e.g. "Secreto,El" becomes
            ' "Secreto".
            If _FilmName.ToLower.Contains(",el") Then _FilmName = _FilmName.Substring(0, _FilmName.LastIndexOf(","))
            _FilmName = _FilmName.TrimEnd(" ")
            ' "%", "&", "'", "+" and "#" are percent-encoded so they are not read as query syntax;
            ' spaces become "+" only afterwards.
            _FilmName = _FilmName.Replace("%", "%25")
            _FilmName = _FilmName.Replace("&", "%26")
            _FilmName = _FilmName.Replace("'", "%27")
            _FilmName = _FilmName.Replace("+", "%2B")
            _FilmName = _FilmName.Replace("#", "%23")
            FilmName = _FilmName.Replace(" ", "+")
            _url = _BaseUrl & FilmName & _EndOfUrl
            Dim url1 As New System.Uri(_url)
            ' A failed or link-less lookup clears _link, so a link from an earlier call is not
            ' returned.
            If Not Web1FindLink(_Utils.GetPageAsString(url1, "</html>")) Then _link = ""
        Catch ex As Exception
            _link = ""
        End Try
        Return _link
    End Function

    Private Function Web1FindLink(ByVal UrlContent As String) As Boolean
        FindProgress.LblLog.Text = "Searching ."
        ' Adds Main.ProgVal to the bar but clamps it at 100, since going past the maximum would
        ' throw.
        If FindProgress.FindProg.Value + Main.ProgVal > 100 Then FindProgress.FindProg.Value = 100 Else FindProgress.FindProg.Value += Main.ProgVal
        ' Lets the progress form repaint during this synchronous search.
        Application.DoEvents()
        If UrlContent.Contains("http://www.imdb.com") Then
            Try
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

#End Region

#Region "Find Link"

    Private Function FindFilm(ByRef WebSource As String) As String
        Dim Found As String
        Try
            ' Everything before the first IMDb address is discarded, so the following Find starts
            ' at that link.
            WebSource = WebSource.Remove(0, WebSource.IndexOf("http://www.imdb.com"))
            Found = Find(WebSource, "http://www.imdb.com", "/t", "/""", "<b>", "", False, 0, 0, 0)
            WebSource = WebSource.ToLower.Replace("<b>imdb</b>:", "")
            ' After the content is lowercased, skips the three characters of "<b>" and reads up to
            ' the first "(", so the title stops before a bracketed year.
            _name = Find(WebSource, "<b>", "<b>", "(", "<span", "", False, 0, 3, 0)
            _name = _name.ToLower.Replace("</b>", "")
            _name = _name.ToLower.Replace("<b>", "")
            _name = _name.ToLower.Replace(" and ", " & ")
            _name = _name.ToLower.Replace("&#39;", "'")
            _name = _name.ToLower.Replace("&amp;", "&")
            _name = _name.TrimEnd(" ")
            ' Long names are cut at the first tag. With no "<", Substring throws, the error is
            ' ignored and the name stays whole.
            If _name.Length > 40 Then
                Try
                    _name = _name.Substring(0, _name.IndexOf("<"))
                Catch ex As Exception
                End Try
            End If
            ' Three lowercase tests allow "&" and "and" to differ. For example, a page title "tom
            ' and jerry" becomes "tom & jerry" above and matches "Tom & Jerry". Any other mismatch
            ' empties the link.
            If _name.ToLower.TrimEnd(" ") <> _OriginalFilmName.ToLower Then
                If _name.ToLower.Replace("&", "and") <> _OriginalFilmName.ToLower Then
                    If _name.ToLower <> _OriginalFilmName.ToLower.Replace("&", "and") Then Found = ""
                End If
            End If
            Return Found
        Catch
        End Try
        Return ""
    End Function

#End Region

#Region "Find"

    ''' <summary>
    ''' Finds What, removes text before it (shifted by AddToFirstTrim and AddToWhat), then extracts
    ''' between StartSentence+AddToStart and EndSentence. Multi mode repeats while StartSentence
    ''' precedes EndOfString. A missing What gives -1, the Remove throws, and the result is "".
    ''' </summary>
    Private Function Find(ByVal WebContent As String, ByVal What As String, ByVal StartSentence As String, ByVal EndSentence As String, ByVal EndOfString As String, _
        ByVal Found As String, ByVal Multi As Boolean, Optional ByVal AddToFirstTrim As Integer = 0, Optional ByVal AddToStart As Integer = 2, Optional ByVal AddToWhat As Integer = 0) As String
        Try
            Dim lowerContent As String = WebContent.ToLower
            Dim PosWhat As Integer
            PosWhat = lowerContent.IndexOf(What.ToLower)
            WebContent = WebContent.Remove(0 + AddToFirstTrim, PosWhat + AddToWhat)
            lowerContent = lowerContent.Remove(0 + AddToFirstTrim, PosWhat + AddToWhat)
            If What = "starbar static" Then
                PosWhat = lowerContent.IndexOf("rating:")
                ' For "starbar static", skips to 10 characters past "rating:".
                WebContent = WebContent.Remove(0, PosWhat + 10)
                lowerContent = lowerContent.Remove(0, PosWhat + 10)
            End If
            Dim Posstart As Integer
            Dim EndFound As Integer
            Dim TempFound As String = ""
            If Multi Then
                Do While lowerContent.IndexOf(StartSentence) < lowerContent.IndexOf(EndOfString)
                    Posstart = lowerContent.IndexOf(StartSentence) + AddToStart
                    TempFound &= WebContent.Substring(Posstart, lowerContent.IndexOf(EndSentence) - Posstart)
                    ' Advances 3 characters past the end marker so the next pass searches after
                    ' it.
                    EndFound = lowerContent.IndexOf(EndSentence) + 3
                    WebContent = WebContent.Remove(0, EndFound)
                    lowerContent = lowerContent.Remove(0, EndFound)
                    ' Genre pieces are joined with "/" and collection stops at the segment
                    ' containing "more".
                    If Found = "Genre : " And Not TempFound.Contains("more") And Not lowerContent.StartsWith(">") Then
                        TempFound &= "/"
                    ElseIf TempFound.Contains("more") Then
                        TempFound = TempFound.Replace("/more", "")
                        Exit Do
                    Else
                        Exit Do
                    End If
                Loop
            Else
                Posstart = lowerContent.IndexOf(StartSentence) + AddToStart
                TempFound &= WebContent.Substring(Posstart, lowerContent.IndexOf(EndSentence) - Posstart).TrimStart(" ")
            End If
            TempFound = TempFound.TrimEnd(Chr(34))
            TempFound = TempFound.TrimEnd(Chr(13))
            ' With AddToFirstTrim 8, text is cut just after the first ".jpg". When ".jpg" is
            ' absent, IndexOf gives -1, so the result is cut to its first three characters.
            If AddToFirstTrim = 8 Then If TempFound.IndexOf(".jpg") + 4 <> TempFound.Length Then TempFound = TempFound.Substring(0, TempFound.IndexOf(".jpg") + 4)
            Return TempFound
        Catch ex As Exception
            Return ""
        End Try
    End Function

#End Region

End Class
