<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog
        Me.CustomPanel2 = New MyFilms.CustomPanel
        Me.ButSave = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabSettings = New System.Windows.Forms.TabPage
        Me.ButBrowseMv2 = New System.Windows.Forms.Button
        Me.TxtMv2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.RadFullPlot = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.RadPlotSum = New System.Windows.Forms.RadioButton
        Me.ButBrowse = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtWords = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ChkFindAll = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LowRatingNum = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.TopRatingNum = New System.Windows.Forms.NumericUpDown
        Me.TabColors = New System.Windows.Forms.TabPage
        Me.ButTitleBar = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.CustomPanel1 = New MyFilms.CustomPanel
        Me.ButRight = New System.Windows.Forms.Button
        Me.ButLeft = New System.Windows.Forms.Button
        Me.CmbGradient = New System.Windows.Forms.ComboBox
        Me.PanGrad = New MyFilms.CustomPanel
        Me.LblRightGradient = New System.Windows.Forms.Label
        Me.LblLeftGradient = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.LblGradient = New System.Windows.Forms.Label
        Me.ChkGradient = New System.Windows.Forms.CheckBox
        Me.ButCaptions = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.ButDefaults = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LblCaptions = New System.Windows.Forms.Label
        Me.LblTitleBar = New System.Windows.Forms.Label
        Me.LblUsBoxOffice = New System.Windows.Forms.Label
        Me.LblCriticsUsers = New System.Windows.Forms.Label
        Me.LblParentalRating = New System.Windows.Forms.Label
        Me.LblInformation = New System.Windows.Forms.Label
        Me.LblFilmsGenre = New System.Windows.Forms.Label
        Me.LblTitles = New System.Windows.Forms.Label
        Me.LblAllBackgrounds = New System.Windows.Forms.Label
        Me.ButUsBoxOffice = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.ButCriticsUsers = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.ButParentalRating = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.ButInformation = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.ButFilmsGenre = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.ButTitles = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.ButAllBackgrounds = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.CustomPanel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabSettings.SuspendLayout()
        CType(Me.LowRatingNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRatingNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabColors.SuspendLayout()
        Me.CustomPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CustomPanel2
        '
        Me.CustomPanel2.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.CustomPanel2.BackColor2 = System.Drawing.SystemColors.WindowFrame
        Me.CustomPanel2.Controls.Add(Me.ButSave)
        Me.CustomPanel2.Controls.Add(Me.TabControl1)
        Me.CustomPanel2.Location = New System.Drawing.Point(0, 0)
        Me.CustomPanel2.Name = "CustomPanel2"
        Me.CustomPanel2.Size = New System.Drawing.Size(533, 438)
        Me.CustomPanel2.TabIndex = 120
        '
        'ButSave
        '
        Me.ButSave.AutoSize = True
        Me.ButSave.Image = CType(resources.GetObject("ButSave.Image"), System.Drawing.Image)
        Me.ButSave.Location = New System.Drawing.Point(3, 375)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(82, 58)
        Me.ButSave.TabIndex = 119
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabSettings)
        Me.TabControl1.Controls.Add(Me.TabColors)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(100, 18)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(528, 369)
        Me.TabControl1.TabIndex = 111
        '
        'TabSettings
        '
        Me.TabSettings.BackColor = System.Drawing.Color.Black
        Me.TabSettings.Controls.Add(Me.ButBrowseMv2)
        Me.TabSettings.Controls.Add(Me.TxtMv2)
        Me.TabSettings.Controls.Add(Me.Label9)
        Me.TabSettings.Controls.Add(Me.Label8)
        Me.TabSettings.Controls.Add(Me.RadFullPlot)
        Me.TabSettings.Controls.Add(Me.Label7)
        Me.TabSettings.Controls.Add(Me.RadPlotSum)
        Me.TabSettings.Controls.Add(Me.ButBrowse)
        Me.TabSettings.Controls.Add(Me.Label5)
        Me.TabSettings.Controls.Add(Me.TxtWords)
        Me.TabSettings.Controls.Add(Me.Label4)
        Me.TabSettings.Controls.Add(Me.Label3)
        Me.TabSettings.Controls.Add(Me.ChkFindAll)
        Me.TabSettings.Controls.Add(Me.Label2)
        Me.TabSettings.Controls.Add(Me.LowRatingNum)
        Me.TabSettings.Controls.Add(Me.Label1)
        Me.TabSettings.Controls.Add(Me.TopRatingNum)
        Me.TabSettings.ForeColor = System.Drawing.Color.OrangeRed
        Me.TabSettings.Location = New System.Drawing.Point(4, 22)
        Me.TabSettings.Name = "TabSettings"
        Me.TabSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSettings.Size = New System.Drawing.Size(520, 343)
        Me.TabSettings.TabIndex = 0
        Me.TabSettings.Text = "Settings"
        '
        'ButBrowseMv2
        '
        Me.ButBrowseMv2.BackColor = System.Drawing.Color.Black
        Me.ButBrowseMv2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButBrowseMv2.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButBrowseMv2.Location = New System.Drawing.Point(360, 191)
        Me.ButBrowseMv2.Name = "ButBrowseMv2"
        Me.ButBrowseMv2.Size = New System.Drawing.Size(66, 22)
        Me.ButBrowseMv2.TabIndex = 130
        Me.ButBrowseMv2.Text = "Browse"
        Me.ButBrowseMv2.UseVisualStyleBackColor = False
        '
        'TxtMv2
        '
        Me.TxtMv2.Location = New System.Drawing.Point(11, 163)
        Me.TxtMv2.Name = "TxtMv2"
        Me.TxtMv2.Size = New System.Drawing.Size(415, 22)
        Me.TxtMv2.TabIndex = 129
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label9.Location = New System.Drawing.Point(6, 135)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(227, 25)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Player Path (Mv2Player,BsPlayer)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label8.Location = New System.Drawing.Point(411, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 25)
        Me.Label8.TabIndex = 127
        Me.Label8.Text = "Plot Summary"
        '
        'RadFullPlot
        '
        Me.RadFullPlot.AutoSize = True
        Me.RadFullPlot.Location = New System.Drawing.Point(395, 35)
        Me.RadFullPlot.Name = "RadFullPlot"
        Me.RadFullPlot.Size = New System.Drawing.Size(14, 13)
        Me.RadFullPlot.TabIndex = 126
        Me.RadFullPlot.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label7.Location = New System.Drawing.Point(411, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 25)
        Me.Label7.TabIndex = 125
        Me.Label7.Text = "Full Review"
        '
        'RadPlotSum
        '
        Me.RadPlotSum.AutoSize = True
        Me.RadPlotSum.Checked = True
        Me.RadPlotSum.Location = New System.Drawing.Point(395, 10)
        Me.RadPlotSum.Name = "RadPlotSum"
        Me.RadPlotSum.Size = New System.Drawing.Size(14, 13)
        Me.RadPlotSum.TabIndex = 124
        Me.RadPlotSum.TabStop = True
        Me.RadPlotSum.UseVisualStyleBackColor = True
        '
        'ButBrowse
        '
        Me.ButBrowse.BackColor = System.Drawing.Color.Black
        Me.ButBrowse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButBrowse.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButBrowse.Location = New System.Drawing.Point(10, 106)
        Me.ButBrowse.Name = "ButBrowse"
        Me.ButBrowse.Size = New System.Drawing.Size(110, 24)
        Me.ButBrowse.TabIndex = 121
        Me.ButBrowse.Text = "Add/Remove"
        Me.ButBrowse.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label5.Location = New System.Drawing.Point(6, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 25)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "Movies Directory"
        '
        'TxtWords
        '
        Me.TxtWords.ForeColor = System.Drawing.Color.Black
        Me.TxtWords.Location = New System.Drawing.Point(10, 229)
        Me.TxtWords.Multiline = True
        Me.TxtWords.Name = "TxtWords"
        Me.TxtWords.Size = New System.Drawing.Size(416, 66)
        Me.TxtWords.TabIndex = 118
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label4.Location = New System.Drawing.Point(6, 201)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(186, 25)
        Me.Label4.TabIndex = 117
        Me.Label4.Text = "Words To Cut Name From"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label3.Location = New System.Drawing.Point(7, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 25)
        Me.Label3.TabIndex = 116
        Me.Label3.Text = "Find All Movies"
        '
        'ChkFindAll
        '
        Me.ChkFindAll.AutoSize = True
        Me.ChkFindAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ChkFindAll.ForeColor = System.Drawing.Color.White
        Me.ChkFindAll.Location = New System.Drawing.Point(138, 59)
        Me.ChkFindAll.Name = "ChkFindAll"
        Me.ChkFindAll.Size = New System.Drawing.Size(15, 14)
        Me.ChkFindAll.TabIndex = 115
        Me.ChkFindAll.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 25)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Low Rated Under"
        '
        'LowRatingNum
        '
        Me.LowRatingNum.BackColor = System.Drawing.Color.Black
        Me.LowRatingNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LowRatingNum.ForeColor = System.Drawing.Color.OrangeRed
        Me.LowRatingNum.Location = New System.Drawing.Point(138, 30)
        Me.LowRatingNum.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.LowRatingNum.Name = "LowRatingNum"
        Me.LowRatingNum.Size = New System.Drawing.Size(35, 22)
        Me.LowRatingNum.TabIndex = 113
        Me.LowRatingNum.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label1.Location = New System.Drawing.Point(6, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 25)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Top Rated Above"
        '
        'TopRatingNum
        '
        Me.TopRatingNum.BackColor = System.Drawing.Color.Black
        Me.TopRatingNum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TopRatingNum.ForeColor = System.Drawing.Color.OrangeRed
        Me.TopRatingNum.Location = New System.Drawing.Point(138, 5)
        Me.TopRatingNum.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TopRatingNum.Name = "TopRatingNum"
        Me.TopRatingNum.Size = New System.Drawing.Size(35, 22)
        Me.TopRatingNum.TabIndex = 111
        Me.TopRatingNum.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'TabColors
        '
        Me.TabColors.BackColor = System.Drawing.Color.Black
        Me.TabColors.Controls.Add(Me.ButTitleBar)
        Me.TabColors.Controls.Add(Me.Label10)
        Me.TabColors.Controls.Add(Me.CustomPanel1)
        Me.TabColors.Controls.Add(Me.ButCaptions)
        Me.TabColors.Controls.Add(Me.Label14)
        Me.TabColors.Controls.Add(Me.ButDefaults)
        Me.TabColors.Controls.Add(Me.Panel1)
        Me.TabColors.Controls.Add(Me.ButUsBoxOffice)
        Me.TabColors.Controls.Add(Me.Label21)
        Me.TabColors.Controls.Add(Me.ButCriticsUsers)
        Me.TabColors.Controls.Add(Me.Label23)
        Me.TabColors.Controls.Add(Me.ButParentalRating)
        Me.TabColors.Controls.Add(Me.Label15)
        Me.TabColors.Controls.Add(Me.ButInformation)
        Me.TabColors.Controls.Add(Me.Label17)
        Me.TabColors.Controls.Add(Me.ButFilmsGenre)
        Me.TabColors.Controls.Add(Me.Label19)
        Me.TabColors.Controls.Add(Me.ButTitles)
        Me.TabColors.Controls.Add(Me.Label13)
        Me.TabColors.Controls.Add(Me.ButAllBackgrounds)
        Me.TabColors.Controls.Add(Me.Label11)
        Me.TabColors.Location = New System.Drawing.Point(4, 22)
        Me.TabColors.Name = "TabColors"
        Me.TabColors.Padding = New System.Windows.Forms.Padding(3)
        Me.TabColors.Size = New System.Drawing.Size(520, 343)
        Me.TabColors.TabIndex = 1
        Me.TabColors.Text = "Colors"
        '
        'ButTitleBar
        '
        Me.ButTitleBar.BackColor = System.Drawing.Color.Black
        Me.ButTitleBar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTitleBar.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButTitleBar.Location = New System.Drawing.Point(239, 11)
        Me.ButTitleBar.Name = "ButTitleBar"
        Me.ButTitleBar.Size = New System.Drawing.Size(56, 24)
        Me.ButTitleBar.TabIndex = 152
        Me.ButTitleBar.Text = "Pick"
        Me.ButTitleBar.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label10.Location = New System.Drawing.Point(5, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 25)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Title Bar"
        '
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.SystemColors.InfoText
        Me.CustomPanel1.BackColor2 = System.Drawing.Color.Black
        Me.CustomPanel1.BorderColor = System.Drawing.SystemColors.Menu
        Me.CustomPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomPanel1.BorderWidth = 2
        Me.CustomPanel1.Controls.Add(Me.ButRight)
        Me.CustomPanel1.Controls.Add(Me.ButLeft)
        Me.CustomPanel1.Controls.Add(Me.CmbGradient)
        Me.CustomPanel1.Controls.Add(Me.PanGrad)
        Me.CustomPanel1.Controls.Add(Me.LblRightGradient)
        Me.CustomPanel1.Controls.Add(Me.LblLeftGradient)
        Me.CustomPanel1.Controls.Add(Me.Label18)
        Me.CustomPanel1.Controls.Add(Me.Label12)
        Me.CustomPanel1.Controls.Add(Me.LblGradient)
        Me.CustomPanel1.Controls.Add(Me.ChkGradient)
        Me.CustomPanel1.Curvature = 15
        Me.CustomPanel1.Location = New System.Drawing.Point(305, 6)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(205, 245)
        Me.CustomPanel1.TabIndex = 150
        '
        'ButRight
        '
        Me.ButRight.BackColor = System.Drawing.Color.Black
        Me.ButRight.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButRight.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButRight.Location = New System.Drawing.Point(140, 102)
        Me.ButRight.Name = "ButRight"
        Me.ButRight.Size = New System.Drawing.Size(56, 24)
        Me.ButRight.TabIndex = 158
        Me.ButRight.Text = "Pick"
        Me.ButRight.UseVisualStyleBackColor = False
        '
        'ButLeft
        '
        Me.ButLeft.BackColor = System.Drawing.Color.Black
        Me.ButLeft.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButLeft.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButLeft.Location = New System.Drawing.Point(8, 102)
        Me.ButLeft.Name = "ButLeft"
        Me.ButLeft.Size = New System.Drawing.Size(56, 24)
        Me.ButLeft.TabIndex = 151
        Me.ButLeft.Text = "Pick"
        Me.ButLeft.UseVisualStyleBackColor = False
        '
        'CmbGradient
        '
        Me.CmbGradient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CmbGradient.FormattingEnabled = True
        Me.CmbGradient.ItemHeight = 14
        Me.CmbGradient.Items.AddRange(New Object() {"Horizontal", "Vertical", "ForwardDiagonal", "BackwardDiagonal"})
        Me.CmbGradient.Location = New System.Drawing.Point(20, 210)
        Me.CmbGradient.Name = "CmbGradient"
        Me.CmbGradient.Size = New System.Drawing.Size(166, 22)
        Me.CmbGradient.TabIndex = 157
        '
        'PanGrad
        '
        Me.PanGrad.BackColor = System.Drawing.Color.DimGray
        Me.PanGrad.BackColor2 = System.Drawing.Color.Silver
        Me.PanGrad.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.PanGrad.Location = New System.Drawing.Point(19, 132)
        Me.PanGrad.Name = "PanGrad"
        Me.PanGrad.Size = New System.Drawing.Size(167, 72)
        Me.PanGrad.TabIndex = 156
        '
        'LblRightGradient
        '
        Me.LblRightGradient.BackColor = System.Drawing.Color.Silver
        Me.LblRightGradient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRightGradient.Location = New System.Drawing.Point(156, 71)
        Me.LblRightGradient.Name = "LblRightGradient"
        Me.LblRightGradient.Size = New System.Drawing.Size(26, 25)
        Me.LblRightGradient.TabIndex = 155
        Me.LblRightGradient.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblLeftGradient
        '
        Me.LblLeftGradient.BackColor = System.Drawing.Color.DimGray
        Me.LblLeftGradient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLeftGradient.Location = New System.Drawing.Point(20, 71)
        Me.LblLeftGradient.Name = "LblLeftGradient"
        Me.LblLeftGradient.Size = New System.Drawing.Size(26, 25)
        Me.LblLeftGradient.TabIndex = 154
        Me.LblLeftGradient.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label18.Location = New System.Drawing.Point(155, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 25)
        Me.Label18.TabIndex = 153
        Me.Label18.Text = "To"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label12.Location = New System.Drawing.Point(14, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 25)
        Me.Label12.TabIndex = 152
        Me.Label12.Text = "From"
        '
        'LblGradient
        '
        Me.LblGradient.AutoSize = True
        Me.LblGradient.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblGradient.ForeColor = System.Drawing.Color.PeachPuff
        Me.LblGradient.Location = New System.Drawing.Point(35, 10)
        Me.LblGradient.Name = "LblGradient"
        Me.LblGradient.Size = New System.Drawing.Size(147, 25)
        Me.LblGradient.TabIndex = 151
        Me.LblGradient.Text = "Gradient Background"
        '
        'ChkGradient
        '
        Me.ChkGradient.AutoSize = True
        Me.ChkGradient.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ChkGradient.ForeColor = System.Drawing.Color.White
        Me.ChkGradient.Location = New System.Drawing.Point(14, 17)
        Me.ChkGradient.Name = "ChkGradient"
        Me.ChkGradient.Size = New System.Drawing.Size(15, 14)
        Me.ChkGradient.TabIndex = 150
        Me.ChkGradient.UseVisualStyleBackColor = True
        '
        'ButCaptions
        '
        Me.ButCaptions.BackColor = System.Drawing.Color.Black
        Me.ButCaptions.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCaptions.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButCaptions.Location = New System.Drawing.Point(239, 303)
        Me.ButCaptions.Name = "ButCaptions"
        Me.ButCaptions.Size = New System.Drawing.Size(56, 24)
        Me.ButCaptions.TabIndex = 147
        Me.ButCaptions.Text = "Pick"
        Me.ButCaptions.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label14.Location = New System.Drawing.Point(6, 303)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 25)
        Me.Label14.TabIndex = 146
        Me.Label14.Text = "Captions"
        '
        'ButDefaults
        '
        Me.ButDefaults.AutoSize = True
        Me.ButDefaults.Image = My.Resources.Resources.Defaults
        Me.ButDefaults.Location = New System.Drawing.Point(366, 269)
        Me.ButDefaults.Name = "ButDefaults"
        Me.ButDefaults.Size = New System.Drawing.Size(82, 58)
        Me.ButDefaults.TabIndex = 145
        Me.ButDefaults.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.LblCaptions)
        Me.Panel1.Controls.Add(Me.LblTitleBar)
        Me.Panel1.Controls.Add(Me.LblUsBoxOffice)
        Me.Panel1.Controls.Add(Me.LblCriticsUsers)
        Me.Panel1.Controls.Add(Me.LblParentalRating)
        Me.Panel1.Controls.Add(Me.LblInformation)
        Me.Panel1.Controls.Add(Me.LblFilmsGenre)
        Me.Panel1.Controls.Add(Me.LblTitles)
        Me.Panel1.Controls.Add(Me.LblAllBackgrounds)
        Me.Panel1.Location = New System.Drawing.Point(128, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(98, 331)
        Me.Panel1.TabIndex = 144
        '
        'LblCaptions
        '
        Me.LblCaptions.BackColor = System.Drawing.Color.PeachPuff
        Me.LblCaptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCaptions.Location = New System.Drawing.Point(12, 298)
        Me.LblCaptions.Name = "LblCaptions"
        Me.LblCaptions.Size = New System.Drawing.Size(75, 24)
        Me.LblCaptions.TabIndex = 150
        Me.LblCaptions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTitleBar
        '
        Me.LblTitleBar.BackColor = System.Drawing.Color.Black
        Me.LblTitleBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTitleBar.Location = New System.Drawing.Point(12, 6)
        Me.LblTitleBar.Name = "LblTitleBar"
        Me.LblTitleBar.Size = New System.Drawing.Size(75, 24)
        Me.LblTitleBar.TabIndex = 153
        Me.LblTitleBar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblUsBoxOffice
        '
        Me.LblUsBoxOffice.BackColor = System.Drawing.Color.YellowGreen
        Me.LblUsBoxOffice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUsBoxOffice.Location = New System.Drawing.Point(12, 263)
        Me.LblUsBoxOffice.Name = "LblUsBoxOffice"
        Me.LblUsBoxOffice.Size = New System.Drawing.Size(75, 24)
        Me.LblUsBoxOffice.TabIndex = 149
        Me.LblUsBoxOffice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCriticsUsers
        '
        Me.LblCriticsUsers.BackColor = System.Drawing.Color.OrangeRed
        Me.LblCriticsUsers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCriticsUsers.Location = New System.Drawing.Point(12, 225)
        Me.LblCriticsUsers.Name = "LblCriticsUsers"
        Me.LblCriticsUsers.Size = New System.Drawing.Size(75, 24)
        Me.LblCriticsUsers.TabIndex = 148
        Me.LblCriticsUsers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblParentalRating
        '
        Me.LblParentalRating.BackColor = System.Drawing.Color.Orange
        Me.LblParentalRating.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblParentalRating.Location = New System.Drawing.Point(12, 187)
        Me.LblParentalRating.Name = "LblParentalRating"
        Me.LblParentalRating.Size = New System.Drawing.Size(75, 24)
        Me.LblParentalRating.TabIndex = 147
        Me.LblParentalRating.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblInformation
        '
        Me.LblInformation.BackColor = System.Drawing.Color.White
        Me.LblInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInformation.Location = New System.Drawing.Point(12, 148)
        Me.LblInformation.Name = "LblInformation"
        Me.LblInformation.Size = New System.Drawing.Size(75, 24)
        Me.LblInformation.TabIndex = 146
        Me.LblInformation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblFilmsGenre
        '
        Me.LblFilmsGenre.BackColor = System.Drawing.Color.DarkOrange
        Me.LblFilmsGenre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblFilmsGenre.Location = New System.Drawing.Point(12, 114)
        Me.LblFilmsGenre.Name = "LblFilmsGenre"
        Me.LblFilmsGenre.Size = New System.Drawing.Size(75, 24)
        Me.LblFilmsGenre.TabIndex = 145
        Me.LblFilmsGenre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTitles
        '
        Me.LblTitles.BackColor = System.Drawing.Color.Gold
        Me.LblTitles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTitles.Location = New System.Drawing.Point(12, 78)
        Me.LblTitles.Name = "LblTitles"
        Me.LblTitles.Size = New System.Drawing.Size(75, 24)
        Me.LblTitles.TabIndex = 144
        Me.LblTitles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAllBackgrounds
        '
        Me.LblAllBackgrounds.BackColor = System.Drawing.Color.Black
        Me.LblAllBackgrounds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAllBackgrounds.Location = New System.Drawing.Point(12, 41)
        Me.LblAllBackgrounds.Name = "LblAllBackgrounds"
        Me.LblAllBackgrounds.Size = New System.Drawing.Size(75, 24)
        Me.LblAllBackgrounds.TabIndex = 143
        Me.LblAllBackgrounds.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButUsBoxOffice
        '
        Me.ButUsBoxOffice.BackColor = System.Drawing.Color.Black
        Me.ButUsBoxOffice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButUsBoxOffice.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButUsBoxOffice.Location = New System.Drawing.Point(239, 268)
        Me.ButUsBoxOffice.Name = "ButUsBoxOffice"
        Me.ButUsBoxOffice.Size = New System.Drawing.Size(56, 24)
        Me.ButUsBoxOffice.TabIndex = 143
        Me.ButUsBoxOffice.Text = "Pick"
        Me.ButUsBoxOffice.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label21.Location = New System.Drawing.Point(6, 268)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 25)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "U.S Box Office"
        '
        'ButCriticsUsers
        '
        Me.ButCriticsUsers.BackColor = System.Drawing.Color.Black
        Me.ButCriticsUsers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCriticsUsers.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButCriticsUsers.Location = New System.Drawing.Point(239, 230)
        Me.ButCriticsUsers.Name = "ButCriticsUsers"
        Me.ButCriticsUsers.Size = New System.Drawing.Size(56, 24)
        Me.ButCriticsUsers.TabIndex = 140
        Me.ButCriticsUsers.Text = "Pick"
        Me.ButCriticsUsers.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label23.Location = New System.Drawing.Point(6, 229)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 25)
        Me.Label23.TabIndex = 139
        Me.Label23.Text = "Critics And Users"
        '
        'ButParentalRating
        '
        Me.ButParentalRating.BackColor = System.Drawing.Color.Black
        Me.ButParentalRating.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButParentalRating.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButParentalRating.Location = New System.Drawing.Point(239, 192)
        Me.ButParentalRating.Name = "ButParentalRating"
        Me.ButParentalRating.Size = New System.Drawing.Size(56, 24)
        Me.ButParentalRating.TabIndex = 137
        Me.ButParentalRating.Text = "Pick"
        Me.ButParentalRating.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label15.Location = New System.Drawing.Point(7, 191)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 25)
        Me.Label15.TabIndex = 136
        Me.Label15.Text = "Parental Rating"
        '
        'ButInformation
        '
        Me.ButInformation.BackColor = System.Drawing.Color.Black
        Me.ButInformation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButInformation.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButInformation.Location = New System.Drawing.Point(239, 153)
        Me.ButInformation.Name = "ButInformation"
        Me.ButInformation.Size = New System.Drawing.Size(56, 24)
        Me.ButInformation.TabIndex = 134
        Me.ButInformation.Text = "Pick"
        Me.ButInformation.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label17.Location = New System.Drawing.Point(6, 152)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 25)
        Me.Label17.TabIndex = 133
        Me.Label17.Text = "Information"
        '
        'ButFilmsGenre
        '
        Me.ButFilmsGenre.BackColor = System.Drawing.Color.Black
        Me.ButFilmsGenre.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButFilmsGenre.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButFilmsGenre.Location = New System.Drawing.Point(239, 119)
        Me.ButFilmsGenre.Name = "ButFilmsGenre"
        Me.ButFilmsGenre.Size = New System.Drawing.Size(56, 24)
        Me.ButFilmsGenre.TabIndex = 131
        Me.ButFilmsGenre.Text = "Pick"
        Me.ButFilmsGenre.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label19.Location = New System.Drawing.Point(6, 118)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(121, 25)
        Me.Label19.TabIndex = 130
        Me.Label19.Text = "Films And Genre"
        '
        'ButTitles
        '
        Me.ButTitles.BackColor = System.Drawing.Color.Black
        Me.ButTitles.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTitles.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButTitles.Location = New System.Drawing.Point(239, 83)
        Me.ButTitles.Name = "ButTitles"
        Me.ButTitles.Size = New System.Drawing.Size(56, 24)
        Me.ButTitles.TabIndex = 128
        Me.ButTitles.Text = "Pick"
        Me.ButTitles.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label13.Location = New System.Drawing.Point(5, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 25)
        Me.Label13.TabIndex = 127
        Me.Label13.Text = "Titles"
        '
        'ButAllBackgrounds
        '
        Me.ButAllBackgrounds.BackColor = System.Drawing.Color.Black
        Me.ButAllBackgrounds.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAllBackgrounds.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButAllBackgrounds.Location = New System.Drawing.Point(239, 46)
        Me.ButAllBackgrounds.Name = "ButAllBackgrounds"
        Me.ButAllBackgrounds.Size = New System.Drawing.Size(56, 24)
        Me.ButAllBackgrounds.TabIndex = 125
        Me.ButAllBackgrounds.Text = "Pick"
        Me.ButAllBackgrounds.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label11.Location = New System.Drawing.Point(6, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 25)
        Me.Label11.TabIndex = 124
        Me.Label11.Text = "All BackGrounds"
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(530, 437)
        Me.Controls.Add(Me.CustomPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Settings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.CustomPanel2.ResumeLayout(False)
        Me.CustomPanel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabSettings.ResumeLayout(False)
        Me.TabSettings.PerformLayout()
        CType(Me.LowRatingNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRatingNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabColors.ResumeLayout(False)
        Me.TabColors.PerformLayout()
        Me.CustomPanel1.ResumeLayout(False)
        Me.CustomPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabSettings As System.Windows.Forms.TabPage
    Friend WithEvents TabColors As System.Windows.Forms.TabPage
    Friend WithEvents ButBrowseMv2 As System.Windows.Forms.Button
    Friend WithEvents TxtMv2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RadFullPlot As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RadPlotSum As System.Windows.Forms.RadioButton
    Friend WithEvents ButBrowse As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents TxtWords As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ChkFindAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LowRatingNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TopRatingNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButTitles As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButAllBackgrounds As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButParentalRating As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ButInformation As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ButFilmsGenre As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ButUsBoxOffice As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ButCriticsUsers As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblUsBoxOffice As System.Windows.Forms.Label
    Friend WithEvents LblCriticsUsers As System.Windows.Forms.Label
    Friend WithEvents LblParentalRating As System.Windows.Forms.Label
    Friend WithEvents LblInformation As System.Windows.Forms.Label
    Friend WithEvents LblFilmsGenre As System.Windows.Forms.Label
    Friend WithEvents LblTitles As System.Windows.Forms.Label
    Friend WithEvents LblAllBackgrounds As System.Windows.Forms.Label
    Friend WithEvents ButDefaults As System.Windows.Forms.Button
    Friend WithEvents ButCaptions As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LblCaptions As System.Windows.Forms.Label
    Friend WithEvents CustomPanel1 As MyFilms.CustomPanel
    Friend WithEvents LblGradient As System.Windows.Forms.Label
    Friend WithEvents ChkGradient As System.Windows.Forms.CheckBox
    Friend WithEvents CmbGradient As System.Windows.Forms.ComboBox
    Friend WithEvents PanGrad As MyFilms.CustomPanel
    Friend WithEvents LblRightGradient As System.Windows.Forms.Label
    Friend WithEvents LblLeftGradient As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButRight As System.Windows.Forms.Button
    Friend WithEvents ButLeft As System.Windows.Forms.Button
    Friend WithEvents CustomPanel2 As MyFilms.CustomPanel
    Friend WithEvents ButTitleBar As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblTitleBar As System.Windows.Forms.Label

End Class
