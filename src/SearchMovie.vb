''' <summary>
''' A search dialog that filters the rows of Main's films table by one chosen field and rebuilds
''' Main's FilmView tree with only the matches. The Click handler checks which criterion radio
''' button is set and whether its input is non-empty, clears the tree and passes a field key plus
''' the entered text to GetResults. GetResults walks every row, advancing FindProg as it goes, and
''' hands each hit to AddFilm, which builds one title node with file and subtitle children; it then
''' writes the match count to Main.LblTotal, calls Main.CleanUp and closes the form. The radio
''' buttons form two groups whose handlers enable only the matching input and uncheck the other
''' group, so a single criterion stays checked; Load resets everything through Clear and sizes the
''' progress bar to the row count.
''' </summary>
Public Class SearchMovie
    ''' <summary>
    ''' Running count of films added to the tree, shown in Main.LblTotal; it is set back to 0 only
    ''' by Clear, which Load calls.
    ''' </summary>
    Dim i As Integer = 0

    Private Sub ButSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButSearch.Click
        ' The button stays disabled while the search runs; each empty-input branch below turns it
        ' back on, and a search that runs ends by closing the form. If none of the seven options
        ' is checked, no branch runs and it stays disabled.
        ButSearch.Enabled = False
        If RadMovie.Checked = True Then
            If TxtMovieName.Text <> "" Then
                ' The tree is emptied before searching so the results replace the current list
                ' instead of being appended to it.
                Main.FilmView.Nodes.Clear()
                GetResults("MovieName", TxtMovieName.Text)
            Else : ButSearch.Enabled = True
            End If
        ElseIf RadDirector.Checked = True Then
            If TxtDirector.Text <> "" Then
                Main.FilmView.Nodes.Clear()
                GetResults("Director", TxtDirector.Text)
            Else : ButSearch.Enabled = True
            End If
        ElseIf RadCast.Checked = True Then
            If TxtCast.Text <> "" Then
                Main.FilmView.Nodes.Clear()
                GetResults("Cast", TxtCast.Text)
            Else : ButSearch.Enabled = True
            End If
        ElseIf RadBoxOffice.Checked = True Then
            If TxtBoxOffice.Text <> "" Then
                Main.FilmView.Nodes.Clear()
                ' "US" is the key GetResults uses for the box-office comparison, which is numeric
                ' rather than a text match.
                GetResults("US", TxtBoxOffice.Text)
            Else : ButSearch.Enabled = True
            End If
        ElseIf RadTime.Checked = True Then
            If TxtTime.Text <> "" Then
                Main.FilmView.Nodes.Clear()
                GetResults("Time", TxtTime.Text)
            Else : ButSearch.Enabled = True
            End If
        ElseIf RadCritics.Checked = True Then
            If CmbCritics.Text <> "" Then
                Main.FilmView.Nodes.Clear()
                GetResults("Critics", CmbCritics.Text)
            Else : ButSearch.Enabled = True
            End If
        ElseIf RadUsers.Checked = True Then
            If CmbUsers.Text <> "" Then
                Main.FilmView.Nodes.Clear()
                GetResults("Users", CmbUsers.Text)
            Else : ButSearch.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' ByWhat is one of the seven keys sent by the Click handler; an unknown key matches nothing
    ''' but still updates the total and closes the form. Every row sits in its own Try, so a row
    ''' with a null column or a value that fails to convert is skipped instead of stopping the
    ''' search.
    ''' </summary>
    Private Sub GetResults(ByVal ByWhat As String, ByVal What As String)
        Dim CounterProgress As Integer = 0
        If ByWhat = "MovieName" Then
            For Each filmRow As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows
                ' The value is set before the counter is incremented, so the bar reaches Count - 1
                ' on the last row and never exceeds the Maximum set in Load.
                FindProg.Value = CounterProgress
                Try
                    ' Case-insensitive substring match, e.g. "star" matches a title of "Lone
                    ' Star".
                    If filmRow.FilmName.ToLower.Contains(What.ToLower) = True Then
                        AddFilm(filmRow)
                        ' Incremented only after AddFilm has added the node, so the total equals
                        ' the number of title nodes added.
                        i += 1
                    End If
                Catch ex As Exception
                End Try
                CounterProgress += 1
            Next
        ElseIf ByWhat = "Director" Then
            For Each filmRow As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows
                FindProg.Value = CounterProgress
                Try
                    If filmRow.Director.ToLower.Contains(What.ToLower) = True Then
                        AddFilm(filmRow)
                        i += 1
                    End If
                Catch ex As Exception
                End Try
                CounterProgress += 1
            Next
        ElseIf ByWhat = "Cast" Then
            For Each filmRow As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows
                FindProg.Value = CounterProgress
                Try
                    Dim s As String = ""
                    If filmRow.Cast <> "" Then
                        Dim CastArray() As String
                        ' Splitting on the characters of vbNewLine treats CR and LF separately, so
                        ' CRLF text yields empty entries between lines; the check below drops
                        ' them.
                        CastArray = filmRow.Cast.Split(vbNewLine.ToCharArray)
                        For Each c As String In CastArray
                            If c <> "" Then
                                ' Only the text before the first dash of each cast line is
                                ' searched; a line without a dash is searched whole.
                                c = c.Split("-")(0)
                                ' For the lines "Tom Hanks - Forrest" and "Robin Wright - Jenny",
                                ' s becomes "Tom Hanks  Robin Wright  ", so "hanks" matches while
                                ' "forrest" does not. Because the names are joined into one
                                ' string, a query can also span the end of one name and the start
                                ' of the next.
                                s = s & c & " "
                            End If
                        Next
                        If s.ToLower.Contains(What.ToLower) = True Then
                            AddFilm(filmRow)
                            i += 1
                        End If
                    End If
                Catch ex As Exception
                End Try
                CounterProgress += 1
            Next
        ElseIf ByWhat = "US" Then
            For Each filmRow As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows
                FindProg.Value = CounterProgress
                Try
                    Dim str As String = filmRow.BoxOffice
                    If str <> "" Then
                        ' Removing "$" and "," turns "$1,234,567" into "1234567" so CDbl can parse
                        ' it.
                        str = str.Replace("$", "")
                        str = str.Replace(",", "")
                        ' RadUsBigger and RadUsLower set the comparison direction for the
                        ' box-office, time, critics and users searches alike; with neither checked
                        ' the test is equality.
                        If RadUsBigger.Checked = True Then
                            ' The query is converted with CLng on every row, so text that is not a
                            ' number throws inside the Try for each row and the search ends with 0
                            ' films. Example: a query of 100000000 with "bigger" keeps a row whose
                            ' box office is "$150,000,000".
                            If CDbl(str) >= CLng(What) Then
                                AddFilm(filmRow)
                                i += 1
                            End If
                        ElseIf RadUsLower.Checked = True Then
                            If CDbl(str) <= CLng(What) Then
                                AddFilm(filmRow)
                                i += 1
                            End If
                        Else
                            If CDbl(str) = CLng(What) Then
                                AddFilm(filmRow)
                                i += 1
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
                CounterProgress += 1
            Next
        ElseIf ByWhat = "Time" Then
            For Each filmRow As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows
                FindProg.Value = CounterProgress
                Try
                    If RadUsBigger.Checked = True Then
                        ' The query goes through CInt, so "90.4" becomes 90, while the stored time
                        ' keeps its fraction through CDbl.
                        If CDbl(filmRow.Time) >= CInt(What) Then
                            AddFilm(filmRow)
                            i += 1
                        End If
                    ElseIf RadUsLower.Checked = True Then
                        If CDbl(filmRow.Time) <= CInt(What) Then
                            AddFilm(filmRow)
                            i += 1
                        End If
                    Else
                        If CDbl(filmRow.Time) = CInt(What) Then
                            AddFilm(filmRow)
                            i += 1
                        End If
                    End If
                Catch ex As Exception
                End Try
                CounterProgress += 1
            Next
        ElseIf ByWhat = "Critics" Then
            For Each filmRow As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows
                FindProg.Value = CounterProgress
                Try
                    ' Rows with an empty rating are left out of the results in every direction.
                    If filmRow.Critics <> "" Then
                        If RadUsBigger.Checked = True Then
                            ' Convert.ToChar needs a one-character string, so longer combo text
                            ' throws for every row and nothing matches. The rating is compared as
                            ' text against that character, so with "bigger" a chosen "b" keeps
                            ' ratings such as "a" and "b".
                            If filmRow.Critics.ToLower <= Convert.ToChar(What.ToLower) Then
                                AddFilm(filmRow)
                                i += 1
                            End If
                        ElseIf RadUsLower.Checked = True Then
                            If filmRow.Critics.ToLower >= Convert.ToChar(What.ToLower) Then
                                AddFilm(filmRow)
                                i += 1
                            End If
                        Else
                            If filmRow.Critics.ToLower = Convert.ToChar(What.ToLower) Then
                                AddFilm(filmRow)
                                i += 1
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
                CounterProgress += 1
            Next
        ElseIf ByWhat = "Users" Then
            For Each filmRow As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows
                FindProg.Value = CounterProgress
                Try
                    If filmRow.Users <> "" Then
                        If RadUsBigger.Checked = True Then
                            ' Same letter comparison as the critics search, applied to the Users
                            ' column.
                            If filmRow.Users.ToLower <= Convert.ToChar(What.ToLower) Then
                                AddFilm(filmRow)
                                i += 1
                            End If
                        ElseIf RadUsLower.Checked = True Then
                            If filmRow.Users.ToLower >= Convert.ToChar(What.ToLower) Then
                                AddFilm(filmRow)
                                i += 1
                            End If
                        Else
                            If filmRow.Users.ToLower = Convert.ToChar(What.ToLower) Then
                                AddFilm(filmRow)
                                i += 1
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
                CounterProgress += 1
            Next
        End If

        Main.LblTotal.Text = i.ToString & " Films"
        ' Runs after the tree has been rebuilt and the total written, just before the dialog
        ' closes.
        Main.CleanUp()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds one bold title node: "Files" is always child 0, and "SubTitles" is added as child 1
    ''' only when FilmSubs has text.
    ''' </summary>
    Private Sub AddFilm(ByVal dtRow As MyFilmsData.FilmsTableRow)
        'Add titles to treeview
        Dim NewTitleNode As New TreeNode
        NewTitleNode.Text = dtRow.FilmName
        'Add files to title node
        NewTitleNode.Nodes.Add("Files")
        NewTitleNode.Nodes(0).ForeColor = Color.Gold
        ' FilmPath is added without a check; the optional columns below are wrapped in Try because
        ' a typed DataRow property throws StrongTypingException when its value is DBNull.
        NewTitleNode.Nodes(0).Nodes.Add(dtRow.FilmPath)
        Try
            If dtRow.FilmPath2 <> "" Then NewTitleNode.Nodes(0).Nodes.Add(dtRow.FilmPath2)
        Catch ex As Exception
        End Try
        'Add subtitles to title node
        Try
            If dtRow.FilmSubs <> "" Then
                NewTitleNode.Nodes.Add("SubTitles")
                ' Index 1 is valid here because the "Files" node was already added at index 0.
                NewTitleNode.Nodes(1).ForeColor = Color.Cyan
                NewTitleNode.Nodes(1).Nodes.Add(dtRow.FilmSubs)
                Try
                    If dtRow.FilmSubs2 <> "" Then NewTitleNode.Nodes(1).Nodes.Add(dtRow.FilmSubs2)
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try

        With NewTitleNode
            .NodeFont = New Font("Arial", 9, FontStyle.Bold)
        End With

        'Add the NewTitleNode to the treeview
        Main.FilmView.Nodes.Add(NewTitleNode)
    End Sub

    ''' <summary>
    ''' Restores default inputs: setting RadMovie.Checked raises its handler, which enables
    ''' TxtMovieName and unchecks the second group. SelectedIndex = 0 needs each combo to hold at
    ''' least one item, and "bigger" becomes the default direction.
    ''' </summary>
    Private Sub Clear()
        RadMovie.Checked = True
        TxtMovieName.Text = ""
        TxtDirector.Text = ""
        TxtDirector.Enabled = False
        TxtCast.Text = ""
        TxtCast.Enabled = False
        TxtBoxOffice.Text = ""
        TxtBoxOffice.Enabled = False
        TxtTime.Text = ""
        TxtTime.Enabled = False
        CmbCritics.SelectedIndex = 0
        CmbCritics.Enabled = False
        CmbUsers.SelectedIndex = 0
        CmbUsers.Enabled = False
        RadUsBigger.Checked = True
        i = 0
    End Sub

    Private Sub SearchMovie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyColors As Colors = Colors.Instance()
        MyColors.LoadSearchColors()
        ButSearch.Enabled = True
        Clear()
        FindProg.Value = 0
        ' Maximum matches the row count, so the values GetResults assigns, 0 to Count - 1, stay
        ' inside the bar's range.
        FindProg.Maximum = Main.MyFilmsData1.FilmsTable.Rows.Count
    End Sub

    ''' <summary>
    ''' Each criterion handler acts only when its button becomes checked, enables its own input and
    ''' disables the rest; movie, director and cast call UnCheckGrp2, and the others call
    ''' UnCheckGrp1, so a single criterion is checked across both groups.
    ''' </summary>
    Private Sub RadMovie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadMovie.CheckedChanged
        If RadMovie.Checked = True Then
            TxtMovieName.Enabled = True
            TxtDirector.Enabled = False
            TxtCast.Enabled = False
            TxtBoxOffice.Enabled = False
            TxtTime.Enabled = False
            CmbCritics.Enabled = False
            CmbUsers.Enabled = False
            UnCheckGrp2()
        End If
    End Sub

    Private Sub RadDirector_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadDirector.CheckedChanged
        If RadDirector.Checked = True Then
            TxtMovieName.Enabled = False
            TxtDirector.Enabled = True
            TxtCast.Enabled = False
            TxtBoxOffice.Enabled = False
            TxtTime.Enabled = False
            CmbCritics.Enabled = False
            CmbUsers.Enabled = False
            UnCheckGrp2()
        End If
    End Sub

    Private Sub RadCast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadCast.CheckedChanged
        If RadCast.Checked = True Then
            TxtMovieName.Enabled = False
            TxtDirector.Enabled = False
            TxtCast.Enabled = True
            TxtBoxOffice.Enabled = False
            TxtTime.Enabled = False
            CmbCritics.Enabled = False
            CmbUsers.Enabled = False
            UnCheckGrp2()
        End If
    End Sub

    Private Sub RadBoxOffice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadBoxOffice.CheckedChanged
        If RadBoxOffice.Checked = True Then
            TxtMovieName.Enabled = False
            TxtDirector.Enabled = False
            TxtCast.Enabled = False
            TxtBoxOffice.Enabled = True
            TxtTime.Enabled = False
            CmbCritics.Enabled = False
            CmbUsers.Enabled = False
            UnCheckGrp1()
        End If
    End Sub

    Private Sub RadTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadTime.CheckedChanged
        If RadTime.Checked = True Then
            TxtMovieName.Enabled = False
            TxtDirector.Enabled = False
            TxtCast.Enabled = False
            TxtBoxOffice.Enabled = False
            TxtTime.Enabled = True
            CmbCritics.Enabled = False
            CmbUsers.Enabled = False
            UnCheckGrp1()
        End If
    End Sub

    Private Sub RadCritics_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadCritics.CheckedChanged
        If RadCritics.Checked = True Then
            TxtMovieName.Enabled = False
            TxtDirector.Enabled = False
            TxtCast.Enabled = False
            TxtBoxOffice.Enabled = False
            TxtTime.Enabled = False
            CmbCritics.Enabled = True
            CmbUsers.Enabled = False
            UnCheckGrp1()
        End If
    End Sub

    Private Sub RadUsers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadUsers.CheckedChanged
        If RadUsers.Checked = True Then
            TxtMovieName.Enabled = False
            TxtDirector.Enabled = False
            TxtCast.Enabled = False
            TxtBoxOffice.Enabled = False
            TxtTime.Enabled = False
            CmbCritics.Enabled = False
            CmbUsers.Enabled = True
            UnCheckGrp1()
        End If
    End Sub

    ''' <summary>
    ''' Unchecking these raises their CheckedChanged handlers, which do nothing because Checked is
    ''' now False.
    ''' </summary>
    Private Sub UnCheckGrp1()
        RadMovie.Checked = False
        RadDirector.Checked = False
        RadCast.Checked = False
    End Sub

    ''' <summary>
    ''' Counterpart of UnCheckGrp1 for the box-office, time, critics and users buttons; their
    ''' handlers likewise return without changing anything.
    ''' </summary>
    Private Sub UnCheckGrp2()
        RadBoxOffice.Checked = False
        RadTime.Checked = False
        RadCritics.Checked = False
        RadUsers.Checked = False
    End Sub

End Class
