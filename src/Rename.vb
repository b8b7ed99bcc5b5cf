' Renames the film selected in the main window's tree and records each rename as an "old|new" line
' in Renamed.txt in the application folder. The click handler first ensures the log exists, then
' calls FindIfRenamed to drop earlier lines mentioning the current name, and only then re-reads
' the file and appends the new pair. When the film has a row in FilmsTable, that row is renamed
' and the table is saved to MyFilms.db.
Imports System.IO

Public Class Rename
    Private Sub ButRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRename.Click
        If File.Exists(Application.StartupPath & "\Renamed.txt") = False Then
            Dim Fs As System.IO.StreamWriter
            Fs = System.IO.File.CreateText(Application.StartupPath & "\Renamed.txt")
            Fs.Close()
        End If
        ' Must run before the log is re-read, so the new pair is appended to the pruned content
        ' rather than to stale text.
        FindIfRenamed(Main.FilmView.SelectedNode.Text)
        Dim ReadRenamedFile As String
        ReadRenamedFile = File.ReadAllText(Application.StartupPath & "\Renamed.txt")
        Dim _FilmRow As MyFilmsData.FilmsTableRow
        _FilmRow = Nothing
        ' Returns Nothing when no row has this name, which selects the branch that only logs and
        ' relabels.
        _FilmRow = Main.MyFilmsData1.FilmsTable.FindByFilmName(Main.FilmView.SelectedNode.Text)
        If _FilmRow IsNot Nothing Then
            _FilmRow.FilmName = TxtMovieName.Text
            ReadRenamedFile = ReadRenamedFile & Main.FilmView.SelectedNode.Text & "|" & TxtMovieName.Text & vbCrLf
            Main.FilmView.SelectedNode.Text = TxtMovieName.Text
            ' The data file is rewritten only when a row actually changed.
            Main.MyFilmsData1.FilmsTable.WriteXml(Application.StartupPath & "\MyFilms.db")
        Else
            ReadRenamedFile = ReadRenamedFile & Main.FilmView.SelectedNode.Text & "|" & TxtMovieName.Text & vbCrLf
            Main.FilmView.SelectedNode.Text = TxtMovieName.Text
        End If
        File.WriteAllText(Application.StartupPath & "\Renamed.txt", ReadRenamedFile)
        Close()
    End Sub
    Private Sub FindIfRenamed(ByVal FilmName As String)
        ' Any exception is swallowed, and one raised before the final write leaves the log
        ' unchanged.
        Try
            If File.Exists(Application.StartupPath & "\Renamed.txt") = False Then
                File.CreateText(Application.StartupPath & "\Renamed.txt").Close()
            End If
            Dim ReadFromFile() As String = File.ReadAllLines(Application.StartupPath & "\Renamed.txt")
            Dim ReadText As String
            Dim RenamedFilm() As String
            ReadText = ""
            For Each ReadLine As String In ReadFromFile
                RenamedFilm = ReadLine.Split("|"c)
                ' Blank lines split to an empty first field and are dropped. For FilmName "A", the
                ' lines "A|B" and "C|A" are removed while "C|D" is kept.
                If RenamedFilm(0) <> "" Then
                    If RenamedFilm(0) <> FilmName And RenamedFilm(1) <> FilmName Then
                        ReadText = ReadText & ReadLine & vbCrLf
                    End If
                End If
            Next
            File.WriteAllText(Application.StartupPath & "\Renamed.txt", ReadText)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Rename_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RenameColors As Colors = Colors.Instance()
        RenameColors.LoadRenameColors()
        ' With nothing selected, the form closes straight away.
        If Main.FilmView.SelectedNode IsNot Nothing Then
            TxtMovieName.Text = Main.FilmView.SelectedNode.Text
        Else
            Close()
        End If
    End Sub
End Class
