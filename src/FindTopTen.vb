' Reads a box-office top-ten page and appends its heading and ten film names to a list the caller
' supplies. FindNewFilms keeps a reference to the caller's list and passes the fetched page to
' Web1FindLink. Web1FindLink pulls each piece out with Find, the same marker-based extractor as in
' FindInNyTimes.
Imports System

Public Class FindTopTen

#Region "Members"

    Private _BaseUrl As String = "http://www.the-movie-times.com/thrsdir/TopTen.mv"
    Private _urlContent As String
    Private _url As String
    Private _Utils As New Utils
    'Film Properties -->
    Private _FilmName As String
    Private _OriginalFilmName As String
    Private _name As String
    Private _link As String
    Private _WebName As String
    Private _picPath As String
    Private _boxOffice As String
    Private _critics As String
    Private _users As String
    Private _parental As String
    Private _year As Integer

    Private _Results As ArrayList

#End Region

    ''' <summary>
    ''' The result argument is the caller's own list, so entries appear there directly. On failure,
    ''' False is returned and any entries added before the error stay.
    ''' </summary>
    Friend Function FindNewFilms(ByRef result As ArrayList) As Boolean
        _Results = result
        Return Web1FindLink(_Utils.GetPageAsString(New Uri(_BaseUrl), "</html>"))
    End Function

    Private Function Web1FindLink(ByVal UrlContent As String) As Boolean
        Try
            ' What "<title>" with AddToWhat 1 leaves the text starting at "title>", so ">" plus 1
            ' starts at the heading, which ends at the next "<". Only the part after the last ":"
            ' is kept: "Box Office: Top Ten" gives " Top Ten", with its leading space.
            Dim title As String = (Find(UrlContent, "<title>", ">", "<", "/title", "", False, 0, 1, 1))
            title = title.TrimEnd(" ")
            title = title.Substring(title.LastIndexOf(":") + 1, (title.Length) - (title.LastIndexOf(":") + 1))
            _Results.Add(title)
            ' Film entries are read only after "update this". If that text is missing, Remove gets
            ' -1 and throws, so only the heading has been added.
            UrlContent = UrlContent.Remove(0, UrlContent.IndexOf("update this"))

            ' On success exactly ten names are added; a name Find cannot extract is added as an
            ' empty string.
            For i As Integer = 0 To 9

                Dim name As String = ""
                name = Find(UrlContent, "target=" & Chr(34) & "new" & Chr(34), ">", "<", "</FONT>", "", False, 0, 1)
                name = name.TrimEnd(" ")
                name = name.Replace(vbNewLine, "")
                name = name.Replace(vbLf, "")
                _Results.Add(name)
                ' Skipping 10 characters breaks the current 12-character target marker, so the
                ' next search finds the following entry. When no marker remains only nine
                ' characters are cut, and the later names come back empty from Find.
                UrlContent = UrlContent.Remove(0, UrlContent.IndexOf("target=" & Chr(34) & "new" & Chr(34)) + 10)
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cuts the text up to What, then returns the text from StartSentence plus AddToStart to the
    ''' first EndSentence. Matching ignores case by searching a lowercase copy, and any failure
    ''' returns "".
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

End Class
