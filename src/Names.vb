''' <summary>
''' Builds a list of film titles from the avi files under the configured movie folders, cleaning
''' each file name into a title. GetNames walks each comma-separated folder in MoviesDir, and
''' GetNamesFromDirectory appends to four caller-supplied lists. Titles and their file paths stay
''' parallel. A file whose cleaned title is already present instead goes into the second-part lists,
''' as the index of that title plus its path. The lists are kept by reference, so the caller sees
''' them grow, and every call to GetNames adds to what earlier calls left.
''' </summary>
Public Class Names

    Private _names As ArrayList
    Private _fileNames As ArrayList
    Private _Part2indexs As ArrayList
    Private _Part2Paths As ArrayList

    ''' <summary>
    ''' Counts only the titles this instance added, so it differs from the title list's Count when
    ''' that list was passed in non-empty.
    ''' </summary>
    Private _counter As Integer
    Sub New(ByVal Names As ArrayList, ByVal fileNames As ArrayList, ByVal part2paths As ArrayList, ByVal part2indexs As ArrayList)
        _names = Names
        _fileNames = fileNames
        _Part2Paths = part2paths
        _Part2indexs = part2indexs
        _counter = 0

    End Sub
    ReadOnly Property GetFilesNames() As ArrayList
        Get
            Return _fileNames
        End Get

    End Property
    ReadOnly Property GetFilmCount() As Integer
        Get
            Return _counter
        End Get

    End Property
    ReadOnly Property GetPart2Indexs() As ArrayList
        Get
            Return _Part2indexs
        End Get

    End Property
    ReadOnly Property GetPart2Paths() As ArrayList
        Get
            Return _Part2Paths
        End Get

    End Property


    ''' <summary>
    ''' MoviesDir is split on commas without trimming, so each piece must be an exact folder path. A
    ''' missing folder makes Directory.GetFiles throw, and nothing here catches it. A second call
    ''' finds every title already present and so records each file again as a second part.
    ''' </summary>
    Public Function GetNames() As ArrayList

        If My.Settings.MoviesDir.Contains(",") Then
            Dim folders() As String = My.Settings.MoviesDir.Split(",")
            For Each f As String In folders
                GetNamesFromDirectory(f)
            Next
        Else
            GetNamesFromDirectory(My.Settings.MoviesDir)
        End If



        Return _names
    End Function

    Private Sub GetNamesFromDirectory(ByVal FilmPath As String)
        Dim strToCut As String = My.Settings.WordsToCut
        Dim strToCutFromFront As String = "ws,ts,(,stv"
        Dim strToCutFromWholeWord As String = "unrated,-"
        Dim MovieName As String
        Dim counter As Integer = 0
        ' The pattern has no dot, so it selects files whose names end in avi, searching all
        ' subfolders.
        Dim files() As String = System.IO.Directory.GetFiles(FilmPath, "*avi", IO.SearchOption.AllDirectories)
        ' In name order, as Windows lists them, so that a first part is scanned before its second.
        Array.Sort(files)
        Dim FilmFromDisk As String = ""
        Dim first As Boolean = True
        Dim Path As String = ""
        For Each Fol As String In files

            Path = Fol

            ' Takes the text after the last directory separator, which is the bare file name.
            MovieName = Fol.Substring(Fol.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, Fol.Length - (Fol.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))


            ' Drops the last .avi in any letter case, so Heat.WS.XviD.avi becomes Heat.WS.XviD.
            MovieName = MovieName.Remove(MovieName.LastIndexOf(".avi", StringComparison.OrdinalIgnoreCase), 4)
            FilmFromDisk = ""
            ' A name holding dots is read as dot-separated words. One without dots falls to the
            ' space-separated branch below, which applies the same rules.
            Dim part() As String = MovieName.Split(".")
            If part.Length > 1 Then
                For Each v As String In part
                    ' Tokens with a square bracket are skipped, but they do not end the title.
                    If v.ToLower.Contains("[") OrElse v.ToLower.Contains("]") Then
                        Continue For
                    End If
                    If (v.ToLower.Contains(".") OrElse v.Equals("")) Then
                        Continue For
                    End If
                    ' A token caught by any of the three cut lists ends the title: that token and
                    ' every token after it are dropped. For example, Heat.WS.XviD gives Heat
                    ' because ws is a front prefix, provided no WordsToCut entry occurs in heat.
                    Dim foundString As Boolean = False
                    ' Only the token is lowercased here, so WordsToCut entries must be lowercase
                    ' to match. They match anywhere inside a token; empty entries are skipped.
                    For Each s As String In strToCut.Split(",".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                        If v.ToLower.Contains(s) Then
                            foundString = True
                            Exit For
                        End If
                    Next
                    If foundString = False Then
                        ' Front prefixes match any token that starts with them, so a real title
                        ' word beginning with ts, stv, ws or ( also ends the title.
                        For Each s As String In strToCutFromFront.Split(",")
                            If v.ToLower.StartsWith(s) Then
                                foundString = True
                                Exit For
                            End If
                        Next
                    End If

                    If foundString = False Then
                        ' Whole-word entries match only a token equal to unrated or a lone hyphen.
                        For Each s As String In strToCutFromWholeWord.Split(",")
                            If v.ToLower.Equals(s) Then
                                foundString = True
                                Exit For
                            End If
                        Next
                    End If
                    If foundString = True Then
                        Exit For
                    End If
                    FilmFromDisk = FilmFromDisk & v & " "
                Next
            Else
                ' Same rules as the dotted branch, with spaces as separators; Heat (1995) stops at
                ' (1995) and gives Heat.
                For Each v As String In MovieName.Split(" ")
                    If v.ToLower.Contains("[") OrElse v.ToLower.Contains("]") Then
                        Continue For
                    End If
                    If (v.ToLower.Contains(".") OrElse v.Equals("")) Then
                        Continue For
                    End If
                    Dim foundString As Boolean = False
                    For Each s As String In strToCut.Split(",".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                        If v.ToLower.Contains(s) Then
                            foundString = True
                            Exit For
                        End If
                    Next
                    If foundString = False Then
                        For Each s As String In strToCutFromFront.Split(",")
                            If v.ToLower.StartsWith(s) Then
                                foundString = True
                                Exit For
                            End If
                        Next
                    End If


                    If foundString = False Then
                        For Each s As String In strToCutFromWholeWord.Split(",")
                            If v.ToLower.Equals(s) Then
                                foundString = True
                                Exit For
                            End If
                        Next
                    End If

                    If foundString = True Then
                        Exit For
                    End If
                    FilmFromDisk = FilmFromDisk & v & " "
                Next
            End If


            Dim another As Boolean = False
            counter = 0
            ' Turns and or And between words into an ampersand, which SubTitles.FindSubTitles can
            ' match back to and. SCREENER and FRENCH are removed only when written in upper case.
            FilmFromDisk = FilmFromDisk.Replace(" And ", " & ")
            FilmFromDisk = FilmFromDisk.Replace(" and ", " & ")
            FilmFromDisk = FilmFromDisk.Replace("SCREENER", "")
            FilmFromDisk = FilmFromDisk.Replace("FRENCH", "")
            ' Strips the trailing space left by the word joins and any line-break characters, so
            ' two files with the same words compare equal below.
            FilmFromDisk = FilmFromDisk.TrimEnd(" ")
            FilmFromDisk = FilmFromDisk.Trim(vbCrLf, vbCr, vbLf, vbCrLf)
            FilmFromDisk = FilmFromDisk.TrimEnd(" ")
            FilmFromDisk = FilmFromDisk.Replace(vbCr, "")
            FilmFromDisk = FilmFromDisk.Replace(vbCrLf, "")
            FilmFromDisk = FilmFromDisk.Replace(vbLf, "")
            FilmFromDisk = FilmFromDisk.Replace(vbCrLf, "")
            Dim film As String
            ' The duplicate check ignores case. After a match, film still holds the matched title,
            ' and the second-part branch uses it for the index.
            For Each film In _names
                If film.ToLower = FilmFromDisk.ToLower Then
                    another = True
                    Exit For
                End If
            Next

            ' An empty title, as when the first token is cut or every token is skipped, means the
            ' file is left out of all four lists.
            If FilmFromDisk <> "" And another = False Then
                Dim firstChar As String
                ' Upper-cases only the first letter; the rest keeps the casing from the file name.
                firstChar = FilmFromDisk.Substring(0, 1)
                FilmFromDisk = FilmFromDisk.Remove(0, 1)
                FilmFromDisk = firstChar.ToUpper & FilmFromDisk
                ' Without this case, the dots in this name would split it into single letters
                ' joined by spaces.
                If MovieName.Contains("C.R.A.Z.Y") Then
                    FilmFromDisk = "C.R.A.Z.Y"
                End If
                ' Title and path are added together, so the two lists keep the same index for each
                ' film.
                _names.Add(FilmFromDisk)
                _fileNames.Add(Path)
                _counter += 1

            End If
            If FilmFromDisk <> "" And another = True Then
                Dim firstChar As String
                firstChar = FilmFromDisk.Substring(0, 1)
                FilmFromDisk = FilmFromDisk.Remove(0, 1)
                FilmFromDisk = firstChar.ToUpper & FilmFromDisk
                If MovieName.Contains("C.R.A.Z.Y") Then
                    FilmFromDisk = "C.R.A.Z.Y"
                End If
                ' Stores the index of the matching title, which film still holds after the
                ' search above. Index and path lists stay parallel.
                _Part2indexs.Add(_names.IndexOf(film))
                _Part2Paths.Add(Path)
            End If

        Next
    End Sub
End Class
