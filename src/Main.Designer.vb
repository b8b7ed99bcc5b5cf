<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MyFilmsData1 = New MyFilms.MyFilmsData
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSViewAll = New System.Windows.Forms.ToolStripButton
        Me.TSFindInfo = New System.Windows.Forms.ToolStripButton
        Me.TSFindAll = New System.Windows.Forms.ToolStripButton
        Me.TSPlay = New System.Windows.Forms.ToolStripButton
        Me.TSTrailer = New System.Windows.Forms.ToolStripButton
        Me.TSAddMovie = New System.Windows.Forms.ToolStripButton
        Me.TSRename = New System.Windows.Forms.ToolStripButton
        Me.TSEdit = New System.Windows.Forms.ToolStripButton
        Me.TSRemove = New System.Windows.Forms.ToolStripButton
        Me.TSAddFavourite = New System.Windows.Forms.ToolStripButton
        Me.TSFavourits = New System.Windows.Forms.ToolStripButton
        Me.TSClearFavourits = New System.Windows.Forms.ToolStripButton
        Me.TSViewed = New System.Windows.Forms.ToolStripButton
        Me.TSTopRated = New System.Windows.Forms.ToolStripButton
        Me.TSLowRated = New System.Windows.Forms.ToolStripButton
        Me.TSTopTen = New System.Windows.Forms.ToolStripButton
        Me.TSReport = New System.Windows.Forms.ToolStripButton
        Me.TSSettings = New System.Windows.Forms.ToolStripButton
        Me.TSUpdates = New System.Windows.Forms.ToolStripButton
        Me.TSAbout = New System.Windows.Forms.ToolStripButton
        Me.MainPanel = New MyFilms.CustomPanel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.CmbGenre = New System.Windows.Forms.ComboBox
        Me.ButSearch = New System.Windows.Forms.Button
        Me.FilmView = New System.Windows.Forms.TreeView
        Me.LblTotal = New System.Windows.Forms.Label
        Me.PicFilm = New System.Windows.Forms.PictureBox
        Me.PicStar1 = New System.Windows.Forms.PictureBox
        Me.PicStar2 = New System.Windows.Forms.PictureBox
        Me.PicStar3 = New System.Windows.Forms.PictureBox
        Me.PicStar4 = New System.Windows.Forms.PictureBox
        Me.PicStar5 = New System.Windows.Forms.PictureBox
        Me.PicStar6 = New System.Windows.Forms.PictureBox
        Me.PicStar7 = New System.Windows.Forms.PictureBox
        Me.PicStar8 = New System.Windows.Forms.PictureBox
        Me.PicStar9 = New System.Windows.Forms.PictureBox
        Me.PicStar10 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.LblRating = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblDirector = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblTime = New System.Windows.Forms.Label
        Me.LblGenreTitle = New System.Windows.Forms.Label
        Me.LblGenre = New System.Windows.Forms.Label
        Me.LblCountry = New System.Windows.Forms.Label
        Me.PicCountry = New System.Windows.Forms.PictureBox
        Me.LblCritics = New System.Windows.Forms.Label
        Me.LblCriticsRating = New System.Windows.Forms.Label
        Me.LblUsers = New System.Windows.Forms.Label
        Me.LblUsersRating = New System.Windows.Forms.Label
        Me.LblBoxOffice = New System.Windows.Forms.Label
        Me.LblParental = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtPlot = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LblCast = New System.Windows.Forms.Label
        Me.LblUserComments = New System.Windows.Forms.Label
        Me.LblUsrCom = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.PicRec1 = New System.Windows.Forms.PictureBox
        Me.TxtRec1 = New System.Windows.Forms.TextBox
        Me.PicRec2 = New System.Windows.Forms.PictureBox
        Me.TxtRec2 = New System.Windows.Forms.TextBox
        Me.PicRec3 = New System.Windows.Forms.PictureBox
        Me.TxtRec3 = New System.Windows.Forms.TextBox
        Me.PicRec4 = New System.Windows.Forms.PictureBox
        Me.TxtRec4 = New System.Windows.Forms.TextBox
        Me.PicRec5 = New System.Windows.Forms.PictureBox
        Me.TxtRec5 = New System.Windows.Forms.TextBox
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        CType(Me.MyFilmsData1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFilm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCountry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRec1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRec2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRec3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRec4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRec5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MyFilmsData1
        '
        Me.MyFilmsData1.DataSetName = "MyFilmsData"
        Me.MyFilmsData1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.MainPanel)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1040, 676)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1040, 701)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSViewAll, Me.TSFindInfo, Me.TSFindAll, Me.TSPlay, Me.TSTrailer, Me.TSAddMovie, Me.TSRename, Me.TSEdit, Me.TSRemove, Me.TSAddFavourite, Me.TSFavourits, Me.TSClearFavourits, Me.TSViewed, Me.TSTopRated, Me.TSLowRated, Me.TSTopTen, Me.TSReport, Me.TSSettings, Me.TSUpdates, Me.TSAbout})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1040, 25)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 0
        '
        'TSViewAll
        '
        Me.TSViewAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSViewAll.ForeColor = System.Drawing.Color.White
        Me.TSViewAll.Name = "TSViewAll"
        Me.TSViewAll.Text = "View All"
        '
        'TSFindInfo
        '
        Me.TSFindInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSFindInfo.ForeColor = System.Drawing.Color.White
        Me.TSFindInfo.Name = "TSFindInfo"
        Me.TSFindInfo.Text = "Find Info"
        '
        'TSFindAll
        '
        Me.TSFindAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSFindAll.ForeColor = System.Drawing.Color.White
        Me.TSFindAll.Name = "TSFindAll"
        Me.TSFindAll.Text = "Find All"
        '
        'TSPlay
        '
        Me.TSPlay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSPlay.ForeColor = System.Drawing.Color.White
        Me.TSPlay.Name = "TSPlay"
        Me.TSPlay.Text = "Play"
        '
        'TSTrailer
        '
        Me.TSTrailer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSTrailer.ForeColor = System.Drawing.Color.White
        Me.TSTrailer.Name = "TSTrailer"
        Me.TSTrailer.Text = "Trailer"
        '
        'TSAddMovie
        '
        Me.TSAddMovie.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSAddMovie.ForeColor = System.Drawing.Color.White
        Me.TSAddMovie.Name = "TSAddMovie"
        Me.TSAddMovie.Text = "Add Movie"
        '
        'TSRename
        '
        Me.TSRename.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSRename.ForeColor = System.Drawing.Color.White
        Me.TSRename.Name = "TSRename"
        Me.TSRename.Text = "Rename"
        '
        'TSEdit
        '
        Me.TSEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSEdit.ForeColor = System.Drawing.Color.White
        Me.TSEdit.Name = "TSEdit"
        Me.TSEdit.Text = "Edit"
        '
        'TSRemove
        '
        Me.TSRemove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSRemove.ForeColor = System.Drawing.Color.White
        Me.TSRemove.Name = "TSRemove"
        Me.TSRemove.Text = "Remove"
        '
        'TSAddFavourite
        '
        Me.TSAddFavourite.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSAddFavourite.ForeColor = System.Drawing.Color.White
        Me.TSAddFavourite.Name = "TSAddFavourite"
        Me.TSAddFavourite.Text = "Add To Favourites"
        '
        'TSFavourits
        '
        Me.TSFavourits.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSFavourits.ForeColor = System.Drawing.Color.White
        Me.TSFavourits.Name = "TSFavourits"
        Me.TSFavourits.Text = "Favourites"
        '
        'TSClearFavourits
        '
        Me.TSClearFavourits.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSClearFavourits.ForeColor = System.Drawing.Color.White
        Me.TSClearFavourits.Name = "TSClearFavourits"
        Me.TSClearFavourits.Text = "Clear Favourites"
        '
        'TSViewed
        '
        Me.TSViewed.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSViewed.ForeColor = System.Drawing.Color.White
        Me.TSViewed.Name = "TSViewed"
        Me.TSViewed.Text = "Viewed"
        '
        'TSTopRated
        '
        Me.TSTopRated.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSTopRated.ForeColor = System.Drawing.Color.White
        Me.TSTopRated.Name = "TSTopRated"
        Me.TSTopRated.Text = "Top Rated"
        '
        'TSLowRated
        '
        Me.TSLowRated.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSLowRated.ForeColor = System.Drawing.Color.White
        Me.TSLowRated.Name = "TSLowRated"
        Me.TSLowRated.Text = "Low Rated"
        '
        'TSTopTen
        '
        Me.TSTopTen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSTopTen.ForeColor = System.Drawing.Color.White
        Me.TSTopTen.Name = "TSTopTen"
        Me.TSTopTen.Text = "Top Ten"
        '
        'TSReport
        '
        Me.TSReport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSReport.ForeColor = System.Drawing.Color.White
        Me.TSReport.Name = "TSReport"
        Me.TSReport.Text = "Report"
        '
        'TSSettings
        '
        Me.TSSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSSettings.ForeColor = System.Drawing.Color.White
        Me.TSSettings.Name = "TSSettings"
        Me.TSSettings.Text = "Settings"
        '
        'TSUpdates
        '
        Me.TSUpdates.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSUpdates.ForeColor = System.Drawing.Color.White
        Me.TSUpdates.Name = "TSUpdates"
        Me.TSUpdates.Text = "Updates"
        '
        'TSAbout
        '
        Me.TSAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSAbout.ForeColor = System.Drawing.Color.White
        Me.TSAbout.Name = "TSAbout"
        Me.TSAbout.Text = "About"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PictureBox4)
        Me.MainPanel.Controls.Add(Me.CmbGenre)
        Me.MainPanel.Controls.Add(Me.ButSearch)
        Me.MainPanel.Controls.Add(Me.FilmView)
        Me.MainPanel.Controls.Add(Me.LblTotal)
        Me.MainPanel.Controls.Add(Me.PicFilm)
        Me.MainPanel.Controls.Add(Me.PicStar1)
        Me.MainPanel.Controls.Add(Me.PicStar2)
        Me.MainPanel.Controls.Add(Me.PicStar3)
        Me.MainPanel.Controls.Add(Me.PicStar4)
        Me.MainPanel.Controls.Add(Me.PicStar5)
        Me.MainPanel.Controls.Add(Me.PicStar6)
        Me.MainPanel.Controls.Add(Me.PicStar7)
        Me.MainPanel.Controls.Add(Me.PicStar8)
        Me.MainPanel.Controls.Add(Me.PicStar9)
        Me.MainPanel.Controls.Add(Me.PicStar10)
        Me.MainPanel.Controls.Add(Me.Label6)
        Me.MainPanel.Controls.Add(Me.LblRating)
        Me.MainPanel.Controls.Add(Me.Label1)
        Me.MainPanel.Controls.Add(Me.LblDirector)
        Me.MainPanel.Controls.Add(Me.Label2)
        Me.MainPanel.Controls.Add(Me.LblTime)
        Me.MainPanel.Controls.Add(Me.LblGenreTitle)
        Me.MainPanel.Controls.Add(Me.LblGenre)
        Me.MainPanel.Controls.Add(Me.LblCountry)
        Me.MainPanel.Controls.Add(Me.PicCountry)
        Me.MainPanel.Controls.Add(Me.LblCritics)
        Me.MainPanel.Controls.Add(Me.LblCriticsRating)
        Me.MainPanel.Controls.Add(Me.LblUsers)
        Me.MainPanel.Controls.Add(Me.LblUsersRating)
        Me.MainPanel.Controls.Add(Me.LblBoxOffice)
        Me.MainPanel.Controls.Add(Me.LblParental)
        Me.MainPanel.Controls.Add(Me.Label3)
        Me.MainPanel.Controls.Add(Me.TxtPlot)
        Me.MainPanel.Controls.Add(Me.Label4)
        Me.MainPanel.Controls.Add(Me.LblCast)
        Me.MainPanel.Controls.Add(Me.LblUserComments)
        Me.MainPanel.Controls.Add(Me.LblUsrCom)
        Me.MainPanel.Controls.Add(Me.Label5)
        Me.MainPanel.Controls.Add(Me.PicRec1)
        Me.MainPanel.Controls.Add(Me.TxtRec1)
        Me.MainPanel.Controls.Add(Me.PicRec2)
        Me.MainPanel.Controls.Add(Me.TxtRec2)
        Me.MainPanel.Controls.Add(Me.PicRec3)
        Me.MainPanel.Controls.Add(Me.TxtRec3)
        Me.MainPanel.Controls.Add(Me.PicRec4)
        Me.MainPanel.Controls.Add(Me.TxtRec4)
        Me.MainPanel.Controls.Add(Me.PicRec5)
        Me.MainPanel.Controls.Add(Me.TxtRec5)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(1040, 676)
        Me.MainPanel.TabIndex = 0
        '
        'PictureBox4
        '
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Size = New System.Drawing.Size(1040, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'CmbGenre
        '
        Me.CmbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGenre.Location = New System.Drawing.Point(8, 16)
        Me.CmbGenre.Size = New System.Drawing.Size(220, 21)
        Me.CmbGenre.Name = "CmbGenre"
        Me.CmbGenre.TabIndex = 1
        '
        'ButSearch
        '
        Me.ButSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButSearch.Location = New System.Drawing.Point(234, 15)
        Me.ButSearch.Size = New System.Drawing.Size(70, 23)
        Me.ButSearch.Text = "Search"
        Me.ButSearch.Name = "ButSearch"
        Me.ButSearch.TabIndex = 2
        '
        'FilmView
        '
        Me.FilmView.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FilmView.HideSelection = False
        Me.FilmView.Location = New System.Drawing.Point(8, 46)
        Me.FilmView.Size = New System.Drawing.Size(296, 596)
        Me.FilmView.Name = "FilmView"
        Me.FilmView.TabIndex = 3
        '
        'LblTotal
        '
        Me.LblTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblTotal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblTotal.Location = New System.Drawing.Point(8, 650)
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.TabIndex = 4
        '
        'PicFilm
        '
        Me.PicFilm.BackColor = System.Drawing.Color.Transparent
        Me.PicFilm.Location = New System.Drawing.Point(316, 16)
        Me.PicFilm.Size = New System.Drawing.Size(128, 172)
        Me.PicFilm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFilm.Name = "PicFilm"
        Me.PicFilm.TabStop = False
        '
        'PicStar1
        '
        Me.PicStar1.BackColor = System.Drawing.Color.Transparent
        Me.PicStar1.Location = New System.Drawing.Point(456, 18)
        Me.PicStar1.Size = New System.Drawing.Size(22, 21)
        Me.PicStar1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar1.Name = "PicStar1"
        Me.PicStar1.TabStop = False
        '
        'PicStar2
        '
        Me.PicStar2.BackColor = System.Drawing.Color.Transparent
        Me.PicStar2.Location = New System.Drawing.Point(478, 18)
        Me.PicStar2.Size = New System.Drawing.Size(22, 21)
        Me.PicStar2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar2.Name = "PicStar2"
        Me.PicStar2.TabStop = False
        '
        'PicStar3
        '
        Me.PicStar3.BackColor = System.Drawing.Color.Transparent
        Me.PicStar3.Location = New System.Drawing.Point(500, 18)
        Me.PicStar3.Size = New System.Drawing.Size(22, 21)
        Me.PicStar3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar3.Name = "PicStar3"
        Me.PicStar3.TabStop = False
        '
        'PicStar4
        '
        Me.PicStar4.BackColor = System.Drawing.Color.Transparent
        Me.PicStar4.Location = New System.Drawing.Point(522, 18)
        Me.PicStar4.Size = New System.Drawing.Size(22, 21)
        Me.PicStar4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar4.Name = "PicStar4"
        Me.PicStar4.TabStop = False
        '
        'PicStar5
        '
        Me.PicStar5.BackColor = System.Drawing.Color.Transparent
        Me.PicStar5.Location = New System.Drawing.Point(544, 18)
        Me.PicStar5.Size = New System.Drawing.Size(22, 21)
        Me.PicStar5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar5.Name = "PicStar5"
        Me.PicStar5.TabStop = False
        '
        'PicStar6
        '
        Me.PicStar6.BackColor = System.Drawing.Color.Transparent
        Me.PicStar6.Location = New System.Drawing.Point(566, 18)
        Me.PicStar6.Size = New System.Drawing.Size(22, 21)
        Me.PicStar6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar6.Name = "PicStar6"
        Me.PicStar6.TabStop = False
        '
        'PicStar7
        '
        Me.PicStar7.BackColor = System.Drawing.Color.Transparent
        Me.PicStar7.Location = New System.Drawing.Point(588, 18)
        Me.PicStar7.Size = New System.Drawing.Size(22, 21)
        Me.PicStar7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar7.Name = "PicStar7"
        Me.PicStar7.TabStop = False
        '
        'PicStar8
        '
        Me.PicStar8.BackColor = System.Drawing.Color.Transparent
        Me.PicStar8.Location = New System.Drawing.Point(610, 18)
        Me.PicStar8.Size = New System.Drawing.Size(22, 21)
        Me.PicStar8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar8.Name = "PicStar8"
        Me.PicStar8.TabStop = False
        '
        'PicStar9
        '
        Me.PicStar9.BackColor = System.Drawing.Color.Transparent
        Me.PicStar9.Location = New System.Drawing.Point(632, 18)
        Me.PicStar9.Size = New System.Drawing.Size(22, 21)
        Me.PicStar9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar9.Name = "PicStar9"
        Me.PicStar9.TabStop = False
        '
        'PicStar10
        '
        Me.PicStar10.BackColor = System.Drawing.Color.Transparent
        Me.PicStar10.Location = New System.Drawing.Point(654, 18)
        Me.PicStar10.Size = New System.Drawing.Size(22, 21)
        Me.PicStar10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStar10.Name = "PicStar10"
        Me.PicStar10.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(700, 20)
        Me.Label6.Text = "Rating :"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 16
        '
        'LblRating
        '
        Me.LblRating.BackColor = System.Drawing.Color.Transparent
        Me.LblRating.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LblRating.Location = New System.Drawing.Point(770, 18)
        Me.LblRating.AutoSize = True
        Me.LblRating.Name = "LblRating"
        Me.LblRating.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(456, 50)
        Me.Label1.Text = "Director :"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 18
        '
        'LblDirector
        '
        Me.LblDirector.BackColor = System.Drawing.Color.Transparent
        Me.LblDirector.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LblDirector.Location = New System.Drawing.Point(550, 51)
        Me.LblDirector.AutoSize = True
        Me.LblDirector.Name = "LblDirector"
        Me.LblDirector.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(456, 72)
        Me.Label2.Text = "Time :"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 20
        '
        'LblTime
        '
        Me.LblTime.BackColor = System.Drawing.Color.Transparent
        Me.LblTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LblTime.Location = New System.Drawing.Point(550, 73)
        Me.LblTime.AutoSize = True
        Me.LblTime.Name = "LblTime"
        Me.LblTime.TabIndex = 21
        '
        'LblGenreTitle
        '
        Me.LblGenreTitle.BackColor = System.Drawing.Color.Transparent
        Me.LblGenreTitle.AutoSize = True
        Me.LblGenreTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblGenreTitle.Location = New System.Drawing.Point(456, 94)
        Me.LblGenreTitle.Text = "Genre :"
        Me.LblGenreTitle.Name = "LblGenreTitle"
        Me.LblGenreTitle.TabIndex = 22
        '
        'LblGenre
        '
        Me.LblGenre.BackColor = System.Drawing.Color.Transparent
        Me.LblGenre.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LblGenre.Location = New System.Drawing.Point(550, 95)
        Me.LblGenre.AutoSize = True
        Me.LblGenre.Name = "LblGenre"
        Me.LblGenre.TabIndex = 23
        '
        'LblCountry
        '
        Me.LblCountry.BackColor = System.Drawing.Color.Transparent
        Me.LblCountry.AutoSize = True
        Me.LblCountry.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblCountry.Location = New System.Drawing.Point(456, 116)
        Me.LblCountry.Text = "Country :"
        Me.LblCountry.Name = "LblCountry"
        Me.LblCountry.TabIndex = 24
        '
        'PicCountry
        '
        Me.PicCountry.BackColor = System.Drawing.Color.Transparent
        Me.PicCountry.Location = New System.Drawing.Point(550, 116)
        Me.PicCountry.Size = New System.Drawing.Size(24, 16)
        Me.PicCountry.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCountry.Name = "PicCountry"
        Me.PicCountry.TabStop = False
        '
        'LblCritics
        '
        Me.LblCritics.BackColor = System.Drawing.Color.Transparent
        Me.LblCritics.AutoSize = True
        Me.LblCritics.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblCritics.Location = New System.Drawing.Point(456, 138)
        Me.LblCritics.Text = "Critics :"
        Me.LblCritics.Name = "LblCritics"
        Me.LblCritics.TabIndex = 26
        '
        'LblCriticsRating
        '
        Me.LblCriticsRating.BackColor = System.Drawing.Color.Transparent
        Me.LblCriticsRating.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblCriticsRating.Location = New System.Drawing.Point(550, 138)
        Me.LblCriticsRating.AutoSize = True
        Me.LblCriticsRating.Name = "LblCriticsRating"
        Me.LblCriticsRating.TabIndex = 27
        '
        'LblUsers
        '
        Me.LblUsers.BackColor = System.Drawing.Color.Transparent
        Me.LblUsers.AutoSize = True
        Me.LblUsers.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblUsers.Location = New System.Drawing.Point(456, 160)
        Me.LblUsers.Text = "Users :"
        Me.LblUsers.Name = "LblUsers"
        Me.LblUsers.TabIndex = 28
        '
        'LblUsersRating
        '
        Me.LblUsersRating.BackColor = System.Drawing.Color.Transparent
        Me.LblUsersRating.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblUsersRating.Location = New System.Drawing.Point(550, 160)
        Me.LblUsersRating.AutoSize = True
        Me.LblUsersRating.Name = "LblUsersRating"
        Me.LblUsersRating.TabIndex = 29
        '
        'LblBoxOffice
        '
        Me.LblBoxOffice.BackColor = System.Drawing.Color.Transparent
        Me.LblBoxOffice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblBoxOffice.Location = New System.Drawing.Point(700, 138)
        Me.LblBoxOffice.AutoSize = True
        Me.LblBoxOffice.Name = "LblBoxOffice"
        Me.LblBoxOffice.TabIndex = 30
        '
        'LblParental
        '
        Me.LblParental.BackColor = System.Drawing.Color.Transparent
        Me.LblParental.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblParental.Location = New System.Drawing.Point(316, 196)
        Me.LblParental.AutoSize = False
        Me.LblParental.Size = New System.Drawing.Size(700, 20)
        Me.LblParental.Name = "LblParental"
        Me.LblParental.TabIndex = 31
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(316, 220)
        Me.Label3.Text = "Plot :"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 32
        '
        'TxtPlot
        '
        Me.TxtPlot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtPlot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TxtPlot.Location = New System.Drawing.Point(316, 240)
        Me.TxtPlot.Multiline = True
        Me.TxtPlot.ReadOnly = True
        Me.TxtPlot.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtPlot.Size = New System.Drawing.Size(700, 90)
        Me.TxtPlot.Name = "TxtPlot"
        Me.TxtPlot.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(316, 338)
        Me.Label4.Text = "Cast :"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 34
        '
        'LblCast
        '
        Me.LblCast.BackColor = System.Drawing.Color.Transparent
        Me.LblCast.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LblCast.Location = New System.Drawing.Point(316, 358)
        Me.LblCast.AutoSize = False
        Me.LblCast.Size = New System.Drawing.Size(340, 134)
        Me.LblCast.Name = "LblCast"
        Me.LblCast.TabIndex = 35
        '
        'LblUserComments
        '
        Me.LblUserComments.BackColor = System.Drawing.Color.Transparent
        Me.LblUserComments.AutoSize = True
        Me.LblUserComments.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblUserComments.Location = New System.Drawing.Point(670, 338)
        Me.LblUserComments.Text = "User Comments :"
        Me.LblUserComments.Name = "LblUserComments"
        Me.LblUserComments.TabIndex = 36
        '
        'LblUsrCom
        '
        Me.LblUsrCom.BackColor = System.Drawing.Color.Transparent
        Me.LblUsrCom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.LblUsrCom.Location = New System.Drawing.Point(670, 358)
        Me.LblUsrCom.AutoSize = False
        Me.LblUsrCom.Size = New System.Drawing.Size(350, 60)
        Me.LblUsrCom.Name = "LblUsrCom"
        Me.LblUsrCom.TabIndex = 37
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(316, 496)
        Me.Label5.Text = "Recommended :"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 38
        '
        'PicRec1
        '
        Me.PicRec1.BackColor = System.Drawing.Color.Transparent
        Me.PicRec1.Location = New System.Drawing.Point(316, 516)
        Me.PicRec1.Size = New System.Drawing.Size(60, 80)
        Me.PicRec1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicRec1.Name = "PicRec1"
        Me.PicRec1.TabStop = False
        '
        'TxtRec1
        '
        Me.TxtRec1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRec1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtRec1.Location = New System.Drawing.Point(380, 516)
        Me.TxtRec1.Multiline = True
        Me.TxtRec1.ReadOnly = True
        Me.TxtRec1.Size = New System.Drawing.Size(72, 80)
        Me.TxtRec1.Name = "TxtRec1"
        Me.TxtRec1.TabIndex = 40
        '
        'PicRec2
        '
        Me.PicRec2.BackColor = System.Drawing.Color.Transparent
        Me.PicRec2.Location = New System.Drawing.Point(456, 516)
        Me.PicRec2.Size = New System.Drawing.Size(60, 80)
        Me.PicRec2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicRec2.Name = "PicRec2"
        Me.PicRec2.TabStop = False
        '
        'TxtRec2
        '
        Me.TxtRec2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRec2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtRec2.Location = New System.Drawing.Point(520, 516)
        Me.TxtRec2.Multiline = True
        Me.TxtRec2.ReadOnly = True
        Me.TxtRec2.Size = New System.Drawing.Size(72, 80)
        Me.TxtRec2.Name = "TxtRec2"
        Me.TxtRec2.TabIndex = 42
        '
        'PicRec3
        '
        Me.PicRec3.BackColor = System.Drawing.Color.Transparent
        Me.PicRec3.Location = New System.Drawing.Point(596, 516)
        Me.PicRec3.Size = New System.Drawing.Size(60, 80)
        Me.PicRec3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicRec3.Name = "PicRec3"
        Me.PicRec3.TabStop = False
        '
        'TxtRec3
        '
        Me.TxtRec3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRec3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtRec3.Location = New System.Drawing.Point(660, 516)
        Me.TxtRec3.Multiline = True
        Me.TxtRec3.ReadOnly = True
        Me.TxtRec3.Size = New System.Drawing.Size(72, 80)
        Me.TxtRec3.Name = "TxtRec3"
        Me.TxtRec3.TabIndex = 44
        '
        'PicRec4
        '
        Me.PicRec4.BackColor = System.Drawing.Color.Transparent
        Me.PicRec4.Location = New System.Drawing.Point(736, 516)
        Me.PicRec4.Size = New System.Drawing.Size(60, 80)
        Me.PicRec4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicRec4.Name = "PicRec4"
        Me.PicRec4.TabStop = False
        '
        'TxtRec4
        '
        Me.TxtRec4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRec4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtRec4.Location = New System.Drawing.Point(800, 516)
        Me.TxtRec4.Multiline = True
        Me.TxtRec4.ReadOnly = True
        Me.TxtRec4.Size = New System.Drawing.Size(72, 80)
        Me.TxtRec4.Name = "TxtRec4"
        Me.TxtRec4.TabIndex = 46
        '
        'PicRec5
        '
        Me.PicRec5.BackColor = System.Drawing.Color.Transparent
        Me.PicRec5.Location = New System.Drawing.Point(876, 516)
        Me.PicRec5.Size = New System.Drawing.Size(60, 80)
        Me.PicRec5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicRec5.Name = "PicRec5"
        Me.PicRec5.TabStop = False
        '
        'TxtRec5
        '
        Me.TxtRec5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRec5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtRec5.Location = New System.Drawing.Point(940, 516)
        Me.TxtRec5.Multiline = True
        Me.TxtRec5.ReadOnly = True
        Me.TxtRec5.Size = New System.Drawing.Size(72, 80)
        Me.TxtRec5.Name = "TxtRec5"
        Me.TxtRec5.TabIndex = 48
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1040, 701)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MyFilms"
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.MyFilmsData1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFilm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCountry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRec1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRec2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRec3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRec4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRec5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MyFilmsData1 As MyFilms.MyFilmsData
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSViewAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSFindInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSFindAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSPlay As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSTrailer As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSAddMovie As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSRename As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSRemove As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSAddFavourite As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSFavourits As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSClearFavourits As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSViewed As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSTopRated As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSLowRated As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSTopTen As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSUpdates As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainPanel As MyFilms.CustomPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents CmbGenre As System.Windows.Forms.ComboBox
    Friend WithEvents ButSearch As System.Windows.Forms.Button
    Friend WithEvents FilmView As System.Windows.Forms.TreeView
    Friend WithEvents LblTotal As System.Windows.Forms.Label
    Friend WithEvents PicFilm As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar4 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar5 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar6 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar7 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar8 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar9 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStar10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblRating As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblDirector As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents LblGenreTitle As System.Windows.Forms.Label
    Friend WithEvents LblGenre As System.Windows.Forms.Label
    Friend WithEvents LblCountry As System.Windows.Forms.Label
    Friend WithEvents PicCountry As System.Windows.Forms.PictureBox
    Friend WithEvents LblCritics As System.Windows.Forms.Label
    Friend WithEvents LblCriticsRating As System.Windows.Forms.Label
    Friend WithEvents LblUsers As System.Windows.Forms.Label
    Friend WithEvents LblUsersRating As System.Windows.Forms.Label
    Friend WithEvents LblBoxOffice As System.Windows.Forms.Label
    Friend WithEvents LblParental As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtPlot As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblCast As System.Windows.Forms.Label
    Friend WithEvents LblUserComments As System.Windows.Forms.Label
    Friend WithEvents LblUsrCom As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PicRec1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtRec1 As System.Windows.Forms.TextBox
    Friend WithEvents PicRec2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtRec2 As System.Windows.Forms.TextBox
    Friend WithEvents PicRec3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtRec3 As System.Windows.Forms.TextBox
    Friend WithEvents PicRec4 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtRec4 As System.Windows.Forms.TextBox
    Friend WithEvents PicRec5 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtRec5 As System.Windows.Forms.TextBox
End Class
