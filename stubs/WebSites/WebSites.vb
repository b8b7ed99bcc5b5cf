' Stand-in for the web sites that MyFilms reads: the search engine, the film database (search,
' title and trailers pages), the review site, the second review site, the Hebrew download site,
' the top-ten site, the trailer sites, the update site, and every .jpg picture.
'
' MyFilms reaches it as its HTTP proxy (started with http_proxy=http://127.0.0.1:PORT), so each
' request names the host it was meant for ("GET http://host/path?query HTTP/1.1") and the site is
' chosen by that host. Every page is filled in from Catalogue.txt beside the program (read again
' on each request; the environment variable WEBSITES_CATALOGUE may name another file), in the
' markup that the parsers in src/Find*.vb, src/TopTen.vb and src/Update.vb read; the comment above
' each page says which parser reads it. Searches are computed from the query; a film the catalogue
' lacks gets that site's own "no match" page; pictures are generated JPEGs.
'
' Usage: mono WebSites.exe PORT      (serves on 127.0.0.1:PORT until killed)

Module Program

#Region "Catalogue"

    Class Film
        Public Title, Director, Rating, Summary, Plot, Country, Comment, Parental As String
        Public Critics, Users, BoxOffice, Trailer, HebrewTitle, HebrewPlot As String
        Public Year, Runtime, Number As Integer
        Public HasPoster As Boolean = True
        Public Genres, Cast, Recommends As String()

        ' The film database's id, e.g. "tt0407919"; the other sites use Number in their own ways.
        ReadOnly Property ImdbId As String
            Get
                Return "tt" & Number.ToString("0000000")
            End Get
        End Property

        ' "the-glass-orchard-2006", used in the trailer sites' addresses.
        ReadOnly Property Slug As String
            Get
                Dim s = Regex.Replace(Title.ToLowerInvariant(), "[^a-z0-9]+", "-").Trim("-"c)
                Return s & "-" & Year
            End Get
        End Property

        Function Actor(i As Integer) As String
            Dim entry = Cast(i)
            Return If(entry.Contains(" as "), entry.Substring(0, entry.IndexOf(" as ")), entry).Trim()
        End Function

        Function Character(i As Integer) As String
            Dim entry = Cast(i)
            Return If(entry.Contains(" as "), entry.Substring(entry.IndexOf(" as ") + 4), "").Trim()
        End Function

        ' "PG-13" out of "PG-13 (for thematic elements)".
        ReadOnly Property RatingLetters As String
            Get
                Return If(Parental.Contains(" ("), Parental.Substring(0, Parental.IndexOf(" (")), Parental)
            End Get
        End Property

        ReadOnly Property BoxOfficeDollars As Long
            Get
                Dim digits = Regex.Replace(BoxOffice, "[^0-9]", "")
                Return If(digits = "", 0L, CLng(digits))
            End Get
        End Property
    End Class

    Class Catalogue
        Public Version As String = ""
        Public Films As New List(Of Film)
        ' Film and picture number -> title, for the catalogue films and the other recommended titles.
        Public Names As New Dictionary(Of Integer, String)

        Function NumberOf(title As String) As Integer
            For Each pair In Names
                If String.Equals(pair.Value, title, StringComparison.OrdinalIgnoreCase) Then Return pair.Key
            Next
            Return 0
        End Function

        Function FilmByNumber(n As Integer) As Film
            Return Films.FirstOrDefault(Function(f) f.Number = n)
        End Function

        Function FilmBySlug(slug As String) As Film
            Return Films.FirstOrDefault(Function(f) f.Slug = slug)
        End Function
    End Class

    Function LoadCatalogue() As Catalogue
        Dim file = Environment.GetEnvironmentVariable("WEBSITES_CATALOGUE")
        If String.IsNullOrEmpty(file) Then file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Catalogue.txt")
        Dim cat As New Catalogue
        Dim f As Film = Nothing
        For Each raw In IO.File.ReadAllLines(file, Encoding.UTF8)
            Dim line = raw.Trim()
            If line = "" OrElse line.StartsWith("#") OrElse Not line.Contains("=") Then Continue For
            Dim key = line.Substring(0, line.IndexOf("=")).Trim().ToLowerInvariant()
            Dim value = line.Substring(line.IndexOf("=") + 1).Trim()
            If key = "version" Then
                cat.Version = value
            ElseIf key = "title" Then
                f = New Film With {.Title = value, .Director = "", .Rating = "", .Summary = "", .Plot = "",
                    .Country = "", .Comment = "", .Parental = "", .Critics = "", .Users = "", .BoxOffice = "",
                    .Trailer = "", .HebrewTitle = "", .HebrewPlot = "", .Genres = {}, .Cast = {}, .Recommends = {}}
                cat.Films.Add(f)
            ElseIf f IsNot Nothing Then
                Select Case key
                    Case "year" : f.Year = CInt(value)
                    Case "director" : f.Director = value
                    Case "genres" : f.Genres = SplitList(value)
                    Case "rating" : f.Rating = value
                    Case "runtime" : f.Runtime = CInt(value)
                    Case "country" : f.Country = value
                    Case "summary" : f.Summary = value
                    Case "plot" : f.Plot = value
                    Case "cast" : f.Cast = SplitList(value)
                    Case "comment" : f.Comment = value
                    Case "recommends" : f.Recommends = SplitList(value)
                    Case "parental" : f.Parental = value
                    Case "critics" : f.Critics = value
                    Case "users" : f.Users = value
                    Case "boxoffice" : f.BoxOffice = value
                    Case "trailer" : f.Trailer = value
                    Case "hebrewtitle" : f.HebrewTitle = value
                    Case "hebrewplot" : f.HebrewPlot = value
                    Case "poster" : f.HasPoster = (value.ToLowerInvariant() <> "no")
                End Select
            End If
        Next
        ' Numbers follow the catalogue's order: the films first, then every other recommended title.
        Dim n = 0
        For Each film In cat.Films
            n += 1
            film.Number = 400000 + 7919 * n
            cat.Names(film.Number) = film.Title
        Next
        For Each film In cat.Films
            For Each title In film.Recommends
                If cat.NumberOf(title) = 0 Then
                    n += 1
                    cat.Names(400000 + 7919 * n) = title
                End If
            Next
        Next
        Return cat
    End Function

    Function SplitList(value As String) As String()
        Return value.Split("|"c).Select(Function(s) s.Trim()).Where(Function(s) s <> "").ToArray()
    End Function

    ' Titles equal to the query, newest first ("&" and "and" count as the same, case ignored).
    Function ExactMatches(cat As Catalogue, query As String, Optional onSite As Func(Of Film, Boolean) = Nothing) As List(Of Film)
        Dim q = Norm(query)
        Return cat.Films.Where(Function(f) q <> "" AndAlso Norm(f.Title) = q AndAlso (onSite Is Nothing OrElse onSite(f))).
            OrderByDescending(Function(f) f.Year).ToList()
    End Function

    ' Other titles that contain the query, newest first.
    Function OtherMatches(cat As Catalogue, query As String, Optional onSite As Func(Of Film, Boolean) = Nothing) As List(Of Film)
        Dim q = Norm(query)
        Return cat.Films.Where(Function(f) q <> "" AndAlso Norm(f.Title) <> q AndAlso Norm(f.Title).Contains(q) AndAlso (onSite Is Nothing OrElse onSite(f))).
            OrderByDescending(Function(f) f.Year).ToList()
    End Function

    Function Norm(s As String) As String
        Return String.Join(" ", s.ToLowerInvariant().Replace("&", " and ").Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    ' A value derived from a text, the same on every run, for votes, ids, dates and colours.
    Function StableHash(s As String) As Integer
        Dim h As Long = 17
        For Each c In s
            h = (h * 31 + AscW(c)) Mod 1000000007L
        Next
        Return CInt(h)
    End Function

    Function PersonId(name As String) As String
        Return "nm" & (StableHash(name) Mod 10000000).ToString("0000000")
    End Function

    Function ReleaseDate(f As Film) As String
        Dim h = StableHash(f.Title)
        Return New Date(f.Year, 1 + h Mod 12, 1 + (h \ 12) Mod 28).ToString("MMMM d, yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    Function Money(amount As Long) As String
        Return "$" & amount.ToString("#,##0", Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "Escapes"

    ' Plain HTML, as the search engine, the second review site and the others write it; letters
    ' beyond ASCII (the Hebrew site's) stay as they are.
    Function Esc(s As String) As String
        Return s.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;").Replace("'", "&#39;")
    End Function

    ' The film database writes & " ' and every letter beyond ASCII as numeric entities; its parsers
    ' strip &#34; &#38; &#233; and the like.
    Function EscDb(s As String) As String
        Dim sb As New StringBuilder
        For Each c In s
            Select Case c
                Case "&"c : sb.Append("&#38;")
                Case """"c : sb.Append("&#34;")
                Case "'"c : sb.Append("&#39;")
                Case "<"c : sb.Append("&lt;")
                Case ">"c : sb.Append("&gt;")
                Case Else : sb.Append(If(AscW(c) > 127, "&#" & AscW(c) & ";", c.ToString()))
            End Select
        Next
        Return sb.ToString()
    End Function

    ' The review site writes apostrophes and quotes as &#146; &#147; &#148; (its parser turns
    ' &#146 into an apostrophe and drops the quotes) and & as &#38;.
    Function EscNyt(s As String) As String
        Dim sb As New StringBuilder
        Dim open = True
        For Each c In s
            Select Case c
                Case "'"c : sb.Append("&#146;")
                Case """"c : sb.Append(If(open, "&#147;", "&#148;")) : open = Not open
                Case "&"c : sb.Append("&#38;")
                Case "<"c : sb.Append("&lt;")
                Case ">"c : sb.Append("&gt;")
                Case Else : sb.Append(If(AscW(c) > 127, "&#" & AscW(c) & ";", c.ToString()))
            End Select
        Next
        Return sb.ToString()
    End Function

#End Region

#Region "Search engine (www.google.co.il): read by FindGoogle"

    ' /search?hl=iw&q=The+Glass+Orchard+imdb&meta=
    ' FindGoogle takes the first film database link, "/title/tt0000000" up to its closing '/"',
    ' and accepts it only when the text from the first <b> to "(" is the searched title. Query
    ' words are bold, as engines show them; a heading longer than 45 characters is cut, so a
    ' long title does not match and MyFilms falls back to the film database's own search.
    Function SearchEnginePage(cat As Catalogue, url As Uri) As String
        Dim query = QueryValue(url, "q")
        If query.ToLowerInvariant().EndsWith(" imdb") Then query = query.Substring(0, query.Length - 5).Trim()
        Dim films = ExactMatches(cat, query).Concat(OtherMatches(cat, query)).ToList()
        Dim sb As New StringBuilder
        sb.Append($"<html>
<head><title>{Esc(query)} imdb - Google Search</title></head>
<body>
")
        If films.Count = 0 Then
            sb.Append($"<p>Your search - <b>{Esc(query)}</b> <b>imdb</b> - did not match any documents.</p>
")
        Else
            sb.Append($"<p>Results 1 - {films.Count} of about {films.Count} for <b>{Esc(query)}</b> <b>imdb</b>.</p>
<ol>
")
            For Each f In films
                Dim heading = $"{f.Title} ({f.Year})"
                If heading.Length > 45 Then heading = heading.Substring(0, 40) & " ..."
                Dim words = New HashSet(Of String)(Norm(query).Split(" "c))
                Dim shown = String.Join(" ", heading.Split(" "c).Select(Function(w) If(words.Contains(w.ToLowerInvariant()), "<b>" & Esc(w) & "</b>", Esc(w))))
                Dim actors = String.Join(", ", Enumerable.Range(0, Math.Min(3, f.Cast.Length)).Select(Function(i) f.Actor(i)))
                sb.Append($"<li class=""g""><h3><a href=""http://www.imdb.com/title/{f.ImdbId}/"">{shown}</a></h3>
<div>Directed by {Esc(f.Director)}. With {Esc(actors)}. {Esc(f.Summary)}<br><cite>www.<b>imdb</b>.com/title/{f.ImdbId}/</cite></div></li>
")
            Next
            sb.Append("</ol>
")
        End If
        sb.Append("</body>
</html>
")
        Return sb.ToString()
    End Function

#End Region

#Region "Film database (www.imdb.com): read by FindFilmInfo, TopTen and FindTrailer"

    ' /find?s=all&q=the%20glass%20orchard
    ' FindFilmInfo.FindFilm reads each section from "(Displaying N results)", then per
    ' result the href up to '">', the name up to "</", and the year between "(" and ")<". It takes
    ' an exact title after 2004 at once, else the newest exact title, else the newest of all.
    ' Nothing found: a page without "Displaying".
    Function DbSearchPage(cat As Catalogue, url As Uri) As String
        Dim query = QueryValue(url, "q")
        Dim exact = ExactMatches(cat, query)
        Dim others = OtherMatches(cat, query)
        Dim sb As New StringBuilder
        sb.Append($"<html>
<head><title>IMDb Search</title></head>
<body>
<h1>Search results for &#34;{EscDb(query)}&#34;</h1>
")
        If exact.Count + others.Count = 0 Then
            sb.Append("<p><b>No Matches.</b></p>
")
        Else
            For Each section In {("Titles (Exact Matches)", exact), ("Titles (Partial Matches)", others)}
                If section.Item2.Count = 0 Then Continue For
                Dim count = section.Item2.Count
                sb.Append($"<p><b>{section.Item1}</b> (Displaying {count} result{If(count = 1, "", "s")})</p>
<ol>
")
                For Each f In section.Item2
                    sb.Append($"<li><a href=""/title/{f.ImdbId}/"">{EscDb(f.Title)}</a> ({f.Year})</li>
")
                Next
                sb.Append("</ol>
")
            Next
        End If
        sb.Append("</body>
</html>
")
        Return sb.ToString()
    End Function

    ' /title/tt0000000 or /title/tt0000000/
    ' Read in this order by FindFilmInfo.Web2FindInfo (TopTen.Web2FindInfo reads the poster,
    ' director, genre and rating the same way): <title> "Name (Year)"; the poster after
    ' 'photogallery" title=' from "http" to "height"; the rating 20 characters past
    ' "starbar static", after "rating:" and three more, between "b>" and "</b>"; "Runtime:";
    ' "User Comments:"; then, cutting the page as they go, "Director:", "Genre:" (the parser keeps
    ' the first genre), "Plot Outline:", the cast after "cast.gif" ('"/name' and 'char"', three
    ' rows), "Country:", and "If you enjoyed this title": five pictures from "http" to "></",
    ' then five names from '/">' to "</a>".
    Function DbTitlePage(cat As Catalogue, f As Film) As String
        Dim t = EscDb(f.Title)
        Dim sb As New StringBuilder
        sb.Append($"<html>
<head>
<title>{t} ({f.Year})</title>
</head>
<body>
<div id=""tn15title""><h1>{t} <span>(<a href=""/Sections/Years/{f.Year}/"">{f.Year}</a>)</span></h1></div>
")
        If f.HasPoster Then
            sb.Append($"<div class=""photo""><a name=""poster"" href=""/title/{f.ImdbId}/photogallery"" title=""{t}""><img alt=""{t}"" src=""http://ia.media-imdb.com/images/M/{f.ImdbId}.jpg"" height=""140"" width=""95""></a></div>
")
        Else
            sb.Append("<div class=""photo""><img alt=""Poster Not Submitted"" src=""/images/nopicture.gif"" height=""140"" width=""95""></div>
")
        End If
        Dim votes = (1200 + StableHash(f.Title & f.Year) Mod 60000).ToString("#,##0", Globalization.CultureInfo.InvariantCulture)
        sb.Append($"<div class=""starbar static""><div class=""meta""><b>IMDb User Rating:</b> <b>{f.Rating}/10</b> <a href=""/title/{f.ImdbId}/ratings"" class=""tn15more"">{votes} votes</a></div></div>
<div class=""info""><h5>Director:</h5><a href=""/name/{PersonId(f.Director)}/"">{EscDb(f.Director)}</a><br></div>
<div class=""info""><h5>Genre:</h5> ")
        sb.Append(String.Join(" | ", f.Genres.Select(Function(g) $"<a href=""/Sections/Genres/{g}/"">{EscDb(g)}</a>")))
        sb.Append($" <a class=""tn15more"" href=""/title/{f.ImdbId}/keywords"">more</a><br></div>
")
        If f.Summary <> "" Then
            sb.Append($"<div class=""info""><h5>Plot Outline:</h5> {EscDb(f.Summary)}
<a class=""tn15more"" href=""/title/{f.ImdbId}/plotsummary"">more</a></div>
")
        End If
        sb.Append($"<div class=""info""><h5>User Comments:</h5> {EscDb(f.Comment)}
<a class=""tn15more"" href=""/title/{f.ImdbId}/usercomments"">more</a></div>
<div class=""headerinline""><h3><img src=""/images/cast.gif"" alt=""""> Cast</h3></div>
<table class=""cast"">
")
        For i = 0 To f.Cast.Length - 1
            sb.Append($"<tr><td class=""nm""><a href=""/name/{PersonId(f.Actor(i))}/"">{EscDb(f.Actor(i))}</a></td><td class=""ddd""> ... </td><td class=""char"">{EscDb(f.Character(i))}</td></tr>
")
        Next
        sb.Append($"</table>
<div class=""info""><h5>Country:</h5><a href=""/Sections/Countries/{f.Country}/"">{EscDb(f.Country)}</a></div>
<div class=""info""><h5>Runtime:</h5> {f.Runtime} min</div>
<div class=""info""><h3>Recommendations</h3>
<p>If you enjoyed this title, our database also recommends:</p>
<table><tr>
")
        For Each r In f.Recommends
            sb.Append($"<td><a href=""/title/tt{cat.NumberOf(r):0000000}/""><img height=""113"" width=""76"" alt=""{EscDb(r)}"" src=""http://ia.media-imdb.com/images/M/rec/tt{cat.NumberOf(r):0000000}.jpg""></a></td>
")
        Next
        sb.Append("</tr><tr>
")
        For Each r In f.Recommends
            sb.Append($"<td><a href=""/title/tt{cat.NumberOf(r):0000000}/"">{EscDb(r)}</a></td>
")
        Next
        sb.Append($"</tr></table></div>
<p><a href=""/title/{f.ImdbId}/trailers"">Trailers and videos</a></p>
</body>
</html>
")
        Return sb.ToString()
    End Function

    ' /title/tt0000000/trailers: read by FindTrailer.LoadTrailerLinks. It needs one of its words
    ' ("Quicktime", "WMP", "Download Trailer" ...) and takes the address from "http" to ">" after
    ' the site's name. No trailer: a page with none of those words.
    Function DbTrailersPage(f As Film) As String
        Dim t = EscDb(f.Title)
        Dim line As String
        Select Case f.Trailer.ToLowerInvariant()
            Case "downloadtrailer" : line = $"<p>Download Trailer <a href=""http://www.trailerdownload.net/movies/{f.Slug}.html"">{t}</a></p>"
            Case "apple" : line = $"<p>Apple.com <a href=""http://www.apple.com/trailers/{f.Slug}/"">{t}</a></p>"
            Case "moviemaze" : line = $"<p>MovieMaze.de <a href=""http://www.moviemaze.de/filme/{f.Slug}.html"">{t}</a></p>"
            Case Else : line = ""
        End Select
        Dim body = If(line = "", "<p>There are no videos for this title yet.</p>",
            "<p>Trailers for this title on other sites (Quicktime and WMP):</p>" & vbLf & line)
        Return $"<html>
<head><title>{t} ({f.Year}) - Videos</title></head>
<body>
<h1>{t} - Videos</h1>
{body}
</body>
</html>
"
    End Function

    ' Any other film database address, and an unknown title id.
    Function DbNotFoundPage() As String
        Return "<html>
<head><title>IMDb - Page Not Found</title></head>
<body><h1>Page Not Found</h1><p>The page you requested is not on this site.</p></body>
</html>
"
    End Function

#End Region

#Region "Trailer sites: read by FindTrailer"

    ' www.trailerdownload.net/trailers/<slug>.html (the database links /movies/, and FindTrailer
    ' swaps in "trailers"): the link after "Official Site", from 'href="' to "target".
    Function DownloadTrailerPage(f As Film) As String
        Return $"<html>
<head><title>{Esc(f.Title)} ({f.Year}) - Trailer Download</title></head>
<body>
<h1>{Esc(f.Title)} ({f.Year})</h1>
<p>Official Site trailer: <a href=""/trailers/{f.Slug}/play.html"" target=""_blank"">Theatrical trailer, Quicktime 480p</a></p>
</body>
</html>
"
    End Function

    ' www.trailerdownload.net/trailers/<slug>/play.html: a frameset; FindTrailer takes the first
    ' "http:" up to ".mov".
    Function DownloadTrailerPlayPage(f As Film) As String
        Return $"<html>
<head><title>{Esc(f.Title)} - Trailer</title></head>
<frameset rows=""100%""><frame src=""http://www.trailerdownload.net/media/{f.Slug}.mov""></frameset>
</html>
"
    End Function

    ' www.apple.com/trailers/<slug>/trailer (FindTrailer adds "trailer"): 'class="trailer"' and
    ' the .mov link after it.
    Function AppleTrailerPage(f As Film) As String
        Return $"<html>
<head><title>{Esc(f.Title)} - Movie Trailers</title></head>
<body>
<h1>{Esc(f.Title)}</h1>
<p><a class=""trailer"" href=""http://movies.apple.com/movies/{f.Slug}/{f.Slug}-tlr1_h480p.mov"">Watch the trailer</a></p>
</body>
</html>
"
    End Function

    ' www.moviemaze.de/filme/<slug>.html: after "320", the link from 'href="' to ".mov"; that
    ' address is the player page below.
    Function MovieMazePage(f As Film) As String
        Return $"<html>
<head><title>{Esc(f.Title)} - Trailer - MovieMaze</title></head>
<body>
<h1>{Esc(f.Title)}: Trailer</h1>
<table>
<tr><td>Trailer 1 (Deutsch)</td><td>320 x 176</td><td><a href=""/media/player.php?file={f.Slug}-320.mov"">Quicktime</a></td></tr>
</table>
</body>
</html>
"
    End Function

    ' www.moviemaze.de/media/player.php?file=<slug>-320.mov: the movie's path after '"src"'.
    Function MovieMazePlayerPage(f As Film) As String
        Return $"<html>
<head><title>MovieMaze Player</title></head>
<body>
<object width=""320"" height=""176""><param name=""src"" value=""/media/trailer/{f.Slug}-320.mov""><embed src=""/media/trailer/{f.Slug}-320.mov"" width=""320"" height=""176""></object>
</body>
</html>
"
    End Function

#End Region

#Region "Review site (movies2.nytimes.com): read by FindInNyTimes"

    ' /gst/movies/msearch.html?st=t&query=The+Glass+Orchard&by=&sort=year
    ' After "Movie Titles", each entry is '<br><a href="...v_id=N">Name</a> (Year, Director)'.
    ' FindInNyTimes takes the entry whose name and director match, else the last entry named like
    ' the film (oldest first, so the newest). Nothing found: a page without "Movie Titles".
    Function ReviewSearchPage(cat As Catalogue, url As Uri) As String
        Dim query = QueryValue(url, "query")
        Dim films = ExactMatches(cat, query, Function(x) x.Plot <> "").Concat(OtherMatches(cat, query, Function(x) x.Plot <> "")).
            OrderBy(Function(f) f.Year).ToList()
        Dim entries = String.Concat(films.Select(Function(f) $"<br><a href=""/gst/movies/movie.html?v_id={f.Number}"">{EscNyt(f.Title)}</a> ({f.Year}, {EscNyt(f.Director)})"))
        Dim list = If(films.Count = 0, "<p>No movies match your search.</p>", $"<p><b>Movie Titles</b>{entries}<br></p>")
        Return $"<html>
<head><title>Movies - Search Results</title></head>
<body>
<h2>Search Results: {Esc(query)}</h2>
{list}
<p>Sorted by year.</p>
</body>
</html>
"
    End Function

    ' /gst/movies/movie.html?v_id=N
    ' FindInNyTimes.Web2FindInfo reads: the first ".jpg" (poster, 100 characters back to the first
    ' "=", an address with "//images"); from "Review Summary", '">' to "</p" (the full plot);
    ' "cast:" and three links; "Running Time" and the three characters after ">"; the first
    ' "Rating", from ">" to ")" (the parental rating, at most 40 characters); the four characters
    ' after the first "<strong>" (the year); "clipid=e" from "=" to "&" (the trailer clip).
    Function ReviewFilmPage(f As Film) As String
        Dim critic = {"Harold Benning", "Margaret Oyelaran", "Stephen Kowalczyk"}(StableHash(f.Title) Mod 3)
        Dim castLinks = String.Join(", ", Enumerable.Range(0, Math.Min(3, f.Cast.Length)).Select(
            Function(i) $"<a href=""/gst/movies/filmography.html?p_id={StableHash(f.Actor(i)) Mod 1000000}"">{EscNyt(f.Actor(i))}</a>"))
        Dim trailer = If(f.Trailer = "", "",
            $"<p><a href=""/gst/movies/trailer.html?v_id={f.Number}&amp;clipid=e{f.Number}&amp;mediatype=wmv"">Watch the trailer</a></p>" & vbLf)
        Return $"<html>
<head><title>{EscNyt(f.Title)} - Movies - Review</title></head>
<body>
<div id=""masthead""><a href=""/gst/movies/msearch.html"">Movies</a> | <a href=""/ref/movies/reviews"">Reviews</a></div>
<h1>{EscNyt(f.Title)} <strong>{f.Year}</strong></h1>
<p>Directed by {EscNyt(f.Director)}<br>
{EscNyt(String.Join(", ", f.Genres))}<br>
Release Date: {ReleaseDate(f)}<br>
<img src=""http://images.nytimes.com/movies/posters/{f.Number}.jpg"" width=""120"" height=""178"" alt=""{EscNyt(f.Title)}""></p>
<div class=""review"">
<h3>Review Summary</h3>
<p class=""summary"">{EscNyt(f.Plot)}</p>
<p class=""byline"">Reviewed by {critic}</p>
</div>
<ul class=""details"">
<li><span class=""label"">MPAA Rating:</span>{EscNyt(f.Parental)}</li>
<li><span class=""label"">Running Time:</span>{f.Runtime} minutes</li>
<li><span class=""label"">Cast:</span> {castLinks}</li>
</ul>
{trailer}</body>
</html>
"
    End Function

#End Region

#Region "Second review site (movies.yahoo.com): read by FindYahoo"

    ' /mv/search?p=The+Glass+Orchard
    ' After "Top Matching Movie", each entry is a link whose address holds "*" and then the film's
    ' ".../info" page, with "<b>Name</b> (Year)". FindYahoo takes the entry named like the film in
    ' the year the review site gave (or after 2004 when it gave none). Nothing found: a page
    ' without "Top Matching Movie".
    Function SecondReviewSearchPage(cat As Catalogue, url As Uri) As String
        Dim query = QueryValue(url, "p")
        Dim films = ExactMatches(cat, query, Function(x) x.Critics <> "").Concat(OtherMatches(cat, query, Function(x) x.Critics <> "")).ToList()
        Dim sb As New StringBuilder
        sb.Append($"<html>
<head><title>{Esc(query)} - Movie Search</title></head>
<body>
<div id=""nav""><a href=""/"">Movies Home</a> | <a href=""/mv/search"">Search</a></div>
")
        If films.Count = 0 Then
            sb.Append($"<p>Sorry, no movies matched your search for <b>{Esc(query)}</b>.</p>
")
        Else
            sb.Append("<h2>Top Matching Movie Titles</h2>
<ol>
")
            For Each f In films
                sb.Append($"<li><a href=""http://search.movies.yahoo.com/r/**http://movies.yahoo.com/movie/1800{f.Number}/info""><b>{Esc(f.Title)}</b> ({f.Year})</a></li>
")
            Next
            sb.Append("</ol>
")
        End If
        sb.Append("</body>
</html>
")
        Return sb.ToString()
    End Function

    ' /movie/1800N/info
    ' FindYahoo.Web2FindInfo reads: after "MPAA Rating", the first "-1" and the text from ">" to
    ' "<"; the first ".jpg" (200 characters back to "http:"); then after "the critics:" and
    ' "yahoo! users:" the grade between <b> and </b>; then the first "$" up to "<".
    Function SecondReviewFilmPage(f As Film) As String
        Dim yid = "1800" & f.Number
        Return $"<html>
<head>
<title>{Esc(f.Title)} ({f.Year}) - Movies</title>
<meta name=""description"" content=""{Esc(f.Summary)}"">
</head>
<body>
<div id=""nav""><a href=""/"">Movies Home</a> | <a href=""/mv/search"">Search</a> | <a href=""/showtimes"">Showtimes</a></div>
<h1>{Esc(f.Title)} ({f.Year})</h1>
<table class=""details"">
<tr><td>Genres:</td><td>{Esc(String.Join(", ", f.Genres))}</td></tr>
<tr><td>Running Time:</td><td>{f.Runtime \ 60} hrs. {f.Runtime Mod 60} min.</td></tr>
<tr><td>Release Date:</td><td>{ReleaseDate(f)}</td></tr>
<tr><td>MPAA Rating:</td><td><font size=""-1"">{Esc(f.RatingLetters)}</font></td></tr>
<tr><td>Directed by:</td><td>{Esc(f.Director)}</td></tr>
</table>
<div class=""poster""><img src=""http://images.movies.yahoo.com/posters/{yid}.jpg"" width=""120"" height=""178"" alt=""{Esc(f.Title)}""></div>
<h3>Grades</h3>
<table class=""grades"">
<tr><td>The Critics:</td><td><b>{Esc(f.Critics)}</b> <a href=""/movie/{yid}/critics"">{3 + StableHash(f.Title) Mod 12} reviews</a></td></tr>
<tr><td>Yahoo! Users:</td><td><b>{Esc(f.Users)}</b> <a href=""/movie/{yid}/user-reviews"">{100 + StableHash(f.Director) Mod 3000} ratings</a></td></tr>
</table>
<p>U.S. Box Office: {Esc(f.BoxOffice)}</p>
</body>
</html>
"
    End Function

#End Region

#Region "Hebrew download site (www.nfo.co.il): read by FindFilmInfo.Web3FindPicAndPlot"

    ' /modules.php?name=Edonkey&d_op=search&query=the%20glass%20orchard  (sent as UTF-8 bytes)
    ' Parsed only when the page holds "הורדות" (the menu) and not "לא נמצאו התאמות" (no match);
    ' from "תוצאות" on, the cover is the first "http:" past "סרטי" up to ".jpg", and the plot is
    ' in '<b><p class=2>' up to "</".
    Function HebrewSearchPage(cat As Catalogue, url As Uri) As String
        Dim query = QueryValue(url, "query")
        Dim films = ExactMatches(cat, query, Function(x) x.HebrewPlot <> "").Concat(OtherMatches(cat, query, Function(x) x.HebrewPlot <> "")).ToList()
        Dim sb As New StringBuilder
        sb.Append($"<html dir=""rtl"">
<head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""><title>NFO - חיפוש</title></head>
<body>
<div class=""menu""><a href=""index.php"">ראשי</a> | <a href=""modules.php?name=Edonkey"">הורדות</a> | <a href=""modules.php?name=Forums"">פורומים</a></div>
<h2>תוצאות החיפוש עבור: {Esc(query)}</h2>
")
        If films.Count = 0 Then
            sb.Append("<p>לא נמצאו התאמות לחיפוש שלך.</p>
")
        End If
        For Each f In films
            sb.Append($"<table dir=""rtl"" class=""result"">
<tr><td colspan=""2""><b>סרטים</b> - {Esc(f.Title)} / {Esc(f.HebrewTitle)} - {f.Year}</td></tr>
<tr><td><a href=""http://www.nfo.co.il/covers/{f.ImdbId}.jpg"" target=""_blank""><img src=""http://www.nfo.co.il/covers/{f.ImdbId}.jpg"" width=""100"" border=""0""></a></td>
<td dir=""rtl""><b><p class=2>{Esc(f.HebrewPlot)}</p></b></td></tr>
</table>
")
        Next
        sb.Append("<p>לא מצאת את מה שחיפשת? תנסה לחפש בפורומים.</p>
</body>
</html>
")
        Return sb.ToString()
    End Function

#End Region

#Region "Top-ten site, update site"

    ' www.the-movie-times.com/thrsdir/TopTen.mv: read by FindTopTen. The header is the <title>'s
    ' text after its last ":"; the names follow 'target="new">' after "update this". The ten films
    ' are the newest ones with a box office, for last weekend.
    Function TopTenPage(cat As Catalogue) As String
        Dim sunday = Date.Today.AddDays(-CInt(Date.Today.DayOfWeek))
        If sunday = Date.Today Then sunday = sunday.AddDays(-7)
        Dim friday = sunday.AddDays(-2)
        Dim ci = Globalization.CultureInfo.InvariantCulture
        Dim dates = friday.ToString("MMMM d", ci) & "-" & If(friday.Month = sunday.Month, sunday.Day.ToString(ci), sunday.ToString("MMMM d", ci)) & ", " & sunday.Year
        Dim films = cat.Films.Where(Function(f) f.BoxOffice <> "").
            OrderByDescending(Function(f) f.Year).ThenByDescending(Function(f) f.BoxOfficeDollars).Take(10).ToList()
        Dim sb As New StringBuilder
        sb.Append($"<html>
<head><title>The Movie Times - Weekend Box Office:{dates}</title></head>
<body>
<h1>Weekend Box Office Top Ten</h1>
<p>Estimates for the weekend of {dates}. We update this chart every Monday morning.</p>
<table>
<tr><th>Rank</th><th>Title</th><th>Weekend</th><th>Total</th></tr>
")
        For i = 0 To films.Count - 1
            Dim f = films(i)
            sb.Append($"<tr><td>{i + 1}</td><td><FONT face=""Arial"" size=""2""><a href=""/thrsdir/moviedetail.mv?id={f.Number}"" target=""new"">{Esc(f.Title)}</a></FONT></td><td>{Money(f.BoxOfficeDollars \ (4 + i))}</td><td>{Esc(f.BoxOffice)}</td></tr>
")
        Next
        sb.Append("</table>
</body>
</html>
")
        Return sb.ToString()
    End Function

    ' www.updates.example/success.htm: read by Update.CheckUpdates, which opens VersionUpdate
    ' unless the page holds the program's own version. Only the released version is named.
    Function UpdatePage(cat As Catalogue) As String
        Return $"<html>
<head><title>Updates</title></head>
<body>
<h1>Latest release</h1>
<p>The latest version is {Esc(cat.Version)}.</p>
<p><a href=""http://www.filmsite.example/download.htm"">Download</a></p>
</body>
</html>
"
    End Function

    Function DownloadPage(cat As Catalogue) As String
        Return $"<html>
<head><title>Download</title></head>
<body><h1>Download</h1><p>Version {Esc(cat.Version)} is ready to download.</p></body>
</html>
"
    End Function

#End Region

#Region "Pictures and trailers"

    ' Any .jpg: a picture filled with a colour derived from its address, with the film's title
    ' when the file name holds a film number (the last six digits), else the file name.
    Private ReadOnly DrawLock As New Object

    Function Picture(cat As Catalogue, address As String) As Byte()
        Dim name = Path.GetFileNameWithoutExtension(address)
        Dim caption = name.Replace("-", " ")
        Dim digits = Regex.Replace(name, "[^0-9]", "")
        If digits.Length >= 6 Then
            Dim n = CInt(CLng(Right(digits, 9)) Mod 1000000)
            If cat.Names.ContainsKey(n) Then caption = cat.Names(n)
        End If
        Dim h = StableHash(address)
        Dim small = address.Contains("/rec/")
        SyncLock DrawLock
            Using bmp As New Bitmap(If(small, 76, 120), If(small, 113, 178))
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.FromArgb(40 + h Mod 160, 40 + (h \ 160) Mod 160, 40 + (h \ 25600) Mod 160))
                    Try
                        Using font As New Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold)
                            g.DrawString(caption, font, Brushes.White, New RectangleF(4, 4, bmp.Width - 8, bmp.Height - 8))
                        End Using
                    Catch ex As Exception
                        ' No font on this machine: the colour alone.
                    End Try
                End Using
                Using ms As New MemoryStream
                    bmp.Save(ms, ImageFormat.Jpeg)
                    Return ms.ToArray()
                End Using
            End Using
        End SyncLock
    End Function

    ' Any .mov and the review site's clip player: a few bytes standing in for the video.
    Function Video(address As String) As Byte()
        Return Encoding.ASCII.GetBytes("stand-in trailer for " & address & vbLf)
    End Function

#End Region

#Region "Choosing the page"

    Class Reply
        Public Status As Integer
        Public ContentType As String
        Public Body As Byte()

        Sub New(status As Integer, contentType As String, body As Byte())
            Me.Status = status : Me.ContentType = contentType : Me.Body = body
        End Sub

        Shared Function Html(status As Integer, page As String) As Reply
            Return New Reply(status, "text/html; charset=utf-8", Encoding.UTF8.GetBytes(page))
        End Function
    End Class

    Function QueryValue(url As Uri, name As String) As String
        For Each part In url.Query.TrimStart("?"c).Split("&"c)
            Dim eq = part.IndexOf("=")
            If eq > 0 AndAlso part.Substring(0, eq) = name Then
                Return Uri.UnescapeDataString(part.Substring(eq + 1).Replace("+", " ")).Trim()
            End If
        Next
        Return ""
    End Function

    Function Answer(url As Uri) As Reply
        Dim cat = LoadCatalogue()
        Dim host = url.Host.ToLowerInvariant()
        Dim p = Uri.UnescapeDataString(url.AbsolutePath)
        Dim lower = p.ToLowerInvariant()
        Dim m As Match

        If lower.EndsWith(".jpg") Then Return New Reply(200, "image/jpeg", Picture(cat, host & p))
        If lower.EndsWith(".mov") OrElse lower.EndsWith("/bounce.aspx") Then Return New Reply(200, "video/quicktime", Video(url.AbsoluteUri))

        Select Case host
            Case "www.google.co.il", "www.google.com"
                If lower = "/search" Then Return Reply.Html(200, SearchEnginePage(cat, url))

            Case "www.imdb.com", "imdb.com"
                If lower = "/find" Then Return Reply.Html(200, DbSearchPage(cat, url))
                m = Regex.Match(p, "^/title/tt(\d+)/?$")
                If m.Success AndAlso cat.FilmByNumber(CInt(m.Groups(1).Value)) IsNot Nothing Then
                    Return Reply.Html(200, DbTitlePage(cat, cat.FilmByNumber(CInt(m.Groups(1).Value))))
                End If
                m = Regex.Match(p, "^/title/tt(\d+)/trailers/?$")
                If m.Success AndAlso cat.FilmByNumber(CInt(m.Groups(1).Value)) IsNot Nothing Then
                    Return Reply.Html(200, DbTrailersPage(cat.FilmByNumber(CInt(m.Groups(1).Value))))
                End If
                Return Reply.Html(404, DbNotFoundPage())

            Case "movies2.nytimes.com"
                If lower = "/gst/movies/msearch.html" Then Return Reply.Html(200, ReviewSearchPage(cat, url))
                If lower = "/gst/movies/movie.html" Then
                    Dim f = cat.FilmByNumber(CInt(Val(QueryValue(url, "v_id"))))
                    If f IsNot Nothing AndAlso f.Plot <> "" Then Return Reply.Html(200, ReviewFilmPage(f))
                End If

            Case "movies.yahoo.com"
                If lower = "/mv/search" Then Return Reply.Html(200, SecondReviewSearchPage(cat, url))
                m = Regex.Match(p, "^/movie/1800(\d+)/info$")
                If m.Success Then
                    Dim f = cat.FilmByNumber(CInt(m.Groups(1).Value))
                    If f IsNot Nothing AndAlso f.Critics <> "" Then Return Reply.Html(200, SecondReviewFilmPage(f))
                End If

            Case "www.nfo.co.il"
                If lower = "/modules.php" Then Return Reply.Html(200, HebrewSearchPage(cat, url))

            Case "www.the-movie-times.com"
                If lower = "/thrsdir/topten.mv" Then Return Reply.Html(200, TopTenPage(cat))

            Case "www.updates.example"
                If lower = "/" OrElse lower = "/success.htm" Then Return Reply.Html(200, UpdatePage(cat))

            Case "www.filmsite.example"
                If lower = "/" OrElse lower = "/download.htm" Then Return Reply.Html(200, DownloadPage(cat))

            Case "www.trailerdownload.net"
                m = Regex.Match(p, "^/(movies|trailers)/([a-z0-9-]+)\.html$")
                If m.Success AndAlso IsTrailerOf(cat.FilmBySlug(m.Groups(2).Value), "DownloadTrailer") Then
                    Return Reply.Html(200, DownloadTrailerPage(cat.FilmBySlug(m.Groups(2).Value)))
                End If
                m = Regex.Match(p, "^/trailers/([a-z0-9-]+)/play\.html$")
                If m.Success AndAlso IsTrailerOf(cat.FilmBySlug(m.Groups(1).Value), "DownloadTrailer") Then
                    Return Reply.Html(200, DownloadTrailerPlayPage(cat.FilmBySlug(m.Groups(1).Value)))
                End If

            Case "www.apple.com"
                m = Regex.Match(p, "^/trailers/([a-z0-9-]+)/(trailer)?$")
                If m.Success AndAlso IsTrailerOf(cat.FilmBySlug(m.Groups(1).Value), "Apple") Then
                    Return Reply.Html(200, AppleTrailerPage(cat.FilmBySlug(m.Groups(1).Value)))
                End If

            Case "www.moviemaze.de"
                m = Regex.Match(p, "^/filme/([a-z0-9-]+)\.html$")
                If m.Success AndAlso IsTrailerOf(cat.FilmBySlug(m.Groups(1).Value), "MovieMaze") Then
                    Return Reply.Html(200, MovieMazePage(cat.FilmBySlug(m.Groups(1).Value)))
                End If
                m = Regex.Match(QueryValue(url, "file"), "^([a-z0-9-]+)-320\.mov$")
                If lower = "/media/player.php" AndAlso m.Success AndAlso IsTrailerOf(cat.FilmBySlug(m.Groups(1).Value), "MovieMaze") Then
                    Return Reply.Html(200, MovieMazePlayerPage(cat.FilmBySlug(m.Groups(1).Value)))
                End If
        End Select

        Return Reply.Html(404, "<html><head><title>Not Found</title></head><body><h1>Not Found</h1></body></html>" & vbLf)
    End Function

    Function IsTrailerOf(f As Film, site As String) As Boolean
        Return f IsNot Nothing AndAlso String.Equals(f.Trailer, site, StringComparison.OrdinalIgnoreCase)
    End Function

#End Region

#Region "HTTP"

    Sub Main(args As String())
        Dim port As Integer
        If args.Length <> 1 OrElse Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("usage: mono WebSites.exe PORT")
            Environment.Exit(2)
        End If
        Dim cat = LoadCatalogue()
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine($"WebSites: {cat.Films.Count} films, version {cat.Version}, serving on 127.0.0.1:{port}")
        Do
            Dim client = listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(AddressOf Serve, client)
        Loop
    End Sub

    ' One request per connection: the request line and headers are read, the reply is sent with
    ' Content-Length and "Connection: close", and the connection is closed.
    Sub Serve(state As Object)
        Try
            Using client = CType(state, TcpClient)
                Dim stream = client.GetStream()
                stream.ReadTimeout = 10000
                Dim lines = ReadHead(stream).Split({vbCrLf}, StringSplitOptions.None)
                Dim parts = lines(0).Split(" "c)
                If parts.Length < 2 Then Return
                Dim host = lines.Skip(1).Where(Function(l) l.ToLowerInvariant().StartsWith("host:")).Select(Function(l) l.Substring(5).Trim()).FirstOrDefault()
                Dim reply As Reply
                If parts(0) <> "GET" AndAlso parts(0) <> "HEAD" Then
                    reply = Reply.Html(501, "<html><body>Only GET is served.</body></html>" & vbLf)
                Else
                    Try
                        Dim target = parts(1)
                        Dim url = If(target.StartsWith("http://", StringComparison.OrdinalIgnoreCase), New Uri(target), New Uri("http://" & host & target))
                        reply = Answer(url)
                    Catch ex As Exception
                        reply = Reply.Html(500, "<html><body>" & Esc(ex.Message) & "</body></html>" & vbLf)
                    End Try
                End If
                Console.WriteLine($"{reply.Status} {parts(0)} {parts(1)}")
                Dim reason = If(reply.Status = 200, "OK", If(reply.Status = 404, "Not Found", "Error"))
                Dim header = $"HTTP/1.1 {reply.Status} {reason}" & vbCrLf &
                    $"Content-Type: {reply.ContentType}" & vbCrLf &
                    $"Content-Length: {reply.Body.Length}" & vbCrLf &
                    "Connection: close" & vbCrLf & vbCrLf
                Dim head = Encoding.ASCII.GetBytes(header)
                stream.Write(head, 0, head.Length)
                If parts(0) = "GET" Then stream.Write(reply.Body, 0, reply.Body.Length)
                stream.Flush()
            End Using
        Catch ex As Exception
            Console.WriteLine("error: " & ex.Message)
        End Try
    End Sub

    ' Reads up to the blank line that ends the headers.
    Function ReadHead(stream As NetworkStream) As String
        Dim bytes As New List(Of Byte)
        Do While bytes.Count < 65536
            Dim b = stream.ReadByte()
            If b < 0 Then Exit Do
            bytes.Add(CByte(b))
            Dim n = bytes.Count
            If n >= 4 AndAlso bytes(n - 4) = 13 AndAlso bytes(n - 3) = 10 AndAlso bytes(n - 2) = 13 AndAlso bytes(n - 1) = 10 Then Exit Do
        Loop
        Return Encoding.ASCII.GetString(bytes.ToArray())
    End Function

#End Region

End Module
