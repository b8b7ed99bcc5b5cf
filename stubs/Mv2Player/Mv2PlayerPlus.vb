' Stand-in for the Mv2Player video player (Mv2PlayerPlus.exe), used when MyFilms runs under Mono.
' MyFilms (Utils.PlayFile) writes <player folder>\Config\LastSet.mv2 and starts
' <player folder>\Mv2PlayerPlus.exe with that config's path, in quotes, as its argument.
' This program plays nothing: it reads the config, takes the title from the [PAGE=...] section,
' each [VIDEO] section's File and Frames and each File line of the [SUBTITLE=...] sections, and
' prints what it would play, saying when a listed file does not exist. The same report is appended
' to Mv2Player.log, in the folder named by the environment variable PLAYER_LOG_DIR when that is
' set, else in this program's own folder.
Module Mv2PlayerPlus

    Private ReadOnly Report As New StringBuilder()

    Private Sub Say(ByVal line As String)
        Report.Append(line).Append(vbLf)
        Try
            Console.WriteLine(line)
        Catch ex As IOException
            ' Standard output closed by the starter: the log still gets the report.
        End Try
    End Sub

    ' A path as written in the config, with Windows separators turned into '/'.
    Private Function Local(ByVal p As String) As String
        If Path.DirectorySeparatorChar = "/"c Then Return p.Replace("\"c, "/"c)
        Return p
    End Function

    Private Function Described(ByVal file As String) As String
        If file = "" Then Return "(no file named)"
        If IO.File.Exists(Local(file)) Then Return file
        Return file & "  [MISSING: file does not exist]"
    End Function

    Function Main(ByVal args As String()) As Integer
        Dim code As Integer = 0
        Dim configPath As String = Local(String.Join(" ", args).Replace(Chr(34), "").Trim())

        Say("Mv2Player stand-in, started " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))
        If configPath = "" Then
            Say("No config given: usage Mv2PlayerPlus.exe ""<folder>\Config\LastSet.mv2""")
            code = 2
        ElseIf Not File.Exists(configPath) Then
            Say("Config: " & configPath & "  [MISSING: file does not exist]")
            code = 1
        Else
            Say("Config: " & configPath)
            code = Play(File.ReadAllLines(configPath))
        End If

        WriteLog()
        Return code
    End Function

    ' Reads the sections PlayFile writes:
    '   [PAGE=1] Title=..., [VIDEO] File=... Frames=... (one section per part),
    '   [SUBTITLE=1] File=... (one line per subtitle file).
    Private Function Play(ByVal lines As String()) As Integer
        Dim section As String = ""
        Dim title As String = Nothing
        Dim videos As New List(Of String())   ' {file, frames}
        Dim subtitles As New List(Of String)

        For Each raw As String In lines
            Dim line As String = raw.Trim()
            If line = "" Then Continue For
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                section = line.Substring(1, line.Length - 2).Trim().ToUpperInvariant()
                If section = "VIDEO" Then videos.Add(New String() {"", Nothing})
                Continue For
            End If
            Dim eq As Integer = line.IndexOf("="c)
            If eq < 0 Then Continue For
            Dim key As String = line.Substring(0, eq).Trim().ToUpperInvariant()
            Dim value As String = line.Substring(eq + 1).Trim()

            If section.StartsWith("PAGE") AndAlso key = "TITLE" AndAlso title Is Nothing Then
                title = value
            ElseIf section = "VIDEO" Then
                If key = "FILE" Then videos(videos.Count - 1)(0) = value
                If key = "FRAMES" Then videos(videos.Count - 1)(1) = value
            ElseIf section.StartsWith("SUBTITLE") AndAlso key = "FILE" Then
                subtitles.Add(value)
            End If
        Next

        Say("Title: " & If(String.IsNullOrEmpty(title), "(none)", title))
        If videos.Count = 0 Then Say("No [VIDEO] section: nothing to play")
        For i As Integer = 0 To videos.Count - 1
            Dim frames As String = videos(i)(1)
            If frames Is Nothing Then
                frames = "(no Frames line)"
            ElseIf frames = "" Then
                frames = "(not given)"
            End If
            Say("Video " & (i + 1) & ": " & Described(videos(i)(0)))
            Say("  Frames: " & frames)
        Next
        If subtitles.Count = 0 Then Say("Subtitles: none")
        For i As Integer = 0 To subtitles.Count - 1
            Say("Subtitle " & (i + 1) & ": " & Described(subtitles(i)))
        Next
        Return If(videos.Count = 0, 1, 0)
    End Function

    Private Sub WriteLog()
        Dim logDir As String = Environment.GetEnvironmentVariable("PLAYER_LOG_DIR")
        ' Started as "<folder>\Mv2PlayerPlus.exe", Mono keeps the backslash in this program's own
        ' path, so the folder is taken after turning it into '/'.
        If String.IsNullOrEmpty(logDir) Then
            logDir = Path.GetDirectoryName(Local(Reflection.Assembly.GetExecutingAssembly().Location))
        End If
        Dim logFile As String = Path.Combine(Local(logDir), "Mv2Player.log")
        For attempt As Integer = 1 To 20
            Try
                Directory.CreateDirectory(Path.GetDirectoryName(logFile))
                File.AppendAllText(logFile, Report.ToString(), New UTF8Encoding(False))
                Return
            Catch ex As IOException
                If attempt = 20 Then Console.Error.WriteLine("Mv2Player stand-in: cannot write " & logFile & ": " & ex.Message)
                Threading.Thread.Sleep(50)
            Catch ex As Exception
                Console.Error.WriteLine("Mv2Player stand-in: cannot write " & logFile & ": " & ex.Message)
                Return
            End Try
        Next
    End Sub

End Module
