' Shows and edits the application's settings: rating limits, search and plot options, folders,
' words to cut, eleven label colors and a gradient choice. All of them are kept in Settings.txt
' beside the executable, one value per line. LoadSettings reads that file into My.Settings, the
' form's controls and the Colors object C. ButSave_Click writes the controls back in the same line
' order and then reloads the file. Color buttons change only the sample labels, so C picks up new
' colors only when the file is reloaded after a save.
Imports System.IO
Public Class Settings
    Friend MDirectories As String
    ''' <summary>
    ''' LoadSettings and ButDefaults_Click write the colors and gradient values into this Colors
    ''' object through LoadColor.
    ''' </summary>
    Dim C As Colors = C.Instance
    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
        ' This local C is separate from the field C. LoadSettingsColors is called on it only after
        ' LoadSettings has filled the field.
        Dim C As Colors = C.Instance
        C.LoadSettingsColors()
        ' CheckedChanged fires only when the value changes. If LoadSettings leaves the box
        ' unchecked without changing it, the handler never runs, so the gradient controls are
        ' disabled here instead.
        If ChkGradient.Checked = False Then
            ButLeft.Enabled = False
            ButRight.Enabled = False
            LblLeftGradient.Enabled = False
            LblRightGradient.Enabled = False
            PanGrad.Enabled = False
            CmbGradient.Enabled = False
        End If

    End Sub
    Private Sub ButBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBrowse.Click
        Directories.ShowDialog()
    End Sub
    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click

        ' Builds the file one value per line, in the index order LoadSettings reads: 0 top rating,
        ' 1 low rating, 2 find all, 3 full plot, 4 movies folder, 5 player folder, 6 words, 7 to
        ' 17 colors as "R,G,B", 18 gradient flag, 19 gradient index. For example, a title bar
        ' color of (255,128,0) becomes "255,128,0". The TRUE and FALSE strings are the ones CBool
        ' parses on load.
        Dim Str As String = TopRatingNum.Value.ToString & vbNewLine
        Dim Lowrated As Decimal = LowRatingNum.Value
        Str = Str & Lowrated.ToString & vbNewLine _
        & IIf(ChkFindAll.Checked = True, "TRUE", "FALSE") _
        & vbNewLine & IIf(RadFullPlot.Checked = True, "TRUE", "FALSE") & vbNewLine & MDirectories _
        & vbNewLine & TxtMv2.Text & vbNewLine & TxtWords.Text & vbNewLine & LblTitleBar.BackColor.R.ToString & "," _
        & LblTitleBar.BackColor.G.ToString & "," & LblTitleBar.BackColor.B.ToString & vbNewLine _
        & LblAllBackgrounds.BackColor.R.ToString & "," & LblAllBackgrounds.BackColor.G.ToString _
        & "," & LblAllBackgrounds.BackColor.B.ToString & vbNewLine & LblTitles.BackColor.R.ToString _
        & "," & LblTitles.BackColor.G.ToString & "," & LblTitles.BackColor.B.ToString _
        & vbNewLine & LblFilmsGenre.BackColor.R.ToString & "," & LblFilmsGenre.BackColor.G.ToString _
        & "," & LblFilmsGenre.BackColor.B.ToString & vbNewLine & LblInformation.BackColor.R.ToString _
        & "," & LblInformation.BackColor.G.ToString & "," & LblInformation.BackColor.B.ToString _
        & vbNewLine & LblParentalRating.BackColor.R.ToString & "," & LblParentalRating.BackColor.G.ToString _
        & "," & LblParentalRating.BackColor.B.ToString & vbNewLine & LblCriticsUsers.BackColor.R.ToString _
        & "," & LblCriticsUsers.BackColor.G.ToString & "," & LblCriticsUsers.BackColor.B.ToString _
        & vbNewLine & LblUsBoxOffice.BackColor.R.ToString & "," & LblUsBoxOffice.BackColor.G.ToString _
        & "," & LblUsBoxOffice.BackColor.B.ToString & vbNewLine & LblCaptions.BackColor.R.ToString _
        & "," & LblCaptions.BackColor.G.ToString & "," & LblCaptions.BackColor.B.ToString & vbNewLine _
        & LblLeftGradient.BackColor.R.ToString & "," & LblLeftGradient.BackColor.G.ToString & "," & LblLeftGradient.BackColor.B.ToString _
        & vbNewLine & LblRightGradient.BackColor.R.ToString & "," & LblRightGradient.BackColor.G.ToString & "," _
        & LblRightGradient.BackColor.B.ToString & vbNewLine & IIf(ChkGradient.Checked = True, "TRUE", "FALSE") _
         & vbNewLine & CmbGradient.SelectedIndex.ToString
        ' The file is replaced whole. LoadSettings then reads it back, so My.Settings and C hold
        ' the saved values before Main's handler runs.
        File.Delete(Application.StartupPath & "\Settings.txt")
        File.WriteAllText(Application.StartupPath & "\Settings.txt", Str)

        LoadSettings()

        ' Calls Main's TSViewAll_Click handler directly, with Nothing as sender and args, after
        ' the new values are loaded.
        Main.TSViewAll_Click(Nothing, Nothing)
        Close()
    End Sub
    Sub LoadSettings()
        ' If the file is missing or has fewer than 20 lines, ReadAllLines or the indexing throws.
        ' Only the color block below catches errors.
        Dim lines() As String = System.IO.File.ReadAllLines(Application.StartupPath & "\Settings.txt")
        ' The NumericUpDown throws if the value is outside its Minimum to Maximum range. CInt
        ' rounds a fraction to the nearest even number, so "6.5" gives 6.
        My.Settings.TopRated = lines(0) : TopRatingNum.Value = CInt(lines(0))
        My.Settings.LowRated = lines(1) : LowRatingNum.Value = CInt(lines(1))
        My.Settings.FindAll = lines(2) : ChkFindAll.Checked = CBool(lines(2))
        My.Settings.FullPlot = lines(3)
        ' In a single-line If, the statements after Then run on True and those after Else run on
        ' False, so both radio buttons are always set.
        If CBool(lines(3)) = True Then RadFullPlot.Checked = True : RadPlotSum.Checked = False Else RadFullPlot.Checked = False : RadPlotSum.Checked = True
        My.Settings.MoviesDir = lines(4) : MDirectories = lines(4)
        My.Settings.Mv2PlayerDir = lines(5) : TxtMv2.Text = lines(5)
        My.Settings.WordsToCut = lines(6) : TxtWords.Text = lines(6)
        Try
            LoadColor(C.TitleBar, LblTitleBar, lines(7))
            LoadColor(C.AllBackgrounds, LblAllBackgrounds, lines(8))
            LoadColor(C.Titles, LblTitles, lines(9))
            LoadColor(C.FilmsGenre, LblFilmsGenre, lines(10))
            LoadColor(C.Information, LblInformation, lines(11))
            LoadColor(C.ParentalRating, LblParentalRating, lines(12))
            LoadColor(C.CriticsUsers, LblCriticsUsers, lines(13))
            LoadColor(C.UsBoxOffice, LblUsBoxOffice, lines(14))
            LoadColor(C.Captions, LblCaptions, lines(15))
            LoadColor(C.LeftGradient, LblLeftGradient, lines(16))
            LoadColor(C.RightGradiant, LblRightGradient, lines(17))
        Catch ex As Exception
        End Try

        My.Settings.IsGradient = lines(18) : ChkGradient.Checked = CBool(lines(18))
        C.IsGradient = CBool(lines(18))
        My.Settings.GradientMode = lines(19) : CmbGradient.SelectedIndex = CInt(lines(19))
        C.GradientMode = CInt(lines(19))
    End Sub
    ''' <summary>
    ''' Parses "R,G,B" into an opaque color, sets it on the label and copies it into the ByRef
    ''' target, which is a member of C. For example, "12,34,56" gives Color.FromArgb(12,34,56) with
    ''' alpha 255. Fewer than three parts, or a part outside 0 to 255, throws; callers catch this.
    ''' </summary>
    Private Sub LoadColor(ByRef ColorInst As Color, ByRef lbl As Label, ByVal ColorRGB As String)
        Dim str As String = ColorRGB
        Dim strArr() As String
        Dim colorChar() As Char = {","}

        strArr = str.Split(colorChar)

        lbl.BackColor = Color.FromArgb(CInt(strArr(0)), CInt(strArr(1)), CInt(strArr(2)))
        ColorInst = lbl.BackColor
    End Sub
    Private Sub ButBrowseMv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBrowseMv2.Click
        ' On Cancel, TxtMv2 keeps its text.
        If Directory.Exists(My.Settings.Mv2PlayerDir) Then FBD.SelectedPath = My.Settings.Mv2PlayerDir
        If FBD.ShowDialog() = DialogResult.OK Then TxtMv2.Text = FBD.SelectedPath
    End Sub
    ''' <summary>
    ''' Resets colors from the default values kept in My.Settings and turns the gradient off.
    ''' Nothing is written to Settings.txt until Save.
    ''' </summary>
    Private Sub ButDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDefaults.Click
        Try
            LoadColor(C.TitleBar, LblTitleBar, My.Settings.TitleBar)
            LoadColor(C.AllBackgrounds, LblAllBackgrounds, My.Settings.AllBackGrounds)
            LoadColor(C.Titles, LblTitles, My.Settings.Titles)
            LoadColor(C.FilmsGenre, LblFilmsGenre, My.Settings.FilmsGenre)
            LoadColor(C.Information, LblInformation, My.Settings.Information)
            LoadColor(C.ParentalRating, LblParentalRating, My.Settings.ParentalRating)
            LoadColor(C.CriticsUsers, LblCriticsUsers, My.Settings.CriticsUsers)
            LoadColor(C.UsBoxOffice, LblUsBoxOffice, My.Settings.UsBoxOffice)
            LoadColor(C.Captions, LblCaptions, My.Settings.Captions)
            LoadColor(C.LeftGradient, LblLeftGradient, My.Settings.LeftGradient)
            LoadColor(C.RightGradiant, LblRightGradient, My.Settings.RightGradient)
            ' Unchecking the box fires CheckedChanged, which disables the gradient controls.
            ChkGradient.Checked = False
            CmbGradient.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Only the control's BackColor changes here. C gets the new color only after Save reloads the
    ''' file.
    ''' </summary>
    Private Sub SelectColor(ByRef ctrl As Control)

        Dim backCol As Color = ctrl.BackColor
        Dim cp As New ColorPicker.cp
        cp.StartPosition = FormStartPosition.CenterScreen
        cp.HeaderText = ""
        cp.DialogLabel = "Select Color"
        cp.RGB = ctrl.BackColor
        cp.ShowDialog()
        ' Any result other than OK puts back the color the control had before the dialog opened.
        If cp.DialogResult = Windows.Forms.DialogResult.OK Then
            ctrl.BackColor = cp.RGB
        Else
            ctrl.BackColor = backCol
        End If

    End Sub
    Private Sub ButAllBackgrounds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAllBackgrounds.Click
        SelectColor(LblAllBackgrounds)
    End Sub

    Private Sub ButTitles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTitles.Click
        SelectColor(LblTitles)
    End Sub
    Private Sub ButFilmsGenre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFilmsGenre.Click
        SelectColor(LblFilmsGenre)
    End Sub
    Private Sub ButInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButInformation.Click
        SelectColor(LblInformation)
    End Sub
    Private Sub ButParentalRating_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButParentalRating.Click
        SelectColor(LblParentalRating)

    End Sub
    Private Sub ButCriticsUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCriticsUsers.Click
        SelectColor(LblCriticsUsers)
    End Sub
    Private Sub ButUsBoxOffice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUsBoxOffice.Click
        SelectColor(LblUsBoxOffice)
    End Sub
    Private Sub ButCaptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCaptions.Click
        SelectColor(LblCaptions)
    End Sub

    ''' <summary>
    ''' The mode is chosen by the combo's text. Texts other than the four cases leave PanGrad's
    ''' current mode unchanged.
    ''' </summary>
    Private Sub CmbGradient_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbGradient.SelectedIndexChanged
        PanGrad.BackColor = LblLeftGradient.BackColor
        PanGrad.BackColor2 = LblRightGradient.BackColor
        Select Case CmbGradient.Text
            Case "Horizontal"
                PanGrad.GradientMode = Drawing2D.LinearGradientMode.Horizontal
            Case "Vertical"
                PanGrad.GradientMode = Drawing2D.LinearGradientMode.Vertical
            Case "ForwardDiagonal"
                PanGrad.GradientMode = Drawing2D.LinearGradientMode.ForwardDiagonal
            Case "BackwardDiagonal"
                PanGrad.GradientMode = Drawing2D.LinearGradientMode.BackwardDiagonal
        End Select
        ' Invalidate repaints the form later. PanGrad.Refresh repaints the preview panel at once.
        Invalidate()
        PanGrad.Refresh()
    End Sub

    Private Sub ChkGradient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGradient.CheckedChanged

        If ChkGradient.Checked = False Then
            ButLeft.Enabled = False
            ButRight.Enabled = False
            LblLeftGradient.Enabled = False
            LblRightGradient.Enabled = False
            PanGrad.Enabled = False
            CmbGradient.Enabled = False
        Else
            ButLeft.Enabled = True
            ButRight.Enabled = True
            LblLeftGradient.Enabled = True
            LblRightGradient.Enabled = True
            PanGrad.Enabled = True
            CmbGradient.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the preview start color in step whenever SelectColor or LoadColor sets the left label.
    ''' </summary>
    Private Sub LblLeftGradient_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblLeftGradient.BackColorChanged
        PanGrad.BackColor = LblLeftGradient.BackColor
        PanGrad.Refresh()
    End Sub
    ''' <summary>
    ''' Keeps the preview end color in step with the right label.
    ''' </summary>
    Private Sub LblRightGradient_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblRightGradient.BackColorChanged
        PanGrad.BackColor2 = LblRightGradient.BackColor
        PanGrad.Refresh()
    End Sub

    Private Sub ButLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLeft.Click
        SelectColor(LblLeftGradient)
        PanGrad.Refresh()
    End Sub

    Private Sub ButRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRight.Click
        SelectColor(LblRightGradient)
        PanGrad.Refresh()
    End Sub

    Private Sub ButTitleBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTitleBar.Click
        SelectColor(LblTitleBar)
    End Sub

End Class
