'Namespaces are wrapping code so you can use similar class definitions in differents namespace  
'without running into a naming conflict


Public Class FindTrailer

  ''' <summary>
  ''' Holds the trailer file URL once found; it is set either by FindTrailerLinkPage's fallback
  ''' branch or by FindTrailerFile, and FindLink returns it.
  ''' </summary>
  Private _trailerLink As String = ""
  ''' <summary>
  ''' Holds the result page URL picked by FindTrailerPage; FindLink fetches it next, and one
  ''' FindTrailerLinkPage branch rewrites it.
  ''' </summary>
  Private _url As String = ""
  Private _urlContent As String = ""
  Private _Utils As New Utils
  ''' <summary>
  ''' Site key set by FindTrailerPage; the later steps branch on it with exact string compares, so
  ''' the literals must match across all methods.
  ''' </summary>
  Private _webPageName As String = ""
  Private _trailerLinkPageUrl As String = ""

  ''' <summary>
  ''' Fetches up to three pages in a fixed order: the search result page, the chosen result URL,
  ''' then the trailer page. Each step reads fields that the step before it set. If any step fails,
  ''' the result is an empty string.
  ''' </summary>
  Public Function FindLink(ByVal URL As String) As String

    Dim objURL As New System.Uri(URL)
    ' LoadTrailerLinks must run first, because it fills _url and _webPageName for the steps below.
    Dim result As Boolean = LoadTrailerLinks(_Utils.GetPageAsString(objURL, "</html>"))

    If result = True Then
      objURL = New Uri(_url)
      _urlContent = _Utils.GetPageAsString(objURL, "</html>")

      result = FindTrailerLinkPage(_urlContent)

      If result = True Then
        ' An empty link-page URL means the fallback branch of FindTrailerLinkPage already stored
        ' the trailer link, so that link is returned without a third fetch.
        If Not _trailerLinkPageUrl = "" Then
          objURL = New Uri(_trailerLinkPageUrl)
          _urlContent = _Utils.GetPageAsString(objURL, "</html>")

          result = FindTrailerFile(_urlContent)

          If result = True Then
            Return _trailerLink
          End If
        Else
          Return _trailerLink
        End If
      End If
    End If

    Return ""

  End Function

  ''' <summary>
  ''' Checks that the page holds a known site marker and no "Approx Matches" text, then picks the
  ''' result URL. With no match, the function ends without a Return and yields False by default.
  ''' </summary>
  Private Function LoadTrailerLinks(ByVal UrlContent As String) As Boolean

    FindProgress.LblLog.Text = "Searching ........"

    'progress bar
    If (FindProgress.FindProg.Value + Main.ProgVal) > 100 Then
      FindProgress.FindProg.Value = 100
    Else
      FindProgress.FindProg.Value += Main.ProgVal
    End If

    Application.DoEvents()


    If (UrlContent.Contains("Download Trailer") Or UrlContent.Contains("MovieMaze.de ") Or UrlContent.Contains("Movie List") Or UrlContent.Contains("Ultimate Trailers") _
    Or UrlContent.Contains("WMP") Or UrlContent.Contains("Quicktime")) _
    And Not UrlContent.Contains("Approx Matches") Then

      Try

        Dim url As String = ""

        ' The order of these checks decides which site wins when a page contains several markers;
        ' only the first branch asks FindTrailerPage for the WMP-capable path.
        If UrlContent.Contains("Virgin") Then
          url = FindTrailerPage(UrlContent, True) 'All formats (WMP and Mp4). WMP needed for virgin
        ElseIf UrlContent.Contains("MovieMaze.de") Then
          url = FindTrailerPage(UrlContent, False)
        ElseIf UrlContent.Contains("Apple.com") Then
          url = FindTrailerPage(UrlContent, False)
        ElseIf UrlContent.Contains("Movie List") Then
          url = FindTrailerPage(UrlContent, False)
        ElseIf UrlContent.Contains("Ultimate Trailers") Then
          url = FindTrailerPage(UrlContent, False)
        ElseIf UrlContent.Contains("Download Trailer") Then
          url = FindTrailerPage(UrlContent, False)
        End If

        _url = url

        If url <> "" Then
          Return True
        Else
          Return False
        End If

      Catch ex As Exception
        Return False
      End Try

    ElseIf UrlContent.Contains("Approx Matches") Then

      Return False

    Else
    End If

  End Function


  ''' <summary>
  ''' Works out the URL of the page that lists the trailer file, based on _webPageName. No branch
  ''' sets anything for _webPageName values other than the three named here, unless the page has
  ''' "url=" or the trailer class. In that fallback, the trailer link is taken directly from this
  ''' page and _trailerLinkPageUrl is left as it was.
  ''' </summary>
  Private Function FindTrailerLinkPage(ByVal UrlContent As String) As Boolean

    FindProgress.LblLog.Text = "Searching ........."

    'progress bar
    If (FindProgress.FindProg.Value + Main.ProgVal) > 100 Then
      FindProgress.FindProg.Value = 100
    Else
      FindProgress.FindProg.Value += Main.ProgVal
    End If

    Application.DoEvents()

    If _webPageName = "MovieMaze" Then

      _trailerLinkPageUrl = FindTrailerLink(UrlContent)

      Return True

    ElseIf _webPageName = "Ultimate Trailers" Then

      ' Built from the result URL rather than scraped. For example, ".../review.php?id=5" becomes
      ' ".../trailer.php?id=5&item=0".
      _trailerLinkPageUrl = (_url.Replace("review.php", "trailer.php") & "&item=0")

      Return True

    ElseIf _webPageName = "Download Trailer" Then

      'The url to the trailer/images page
      _trailerLinkPageUrl = FindTrailerLink(UrlContent)

      'remove spaces
      _trailerLinkPageUrl = _trailerLinkPageUrl.Trim(" ")


      Return True


    ElseIf UrlContent.Contains("url=") Or UrlContent.Contains("class=""trailer""") Then
      Try
        _trailerLink = FindTrailerLink(UrlContent)

        Return True
      Catch ex As Exception
        Return False
      End Try

    Else
    End If

  End Function


  ''' <summary>
  ''' Pulls the final file URL from the trailer page, but only when the page has a frameset or a
  ''' quoted "src". Any exception while extracting returns False. Pages without either marker fall
  ''' through to the default False.
  ''' </summary>
  Private Function FindTrailerFile(ByVal UrlContent As String) As Boolean

    FindProgress.LblLog.Text = "Searching .........."

    'progress bar
    If (FindProgress.FindProg.Value + Main.ProgVal) > 100 Then
      FindProgress.FindProg.Value = 100
    Else
      FindProgress.FindProg.Value += Main.ProgVal
    End If

    Application.DoEvents()


    If UrlContent.ToLower().Contains("frameset") Or UrlContent.ToLower().Contains("""src""") Then

      Try
        If _webPageName = "MovieMaze" Then
          _trailerLink = FindTrailerLink3(UrlContent)

        ElseIf _webPageName = "Download Trailer" Then
          _trailerLink = UrlContent.Substring(UrlContent.IndexOf("http:"), UrlContent.IndexOf(".mov") - UrlContent.IndexOf("http:")) & ".mov"

        Else
          _trailerLink = FindTrailerLink(UrlContent)
        End If

        Return True
      Catch ex As Exception
        Return False
      End Try

    Else

      'No link


    End If

  End Function


  ''' <summary>
  ''' Generic scraper. A lowercased copy is used to find indexes, and the original is cut at those
  ''' same indexes, so StartSentence and EndSentence must be given in lowercase. First it drops the
  ''' text before What (offset by AddToFirstTrim), then returns the text from StartSentence plus
  ''' AddToStart up to EndSentence. A missing What gives IndexOf -1, which makes Remove throw, so
  ''' the result is "".
  ''' </summary>
  Private Function Find(ByVal WebContent As String, ByVal What As String, ByVal StartSentence As String, ByVal EndSentence As String, ByVal EndOfString As String, ByVal [Found] As String, ByVal [Multi] As Boolean, Optional ByVal AddToFirstTrim As Integer = 0, Optional ByVal AddToStart As Integer = 2) As String
    Try

      Dim tempWebContent, tempFind As String
      Dim StartChar, CharToRemove, TempCharToRemove As Integer
      tempWebContent = WebContent.ToLower
      CharToRemove = tempWebContent.IndexOf(What.ToLower)
      WebContent = WebContent.Remove(0 + AddToFirstTrim, CharToRemove)
      tempWebContent = tempWebContent.Remove(0 + AddToFirstTrim, CharToRemove)

      If What = "starbar static" Then
        CharToRemove = tempWebContent.IndexOf("rating:")
        WebContent = WebContent.Remove(0, CharToRemove + 10)
        tempWebContent = tempWebContent.Remove(0, CharToRemove + 10)
      End If

      tempFind = ""


      If [Multi] Then

        ' Only the "Genre : " case loops. It joins entries with "/" and stops at a "more" link.
        ' Every other case leaves after the first extraction.
        While tempWebContent.IndexOf(StartSentence) < tempWebContent.IndexOf(EndOfString)
          StartChar = tempWebContent.IndexOf(StartSentence) + AddToStart
          tempFind += WebContent.Substring(StartChar, tempWebContent.IndexOf(EndSentence) - StartChar)
          TempCharToRemove = tempWebContent.IndexOf(EndSentence) + 3    '3 for the > the end of </a>
          WebContent = WebContent.Remove(0, TempCharToRemove)
          tempWebContent = tempWebContent.Remove(0, TempCharToRemove)

          If [Found] = "Genre : " And tempFind.Contains("more") = False And tempWebContent.StartsWith(">") = False Then
            tempFind &= "/"

          ElseIf tempFind.Contains("more") Then

            tempFind = tempFind.Replace("/more", "")
            Exit While

          Else

            Exit While

          End If

        End While

      Else

        ' For example, with "MARKER href=\"/v/clip.mov\"" and AddToStart 6, "href=" is at 7, so
        ' the start is 13 (past the quote) and ".mov" is at 20. The result is "/v/clip".
        StartChar = tempWebContent.IndexOf(StartSentence) + AddToStart
        tempFind += WebContent.Substring(StartChar, tempWebContent.IndexOf(EndSentence) - StartChar).TrimStart(" ")


      End If

      tempFind = tempFind.TrimEnd(""" ".ToCharArray)
      tempFind = tempFind.TrimEnd(vbCr)
      ' An offset of 8 marks an image lookup, and the result is cut to end right after ".jpg".
      If AddToFirstTrim = 8 Then
        If (tempFind.IndexOf(".jpg") + 4) <> tempFind.Length Then tempFind = tempFind.Substring(0, tempFind.IndexOf(".jpg") + 4)
      End If
      Find = tempFind

    Catch ex As Exception
      Return ""

    End Try

  End Function


  ''' <summary>
  ''' Maps the first matching site marker to a result link. Each call to Find starts at "http", with
  ''' no start offset, and stops at "&gt;". It also records _webPageName, but for most sites only
  ''' when a link was found.
  ''' </summary>
  Private Function FindTrailerPage(ByRef WebSource As String, ByVal WMP As Boolean) As String
    'each web source has a different format so we need to check each site how they 
    'format their links and customize the search for the correct string"


    Dim tempFind As String = ""

    Try

      If WMP Then
        tempFind = Find(WebSource, "Virgin", "http", ">", "</p>", "", False, 0, 0)
        If tempFind <> "" Then _webPageName = "Virgin"

      ElseIf WebSource.Contains("MovieMaze.de") Then

        tempFind = Find(WebSource, "MovieMaze.de", "http", ">", "</p>", "", False, 0, 0)
        If tempFind <> "" Then _webPageName = "MovieMaze"

      ElseIf WebSource.Contains("Apple.com") Then


        tempFind = Find(WebSource, "Apple.com", "http", ">", "</p>", "", False, 0, 0)

        If tempFind <> "" Then
          _webPageName = "Apple"
          ' This site's result link needs a path suffix added to reach its trailers page.
          tempFind = tempFind & "trailer"   'If its from apple we need to add this to find the trailers page
        End If

      ElseIf WebSource.Contains("Movie List") Then

        tempFind = Find(WebSource, "Movie List", "http", ">", "</p>", "", False, 0, 0)
        If tempFind <> "" Then _webPageName = "MovieList"

      ElseIf WebSource.Contains("Ultimate Trailers") Then
        tempFind = Find(WebSource, "Ultimate Trailers", "http", ">", "</p>", "", False, 0, 0)
        _webPageName = "Ultimate Trailers"

      ElseIf WebSource.Contains("Download Trailer") Then

        tempFind = Find(WebSource, "Download Trailer", "http", ">", "</p>", "", False, 0, 0)

        tempFind = tempFind.Replace("movies", "trailers")

        _webPageName = "Download Trailer"

      End If


    Catch ex As Exception

      Return ""

    End Try

    Return tempFind

  End Function


  ''' <summary>
  ''' Uses a site-specific rule to scrape either the trailer page URL or the file URL. File rules
  ''' cut the text before the extension, so the extension is appended again afterwards. An unknown
  ''' _webPageName returns "".
  ''' </summary>
  Private Function FindTrailerLink(ByRef WebSource As String) As String
    'each web source has a different format so we need to check each site how they 
    'format their links and customize the search for the correct string"


    Dim tempFind As String = ""

    Try

      Select Case _webPageName

        Case "Ultimate Trailers"

          tempFind = Find(WebSource, """src""", "http://", ".mov", "", "", False, 0, 0)
          tempFind = tempFind & ".mov"

        Case "Virgin"

          ' This branch leaves AddToStart at its default of 2, so the text taken starts two
          ' characters after the first "/".
          tempFind = Find(WebSource, "URL", "/", ">", "<", "", False)

        Case "Apple"

          tempFind = Find(WebSource, "class=""trailer""", "http", ".mov", "", "", False, 0, 0)
          tempFind &= ".mov"

        Case "MovieMaze"

          tempFind = Find(WebSource, "320", "href=", ".mov", "", "", False, 0, 6)
          tempFind = "http://www.moviemaze.de" & tempFind & ".mov"

          ' An over-long result means the first ".mov" lay far past the link, so the lookup is
          ' retried with ".mp4".
          If tempFind.Length > 1000 Then
            tempFind = Find(WebSource, "320", "href=", ".mp4", "", "", False, 0, 6)
            tempFind = "http://www.moviemaze.de" & tempFind & ".mp4"
          End If

        Case "MovieList"


          tempFind = Find(WebSource, "class=""trailer""", "http", ".mov", "", "", False, 0, 0)
          tempFind &= ".mov"

        Case "Download Trailer"

          tempFind = Find(WebSource, "Official Site", "href=", "target", "", "", False, 0, 6)
          tempFind = tempFind.Replace("""", "")
          tempFind = "http://www.trailerdownload.net" & tempFind

      End Select

    Catch ex As Exception

      Return ""

    End Try

    Return tempFind

  End Function

  ''' <summary>
  ''' Second-stage scraper used only for the trailer page of one site. An empty ".mov" result, which
  ''' is what Find returns when nothing matches or a search throws, triggers a retry with ".mp4".
  ''' The host prefix is added in both cases.
  ''' </summary>
  Private Function FindTrailerLink3(ByRef WebSource As String) As String
    'each web source has a different format so we need to check each site how they 
    'format their links and customize the search for the correct string"

    Dim tempFind As String = ""

    Try

      Select Case _webPageName

        Case "MovieMaze"

          tempFind = Find(WebSource, """src""", "/", ".mov", "", "", False, 0, 0)

          If tempFind = "" Then
            tempFind = Find(WebSource, """src""", "/", ".mp4", "", "", False, 0, 0)
            tempFind = "http://www.moviemaze.de" & tempFind & ".mp4"
          Else
            tempFind = "http://www.moviemaze.de" & tempFind & ".mov"
          End If

      End Select

    Catch ex As Exception

      Return ""

    End Try

    Return tempFind

  End Function

End Class
