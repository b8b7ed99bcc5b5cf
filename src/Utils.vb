Imports System.IO
Imports System.Data
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Net
Imports System.Text
Imports MyFilms.Utils
Imports System.Collections


''' <summary>
''' Holds no instance state besides two constants; every method reads or writes the default
''' instances of the Main and FindProgress forms directly, so calls must come from the UI thread
''' while those forms exist.
''' </summary>
Public Class Utils
    ''' <summary>
    ''' First recommendation slot; together with EndRec it bounds every 1-to-5 loop over the PicRecN
    ''' and TxtRecN controls and the matching row columns.
    ''' </summary>
    Const StartRec As Integer = 1
    ''' <summary>
    ''' Last recommendation slot; GetPageAsString also uses it as its retry bound, so changing it
    ''' changes both the slot count and the number of download attempts.
    ''' </summary>
    Const EndRec As Integer = 5

    ''' <summary>
    ''' Downloads address as text and returns "" when every attempt fails. With no Word it makes a
    ''' single request; with Word it keeps requesting until the page contains Word, a stop marker
    ''' for certain Word values appears, or the attempts run out.
    ''' </summary>
    Function GetPageAsString(ByVal address As Uri, Optional ByVal Word As String = "") As String

        Dim encode As System.Text.Encoding
        encode = System.Text.Encoding.Default

        Dim response As HttpWebResponse = Nothing
        ' Starts empty, so the first Contains test in the loop is always false and at least one
        ' request is made.
        Dim myPageHtml As String = ""
        ' Attempt counter; the loop ends once it reaches EndRec, so with EndRec = 5 at most four
        ' requests are made (i = 1, 2, 3, 4).
        Dim i As Integer = 1

        If Word <> "" Then
            ' The test runs before each fetch, so the text from the last attempt is returned even
            ' if it never contained Word.
            While Not myPageHtml.Contains(Word) And i <> EndRec

                ' For "Displaying", a page holding the user-rating marker is accepted as good
                ' enough and ends the retries early.
                If Word = "Displaying" Then
                    If myPageHtml.Contains("IMDb User Rating:") Then
                        Exit While
                    End If
                End If

                ' For "Movie Titles", any page mentioning a jpg ends the retries early.
                If Word = "Movie Titles" Then
                    If myPageHtml.Contains(".jpg") Then
                        Exit While
                    End If
                End If

                ' Network and read errors are swallowed; myPageHtml keeps whatever the previous
                ' attempt read and the loop simply tries again.
                Try

                    Dim req As HttpWebRequest = DirectCast(HttpWebRequest.Create(address), HttpWebRequest)
                    response = DirectCast(req.GetResponse(), HttpWebResponse)

                    ' Passing False stops the reader from switching encoding on a byte order mark,
                    ' so pages are always decoded with the system default encoding chosen above.
                    Dim readStream As StreamReader = New StreamReader(response.GetResponseStream(), encode, False)
                    myPageHtml = readStream.ReadToEnd()

                Catch
                Finally
                    ' Closing in Finally releases the connection even when reading the body
                    ' failed.
                    If Not (response Is Nothing) Then
                        response.Close()
                    End If
                End Try

                i += 1

            End While

        Else
            ' Without Word there is exactly one attempt; any failure leaves myPageHtml as "".
            Try

                Dim req As HttpWebRequest = DirectCast(HttpWebRequest.Create(address), HttpWebRequest)
                response = DirectCast(req.GetResponse(), HttpWebResponse)

                Dim readStream As StreamReader = New StreamReader(response.GetResponseStream(), encode, False)
                myPageHtml = readStream.ReadToEnd()

            Catch
            Finally
                If Not (response Is Nothing) Then
                    response.Close()
                End If
            End Try
        End If


        Return myPageHtml

    End Function
    ''' <summary>
    ''' Puts HowMany copies of one star image into the first empty boxes among Main.PicStar1 to
    ''' PicStar10, so successive calls append in order: gold, then half, then gray. It relies on the
    ''' boxes being emptied before a new rating is drawn; filled boxes are never overwritten, and
    ''' once all ten hold images any further stars are dropped.
    ''' </summary>
    Sub LoadStars(ByVal Star As String, ByVal HowMany As Integer)
        Try
            Dim a As Image = Nothing
            ' An unrecognised Star leaves a as Nothing; assigning Nothing keeps a box empty, so
            ' that call draws nothing and the next call fills the same boxes.
            Select Case Star

                Case "Gold"
                    a = My.Resources.goldstar

                Case "Gray"
                    a = My.Resources.greystar

                Case "Half"
                    a = My.Resources.halfgold

            End Select

            ' A HowMany of zero or less runs no passes, which is what the gray call gets for a
            ' rating of 10.
            For i = 1 To HowMany
                If Main.PicStar1.Image Is Nothing Then
                    Main.PicStar1.Image = a
                ElseIf Main.PicStar2.Image Is Nothing Then
                    Main.PicStar2.Image = a
                ElseIf Main.PicStar3.Image Is Nothing Then
                    Main.PicStar3.Image = a
                ElseIf Main.PicStar4.Image Is Nothing Then
                    Main.PicStar4.Image = a
                ElseIf Main.PicStar5.Image Is Nothing Then
                    Main.PicStar5.Image = a
                ElseIf Main.PicStar6.Image Is Nothing Then
                    Main.PicStar6.Image = a
                ElseIf Main.PicStar7.Image Is Nothing Then
                    Main.PicStar7.Image = a
                ElseIf Main.PicStar8.Image Is Nothing Then
                    Main.PicStar8.Image = a
                ElseIf Main.PicStar9.Image Is Nothing Then
                    Main.PicStar9.Image = a
                ElseIf Main.PicStar10.Image Is Nothing Then
                    Main.PicStar10.Image = a
                End If
            Next


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows an image in pb either from a local file (LoadFromFile True) or from a URL, reporting
    ''' the outcome through the ByRef Succeed flag.
    ''' </summary>
    Sub LoadWebImageToPictureBox(ByRef pb As PictureBox, ByVal ImageURL As String, Optional ByVal LoadFromFile As Boolean = False, Optional ByRef Succeed As Boolean = True)
        Try

            Dim ms As New MemoryStream
            Dim wc As New WebClient

            If LoadFromFile = True Then

                ' A missing or unreadable file throws here and lands in the outer Catch, leaving
                ' pb unchanged and Succeed False.
                Dim q As New FileStream(ImageURL, FileMode.Open, FileAccess.Read)
                ' A copy is shown, as the image read from the stream needs the stream closed below.
                Using Loaded As Image = Image.FromStream(q)
                    pb.Image = New Bitmap(Loaded)
                End Using
                pb.Refresh()
                q.Close()
                Succeed = True
                Exit Sub

            Else

                ' The download is tried twice; only when the second attempt also fails does pb get
                ' the niet resource and Succeed become False.
                Try
                    wc = New WebClient
                    ' DownloadData throws on an HTTP error, an unreachable host or a string that
                    ' is not a usable URL, which sends control to the retry.
                    ms = New MemoryStream(wc.DownloadData(ImageURL))
                    ' Clearing first means a failure in FromStream leaves pb empty rather than
                    ' still showing the previous picture.
                    pb.Image = Nothing
                    ' ms is kept open on success because an image made by Image.FromStream needs
                    ' its stream for as long as the image is used.
                    pb.Image = Image.FromStream(ms)
                    pb.Refresh()
                    Succeed = True

                Catch ex As Exception
                    Try
                        wc = New WebClient
                        ms = New MemoryStream(wc.DownloadData(ImageURL))
                        pb.Image = Nothing
                        pb.Image = Image.FromStream(ms)
                        pb.Refresh()
                        Succeed = True
                    Catch ex2 As Exception

                        pb.Image = Nothing
                        ' DownloadFiles saves whatever pb holds after this call, so a failed
                        ' download ends up on disk as this placeholder picture.
                        pb.Image = My.Resources.niet
                        Succeed = False
                        wc.Dispose()
                        ms.Dispose()
                        pb.Refresh()
                    End Try
                End Try

            End If



        Catch ex As Exception
            ' Reached for file errors or a failure while setting the placeholder; pb keeps
            ' whatever it held at that moment.
            Succeed = False
        End Try
    End Sub
    ''' <summary>
    ''' Returns the stored trailer link for FilmName, or "" when the film has no row (q is Nothing,
    ''' so reading it throws) or when the column is DBNull, since strongly typed row properties
    ''' throw on DBNull.
    ''' </summary>
    Function GetTrailerLink(ByVal FilmName As String) As String
        Try
            Dim q As MyFilmsData.FilmsTableRow = Nothing
            q = Main.MyFilmsData1.FilmsTable.FindByFilmName(FilmName)
            Return q.TrailerLink
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Without Load it only tests whether FilmsTable has a row keyed by FilmName. With Load it also
    ''' copies that row onto Main's controls and returns True; an exception escaping the inner
    ''' guards ends the function with the Boolean default False, possibly after some controls were
    ''' already filled.
    ''' </summary>
    Function FindInXml(ByVal FilmName As String, Optional ByVal Load As Boolean = False) As Boolean
        Try
            Dim q As MyFilmsData.FilmsTableRow = Nothing
            q = Main.MyFilmsData1.FilmsTable.FindByFilmName(FilmName)

            If Not q Is Nothing Then
                If Load = True Then
                    Dim genre As String = ""
                    Dim gold As String = ""
                    Dim plot As String = ""


                    ' Each field read is guarded because a strongly typed DataRow property throws
                    ' when its column holds DBNull; a missing value then stays "".
                    Try
                        genre = q.Genre
                    Catch ex As Exception
                    End Try

                    Try
                        gold = q.Gold
                    Catch ex As Exception
                    End Try

                    Try
                        plot = q.Plot
                    Catch ex As Exception
                    End Try


                    ' Cover pictures are looked up in Graphics by film name, the same name
                    ' DownloadFiles saves under; with no file, PicFilm keeps its previous picture.
                    If File.Exists(Application.StartupPath & "\Graphics\" & FilmName & ".jpg") Then
                        LoadWebImageToPictureBox(Main.PicFilm, Application.StartupPath & "\Graphics\" & FilmName & ".jpg", True)
                    End If

                    With Main
                        .LblGenre.Text = IIf(genre <> "", genre, "")
                        If gold <> "" Then

                            ' The last character of the rating chooses how the half star is drawn,
                            ' and for these ratings the stars add up to ten. For "7.8": digit 8 is
                            ' above 5, so 7 gold, 1 half, 2 gray. For "7.5": 7 gold, 1 half, 10 -
                            ' 7 - 1 = 2 gray. For "7.3": 7 gold and 10 - 7 = 3 gray.
                            Dim HalfRate As String = gold.Substring(gold.Length - 1, 1)

                            ' A non-digit last character makes CInt throw, which ends the whole
                            ' method through the outer Catch with False.
                            If CInt(HalfRate) > 5 Then

                                ' CInt rounds, so "7.8" becomes 8 and one is taken off to leave
                                ' room for the half star.
                                LoadStars("Gold", CInt(gold) - 1)
                                LoadStars("Half", 1)
                                LoadStars("Gray", 10 - CInt(gold))

                            Else


                                ' Int keeps only the whole part, so "7.5" gives 7 gold stars,
                                ' whereas CInt would round 7.5 to 8.
                                LoadStars("Gold", Int(gold))

                                If CInt(HalfRate) = 5 Then
                                    LoadStars("Half", 1)
                                    LoadStars("Gray", 10 - Int(gold) - 1)
                                Else
                                    LoadStars("Gray", 10 - CInt(gold))
                                End If


                            End If


                        End If
                        .TxtPlot.Text = IIf(plot <> "", plot, "")
                    End With


                    'Load Recommended Pictures
                    For RecNum As Integer = StartRec To EndRec
                        ' Recommendation pictures are files named film name + "Rec" + slot number
                        ' + ".jpg"; a missing file leaves that box showing its previous image.
                        If File.Exists(Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg") Then

                            Select Case RecNum

                                Case 1
                                    LoadWebImageToPictureBox(Main.PicRec1, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 2
                                    LoadWebImageToPictureBox(Main.PicRec2, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 3
                                    LoadWebImageToPictureBox(Main.PicRec3, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 4
                                    LoadWebImageToPictureBox(Main.PicRec4, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 5
                                    LoadWebImageToPictureBox(Main.PicRec5, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                            End Select


                        End If
                    Next

                    'Load Recommended Text
                    For RecNum As Integer = StartRec To EndRec

                        ' Slots map one-to-one onto the TxtRecN boxes and RecTxtN columns; these
                        ' reads are unguarded, so a DBNull here ends the method with False.
                        Select Case RecNum

                            Case 1
                                Main.TxtRec1.Text = q.RecTxt1
                            Case 2
                                Main.TxtRec2.Text = q.RecTxt2
                            Case 3
                                Main.TxtRec3.Text = q.RecTxt3
                            Case 4
                                Main.TxtRec4.Text = q.RecTxt4
                            Case 5
                                Main.TxtRec5.Text = q.RecTxt5

                        End Select

                    Next

                    Try
                        Main.LblRating.Text = q.UserRating
                    Catch ex As Exception
                    End Try
                    Try
                        Main.LblCast.Text = q.Cast
                    Catch ex As Exception
                    End Try
                    Try
                        ' The stored time is shown with " Minutes" appended, e.g. "120" becomes
                        ' "120 Minutes"; an empty value clears the label.
                        Main.LblTime.Text = IIf(q.Time <> "", q.Time & " Minutes", "")
                    Catch ex As Exception
                    End Try
                    Try
                        Main.LblDirector.Text = q.Director
                    Catch ex As Exception
                    End Try
                    Try
                        ' The critics, box office and users labels are only ever made visible
                        ' here, never hidden, so an empty value leaves their earlier text and
                        ' visibility in place.
                        If q.Critics <> "" Then
                            Main.LblCriticsRating.Text = q.Critics.ToUpper
                            Main.LblCritics.Visible = True

                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If q.BoxOffice <> "" Then
                            Main.LblBoxOffice.Text = "U.S. Box Office : " & q.BoxOffice
                            Main.LblBoxOffice.Visible = True
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If q.Users <> "" Then
                            Main.LblUsersRating.Text = q.Users.ToUpper
                            Main.LblUsers.Visible = True
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        ' LoadCountry already hides the label for an unknown country; this repeats
                        ' that whenever it returns False, including after its own exception.
                        If Not LoadCountry(q.Country) Then
                            Main.LblCountry.Visible = False

                        End If
                    Catch ex As Exception
                    End Try



                    ' Comments longer than 60 characters are split at the last space among the
                    ' first 60, dropping that space and inserting a line break. E.g. an
                    ' 80-character comment whose last early space is at index 55 becomes 55
                    ' characters, a break, then the remaining 24. If none of the first 60
                    ' characters is a space, the label keeps its previous text.
                    If q.UserComment.Length > 60 Then
                        Dim c As Char() = q.UserComment.ToCharArray
                        For b = 59 To 0 Step -1
                            If c(b) = " " Then
                                Main.LblUsrCom.Text = q.UserComment.Substring(0, b) & vbNewLine & q.UserComment.Substring(b + 1, q.UserComment.Length - (b + 1))
                                Exit For
                            End If
                        Next
                    Else
                        Main.LblUsrCom.Text = q.UserComment
                    End If

                    Try

                        ' A DBNull parental value throws on this read, and the Catch turns that
                        ' into an empty label.
                        If q.Parental <> "" Then
                            Main.LblParental.Text = "Parental Rating : " & q.Parental
                        Else
                            Main.LblParental.Text = ""
                        End If

                    Catch ex As Exception
                        Main.LblParental.Text = ""
                    End Try


                    Return True

                Else

                    ' With Load False this is only a presence check and no controls are touched.
                    Return True

                End If
            Else

                ' No row of that name exists in FilmsTable.
                Return False

            End If
        Catch
            ' Exit Function returns the Boolean default False.
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' Loads a film from the Favourits table onto Main in the same way as FindInXml. Genre, Gold
    ''' and Plot and most later fields are read without individual guards, so a DBNull in any of
    ''' them makes the function return False part-way; director and country are not shown from this
    ''' table.
    ''' </summary>
    Function FindInFavorits(ByVal FilmName As String, Optional ByVal Load As Boolean = False) As Boolean
        Try

            Dim q As MyFilmsData.FavouritsRow = Nothing
            q = Main.MyFilmsData1.Favourits.FindByFilmName(FilmName)

            If Not q Is Nothing Then
                If Load = True Then

                    Dim genre As String = q.Genre
                    Dim gold As String = q.Gold
                    Dim plot As String = q.Plot

                    If File.Exists(Application.StartupPath & "\Graphics\" & FilmName & ".jpg") Then
                        LoadWebImageToPictureBox(Main.PicFilm, Application.StartupPath & "\Graphics\" & FilmName & ".jpg", True)
                    End If

                    With Main
                        .LblGenre.Text = IIf(genre <> "", genre, "")
                        If gold <> "" Then

                            ' Same half-star rule as FindInXml: "8.6" gives CInt 9, so 8 gold, 1
                            ' half and 10 - 9 = 1 gray.
                            Dim HalfRate As String = gold.Substring(gold.Length - 1, 1)

                            If CInt(HalfRate) > 5 Then

                                LoadStars("Gold", CInt(gold) - 1)
                                LoadStars("Half", 1)
                                LoadStars("Gray", 10 - CInt(gold))

                            Else


                                LoadStars("Gold", Int(gold))

                                If CInt(HalfRate) = 5 Then
                                    LoadStars("Half", 1)
                                    LoadStars("Gray", 10 - Int(gold) - 1)
                                Else
                                    LoadStars("Gray", 10 - CInt(gold))
                                End If


                            End If


                        End If
                        .TxtPlot.Text = IIf(plot <> "", plot, "")
                    End With


                    'Load Recommended Pictures
                    For RecNum As Integer = StartRec To EndRec
                        ' Uses the same Graphics file names as FindInXml, so favourites share
                        ' cached pictures with FilmsTable entries of the same name.
                        If File.Exists(Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg") Then

                            Select Case RecNum

                                Case 1
                                    LoadWebImageToPictureBox(Main.PicRec1, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 2
                                    LoadWebImageToPictureBox(Main.PicRec2, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 3
                                    LoadWebImageToPictureBox(Main.PicRec3, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 4
                                    LoadWebImageToPictureBox(Main.PicRec4, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 5
                                    LoadWebImageToPictureBox(Main.PicRec5, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                            End Select


                        End If
                    Next

                    'Load Recommended Text
                    For RecNum As Integer = StartRec To EndRec

                        Select Case RecNum

                            Case 1
                                Main.TxtRec1.Text = q.RecTxt1
                            Case 2
                                Main.TxtRec2.Text = q.RecTxt2
                            Case 3
                                Main.TxtRec3.Text = q.RecTxt3
                            Case 4
                                Main.TxtRec4.Text = q.RecTxt4
                            Case 5
                                Main.TxtRec5.Text = q.RecTxt5

                        End Select

                    Next

                    With Main
                        .LblRating.Text = q.UserRating
                        .LblCast.Text = q.Cast
                        .LblTime.Text = IIf(q.Time <> "", q.Time & " Minutes", "")

                        Try
                            If q.Critics <> "" Then
                                Main.LblCriticsRating.Text = q.Critics.ToUpper
                                Main.LblCritics.Visible = True
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If q.BoxOffice <> "" Then
                                Main.LblBoxOffice.Text = "U.S. Box Office : " & q.BoxOffice
                                Main.LblBoxOffice.Visible = True
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If q.Users <> "" Then
                                Main.LblUsersRating.Text = q.Users.ToUpper
                                Main.LblUsers.Visible = True
                            End If
                        Catch ex As Exception
                        End Try

                        ' Same 60-character wrap as FindInXml; a comment of exactly 60 characters
                        ' is shown unchanged on one line.
                        If q.UserComment.Length > 60 Then
                            Dim c As Char() = q.UserComment.ToCharArray
                            For b = 59 To 0 Step -1
                                If c(b) = " " Then
                                    Main.LblUsrCom.Text = q.UserComment.Substring(0, b) & vbNewLine & q.UserComment.Substring(b + 1, q.UserComment.Length - (b + 1))
                                    Exit For
                                End If
                            Next
                        Else
                            Main.LblUsrCom.Text = q.UserComment
                        End If

                        If q.Parental <> "" Then
                            Main.LblParental.Text = "Parental Rating : " & q.Parental
                        Else
                            Main.LblParental.Text = ""
                        End If


                    End With


                    Return True

                Else

                    Return True

                End If
            Else

                Return False

            End If
        Catch ex As Exception

            ' Returns the Boolean default False, even when some controls were already filled.
            Exit Function

        End Try

    End Function
    ''' <summary>
    ''' Loads a film from the Viewed table onto Main in the same way as FindInFavorits; Viewed rows
    ''' are column-for-column copies made by FindViewed.
    ''' </summary>
    Function FindInViewed(ByVal FilmName As String, Optional ByVal Load As Boolean = False) As Boolean
        Try

            Dim q As MyFilmsData.ViewedRow = Nothing
            q = Main.MyFilmsData1.Viewed.FindByFilmName(FilmName)

            If Not q Is Nothing Then
                If Load = True Then

                    Dim genre As String = q.Genre
                    Dim gold As String = q.Gold
                    Dim plot As String = q.Plot

                    If File.Exists(Application.StartupPath & "\Graphics\" & FilmName & ".jpg") Then
                        LoadWebImageToPictureBox(Main.PicFilm, Application.StartupPath & "\Graphics\" & FilmName & ".jpg", True)
                    End If

                    With Main
                        .LblGenre.Text = IIf(genre <> "", genre, "")
                        If gold <> "" Then

                            Dim HalfRate As String = gold.Substring(gold.Length - 1, 1)

                            ' "6.2" takes the lower branch: 6 gold from Int and 10 - CInt(6.2) = 4
                            ' gray, no half star.
                            If CInt(HalfRate) > 5 Then

                                LoadStars("Gold", CInt(gold) - 1)
                                LoadStars("Half", 1)
                                LoadStars("Gray", 10 - CInt(gold))

                            Else


                                LoadStars("Gold", Int(gold))

                                If CInt(HalfRate) = 5 Then
                                    LoadStars("Half", 1)
                                    LoadStars("Gray", 10 - Int(gold) - 1)
                                Else
                                    LoadStars("Gray", 10 - CInt(gold))
                                End If


                            End If


                        End If
                        .TxtPlot.Text = IIf(plot <> "", plot, "")
                    End With


                    'Load Recommended Pictures
                    For RecNum As Integer = StartRec To EndRec
                        If File.Exists(Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg") Then

                            Select Case RecNum

                                Case 1
                                    LoadWebImageToPictureBox(Main.PicRec1, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 2
                                    LoadWebImageToPictureBox(Main.PicRec2, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 3
                                    LoadWebImageToPictureBox(Main.PicRec3, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 4
                                    LoadWebImageToPictureBox(Main.PicRec4, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                                Case 5
                                    LoadWebImageToPictureBox(Main.PicRec5, Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg", True)

                            End Select


                        End If
                    Next

                    'Load Recommended Text
                    For RecNum As Integer = StartRec To EndRec

                        Select Case RecNum

                            Case 1
                                Main.TxtRec1.Text = q.RecTxt1
                            Case 2
                                Main.TxtRec2.Text = q.RecTxt2
                            Case 3
                                Main.TxtRec3.Text = q.RecTxt3
                            Case 4
                                Main.TxtRec4.Text = q.RecTxt4
                            Case 5
                                Main.TxtRec5.Text = q.RecTxt5

                        End Select

                    Next

                    With Main
                        .LblRating.Text = q.UserRating
                        .LblCast.Text = q.Cast
                        .LblTime.Text = IIf(q.Time <> "", q.Time & " Minutes", "")

                        Try
                            If q.Critics <> "" Then
                                Main.LblCriticsRating.Text = q.Critics.ToUpper
                                Main.LblCritics.Visible = True
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If q.BoxOffice <> "" Then
                                Main.LblBoxOffice.Text = "U.S. Box Office : " & q.BoxOffice
                                Main.LblBoxOffice.Visible = True
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If q.Users <> "" Then
                                Main.LblUsersRating.Text = q.Users.ToUpper
                                Main.LblUsers.Visible = True
                            End If
                        Catch ex As Exception
                        End Try

                        ' Same wrap rule; if the first 60 characters contain no space, LblUsrCom
                        ' keeps whatever it showed before.
                        If q.UserComment.Length > 60 Then
                            Dim c As Char() = q.UserComment.ToCharArray
                            For b = 59 To 0 Step -1
                                If c(b) = " " Then
                                    Main.LblUsrCom.Text = q.UserComment.Substring(0, b) & vbNewLine & q.UserComment.Substring(b + 1, q.UserComment.Length - (b + 1))
                                    Exit For
                                End If
                            Next
                        Else
                            Main.LblUsrCom.Text = q.UserComment
                        End If

                        If q.Parental <> "" Then
                            Main.LblParental.Text = "Parental Rating : " & q.Parental
                        Else
                            Main.LblParental.Text = ""
                        End If


                    End With


                    Return True

                Else

                    Return True

                End If
            Else

                Return False

            End If
        Catch ex As Exception

            Exit Function

        End Try

    End Function
    ''' <summary>
    ''' Saves scraped details for the film selected in Main.FilmView: updates its FilmsTable row or
    ''' creates one, writes MyFilms.db, replaces cached pictures and refreshes the view. Progress is
    ''' reported on the FindProgress form, which is closed in Finally whatever happens.
    ''' </summary>
    Sub WriteToXml(ByVal FilmName As String, ByVal FilmPath As String, ByVal FilmPath2 As String, ByVal FilmSubs As String, ByVal FilmSubs2 As String, ByVal PicturePath As String, ByVal Genre As String, ByVal Gold As String, ByVal Plot As String, ByVal Recommended As ArrayList, ByVal RecommendedTxt As ArrayList, ByVal UserRating As String, ByVal UserComment As String, ByVal TrailerLink As String, ByVal Cast As String, ByVal Time As String, ByVal Director As String, ByVal Country As String, ByVal Critics As String, ByVal BoxOffice As String, ByVal Users As String, ByVal Parental As String)
        Try

            Dim q As MyFilmsData.FilmsTableRow
            ' The row is keyed by the selected node's text; calling FindInXml without Load only
            ' checks existence.
            Dim f As Boolean = FindInXml(Main.FilmView.SelectedNode.Text)

            If f = True Then
                q = Main.MyFilmsData1.FilmsTable.FindByFilmName(Main.FilmView.SelectedNode.Text)
            Else
                q = Main.MyFilmsData1.FilmsTable.NewFilmsTableRow
            End If

            FindProgress.LblLog.Text = "Saving Data..."

            ' Adds Main.ProgVal to the bar while capping it, e.g. 95 + 10 is set as 100, so Value
            ' never goes past 100.
            If (FindProgress.FindProg.Value + Main.ProgVal) > 100 Then
                FindProgress.FindProg.Value = 100
            Else
                FindProgress.FindProg.Value += Main.ProgVal
            End If

            ' Lets the form repaint the new label and bar before the slower work below.
            Application.DoEvents()

            ' Every CR and LF is removed, so plot and comment are stored on one line, e.g. "Line
            ' one" + CRLF + "line two" is stored as "Line oneline two"; the FindIn methods rewrap
            ' comments later for display.
            If Plot <> "" Then
                Plot = Plot.Trim(Chr(13), Chr(13), Chr(10), Chr(13))
                Plot = Plot.Replace(Chr(13), "")
                Plot = Plot.Replace(vbNewLine, "")
                Plot = Plot.Replace(Chr(10), "")
                Plot = Plot.Replace(vbCrLf, "")
            End If

            If UserComment <> "" Then
                UserComment = UserComment.Trim(Chr(13), Chr(13), Chr(10), Chr(13))
                UserComment = UserComment.Replace(Chr(13), "")
                UserComment = UserComment.Replace(vbNewLine, "")
                UserComment = UserComment.Replace(Chr(10), "")
                UserComment = UserComment.Replace(vbCrLf, "")
            End If


            With q
                .FilmName = Main.FilmView.SelectedNode.Text
                .FilmPath = FilmPath
                .FilmPath2 = FilmPath2
                .FilmSubs = FilmSubs
                .FilmSubs2 = FilmSubs2
                .PicturePath = PicturePath
                .Genre = Genre
                .Gold = Gold
                .Plot = Plot
                ' Recommendation values go by column position: index 9 + n fills columns 9 to 13,
                ' the same ones DownloadFiles reads as Item(8 + slot), and 14 + n below fills the
                ' text columns. A list must hold at most five items to stay inside these columns,
                ' and a list of zero or one item writes nothing, keeping existing values.
                If Not Recommended Is Nothing Then
                    If Recommended.Count > 1 Then
                        For RecNum As Integer = 0 To Recommended.Count - 1

                            .Item(9 + RecNum) = Recommended(RecNum)

                        Next
                    End If
                Else
                    ' A Nothing list marks all five slots "None"; DownloadFiles cannot fetch
                    ' "None", so each slot later gets the placeholder picture.
                    .Rec1 = "None"
                    .Rec2 = "None"
                    .Rec3 = "None"
                    .Rec4 = "None"
                    .Rec5 = "None"
                End If

                If Not RecommendedTxt Is Nothing Then
                    If RecommendedTxt.Count > 1 Then
                        For RecNum As Integer = 0 To RecommendedTxt.Count - 1
                            .Item(14 + RecNum) = RecommendedTxt(RecNum)
                        Next
                    End If
                Else
                    .RecTxt1 = "None"
                    .RecTxt2 = "None"
                    .RecTxt3 = "None"
                    .RecTxt4 = "None"
                    .RecTxt5 = "None"
                End If

                .UserRating = UserRating
                .UserComment = UserComment
                ' A Nothing trailer link keeps whatever link the row already had.
                If TrailerLink IsNot Nothing Then
                    .TrailerLink = TrailerLink
                End If

                .Cast = Cast
                .Time = Time
                .Director = Director
                .Country = Country
                .Critics = Critics
                .BoxOffice = BoxOffice
                .Users = Users
                .Parental = Parental


                ' A film whose name appears anywhere in Manual.txt, even inside a longer line, is
                ' flagged "FALSE", which FindViewed skips and LoadAllManual lists; otherwise _Auto
                ' keeps its earlier value.
                If File.Exists(Application.StartupPath & "\Manual.txt") Then
                    Dim g As String = File.ReadAllText(Application.StartupPath & "\Manual.txt")
                    If g.Contains(Main.FilmView.SelectedNode.Text) Then
                        ._Auto = "FALSE"
                    End If
                End If

                ' A new row is attached only after all its columns are set.
                If f = False Then
                    Main.MyFilmsData1.FilmsTable.AddFilmsTableRow(q)
                End If

                ' The whole table is rewritten to MyFilms.db on every save.
                Main.MyFilmsData1.FilmsTable.WriteXml(Application.StartupPath & "\MyFilms.db")

                Try
                    ' Old pictures are deleted first because DownloadFiles skips all downloads
                    ' when the cover file already exists.
                    DeleteGraphics(Main.FilmView.SelectedNode.Text)
                Catch ex As Exception

                End Try

                DownloadFiles(q.FilmName)

            End With

        Catch ex As Exception

        Finally
            FindProgress.Close()
            Application.DoEvents()
            ' Re-runs the tree selection handler so Main shows the saved data, even when saving
            ' failed.
            Main.FilmView_AfterSelect(Nothing, Nothing)
        End Try

    End Sub
    ''' <summary>
    ''' Moves films whose main file no longer exists into the Viewed table, but only rows with _Auto
    ''' "TRUE" that are not already there, saving Viewed.db after each and removing the film's node
    ''' from Main.FilmView. i tracks the node index, so the tree's top-level nodes must follow
    ''' FilmsTable's row order one-to-one.
    ''' </summary>
    Sub FindViewed()


        Dim i As Integer = 0

        For Each f As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows

            Try

                ' A DBNull FilmPath or _Auto throws here and the Catch skips that row.
                If Not File.Exists(f.FilmPath) Then
                    Dim q As MyFilmsData.ViewedRow = Main.MyFilmsData1.Viewed.FindByFilmName(f.FilmName)
                    If q Is Nothing Then

                        If f._Auto = "TRUE" Then

                            q = Main.MyFilmsData1.Viewed.NewViewedRow


                            ' Copies by column position, so Viewed must have at least FilmsTable's
                            ' columns in the same order.
                            For column As Integer = 0 To Main.MyFilmsData1.FilmsTable.Columns.Count - 1
                                q(column) = f(column)
                            Next


                            Main.MyFilmsData1.Viewed.Rows.Add(q)

                            ' The FilmsTable row itself is kept, so the For Each over its rows is
                            ' not disturbed by the move.
                            Main.MyFilmsData1.Viewed.WriteXml(Application.StartupPath & "\Viewed.db")
                            Main.FilmView.Nodes.RemoveAt(i)
                            ' The next film's node now stands at i.
                            i -= 1
                        End If

                    End If
                End If
                i += 1
            Catch ex As Exception

            End Try


        Next

    End Sub
    ''' <summary>
    ''' Adds a bold top-level node to Main.FilmView for each film whose _Auto is "FALSE", with one
    ''' child node holding its path, and returns how many it added. Rows whose _Auto is DBNull throw
    ''' and are skipped without being counted.
    ''' </summary>
    Function LoadAllManual() As Integer
        Dim i As Integer = 0
        For Each f As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows
            Try
                If f._Auto = "FALSE" Then
                    Dim q As New TreeNode
                    q.Text = f.FilmName
                    q.Nodes.Add(f.FilmPath)
                    With q
                        .NodeFont = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
                    End With
                    Main.FilmView.Nodes.Add(q)

                    i += 1

                End If
            Catch ex As Exception

            End Try

        Next
        Return i
    End Function
    ''' <summary>
    ''' Looks up lines of Orginal.txt split on "|": for a line "A|B", GetRenamed("B") returns "A".
    ''' Only the second field is compared, exactly and case-sensitively; lines without "|" are
    ''' skipped, and "" comes back when nothing matches or the file cannot be read.
    ''' </summary>
    Function GetRenamed(ByVal RenamedName As String) As String
        Try
            Dim arrayfromlines As String() = File.ReadAllLines(Application.StartupPath & "\Orginal.txt")
            Dim arrayindex As String
            For Each arrayindex In arrayfromlines

                Dim snippet As String() = arrayindex.Split("|")

                If snippet.Length > 1 Then
                    If snippet(1) = RenamedName Then
                        Return snippet(0)
                    End If
                End If

            Next
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Reads Renamed.txt and returns the second "|" field of the first line that contains FilmName
    ''' anywhere, so for a line "A|B" both FindRenamed("A") and FindRenamed("B") return "B", and an
    ''' empty FilmName matches the first line. A matching line without "|" throws and yields "".
    ''' </summary>
    Function FindRenamed(ByVal FilmName As String) As String
        Try
            Dim arrayfromlines As String() = File.ReadAllLines(Application.StartupPath & "\Renamed.txt")
            Dim arrayindex As String
            For Each arrayindex In arrayfromlines

                If arrayindex.Contains(FilmName) Then

                    Dim snippet As String() = arrayindex.Split("|")
                    Return snippet(1)

                End If

            Next
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Shows the flag image for Country on Main.PicCountry and returns True, or hides LblCountry
    ''' and returns False for names outside the list. Matching is exact and case-sensitive, so "usa"
    ''' is not found; several spellings share one image.
    ''' </summary>
    Function LoadCountry(ByVal Country As String) As Boolean

        Try

            Main.LblCountry.Visible = True

            Select Case Country

                Case "USA"
                    Main.PicCountry.Image = My.Resources.USA

                Case "UK", "ENGLAND", "BRITTEN", "ENGLISH"
                    Main.PicCountry.Image = My.Resources.UK

                Case "SPAIN"
                    Main.PicCountry.Image = My.Resources.SPAIN

                Case "ISRAEL"
                    Main.PicCountry.Image = My.Resources.ISRAEL

                Case "FRANCE"
                    Main.PicCountry.Image = My.Resources.FRANCE

                Case "GERMANY"
                    Main.PicCountry.Image = My.Resources.GERMANY

                Case "CANADA"
                    Main.PicCountry.Image = My.Resources.CANADA

                Case "LUXEMBOURG"
                    Main.PicCountry.Image = My.Resources.LUXEMBOURG

                Case "NEW ZEALAND", "AUSTRALIA"
                    Main.PicCountry.Image = My.Resources.NEW_ZEALAND

                Case "ARUBA"
                    Main.PicCountry.Image = My.Resources.ARUBA

                Case "MEXICO"
                    Main.PicCountry.Image = My.Resources.MEXICO

                Case "INDIA"
                    Main.PicCountry.Image = My.Resources.INDIA

                Case "IRELAND"
                    Main.PicCountry.Image = My.Resources.IRELAND

                Case "JAPAN"
                    Main.PicCountry.Image = My.Resources.JAPAN

                Case "THAILAND"
                    Main.PicCountry.Image = My.Resources.THAILAND

                Case "ARGENTINA"
                    Main.PicCountry.Image = My.Resources.ARGENTINA

                Case "DENMARK"
                    Main.PicCountry.Image = My.Resources.DENMARK

                Case "SWEDEN"
                    Main.PicCountry.Image = My.Resources.SWEDEN

                Case "CHINA"
                    Main.PicCountry.Image = My.Resources.CHINA

                Case "ALGERIA"
                    Main.PicCountry.Image = My.Resources.ALGERIA

                Case "MOROCCO"
                    Main.PicCountry.Image = My.Resources.MOROCCO

                Case Else
                    Main.LblCountry.Visible = False
                    Return False
            End Select

            ' The tooltip shows the raw Country text, e.g. "AUSTRALIA" over the image it shares
            ' with "NEW ZEALAND".
            Main.ToolTip.SetToolTip(Main.PicCountry, Country)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Registers a film with only its name, path and _Auto "FALSE", then saves MyFilms.db; an
    ''' existing row of that name is left untouched, so repeated calls add nothing.
    ''' </summary>
    Sub AddMovieToDb(ByVal FilmName As String, ByVal FilmPath As String)
        Try
            Dim q As MyFilmsData.FilmsTableRow = Nothing
            q = Main.MyFilmsData1.FilmsTable.FindByFilmName(FilmName)
            If q Is Nothing Then
                'Add Media To Db
                q = Main.MyFilmsData1.FilmsTable.NewFilmsTableRow
                q.FilmName = FilmName
                q.FilmPath = FilmPath
                q._Auto = "FALSE"
                Main.MyFilmsData1.FilmsTable.Rows.Add(q)
                Main.MyFilmsData1.FilmsTable.WriteXml(Application.StartupPath & "\MyFilms.db")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Removes the named row and rewrites MyFilms.db; an unknown name does nothing and cached
    ''' pictures stay in Graphics.
    ''' </summary>
    Sub RemoveMovieFromDb(ByVal FilmName As String)
        Try

            Dim q As MyFilmsData.FilmsTableRow = Nothing
            q = Main.MyFilmsData1.FilmsTable.FindByFilmName(FilmName)
            If Not q Is Nothing Then
                Main.MyFilmsData1.FilmsTable.RemoveFilmsTableRow(q)
                Main.MyFilmsData1.FilmsTable.WriteXml(Application.StartupPath & "\MyFilms.db")

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies a FilmsTable row into Favourits by column position and saves Favourits.db; a film
    ''' missing from FilmsTable or already in Favourits is ignored. Favourits must share
    ''' FilmsTable's column order.
    ''' </summary>
    Sub AddToFavourits(ByVal FilmName As String)

        Try

            Dim q As MyFilmsData.FilmsTableRow = Nothing
            Dim q2 As MyFilmsData.FavouritsRow = Nothing
            q = Main.MyFilmsData1.FilmsTable.FindByFilmName(FilmName)

            If Not q Is Nothing Then

                q2 = Main.MyFilmsData1.Favourits.FindByFilmName(FilmName)

                If q2 Is Nothing Then

                    q2 = Main.MyFilmsData1.Favourits.NewFavouritsRow


                    ' Copying every column keeps the favourite readable by FindInFavorits, which
                    ' uses the same field names.
                    For column As Integer = 0 To Main.MyFilmsData1.FilmsTable.Columns.Count - 1
                        q2(column) = q(column)
                    Next

                    Main.MyFilmsData1.Favourits.Rows.Add(q2)
                    Main.MyFilmsData1.Favourits.WriteXml(Application.StartupPath & "\Favourits.db")


                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes Favourits.db, empties the in-memory table and calls Main.CleanUp, but only when the
    ''' file exists; otherwise nothing changes.
    ''' </summary>
    Sub ClearFavourits()

        Try

            If File.Exists(Application.StartupPath & "\Favourits.db") Then

                ' The delete comes first, so if it fails the table is not cleared and file and
                ' memory still agree.
                File.Delete(Application.StartupPath & "\Favourits.db")
                Main.MyFilmsData1.Favourits.Clear()

                Main.CleanUp()
            End If

        Catch ex As Exception


        End Try

    End Sub
    ''' <summary>
    ''' Saves the cover from PicturePath and five recommendation images to Graphics as JPEG files
    ''' named as the FindIn methods expect. It does nothing when the cover file already exists,
    ''' which is why WriteToXml deletes old graphics first.
    ''' </summary>
    Sub DownloadFiles(ByVal FilmName As String)
        Try

            FindProgress.LblLog.Text = "Downloading Pictures..."

            If Not System.IO.Directory.Exists(Application.StartupPath & "\Graphics") Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\Graphics")
            End If

            Dim q As MyFilmsData.FilmsTableRow = Nothing
            q = Main.MyFilmsData1.FilmsTable.FindByFilmName(FilmName)
            If Not q Is Nothing Then

                If Not File.Exists(Application.StartupPath & "\Graphics\" & FilmName & ".jpg") Then

                    ' An off-screen PictureBox is the download target; after a failed download it
                    ' holds the niet placeholder, which then gets saved in place of the cover.
                    Dim p2 As New PictureBox
                    LoadWebImageToPictureBox(p2, q.PicturePath)
                    Dim p As String = Application.StartupPath & "\Graphics\" & FilmName & ".jpg"
                    ' The image is copied into a Bitmap and saved as JPEG whatever format was
                    ' downloaded.
                    Dim p2b As New Bitmap(p2.Image)
                    ' On Windows the separator is already "\", so the Replace leaves the path
                    ' unchanged there.
                    p2b.Save(p.Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)
                    p2b.Dispose()
                    p2.Dispose()


                    'Download Recommended Pictures
                    For RecNum As Integer = StartRec To EndRec


                        Dim p3 As String = Application.StartupPath & "\Graphics\" & FilmName & "Rec" & RecNum.ToString & ".jpg"
                        Dim p4 As New PictureBox
                        ' Columns 9 to 13 hold the recommendation links written by WriteToXml
                        ' through Item(9 + n); a "None" value fails to download and so produces
                        ' the placeholder.
                        LoadWebImageToPictureBox(p4, q.Item(8 + RecNum))
                        Dim p4b As New Bitmap(p4.Image)
                        p4b.Save(p3.Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)
                        p4b.Dispose()
                        p4.Dispose()


                    Next
                End If
            End If
        Catch ex As Exception
        End Try
        ' Runs even after a swallowed exception, so Main always refreshes.
        Main.FilmView_AfterSelect(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Writes a start file for one of two external players, chosen from the player folder setting,
    ''' and launches it. A folder path containing "bsplay" in any case selects the .bsi route; any
    ''' other path selects the .mv2 route, which also passes frame counts.
    ''' </summary>
    Function PlayFile(ByVal Cd1Path As String, ByVal frames As String, ByVal Cd2Path As String, ByVal frames2 As String, ByVal Subs1Path As String, ByVal Subs2Path As String) As Boolean

        Dim sw, sw2 As StreamWriter
        sw2 = Nothing
        Dim Cd2Name As String = ""


        If My.Settings.Mv2PlayerDir.ToLower.Contains("bsplay") Then

            ' One file per disc: 1.bsi always, 2.bsi only with a second disc path, both in the
            ' player folder.
            sw = File.CreateText(My.Settings.Mv2PlayerDir & "\1.bsi")

            If Not Cd2Path = "" Then
                sw2 = File.CreateText(My.Settings.Mv2PlayerDir & "\2.bsi")
            End If

            Try


                'Main Path
                Dim file1 As String
                ' Takes everything after the last directory separator, e.g. "D:\Films\movie.avi"
                ' gives "movie.avi"; a path without a separator gives LastIndexOf -1, so the whole
                ' path is kept.
                file1 = Cd1Path.Substring(Cd1Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, Cd1Path.Length - (Cd1Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))


                'Scnd Path
                If Not Cd2Path = "" Then
                    Cd2Name = Cd2Path.Substring(Cd2Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, Cd2Path.Length - (Cd2Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))
                End If

                sw.WriteLine("[Main]")
                If Not Cd2Path = "" Then
                    sw2.WriteLine("[Main]")
                End If

                sw.WriteLine("Version=2.00")

                If Not Cd2Path = "" Then
                    ' The disc count and number let each file mark its part of a two-disc film.
                    sw.WriteLine("NumberCDs = 2")
                    sw.WriteLine("CD=1")

                    sw2.WriteLine("Version=2.00")
                    sw2.WriteLine("NumberCDs = 2")
                    sw2.WriteLine("CD=2")

                End If

                sw.WriteLine("[Movie]")

                If Not Cd2Path = "" Then
                    sw2.WriteLine("[Movie]")
                End If

                ' Removes the dot and the three characters after it, so "movie.avi" gives the
                ' title "movie"; a name without a dot throws and skips the rest of the file.
                sw.WriteLine("Title=" & file1.Remove(file1.LastIndexOf("."), 4))
                If Not Cd2Path = "" Then
                    sw2.WriteLine("Title=" & Cd2Name.Remove(Cd2Name.LastIndexOf("."), 4))
                End If

                sw.WriteLine("Directory=" & Cd1Path.Substring(0, Cd1Path.LastIndexOf(IO.Path.DirectorySeparatorChar)))

                If Not Cd2Path = "" Then
                    sw2.WriteLine("Directory=" & Cd2Path.Substring(0, Cd2Path.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                End If

                sw.WriteLine("FName=" & file1)
                If Not Cd2Path = "" Then
                    sw2.WriteLine("FName=" & Cd2Name)
                End If

                If Not Subs1Path = "" Then

                    sw.WriteLine("[SubTitles]")
                    ' Subtitles are written as a folder plus a file name tagged "EN|" and made the
                    ' default; the second disc's subtitles are written only when the first disc
                    ' has some.
                    sw.WriteLine("Directory=" & Subs1Path.Substring(0, Subs1Path.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                    sw.WriteLine("Sub1=EN|" & Subs1Path.Substring(Subs1Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, Subs1Path.Length - (Subs1Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)))
                    sw.WriteLine("DefaultSub=1")

                    If Subs2Path <> "" Then
                        sw2.WriteLine("[SubTitles]")
                        sw2.WriteLine("Directory=" & Subs2Path.Substring(0, Subs2Path.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                        sw2.WriteLine("Sub1=EN|" & Subs2Path.Substring(Subs2Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, Subs2Path.Length - (Subs2Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)))
                        sw2.WriteLine("DefaultSub=1")
                    End If

                End If

            Catch ex As Exception

            Finally
                ' The files are closed before launch so the player reads complete contents.
                sw.Close()

                If Cd2Path <> "" Then
                    sw2.Close()
                End If

                Try

                    If File.Exists(My.Settings.Mv2PlayerDir & "\bsplayer.exe") Then
                        ' Launching opens 1.bsi through its file association; bsplayer.exe is only
                        ' checked to see that the folder is set.
                        Process.Start(My.Settings.Mv2PlayerDir & "\1.bsi")
                    Else
                        MsgBox("Please Set BSPlayer Directory In Settings", MsgBoxStyle.Critical)
                    End If



                Catch ex As Exception

                End Try

            End Try
        Else

            ' Config\LastSet.mv2 in the player folder is overwritten on every play.
            sw = File.CreateText(My.Settings.Mv2PlayerDir & "\Config\LastSet.mv2")

            Try

                Dim file1 As String
                file1 = Cd1Path.Substring(Cd1Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, Cd1Path.Length - (Cd1Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))


                sw.WriteLine("[MV2 CONFIG FILE]")
                sw.WriteLine("MainTitle=")
                sw.WriteLine("MainID=")
                sw.WriteLine("[PAGE=1]")
                sw.WriteLine("Title=" & file1.Remove(file1.LastIndexOf("."), 4))
                sw.WriteLine("PageType=MAIN_MOVIE")
                sw.WriteLine("[VIDEO]")
                ' This format takes full paths and a frame count per video, one [VIDEO] block per
                ' disc.
                sw.WriteLine("File=" & Cd1Path)
                sw.WriteLine("Frames=" & frames)

                If Not Cd2Path = "" Then
                    sw.WriteLine("[VIDEO]")
                    sw.WriteLine("File=" & Cd2Path)
                    sw.WriteLine("Frames=" & frames2)
                End If


                ' A single [SUBTITLE=1] section holds a File= line for each subtitle path given,
                ' first disc first.
                If Not Subs1Path = "" Or Not Subs2Path = "" Then
                    sw.WriteLine("[SUBTITLE=1]")
                End If

                If Not Subs1Path = "" Then
                    sw.WriteLine("File=" & Subs1Path)
                End If

                If Not Subs2Path = "" Then
                    sw.WriteLine("File=" & Subs2Path)
                End If

            Catch ex As Exception

            Finally
                sw.Close()

                Try

                    If File.Exists(My.Settings.Mv2PlayerDir & "\Mv2PlayerPlus.exe") Then
                        ' The config path is quoted so a folder with spaces reaches the player as
                        ' one argument.
                        Process.Start(My.Settings.Mv2PlayerDir & "\Mv2PlayerPlus.exe", Chr(34) & My.Settings.Mv2PlayerDir & "\Config\LastSet.mv2" & Chr(34))
                    Else
                        MsgBox("Please Set Mv2Player Directory In Settings", MsgBoxStyle.Critical)
                    End If



                Catch ex As Exception

                End Try


            End Try

        End If


    End Function
    ''' <summary>
    ''' Shows the Deleted image in the cover and five recommendation boxes, then removes the film's
    ''' cover and Rec1 to Rec5 pictures from Graphics, skipping any that are missing. An error stops
    ''' the remaining deletions silently.
    ''' </summary>
    Sub DeleteGraphics(ByVal FilmName As String)
        Try
            Dim a As System.IO.FileInfo

            ' The boxes are switched to the Deleted image first, so none of them still shows a
            ' picture whose file is about to be removed.
            Main.PicFilm.Image = My.Resources.Deleted
            Main.PicRec1.Image = My.Resources.Deleted
            Main.PicRec2.Image = My.Resources.Deleted
            Main.PicRec3.Image = My.Resources.Deleted
            Main.PicRec4.Image = My.Resources.Deleted
            Main.PicRec5.Image = My.Resources.Deleted

            'Remove Film Pictures
            a = New System.IO.FileInfo(Application.StartupPath & "\Graphics\" & FilmName & ".jpg")
            If a.Exists Then
                a.Delete()
            End If
            a = New System.IO.FileInfo(Application.StartupPath & "\Graphics\" & FilmName & "Rec1.jpg")
            If a.Exists Then
                a.Delete()
            End If
            a = New System.IO.FileInfo(Application.StartupPath & "\Graphics\" & FilmName & "Rec2.jpg")
            If a.Exists Then
                a.Delete()
            End If
            a = New System.IO.FileInfo(Application.StartupPath & "\Graphics\" & FilmName & "Rec3.jpg")
            If a.Exists Then
                a.Delete()
            End If
            a = New System.IO.FileInfo(Application.StartupPath & "\Graphics\" & FilmName & "Rec4.jpg")
            If a.Exists Then
                a.Delete()
            End If
            a = New System.IO.FileInfo(Application.StartupPath & "\Graphics\" & FilmName & "Rec5.jpg")
            If a.Exists Then
                a.Delete()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Writes Path &amp; ReportName &amp; ".html" as a table of cover, name, plot, genre and rating
    ''' for every FilmsTable row, then opens it with explorer.exe. Path is joined without a
    ''' separator, so it must end with one, e.g. "C:\Reports\" plus "All".
    ''' </summary>
    Sub CreateReport(ByVal Path As String, ByVal ReportName As String)
        Try

            ' File.CreateText overwrites an existing report of the same name.
            Dim sw As System.IO.StreamWriter = File.CreateText(Path & ReportName & ".html")
            sw.WriteLine("<!DOCTYPE html PUBLIC " & Chr(34) & "-//W3C//DTD XHTML 1.0 Transitional//EN" & Chr(34) & " " & Chr(34) & "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd" & Chr(34) & ">")
            sw.WriteLine("<html xmlns=" & Chr(34) & "http://www.w3.org/1999/xhtml" & Chr(34) & ">")
            sw.WriteLine("<title>MyFilms - Movies Report</title>")
            sw.WriteLine("<style type=" & Chr(34) & "text/css" & Chr(34) & ">")
            sw.WriteLine("<!--")
            sw.WriteLine(".style1 {color: #000000}")
            sw.WriteLine(".style3 {color: #000000; font-weight: bold; }")
            sw.WriteLine(".style5 {color: #0000FF}")
            sw.WriteLine("-->")
            sw.WriteLine("</style>")
            sw.WriteLine("</head>")
            sw.WriteLine("<body>")
            sw.WriteLine("<h1 align=" & Chr(34) & "center" & Chr(34) & " class=" & Chr(34) & "style5" & Chr(34) & "><u>MyFilms - Movies Report </u></h1>")
            sw.WriteLine("<table width=" & Chr(34) & "729" & Chr(34) & " border=" & Chr(34) & "1" & Chr(34) & " align=" & Chr(34) & "center" & Chr(34) & ">")
            sw.WriteLine("<tr bgcolor=" & Chr(34) & "#999999" & Chr(34) & ">")
            sw.WriteLine("<th width=" & Chr(34) & "80" & Chr(34) & "scope=" & Chr(34) & "col" & Chr(34) & "><span class=" & Chr(34) & "style3" & Chr(34) & ">Cover</span></th>")
            sw.WriteLine("<th width=" & Chr(34) & "164" & Chr(34) & "scope=" & Chr(34) & "col" & Chr(34) & "><span class=" & Chr(34) & "style3" & Chr(34) & ">Movie Name</span></th>")
            sw.WriteLine("<th width=" & Chr(34) & "336" & Chr(34) & "scope=" & Chr(34) & "col" & Chr(34) & "><span class=" & Chr(34) & "style3" & Chr(34) & ">Plot</span></th>")
            sw.WriteLine("<th width=" & Chr(34) & "70" & Chr(34) & "scope=" & Chr(34) & "col" & Chr(34) & "><span class=" & Chr(34) & "style3" & Chr(34) & ">Genre</span></th>")
            sw.WriteLine("<th width=" & Chr(34) & "45" & Chr(34) & "scope=" & Chr(34) & "col" & Chr(34) & "><span class=" & Chr(34) & "style3" & Chr(34) & ">Rating</span></th>")
            sw.WriteLine("</tr>")

            For Each f As MyFilmsData.FilmsTableRow In Main.MyFilmsData1.FilmsTable.Rows
                sw.WriteLine("<tr>")
                Try
                    sw.WriteLine("<th scope=" & Chr(34) & "row" & Chr(34) & "><img src=" & Chr(34) & WebUtility.HtmlEncode("file:///" & Application.StartupPath.Replace(":", "|") & "\Graphics\" & f.FilmName & ".jpg") & Chr(34) & " width=" & Chr(34) & "80" & Chr(34) & " height=" & Chr(34) & "103" & Chr(34) & " /></th>")
                Catch ex As Exception
                    ' Each cell is guarded on its own: a DBNull field throws on read and is
                    ' replaced by a non-breaking space, so every row keeps five cells.
                    sw.WriteLine("<th scope=" & Chr(34) & "row" & Chr(34) & ">&nbsp;</th>")
                End Try
                Try
                    sw.WriteLine("<th scope=" & Chr(34) & "row" & Chr(34) & "><div align=" & Chr(34) & "center" & Chr(34) & ">" & WebUtility.HtmlEncode(f.FilmName) & "</div></th>")
                Catch ex As Exception
                    sw.WriteLine("<th scope=" & Chr(34) & "row" & Chr(34) & "><div align=" & Chr(34) & "center" & Chr(34) & ">&nbsp;</div></th>")
                End Try
                Try
                    sw.WriteLine("<td><div align=" & Chr(34) & "center" & Chr(34) & ">" & WebUtility.HtmlEncode(f.Plot) & "</div></td>")
                Catch ex As Exception
                    sw.WriteLine("<td><div align=" & Chr(34) & "center" & Chr(34) & "></div>&nbsp;</td>")
                End Try
                Try
                    sw.WriteLine("<td><div align=" & Chr(34) & "center" & Chr(34) & ">" & WebUtility.HtmlEncode(f.Genre) & "</div></td>")
                Catch ex As Exception
                    sw.WriteLine("<td><div align=" & Chr(34) & "center" & Chr(34) & "></div>&nbsp;</td>")
                End Try
                Try
                    sw.WriteLine("<td><div align=" & Chr(34) & "center" & Chr(34) & ">" & WebUtility.HtmlEncode(f.Gold) & "</div></td>")
                Catch ex As Exception
                    sw.WriteLine("<td><div align=" & Chr(34) & "center" & Chr(34) & "></div>&nbsp;</td>")
                End Try
                sw.WriteLine("</tr>")
            Next

            sw.WriteLine("</table>")
            sw.WriteLine("<span class=" & Chr(34) & "style1" & Chr(34) & "></span>")
            sw.WriteLine("</body>")
            sw.WriteLine("</html>")

            ' The writer is closed before the report is opened so the browser sees the complete
            ' file.
            sw.Close()

            ' The file URL is quoted so a path with spaces stays one argument to explorer.exe.
            Shell("explorer.exe " & Chr(34) & "file:///" & Path & ReportName & ".html" & Chr(34))
        Catch ex As Exception
        End Try
    End Sub
End Class
