' Collects a movie name with up to two movie paths and two subtitle paths, or a DVD drive's
' VIDEO_TS folder, and adds them as a new node in Main.FilmView. On load it clears the fields,
' fills the drive combo with CD-ROM drives and applies colours from the shared Colors instance.
' The browse buttons fill the path boxes through the shared OFD dialog. The DVD checkbox switches
' between choosing a drive and typing or browsing paths. Adding also records the name in
' Manual.txt in the startup folder and closes the form; any exception shows a failure message and
' leaves the form open.
Imports System.IO

Public Class AddMovie

    Private Sub ButAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButAdd.Click
        Try
            ' Layout: child 0 "Files" holds movie paths and child 1 "SubTitles" holds subtitle
            ' paths. For example, a name "X" with only CD 1 and subtitle CD 2 gives X > Files >
            ' cd1 path and X > SubTitles > subtitle 2 path.
            Dim TreeNode As New TreeNode
            Dim Fs As FileStream
            If TxtMovieName.Text <> "" Then
                TreeNode.Text = TxtMovieName.Text
                ' "Files" is created even when no movie path is given, so "SubTitles" can always
                ' be reached at index 1.
                TreeNode.Nodes.Add("Files")
                TreeNode.Nodes(0).ForeColor = Color.Gold
                If TxtMovieCd1Location.Text <> "" Then
                    TreeNode.Nodes(0).Nodes.Add(TxtMovieCd1Location.Text)
                End If
                If TxtMovieCd2Location.Text <> "" Then
                    TreeNode.Nodes(0).Nodes.Add(TxtMovieCd2Location.Text)
                End If
                If TxtSubsCd1Location.Text <> "" Then
                    TreeNode.Nodes.Add("SubTitles")
                    TreeNode.Nodes(1).ForeColor = Color.Cyan
                    TreeNode.Nodes(1).Nodes.Add(TxtSubsCd1Location.Text)
                End If
                If TxtSubsCd2Location.Text <> "" Then
                    ' With a CD 2 subtitle but no CD 1 subtitle, the SubTitles node is added here.
                    If TreeNode.Nodes.Count = 1 Then TreeNode.Nodes.Add("SubTitles").ForeColor = Color.Cyan
                    TreeNode.Nodes(1).Nodes.Add(TxtSubsCd2Location.Text)
                End If
                ' The node is added only when a name was typed; the Manual.txt step below runs
                ' either way.
                Main.FilmView.Nodes.Add(TreeNode)
            End If
            ' An empty Manual.txt is created when missing, so ReadAllText below does not throw.
            If Not File.Exists(Application.StartupPath & "\Manual.txt") Then
                Fs = New FileStream(Application.StartupPath & "\Manual.txt", FileMode.Create, FileAccess.Write)
                Fs.Close()
            End If
            ' Manual.txt holds one name per line, each ending in vbCrLf.
            Dim ManualList As String = File.ReadAllText(Application.StartupPath & "\Manual.txt")
            ' Whole lines are compared, so "Alien" is appended even when "Aliens" is listed.
            If Not Split(ManualList, vbCrLf).Contains(TxtMovieName.Text) Then
                ManualList = ManualList & TxtMovieName.Text & vbCrLf
                File.WriteAllText(Application.StartupPath & "\Manual.txt", ManualList)
            End If
            ' Only reached on success; an exception jumps to the message and the form stays open.
            Close()
        Catch ex As Exception
            MsgBox("Failed To Add Movie", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ButCD1Browse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButCD1Browse.Click
        OFD.DefaultExt = "avi"
        OFD.InitialDirectory = My.Settings.MoviesDir
        OFD.Filter = "Movie files (*.avi)|*.avi|Mpeg Files (*.mpg)|*.mpg"
        ' FilterIndex is one-based, so 1 selects the first filter (.avi here, .srt in the subtitle
        ' handlers).
        OFD.FilterIndex = 1
        ' Cleared first so that an earlier pick does not carry over; a cancelled dialog keeps the
        ' path as it was.
        OFD.FileName = ""
        If OFD.ShowDialog() = DialogResult.OK Then TxtMovieCd1Location.Text = OFD.FileName
    End Sub

    Private Sub AddMovie_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Unchecking ChkDvd raises CheckedChanged if it was checked, which re-enables the path
        ' boxes and browse buttons.
        CleanUp()
        GetAllDvdCdDrive()
        Dim MyColor As Colors = Colors.Instance()

        MyColor.LoadAddMovieColors()

        Invalidate()
        TxtMovieName.Text = ""
        TxtMovieCd1Location.Text = ""
        CmbDvdDrive.Enabled = False
    End Sub

    Private Sub ButCD2Browse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButCD2Browse.Click
        OFD.DefaultExt = "avi"
        OFD.InitialDirectory = My.Settings.MoviesDir
        OFD.Filter = "Movie files (*.avi)|*.avi|Mpeg Files (*.mpg)|*.mpg"
        OFD.FilterIndex = 1
        OFD.FileName = ""
        If OFD.ShowDialog() = DialogResult.OK Then TxtMovieCd2Location.Text = OFD.FileName
    End Sub

    Private Sub ButSCD1Browse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButSCD1Browse.Click
        OFD.DefaultExt = "srt"
        OFD.InitialDirectory = My.Settings.MoviesDir
        OFD.Filter = "Srt files (*.srt)|*.srt|Sub Files (*.sub)|*.sub"
        OFD.FilterIndex = 1
        OFD.FileName = ""
        If OFD.ShowDialog() = DialogResult.OK Then TxtSubsCd1Location.Text = OFD.FileName
    End Sub

    Private Sub ButSCD2Browse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButSCD2Browse.Click
        OFD.DefaultExt = "srt"
        OFD.InitialDirectory = My.Settings.MoviesDir
        OFD.Filter = "Srt files (*.srt)|*.srt|Sub Files (*.sub)|*.sub"
        OFD.FilterIndex = 1
        OFD.FileName = ""
        If OFD.ShowDialog() = DialogResult.OK Then TxtSubsCd2Location.Text = OFD.FileName
    End Sub

    Private Sub ChkDvd_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkDvd.CheckedChanged
        If ChkDvd.Checked Then
            ' Drive names from GetLogicalDrives end in a backslash, so "D:\" gives "D:\VIDEO_TS".
            ' Setting SelectedIndex below rewrites the path only if the index actually changes;
            ' otherwise this value stays.
            TxtMovieCd1Location.Text = CmbDvdDrive.Text & "VIDEO_TS"
            CmbDvdDrive.Enabled = True
            If CmbDvdDrive.Items.Count > 0 Then
                CmbDvdDrive.SelectedIndex = 0
            End If
            TxtMovieCd1Location.Enabled = False
            TxtMovieCd2Location.Enabled = False
            TxtSubsCd1Location.Enabled = False
            TxtSubsCd2Location.Enabled = False
            ButCD1Browse.Enabled = False
            ButCD2Browse.Enabled = False
            ButSCD1Browse.Enabled = False
            ButSCD2Browse.Enabled = False
        Else
            ' Only the CD 1 path is cleared, since it is the only field the checked branch wrote.
            TxtMovieCd1Location.Text = ""
            CmbDvdDrive.Enabled = False
            TxtMovieCd1Location.Enabled = True
            TxtMovieCd2Location.Enabled = True
            TxtSubsCd1Location.Enabled = True
            TxtSubsCd2Location.Enabled = True
            ButCD1Browse.Enabled = True
            ButCD2Browse.Enabled = True
            ButSCD1Browse.Enabled = True
            ButSCD2Browse.Enabled = True
        End If
    End Sub

    Private Sub CleanUp()
        ChkDvd.Checked = False
        TxtMovieName.Text = ""
        TxtMovieCd1Location.Text = ""
        TxtMovieCd2Location.Text = ""
        TxtSubsCd1Location.Text = ""
        TxtSubsCd2Location.Text = ""
    End Sub

    Private Sub GetAllDvdCdDrive()
        Try
            ' DriveType can be read without media in the drive; any enumeration error is
            ' swallowed, leaving the drives added so far.
            Dim Drives As String() = Directory.GetLogicalDrives
            For Each Drive As String In Drives
                Dim DriveInfo As New DriveInfo(Drive)
                If DriveInfo.DriveType = DriveType.CDRom Then
                    CmbDvdDrive.Items.Add(Drive)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbDvdDrive_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbDvdDrive.SelectedIndexChanged
        ' Same path as in ChkDvd_CheckedChanged, so picking another drive keeps CD 1 in step.
        TxtMovieCd1Location.Text = CmbDvdDrive.Text & "VIDEO_TS"
    End Sub

End Class
