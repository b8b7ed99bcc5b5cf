''' <summary>
''' Finds subtitle files for a film title by matching the title's words against subtitle paths found
''' on disk. The constructor scans each comma-separated folder in MoviesDir once, collecting .srt
''' and then .sub paths into FullList. FindSubTitles searches that snapshot, so files added later
''' are not seen until a new instance is built. Matches fill two caller-supplied lists for a film's
''' first and second parts, and the getters return those same list instances.
''' </summary>
Public Class SubTitles

    Dim _SubTitles As ArrayList
    Dim _SubTitles2 As ArrayList
    Sub New(ByVal SubTitles As ArrayList, ByVal SubTitles2 As ArrayList)
        _SubTitles = SubTitles
        _SubTitles2 = SubTitles2

        If My.Settings.MoviesDir.Contains(",") Then

            Dim folders() As String = My.Settings.MoviesDir.Split(",")
            Dim first As Boolean = True
            For Each f As String In folders
                ' For each folder, .sub paths are appended after its .srt paths, and the combined
                ' array goes on the end of FullList. For example, a first folder with two srt
                ' files and one sub file gives three entries, and a second folder with one srt
                ' file makes four, copied at offset three.
                Dim Subfiles() As String = System.IO.Directory.GetFiles(f, "*.sub", IO.SearchOption.AllDirectories)
                Srtfiles = System.IO.Directory.GetFiles(f, "*.srt", IO.SearchOption.AllDirectories)
                Dim save As Integer = Srtfiles.Length
                ReDim Preserve Srtfiles(Srtfiles.Length + Subfiles.Length - 1)
                Array.Copy(Subfiles, 0, Srtfiles, save, Subfiles.Length)
                If first Then
                    ' ReDim Preserve on the still-unset array creates it at the needed size.
                    ReDim Preserve FullList(Srtfiles.Length - 1)
                    Array.Copy(Srtfiles, 0, FullList, 0, Srtfiles.Length)
                    first = False
                Else
                    ReDim Preserve FullList(FullList.Length + Srtfiles.Length - 1)
                    Array.Copy(Srtfiles, 0, FullList, FullList.Length - Srtfiles.Length, Srtfiles.Length)
                End If
            Next
        Else

            Dim Path As String = My.Settings.MoviesDir
            Dim Subfiles() As String = System.IO.Directory.GetFiles(Path, "*.sub", IO.SearchOption.AllDirectories)
            FullList = System.IO.Directory.GetFiles(Path, "*.srt", IO.SearchOption.AllDirectories)
            Dim save As Integer = FullList.Length
            ReDim Preserve FullList(FullList.Length + Subfiles.Length - 1)
            Array.Copy(Subfiles, 0, FullList, save, Subfiles.Length)

        End If



    End Sub
    ReadOnly Property GetSubTitles() As ArrayList
        Get
            Return _SubTitles
        End Get

    End Property
    ReadOnly Property GetSubTitles2() As ArrayList
        Get
            Return _SubTitles2
        End Get

    End Property
    Private FullList() As String
    Private Srtfiles() As String
    ''' <summary>
    ''' Clears both lists, then for each path counts how many of the title's space-separated words
    ''' occur anywhere in the lower-cased path, folder names included. A file is placed only when
    ''' every word matches.
    ''' </summary>
    Public Function FindSubTitles(ByVal FilmName As String) As Boolean
        Try
            _SubTitles.Clear()
            _SubTitles2.Clear()
            Dim NumParts() As String = FilmName.Split(" ")
            Dim found As Integer = NumParts.Length
            Dim counter As Integer = 0
            For Each File As String In FullList
                For Each part As String In NumParts
                    ' An "&" word also counts for an "and" in the file name, and is compared with the
                    ' word count as every other word is.
                    If File.ToLower.Contains(part.ToLower) OrElse (part = "&" AndAlso File.ToLower.Contains("and")) Then
                        ' A repeated word counts once for each time it appears in the title, and
                        ' short words match many paths.
                        counter += 1
                        If counter = found Then
                            ' Heat against D:\Films\Heat\Heat.cd2.srt matches its one word,
                            ' contains cd.2, and so goes to the second list.
                            If File.ToLower.Contains("cd1") OrElse File.ToLower.Contains("cd-1") OrElse File.ToLower.Contains("cd 1") OrElse File.ToLower.Contains("cd.1") Then
                                _SubTitles.Add(File)
                                counter = 0
                            ElseIf File.ToLower.Contains("cd2") OrElse File.ToLower.Contains("cd-2") OrElse File.ToLower.Contains("cd 2") OrElse File.ToLower.Contains("cd.2") Then
                                _SubTitles2.Add(File)
                                counter = 0
                            Else
                                ' A file without a part marker is taken as a single-part subtitle,
                                ' and an empty entry is added to the second list beside it.
                                _SubTitles.Add(File)
                                _SubTitles2.Add("")
                            End If
                        End If
                    End If
                Next
                ' Resets for each file so that word matches never carry over between paths.
                counter = 0
            Next


            If _SubTitles.Count <> 0 OrElse _SubTitles2.Count <> 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' Any exception during the search returns False, leaving the lists as far as they had
            ' been filled.
            Return False
        End Try
    End Function

End Class
