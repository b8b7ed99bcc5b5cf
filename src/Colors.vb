' Applies a user-chosen color scheme to the program's screens. One shared Colors object holds the
' palette: a caller fills in its public fields, then calls the per-screen Load...Colors method for
' each screen it wants restyled. Each method first paints that screen's main panel, either as a
' two-color gradient or as a solid AllBackgrounds fill depending on IsGradient. It then walks the
' panel's child controls and colors each one by its type, and some methods also descend into tab
' pages or group boxes or set named controls one by one. Nothing is cached, so calling a method
' again after changing the fields re-applies the new palette.
#Region "Imports"
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
#End Region

Public Class Colors
    ''' <summary>
    ''' Used only by LoadMainColors, as the background of ToolStrip1 and PictureBox4.
    ''' </summary>
    Public TitleBar As Color
    ''' <summary>
    ''' Solid panel fill when IsGradient is False, and the background of buttons, combo boxes, text
    ''' boxes and similar inputs; on Main's ButSearch it is used as the text color instead.
    ''' </summary>
    Public AllBackgrounds As Color
    ''' <summary>
    ''' Text color for heading labels on Main and TopTen, and for combo boxes.
    ''' </summary>
    Public Titles As Color
    ''' <summary>
    ''' Main text color for buttons, tabs, check boxes, radio buttons, numeric inputs and plot
    ''' boxes; it is also the background of Main's ButSearch.
    ''' </summary>
    Public FilmsGenre As Color
    ''' <summary>
    ''' Text color for Main's and TopTen's detail labels and for the five TxtRec boxes.
    ''' </summary>
    Public Information As Color
    ''' <summary>
    ''' Used for LblParental on Main and TopTen, and also for TopTen's LblFilmName.
    ''' </summary>
    Public ParentalRating As Color
    ''' <summary>
    ''' Used only by Main's LblUsersRating and LblCriticsRating.
    ''' </summary>
    Public CriticsUsers As Color
    ''' <summary>
    ''' Used only by Main's LblBoxOffice.
    ''' </summary>
    Public UsBoxOffice As Color
    ''' <summary>
    ''' Default text color for every label the type loops reach, and for radio buttons on
    ''' SearchMovie.
    ''' </summary>
    Public Captions As Color
    ''' <summary>
    ''' First gradient color, written to a panel's BackColor only when IsGradient is True; in the
    ''' solid branch BackColor2 is not touched and keeps its previous value.
    ''' </summary>
    Public LeftGradient As Color
    Public RightGradiant As Color
    ''' <summary>
    ''' A Boolean field starts as False, so panels get the solid AllBackgrounds fill until a caller
    ''' sets this.
    ''' </summary>
    Public IsGradient As Boolean
    ''' <summary>
    ''' Copied unchanged into the panel's GradientMode in the gradient branch; no range check is
    ''' done here.
    ''' </summary>
    Public GradientMode As Integer

    ''' <summary>
    ''' Holds the single object that Instance hands out; it stays Nothing until the first call to
    ''' Instance.
    ''' </summary>
    Private Shared _instance As Colors

    ''' <summary>
    ''' The constructor is Protected, so outside code cannot create a Colors with New and has to go
    ''' through Instance.
    ''' </summary>
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Creates the object on the first call and returns that same object on every later call, so
    ''' fields set through one reference are read by every Load method. Color fields start as
    ''' Color.Empty until they are assigned.
    ''' </summary>
    Public Shared Function Instance() As Colors

        If _instance Is Nothing Then
            _instance = New Colors
        End If

        Return _instance

    End Function


#Region "Addmovie"

    ''' <summary>
    ''' Colors AddMovie's CustomPanel1 and its direct labels, buttons and combo boxes.
    ''' </summary>
    Public Sub LoadAddMovieColors()

        ' This gradient-or-solid choice is repeated at the top of every Load method, each time
        ' against that screen's own panel.
        If IsGradient = True Then
            AddMovie.CustomPanel1.BackColor = LeftGradient
            AddMovie.CustomPanel1.BackColor2 = RightGradiant
            AddMovie.CustomPanel1.GradientMode = GradientMode
        Else
            AddMovie.CustomPanel1.BackColor = AllBackgrounds
            AddMovie.CustomPanel1.GradientMode = LinearGradientMode.None
        End If

        ' Controls lists only direct children, so anything inside a nested container on this panel
        ' keeps its current colors.
        For Each myControl As Control In AddMovie.CustomPanel1.Controls
            ' The first matching type wins, and control types that match no branch are left as
            ' they are; a LinkLabel counts as a Label here.
            If TypeOf myControl Is Label Then
                ' A transparent background lets the panel's gradient show behind the label text.
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            Else
                If TypeOf myControl Is Button Then
                    myControl.BackColor = AllBackgrounds
                    myControl.ForeColor = FilmsGenre
                Else
                    ' Combo boxes get the same Titles-on-AllBackgrounds pair as Main's CmbGenre.
                    If TypeOf myControl Is ComboBox Then
                        myControl.BackColor = AllBackgrounds
                        myControl.ForeColor = Titles
                    End If
                End If
            End If
        Next
    End Sub
#End Region

#Region "Directories"

    ''' <summary>
    ''' Same rule as LoadAddMovieColors but without the combo-box branch: only direct labels and
    ''' buttons of Directories' CustomPanel1 change.
    ''' </summary>
    Public Sub LoadDirectoriesColors()

        If IsGradient = True Then
            Directories.CustomPanel1.BackColor = LeftGradient
            Directories.CustomPanel1.BackColor2 = RightGradiant
            Directories.CustomPanel1.GradientMode = GradientMode
        Else
            Directories.CustomPanel1.BackColor = AllBackgrounds
            Directories.CustomPanel1.GradientMode = LinearGradientMode.None
        End If

        For Each myControl As Control In Directories.CustomPanel1.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            Else
                If TypeOf myControl Is Button Then
                    myControl.BackColor = AllBackgrounds
                    myControl.ForeColor = FilmsGenre
                End If
            End If
        Next
    End Sub
#End Region

#Region "FindProgress"

    ''' <summary>
    ''' Applies the label and button rule to FindProgress's CustomPanel1.
    ''' </summary>
    Public Sub LoadFindProgressColors()

        If IsGradient = True Then
            FindProgress.CustomPanel1.BackColor = LeftGradient
            FindProgress.CustomPanel1.BackColor2 = RightGradiant
            FindProgress.CustomPanel1.GradientMode = GradientMode
        Else
            FindProgress.CustomPanel1.BackColor = AllBackgrounds
            FindProgress.CustomPanel1.GradientMode = LinearGradientMode.None
        End If

        For Each myControl As Control In FindProgress.CustomPanel1.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            Else
                If TypeOf myControl Is Button Then
                    myControl.BackColor = AllBackgrounds
                    myControl.ForeColor = FilmsGenre
                End If
            End If
        Next
    End Sub
#End Region

#Region "Rename"

    ''' <summary>
    ''' Applies the label and button rule to Rename's CustomPanel1.
    ''' </summary>
    Public Sub LoadRenameColors()

        If IsGradient = True Then
            Rename.CustomPanel1.BackColor = LeftGradient
            Rename.CustomPanel1.BackColor2 = RightGradiant
            Rename.CustomPanel1.GradientMode = GradientMode
        Else
            Rename.CustomPanel1.BackColor = AllBackgrounds
            Rename.CustomPanel1.GradientMode = LinearGradientMode.None
        End If

        For Each myControl As Control In Rename.CustomPanel1.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            Else
                If TypeOf myControl Is Button Then
                    myControl.BackColor = AllBackgrounds
                    myControl.ForeColor = FilmsGenre
                End If
            End If
        Next
    End Sub

#End Region

#Region "Settings"

    ''' <summary>
    ''' Works on Settings' CustomPanel2 rather than CustomPanel1, and descends into the first two
    ''' pages of any TabControl that is a direct child of that panel.
    ''' </summary>
    Public Sub LoadSettingsColors()

        If IsGradient = True Then
            Settings.CustomPanel2.BackColor = LeftGradient
            Settings.CustomPanel2.BackColor2 = RightGradiant
            Settings.CustomPanel2.GradientMode = GradientMode
        Else
            Settings.CustomPanel2.BackColor = AllBackgrounds
            Settings.CustomPanel2.GradientMode = LinearGradientMode.None
        End If

        For Each myControl As Control In Settings.CustomPanel2.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            Else
                If TypeOf myControl Is Button Then
                    myControl.BackColor = AllBackgrounds
                    myControl.ForeColor = FilmsGenre
                Else
                    ' The TabControl itself gets the button colors before its pages are walked.
                    If TypeOf myControl Is TabControl Then
                        CType(myControl, TabControl).BackColor = AllBackgrounds
                        CType(myControl, TabControl).ForeColor = FilmsGenre

                        ' TabPages(0) and TabPages(1) are indexed directly, so every TabControl on
                        ' this panel must have at least two pages or an
                        ' ArgumentOutOfRangeException is raised; pages after the second are never
                        ' visited.
                        CType(myControl, TabControl).TabPages(0).BackColor = AllBackgrounds

                        For Each myTabControl As Control In CType(myControl, TabControl).TabPages(0).Controls
                            If TypeOf myTabControl Is Label Then
                                ' Labels with empty text are skipped and keep whatever colors they
                                ' already had.
                                If Not CType(myTabControl, Label).Text = "" Then
                                    myTabControl.BackColor = Color.Transparent
                                    myTabControl.ForeColor = Captions
                                End If
                            Else
                                If TypeOf myTabControl Is Button Then
                                    myTabControl.BackColor = AllBackgrounds
                                    myTabControl.ForeColor = FilmsGenre
                                Else
                                    ' On the first page check boxes get an AllBackgrounds
                                    ' background, whereas on the second page they become
                                    ' transparent.
                                    If TypeOf myTabControl Is CheckBox Then
                                        myTabControl.BackColor = AllBackgrounds
                                        myTabControl.ForeColor = FilmsGenre
                                    Else
                                        If TypeOf myTabControl Is RadioButton Then
                                            myTabControl.BackColor = AllBackgrounds
                                            myTabControl.ForeColor = FilmsGenre
                                        Else
                                            If TypeOf myTabControl Is NumericUpDown Then
                                                myTabControl.BackColor = AllBackgrounds
                                                myTabControl.ForeColor = FilmsGenre
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next

                        ' The second page adds one level of nesting: panels on it are entered and
                        ' their children are colored too.
                        CType(myControl, TabControl).TabPages(1).BackColor = AllBackgrounds

                        For Each myTabControl As Control In CType(myControl, TabControl).TabPages(1).Controls
                            If TypeOf myTabControl Is Label Then
                                If Not CType(myTabControl, Label).Text = "" Then
                                    myTabControl.BackColor = Color.Transparent
                                    myTabControl.ForeColor = Captions
                                End If
                            Else
                                ' The Panel test comes before the Button and CheckBox tests, so a
                                ' panel's own children are handled by the inner loop, and the
                                ' panel itself is never given button colors.
                                If TypeOf myTabControl Is Panel Then
                                    ' Only a CustomPanel is made transparent; a plain Panel keeps
                                    ' its background even though its children are still recolored.
                                    If TypeOf myTabControl Is CustomPanel Then
                                        CType(myTabControl, CustomPanel).BackColor = Color.Transparent
                                    End If

                                    ' Inside a panel only buttons, check boxes and non-empty
                                    ' labels change; radio buttons and numeric inputs in a panel
                                    ' stay as they are, unlike those placed directly on the page.
                                    For Each mSubControl As Control In CType(myTabControl, Panel).Controls
                                        If TypeOf mSubControl Is Button Then
                                            mSubControl.BackColor = AllBackgrounds
                                            mSubControl.ForeColor = FilmsGenre
                                        Else
                                            If TypeOf mSubControl Is CheckBox Then
                                                mSubControl.BackColor = Color.Transparent
                                                mSubControl.ForeColor = FilmsGenre
                                            Else
                                                If TypeOf mSubControl Is Label Then
                                                    If Not CType(mSubControl, Label).Text = "" Then
                                                        mSubControl.BackColor = Color.Transparent
                                                        mSubControl.ForeColor = Captions
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                Else
                                    If TypeOf myTabControl Is Button Then
                                        myTabControl.BackColor = AllBackgrounds
                                        myTabControl.ForeColor = FilmsGenre
                                    Else
                                        ' Check boxes directly on the second page are transparent,
                                        ' matching those inside its panels.
                                        If TypeOf myTabControl Is CheckBox Then
                                            myTabControl.BackColor = Color.Transparent
                                            myTabControl.ForeColor = FilmsGenre
                                        Else
                                            If TypeOf myTabControl Is RadioButton Then
                                                myTabControl.BackColor = AllBackgrounds
                                                myTabControl.ForeColor = FilmsGenre
                                            Else
                                                If TypeOf myTabControl Is NumericUpDown Then
                                                    myTabControl.BackColor = AllBackgrounds
                                                    myTabControl.ForeColor = FilmsGenre
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            End If
        Next

    End Sub

#End Region

#Region "TopTen"

    ''' <summary>
    ''' Colors TopTen's panel, turns every direct label transparent with Captions text, then gives
    ''' named controls their own colors.
    ''' </summary>
    Public Sub LoadTopTenColors()

        If IsGradient = True Then
            TopTen.CustomPanel1.BackColor = LeftGradient
            TopTen.CustomPanel1.BackColor2 = RightGradiant
            TopTen.CustomPanel1.GradientMode = GradientMode
        Else
            TopTen.CustomPanel1.BackColor = AllBackgrounds
            TopTen.CustomPanel1.GradientMode = LinearGradientMode.None
        End If

        ' Only labels are handled in this loop; buttons and other controls on TopTen's panel keep
        ' their colors.
        For Each myControl As Control In TopTen.CustomPanel1.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            End If
        Next

        ' These assignments must stay after the loop: placed before it, the loop would reset any
        ' of these labels that are direct children back to Captions. The labels keep the
        ' transparent background the loop gave them.
        TopTen.Label1.ForeColor = Titles
        TopTen.Label3.ForeColor = Titles
        TopTen.Label4.ForeColor = Titles
        TopTen.Label5.ForeColor = Titles
        TopTen.Label6.ForeColor = Titles
        TopTen.LblGenreTitle.ForeColor = Titles
        TopTen.LblHeader.ForeColor = FilmsGenre
        TopTen.Label10.ForeColor = FilmsGenre
        ' The film name shares ParentalRating with LblParental rather than using Titles.
        TopTen.LblFilmName.ForeColor = ParentalRating
        TopTen.LblParental.ForeColor = ParentalRating
        TopTen.LblRating.ForeColor = Information
        TopTen.LblGenre.ForeColor = Information
        TopTen.LblTime.ForeColor = Information
        TopTen.LblCast.ForeColor = Information
        TopTen.LblDirector.ForeColor = Information
        ' The plot box gets an explicit background because, unlike labels, it is not made
        ' transparent.
        TopTen.TxtPlot.BackColor = AllBackgrounds
        TopTen.TxtPlot.ForeColor = FilmsGenre

    End Sub
#End Region

#Region "MainScreen"

    ''' <summary>
    ''' Colors the main screen. Unlike the other methods it sets most text colors by control name,
    ''' then repaints MainPanel.
    ''' </summary>
    Public Sub LoadMainColors()

        If IsGradient = True Then
            ' The gradient goes on MainPanel, but the loop below walks Main's own Controls, not
            ' MainPanel's.
            Main.MainPanel.BackColor = LeftGradient
            Main.MainPanel.BackColor2 = RightGradiant
            Main.MainPanel.GradientMode = GradientMode
        Else
            Main.MainPanel.BackColor = AllBackgrounds
            Main.MainPanel.GradientMode = LinearGradientMode.None
        End If

        ' Labels and panels that are direct children of Main only get a transparent background
        ' here; their text colors come from the named assignments below.
        For Each myControl As Control In Main.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
            Else
                If TypeOf myControl Is Panel Then
                    myControl.BackColor = Color.Transparent
                End If
            End If
        Next

        ' ButSearch uses the pair the other way round, AllBackgrounds text on a FilmsGenre fill,
        ' so it reads as the opposite of the other buttons.
        Main.ButSearch.ForeColor = AllBackgrounds
        Main.ButSearch.BackColor = FilmsGenre

        ' The only place TitleBar is used.
        Main.ToolStrip1.BackColor = TitleBar
        Main.PictureBox4.BackColor = TitleBar

        Main.LblGenre.ForeColor = Information
        Main.LblTime.ForeColor = Information
        Main.LblCast.ForeColor = Information
        Main.LblDirector.ForeColor = Information
        Main.LblTotal.ForeColor = Information
        Main.LblUsrCom.ForeColor = Information
        Main.LblRating.ForeColor = Information
        Main.LblParental.ForeColor = ParentalRating
        ' All five TxtRec boxes get the same AllBackgrounds and Information pair.
        Main.TxtRec1.BackColor = AllBackgrounds
        Main.TxtRec1.ForeColor = Information
        Main.TxtRec2.BackColor = AllBackgrounds
        Main.TxtRec2.ForeColor = Information
        Main.TxtRec3.BackColor = AllBackgrounds
        Main.TxtRec3.ForeColor = Information
        Main.TxtRec4.BackColor = AllBackgrounds
        Main.TxtRec4.ForeColor = Information
        Main.TxtRec5.BackColor = AllBackgrounds
        Main.TxtRec5.ForeColor = Information
        Main.TxtPlot.BackColor = AllBackgrounds
        Main.TxtPlot.ForeColor = FilmsGenre
        Main.LblUsersRating.ForeColor = CriticsUsers
        Main.LblCriticsRating.ForeColor = CriticsUsers
        Main.LblBoxOffice.ForeColor = UsBoxOffice
        Main.CmbGenre.BackColor = AllBackgrounds
        Main.CmbGenre.ForeColor = Titles
        Main.FilmView.BackColor = AllBackgrounds
        Main.FilmView.ForeColor = FilmsGenre

        ' Heading labels all use Titles, after the loop above has already made the direct-child
        ' ones transparent.
        Main.Label1.ForeColor = Titles
        Main.Label2.ForeColor = Titles
        Main.Label3.ForeColor = Titles
        Main.Label4.ForeColor = Titles
        Main.Label5.ForeColor = Titles
        Main.Label6.ForeColor = Titles
        Main.LblCritics.ForeColor = Titles
        Main.LblUsers.ForeColor = Titles
        Main.LblGenreTitle.ForeColor = Titles
        Main.LblUserComments.ForeColor = Titles
        Main.LblCountry.ForeColor = Titles

        ' Refresh invalidates MainPanel and repaints it at once, so the new gradient or fill shows
        ' straight away. No other Load method calls Refresh.
        Main.MainPanel.Refresh()

    End Sub
#End Region

    ''' <summary>
    ''' Applies the label and button rule to Top10Progress's CustomPanel1.
    ''' </summary>
    Public Sub LoadTop10ProgressColors()

        If IsGradient = True Then
            Top10Progress.CustomPanel1.BackColor = LeftGradient
            Top10Progress.CustomPanel1.BackColor2 = RightGradiant
            Top10Progress.CustomPanel1.GradientMode = GradientMode
        Else
            Top10Progress.CustomPanel1.BackColor = AllBackgrounds
            Top10Progress.CustomPanel1.GradientMode = LinearGradientMode.None
        End If

        For Each myControl As Control In Top10Progress.CustomPanel1.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            Else
                If TypeOf myControl Is Button Then
                    myControl.BackColor = AllBackgrounds
                    myControl.ForeColor = FilmsGenre
                End If
            End If
        Next
    End Sub


#Region "Report"

    ''' <summary>
    ''' Applies the label and button rule to Report's CustomPanel1.
    ''' </summary>
    Public Sub LoadReportColors()

        If IsGradient = True Then
            Report.CustomPanel1.BackColor = LeftGradient
            Report.CustomPanel1.BackColor2 = RightGradiant
            Report.CustomPanel1.GradientMode = GradientMode
        Else
            Report.CustomPanel1.BackColor = AllBackgrounds
            Report.CustomPanel1.GradientMode = LinearGradientMode.None
        End If

        For Each myControl As Control In Report.CustomPanel1.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            Else
                If TypeOf myControl Is Button Then
                    myControl.BackColor = AllBackgrounds
                    myControl.ForeColor = FilmsGenre
                End If
            End If
        Next
    End Sub

#End Region

#Region "Search"

    ''' <summary>
    ''' Colors SearchMovie's panel and its labels, buttons and radio buttons, going up to two levels
    ''' deep into group boxes. Radio buttons here are transparent with Captions text, unlike the
    ''' AllBackgrounds and FilmsGenre pair they get in Settings.
    ''' </summary>
    Public Sub LoadSearchColors()

        If IsGradient = True Then
            SearchMovie.CustomPanel1.BackColor = LeftGradient
            SearchMovie.CustomPanel1.BackColor2 = RightGradiant
            SearchMovie.CustomPanel1.GradientMode = GradientMode
        Else
            SearchMovie.CustomPanel1.BackColor = AllBackgrounds
            SearchMovie.CustomPanel1.GradientMode = LinearGradientMode.None
        End If

        For Each myControl As Control In SearchMovie.CustomPanel1.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            Else
                If TypeOf myControl Is Button Then
                    myControl.BackColor = AllBackgrounds
                    myControl.ForeColor = FilmsGenre
                Else
                    If TypeOf myControl Is RadioButton Then
                        myControl.BackColor = Color.Transparent
                        myControl.ForeColor = Captions
                    Else
                        ' The group box itself is not recolored; only its children are, by the
                        ' same three-type rule.
                        If TypeOf myControl Is GroupBox Then
                            For Each myGroupControl As Control In CType(myControl, GroupBox).Controls
                                If TypeOf myGroupControl Is Label Then
                                    myGroupControl.BackColor = Color.Transparent
                                    myGroupControl.ForeColor = Captions
                                Else
                                    If TypeOf myGroupControl Is Button Then
                                        myGroupControl.BackColor = AllBackgrounds
                                        myGroupControl.ForeColor = FilmsGenre
                                    Else
                                        If TypeOf myGroupControl Is RadioButton Then
                                            myGroupControl.BackColor = Color.Transparent
                                            myGroupControl.ForeColor = Captions
                                        Else
                                            ' A group box inside a group box is walked one more
                                            ' level; group boxes nested any deeper are left as
                                            ' they are.
                                            If TypeOf myGroupControl Is GroupBox Then
                                                For Each mySubGroup As Control In CType(myGroupControl, GroupBox).Controls
                                                    If TypeOf mySubGroup Is Label Then
                                                        mySubGroup.BackColor = Color.Transparent
                                                        mySubGroup.ForeColor = Captions
                                                    Else
                                                        If TypeOf mySubGroup Is Button Then
                                                            mySubGroup.BackColor = AllBackgrounds
                                                            mySubGroup.ForeColor = FilmsGenre
                                                        Else
                                                            If TypeOf mySubGroup Is RadioButton Then
                                                                mySubGroup.BackColor = Color.Transparent
                                                                mySubGroup.ForeColor = Captions
                                                            End If
                                                        End If
                                                    End If
                                                Next
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            End If
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Same label and button rule on EditMovieInfo's CustomPanel1, plus text boxes, which get
    ''' AllBackgrounds with FilmsGenre text.
    ''' </summary>
    Public Sub LoadEditColors()

        If IsGradient = True Then
            EditMovieInfo.CustomPanel1.BackColor = LeftGradient
            EditMovieInfo.CustomPanel1.BackColor2 = RightGradiant
            EditMovieInfo.CustomPanel1.GradientMode = GradientMode
        Else
            EditMovieInfo.CustomPanel1.BackColor = AllBackgrounds
            EditMovieInfo.CustomPanel1.GradientMode = LinearGradientMode.None
        End If

        For Each myControl As Control In EditMovieInfo.CustomPanel1.Controls
            If TypeOf myControl Is Label Then
                myControl.BackColor = Color.Transparent
                myControl.ForeColor = Captions
            Else
                If TypeOf myControl Is Button Then
                    myControl.BackColor = AllBackgrounds
                    myControl.ForeColor = FilmsGenre
                Else
                    If TypeOf myControl Is TextBox Then
                        myControl.BackColor = AllBackgrounds
                        myControl.ForeColor = FilmsGenre
                    End If
                End If
            End If
        Next
    End Sub

End Class
