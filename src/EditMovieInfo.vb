''' <summary>
''' A dialog for editing one film's stored details and poster, where the film is the node selected
''' in Main.FilmView and State chooses the FilmsTable or the Viewed table. On Load, the film is
''' looked up by the node's text, its columns are copied into the text boxes, and its poster is
''' shown from the Graphics folder. On Save, the poster is written back as a JPEG under the film's
''' name, the text boxes are copied into the same row, and the whole table is rewritten to its XML
''' file. The browse buttons share one file dialog to fill the poster, disc and subtitle fields.
''' State must be set before the form loads, and the selected node must not change between Load and
''' Save, because both look the row up again by that node's text.
''' </summary>
Public Class EditMovieInfo
    ''' <summary>
    ''' "All" selects the FilmsTable and "Viewed" selects the Viewed table. Any other value leaves
    ''' every field empty on Load and changes no row on Save, although the poster is still written.
    ''' </summary>
    Public State As String
    ''' <summary>
    ''' Loads images into both this form's picture box and Main's, from the Graphics folder or a
    ''' browsed file.
    ''' </summary>
    Dim _Utils As New Utils

    ''' <summary>
    ''' Fills the form from the selected film's row. If no node is selected, or the name matches no
    ''' row, the form opens with its designer defaults.
    ''' </summary>
    Private Sub EditMovieInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim MyColors As Colors
            MyColors = Colors.Instance()
            MyColors.LoadEditColors()

            If Not (Main.FilmView.SelectedNode Is Nothing) Then
                If State = "All" Then
                    Dim oMyFilmsRow As MyFilmsData.FilmsTableRow = Nothing
                    ' FindByFilmName searches by key and returns Nothing when there is no match,
                    ' so the tree label must equal the stored FilmName exactly.
                    oMyFilmsRow = Main.MyFilmsData1.FilmsTable.FindByFilmName(Main.FilmView.SelectedNode.Text)
                    If Not (oMyFilmsRow Is Nothing) Then
                        ' A Label treats "&" as a mnemonic marker, so "Fast & Furious" is shown as
                        ' "Fast And Furious" instead of underlining a letter.
                        LblHeader.Text = Main.FilmView.SelectedNode.Text.Replace("&", "And")
                        ' Utils shows a copy of the poster, so its file is not held open. Without
                        ' a poster file the picture stays empty and the fields are still filled.
                        _Utils.LoadWebImageToPictureBox(PicFilm, (Application.StartupPath + "\Graphics\" + Main.FilmView.SelectedNode.Text + ".jpg").Replace("\", IO.Path.DirectorySeparatorChar), True)
                        ' The poster is always looked for at Graphics\<film name>.jpg. This box
                        ' only displays that path, and Save never reads it.
                        TxtPicPath.Text = Application.StartupPath + "\Graphics\" + Main.FilmView.SelectedNode.Text + ".jpg"
                        ' Each column is read in its own Try because a typed row throws when the
                        ' column holds DBNull. One empty column then leaves only its own box
                        ' blank, and the other fields still fill.
                        Try
                            TxtDirector.Text = oMyFilmsRow.Director
                        Catch ex As Exception

                        End Try
                        Try
                            TxtCast.Text = oMyFilmsRow.Cast
                        Catch ex As Exception

                        End Try
                        Try
                            TxtPlot.Text = oMyFilmsRow.Plot
                        Catch ex As Exception

                        End Try
                        Try
                            TxtTrailer.Text = oMyFilmsRow.TrailerLink
                        Catch ex As Exception

                        End Try
                        Try
                            TxtParental.Text = oMyFilmsRow.Parental
                        Catch ex As Exception

                        End Try
                        Try
                            TxtCd1.Text = oMyFilmsRow.FilmPath
                        Catch ex As Exception

                        End Try
                        Try
                            TxtCd2.Text = oMyFilmsRow.FilmPath2
                        Catch ex As Exception

                        End Try
                        Try
                            TxtSub1.Text = oMyFilmsRow.FilmSubs
                        Catch ex As Exception

                        End Try
                        Try
                            TxtSub2.Text = oMyFilmsRow.FilmSubs2
                        Catch ex As Exception

                        End Try
                        Try
                            TxtTime.Text = oMyFilmsRow.Time
                        Catch ex As Exception

                        End Try
                        Try
                            TxtGenre.Text = oMyFilmsRow.Genre
                        Catch ex As Exception

                        End Try
                        Try
                            TxtUsBox.Text = oMyFilmsRow.BoxOffice
                        Catch ex As Exception

                        End Try
                        Try
                            ' The rating box is filled from Gold, and on Save it is written back
                            ' to both Gold and UserRating.
                            TxtRating.Text = oMyFilmsRow.Gold
                        Catch ex As Exception

                        End Try
                        Try
                            TxtCountry.Text = oMyFilmsRow.Country
                        Catch ex As Exception

                        End Try
                        Try
                            TxtUsrCom.Text = oMyFilmsRow.UserComment
                        Catch ex As Exception

                        End Try

                    End If
                ElseIf State = "Viewed" Then
                    ' Mirrors the "All" branch, including the per-column Try blocks, but reads the
                    ' Viewed table.
                    Dim oMyFilmsRow As MyFilmsData.ViewedRow = Nothing
                    oMyFilmsRow = Main.MyFilmsData1.Viewed.FindByFilmName(Main.FilmView.SelectedNode.Text)
                    If Not (oMyFilmsRow Is Nothing) Then
                        LblHeader.Text = Main.FilmView.SelectedNode.Text.Replace("&", "And")
                        _Utils.LoadWebImageToPictureBox(PicFilm, (Application.StartupPath + "\Graphics\" + Main.FilmView.SelectedNode.Text + ".jpg").Replace("\", IO.Path.DirectorySeparatorChar), True)
                        TxtPicPath.Text = Application.StartupPath + "\Graphics\" + Main.FilmView.SelectedNode.Text + ".jpg"
                        Try
                            TxtDirector.Text = oMyFilmsRow.Director
                        Catch ex As Exception

                        End Try
                        Try
                            TxtCast.Text = oMyFilmsRow.Cast
                        Catch ex As Exception

                        End Try
                        Try
                            TxtPlot.Text = oMyFilmsRow.Plot
                        Catch ex As Exception

                        End Try
                        Try
                            TxtTrailer.Text = oMyFilmsRow.TrailerLink
                        Catch ex As Exception

                        End Try
                        Try
                            TxtParental.Text = oMyFilmsRow.Parental
                        Catch ex As Exception

                        End Try
                        Try
                            TxtCd1.Text = oMyFilmsRow.FilmPath
                        Catch ex As Exception

                        End Try
                        Try
                            TxtCd2.Text = oMyFilmsRow.FilmPath2
                        Catch ex As Exception

                        End Try
                        Try
                            TxtSub1.Text = oMyFilmsRow.FilmSubs
                        Catch ex As Exception

                        End Try
                        Try
                            TxtSub2.Text = oMyFilmsRow.FilmSubs2
                        Catch ex As Exception

                        End Try
                        Try
                            TxtTime.Text = oMyFilmsRow.Time
                        Catch ex As Exception

                        End Try
                        Try
                            TxtGenre.Text = oMyFilmsRow.Genre
                        Catch ex As Exception

                        End Try
                        Try
                            TxtUsBox.Text = oMyFilmsRow.BoxOffice
                        Catch ex As Exception

                        End Try
                        Try
                            TxtRating.Text = oMyFilmsRow.Gold
                        Catch ex As Exception

                        End Try
                        Try
                            TxtCountry.Text = oMyFilmsRow.Country
                        Catch ex As Exception

                        End Try
                        Try
                            TxtUsrCom.Text = oMyFilmsRow.UserComment
                        Catch ex As Exception

                        End Try

                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure outside the per-column Try blocks, such as in colour loading or poster
            ' loading, closes the dialog without a message.
            Me.Close()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Saves in two phases, poster first and then data. A poster failure is reported but does not
    ''' stop the data save. A data failure keeps the form open. Otherwise the form closes.
    ''' </summary>
    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
            Try
            ' Main's poster is swapped for the deleted resource and repainted at once while the
            ' file is replaced. If anything below fails, Main keeps showing that placeholder.
            Main.PicFilm.Image = My.Resources.deleted
            Main.PicFilm.Refresh()

            Dim FInfoAccess As System.IO.FileInfo
            FInfoAccess = New System.IO.FileInfo(Application.StartupPath + "\Graphics\" + Main.FilmView.SelectedNode.Text + ".jpg")
            ' Because the old file is removed first, a failure while building or saving the new
            ' bitmap leaves this film with no poster file. That includes an empty picture box.
            If FInfoAccess.Exists Then FInfoAccess.Delete()

            ' The image is copied into a new Bitmap and saved as JPEG, so a BMP picked with Browse
            ' is re-encoded to fit the .jpg name.
            Dim Sourcebitmap As New System.Drawing.Bitmap(PicFilm.Image)
            Sourcebitmap.Save((Application.StartupPath + "\Graphics\" + Main.FilmView.SelectedNode.Text + ".jpg").Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)
            Sourcebitmap.Dispose()

            ' Main shows a copy too, so the next save can replace the file.
            _Utils.LoadWebImageToPictureBox(Main.PicFilm, (Application.StartupPath + "\Graphics\" + Main.FilmView.SelectedNode.Text + ".jpg").Replace("\", IO.Path.DirectorySeparatorChar), True)
        Catch ex As Exception
            ' A film without a poster has none to save.
            If PicFilm.Image IsNot Nothing Then MsgBox("Failed To Save Poster", MsgBoxStyle.Critical)
        End Try
        ' The row is found again by the selected node's text. If the selection has changed since
        ' Load, the edits go into that other film's row.
        Try
            If State = "All" Then
                Dim oMyFilmsRow As MyFilmsData.FilmsTableRow = Nothing
                oMyFilmsRow = Main.MyFilmsData1.FilmsTable.FindByFilmName(Main.FilmView.SelectedNode.Text)
                If Not (oMyFilmsRow Is Nothing) Then
                    oMyFilmsRow.Director = TxtDirector.Text
                    oMyFilmsRow.Cast = TxtCast.Text
                    oMyFilmsRow.Plot = TxtPlot.Text
                    oMyFilmsRow.TrailerLink = TxtTrailer.Text
                    oMyFilmsRow.Parental = TxtParental.Text
                    oMyFilmsRow.FilmPath = TxtCd1.Text
                    oMyFilmsRow.FilmPath2 = TxtCd2.Text
                    oMyFilmsRow.FilmSubs = TxtSub1.Text
                    oMyFilmsRow.FilmSubs2 = TxtSub2.Text
                    oMyFilmsRow.Time = TxtTime.Text
                    oMyFilmsRow.Genre = TxtGenre.Text
                    oMyFilmsRow.BoxOffice = TxtUsBox.Text
                    oMyFilmsRow.Gold = TxtRating.Text
                    ' Country is stored upper-cased, so "usa" is saved as "USA".
                    oMyFilmsRow.Country = TxtCountry.Text.ToUpper
                    oMyFilmsRow.UserComment = TxtUsrCom.Text
                    ' The rating is stored twice: "7" becomes Gold "7" and UserRating "7/10". An
                    ' empty box gives UserRating "/10".
                    oMyFilmsRow.UserRating = TxtRating.Text + "/10"
                    ' Rewrites the whole FilmsTable, with every row, to MyFilms.db in the startup
                    ' folder. Only this table goes into that file.
                    Main.MyFilmsData1.FilmsTable.WriteXml(Application.StartupPath + "\MyFilms.db")
                End If
            ElseIf State = "Viewed" Then
                Dim oMyFilmsRow As MyFilmsData.ViewedRow = Nothing
                oMyFilmsRow = Main.MyFilmsData1.Viewed.FindByFilmName(Main.FilmView.SelectedNode.Text)
                If Not (oMyFilmsRow Is Nothing) Then
                    oMyFilmsRow.Director = TxtDirector.Text
                    oMyFilmsRow.Cast = TxtCast.Text
                    oMyFilmsRow.Plot = TxtPlot.Text
                    oMyFilmsRow.TrailerLink = TxtTrailer.Text
                    oMyFilmsRow.Parental = TxtParental.Text
                    oMyFilmsRow.FilmPath = TxtCd1.Text
                    oMyFilmsRow.FilmPath2 = TxtCd2.Text
                    oMyFilmsRow.FilmSubs = TxtSub1.Text
                    oMyFilmsRow.FilmSubs2 = TxtSub2.Text
                    oMyFilmsRow.Time = TxtTime.Text
                    oMyFilmsRow.Genre = TxtGenre.Text
                    oMyFilmsRow.BoxOffice = TxtUsBox.Text
                    oMyFilmsRow.Gold = TxtRating.Text
                    oMyFilmsRow.Country = TxtCountry.Text.ToUpper
                    oMyFilmsRow.UserComment = TxtUsrCom.Text
                    oMyFilmsRow.UserRating = TxtRating.Text + "/10"
                    ' The Viewed table is written to its own file, Viewed.db, in the same way.
                    Main.MyFilmsData1.Viewed.WriteXml(Application.StartupPath + "\Viewed.db")
                End If
            End If
        Catch ex As Exception
            ' The form stays open, so the edits are not lost.
            MsgBox("Failed To Save Movie Info", MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' Reached after a successful data phase, even if the poster phase failed. It is also
        ' reached when State or the node name matched no row.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks a poster image for the picture box. The image is written to the Graphics folder only
    ''' when Save is clicked.
    ''' </summary>
    Private Sub ButBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBrowse.Click
        ' OFD is shared by every browse button, so each handler resets all of these settings.
        ' Without that, the previous dialog's filter, folder and file name would carry over.
        OFD.DefaultExt = "jpg"
        OFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures
        OFD.Filter = "Jpeg files (*.jpg)|*.jpg|Bitmap Files (*.bmp)|*.bmp"
        OFD.FilterIndex = 1
        OFD.FileName = ""
        ' On Cancel, FileName stays empty, the load fails, and the current poster and path are
        ' kept. Utils shows a copy, so the picked file is not held open.
        OFD.ShowDialog()
        Dim Loaded As Boolean
        ' TxtPicPath changes only when Loaded comes back True, so it names the browsed file only
        ' when the picture box shows that file.
        _Utils.LoadWebImageToPictureBox(PicFilm, OFD.FileName, True, Loaded)
        If Loaded Then TxtPicPath.Text = OFD.FileName

    End Sub

    ''' <summary>
    ''' Picks the first disc's video file, starting in the MoviesDir setting. Save copies TxtCd1
    ''' into FilmPath.
    ''' </summary>
    Private Sub ButCd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCd1.Click
        OFD.DefaultExt = "avi"
        OFD.InitialDirectory = My.Settings.MoviesDir
        OFD.Filter = "Movie files (*.avi)|*.avi|Mpeg Files (*.mpg)|*.mpg"
        OFD.FilterIndex = 1
        OFD.FileName = ""
        ' Cancelling keeps TxtCd1 as it was.
        If OFD.ShowDialog() = DialogResult.OK Then TxtCd1.Text = OFD.FileName


    End Sub

    ''' <summary>
    ''' Same as the CD 1 button, but for the second disc. Save copies TxtCd2 into FilmPath2.
    ''' </summary>
    Private Sub ButCd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCd2.Click
        OFD.DefaultExt = "avi"
        OFD.InitialDirectory = My.Settings.MoviesDir
        OFD.Filter = "Movie files (*.avi)|*.avi|Mpeg Files (*.mpg)|*.mpg"
        OFD.FilterIndex = 1
        OFD.FileName = ""
        ' As with CD 1, cancelling keeps TxtCd2.
        If OFD.ShowDialog() = DialogResult.OK Then TxtCd2.Text = OFD.FileName
    End Sub

    ''' <summary>
    ''' Picks the first disc's subtitle file, starting in MoviesDir. Save copies TxtSub1 into
    ''' FilmSubs.
    ''' </summary>
    Private Sub ButSubCd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSubCd1.Click
        OFD.DefaultExt = "srt"
        OFD.InitialDirectory = My.Settings.MoviesDir
        OFD.Filter = "Srt files (*.srt)|*.srt|Sub Files (*.sub)|*.sub"
        OFD.FilterIndex = 1
        OFD.FileName = ""
        ' Cancelling keeps TxtSub1.
        If OFD.ShowDialog() = DialogResult.OK Then TxtSub1.Text = OFD.FileName

    End Sub

    ''' <summary>
    ''' Picks the second disc's subtitle file. Save copies TxtSub2 into FilmSubs2.
    ''' </summary>
    Private Sub ButSubCd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSubCd2.Click
        OFD.DefaultExt = "srt"
        OFD.InitialDirectory = My.Settings.MoviesDir
        OFD.Filter = "Srt files (*.srt)|*.srt|Sub Files (*.sub)|*.sub"
        OFD.FilterIndex = 1
        OFD.FileName = ""
        ' Cancelling keeps TxtSub2.
        If OFD.ShowDialog() = DialogResult.OK Then TxtSub2.Text = OFD.FileName

    End Sub
End Class
