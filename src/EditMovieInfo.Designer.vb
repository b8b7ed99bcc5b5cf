<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditMovieInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditMovieInfo))
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.CustomPanel1 = New MyFilms.CustomPanel
        Me.TxtSub2 = New System.Windows.Forms.TextBox
        Me.ButSubCd2 = New System.Windows.Forms.Button
        Me.TxtSub1 = New System.Windows.Forms.TextBox
        Me.ButSubCd1 = New System.Windows.Forms.Button
        Me.TxtCd2 = New System.Windows.Forms.TextBox
        Me.ButCd2 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtCd1 = New System.Windows.Forms.TextBox
        Me.ButCd1 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LblHeader = New System.Windows.Forms.Label
        Me.ButSave = New System.Windows.Forms.Button
        Me.TxtUsrCom = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtParental = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtPlot = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtCountry = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtTrailer = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtUsBox = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtRating = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtGenre = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtTime = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtCast = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtDirector = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButBrowse = New System.Windows.Forms.Button
        Me.TxtPicPath = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.PicFilm = New System.Windows.Forms.PictureBox
        Me.CustomPanel1.SuspendLayout()
        CType(Me.PicFilm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OFD
        '
        Me.OFD.Title = "Poster Picture File"
        '
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.Color.Black
        Me.CustomPanel1.Controls.Add(Me.TxtSub2)
        Me.CustomPanel1.Controls.Add(Me.ButSubCd2)
        Me.CustomPanel1.Controls.Add(Me.TxtSub1)
        Me.CustomPanel1.Controls.Add(Me.ButSubCd1)
        Me.CustomPanel1.Controls.Add(Me.TxtCd2)
        Me.CustomPanel1.Controls.Add(Me.ButCd2)
        Me.CustomPanel1.Controls.Add(Me.Label17)
        Me.CustomPanel1.Controls.Add(Me.TxtCd1)
        Me.CustomPanel1.Controls.Add(Me.ButCd1)
        Me.CustomPanel1.Controls.Add(Me.Label14)
        Me.CustomPanel1.Controls.Add(Me.Label15)
        Me.CustomPanel1.Controls.Add(Me.Label16)
        Me.CustomPanel1.Controls.Add(Me.LblHeader)
        Me.CustomPanel1.Controls.Add(Me.ButSave)
        Me.CustomPanel1.Controls.Add(Me.TxtUsrCom)
        Me.CustomPanel1.Controls.Add(Me.Label12)
        Me.CustomPanel1.Controls.Add(Me.TxtParental)
        Me.CustomPanel1.Controls.Add(Me.Label11)
        Me.CustomPanel1.Controls.Add(Me.TxtPlot)
        Me.CustomPanel1.Controls.Add(Me.Label10)
        Me.CustomPanel1.Controls.Add(Me.TxtCountry)
        Me.CustomPanel1.Controls.Add(Me.Label5)
        Me.CustomPanel1.Controls.Add(Me.TxtTrailer)
        Me.CustomPanel1.Controls.Add(Me.Label6)
        Me.CustomPanel1.Controls.Add(Me.TxtUsBox)
        Me.CustomPanel1.Controls.Add(Me.Label7)
        Me.CustomPanel1.Controls.Add(Me.TxtRating)
        Me.CustomPanel1.Controls.Add(Me.Label8)
        Me.CustomPanel1.Controls.Add(Me.TxtGenre)
        Me.CustomPanel1.Controls.Add(Me.Label4)
        Me.CustomPanel1.Controls.Add(Me.TxtTime)
        Me.CustomPanel1.Controls.Add(Me.Label3)
        Me.CustomPanel1.Controls.Add(Me.TxtCast)
        Me.CustomPanel1.Controls.Add(Me.Label1)
        Me.CustomPanel1.Controls.Add(Me.TxtDirector)
        Me.CustomPanel1.Controls.Add(Me.Label2)
        Me.CustomPanel1.Controls.Add(Me.ButBrowse)
        Me.CustomPanel1.Controls.Add(Me.TxtPicPath)
        Me.CustomPanel1.Controls.Add(Me.Label9)
        Me.CustomPanel1.Controls.Add(Me.PicFilm)
        Me.CustomPanel1.Location = New System.Drawing.Point(-1, -1)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(695, 523)
        Me.CustomPanel1.TabIndex = 0
        '
        'TxtSub2
        '
        Me.TxtSub2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSub2.Location = New System.Drawing.Point(173, 490)
        Me.TxtSub2.Name = "TxtSub2"
        Me.TxtSub2.Size = New System.Drawing.Size(341, 22)
        Me.TxtSub2.TabIndex = 194
        '
        'ButSubCd2
        '
        Me.ButSubCd2.BackColor = System.Drawing.Color.Black
        Me.ButSubCd2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSubCd2.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButSubCd2.Location = New System.Drawing.Point(519, 490)
        Me.ButSubCd2.Name = "ButSubCd2"
        Me.ButSubCd2.Size = New System.Drawing.Size(62, 20)
        Me.ButSubCd2.TabIndex = 195
        Me.ButSubCd2.Text = "Browse"
        Me.ButSubCd2.UseVisualStyleBackColor = False
        '
        'TxtSub1
        '
        Me.TxtSub1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSub1.Location = New System.Drawing.Point(173, 463)
        Me.TxtSub1.Name = "TxtSub1"
        Me.TxtSub1.Size = New System.Drawing.Size(341, 22)
        Me.TxtSub1.TabIndex = 191
        '
        'ButSubCd1
        '
        Me.ButSubCd1.BackColor = System.Drawing.Color.Black
        Me.ButSubCd1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSubCd1.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButSubCd1.Location = New System.Drawing.Point(519, 463)
        Me.ButSubCd1.Name = "ButSubCd1"
        Me.ButSubCd1.Size = New System.Drawing.Size(62, 20)
        Me.ButSubCd1.TabIndex = 192
        Me.ButSubCd1.Text = "Browse"
        Me.ButSubCd1.UseVisualStyleBackColor = False
        '
        'TxtCd2
        '
        Me.TxtCd2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCd2.Location = New System.Drawing.Point(173, 435)
        Me.TxtCd2.Name = "TxtCd2"
        Me.TxtCd2.Size = New System.Drawing.Size(341, 22)
        Me.TxtCd2.TabIndex = 188
        '
        'ButCd2
        '
        Me.ButCd2.BackColor = System.Drawing.Color.Black
        Me.ButCd2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCd2.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButCd2.Location = New System.Drawing.Point(519, 435)
        Me.ButCd2.Name = "ButCd2"
        Me.ButCd2.Size = New System.Drawing.Size(62, 20)
        Me.ButCd2.TabIndex = 189
        Me.ButCd2.Text = "Browse"
        Me.ButCd2.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label17.Location = New System.Drawing.Point(3, 403)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(111, 25)
        Me.Label17.TabIndex = 184
        Me.Label17.Text = "Movie Location"
        '
        'TxtCd1
        '
        Me.TxtCd1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCd1.Location = New System.Drawing.Point(173, 408)
        Me.TxtCd1.Name = "TxtCd1"
        Me.TxtCd1.Size = New System.Drawing.Size(341, 22)
        Me.TxtCd1.TabIndex = 185
        '
        'ButCd1
        '
        Me.ButCd1.BackColor = System.Drawing.Color.Black
        Me.ButCd1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCd1.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButCd1.Location = New System.Drawing.Point(519, 408)
        Me.ButCd1.Name = "ButCd1"
        Me.ButCd1.Size = New System.Drawing.Size(62, 20)
        Me.ButCd1.TabIndex = 186
        Me.ButCd1.Text = "Browse"
        Me.ButCd1.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label14.Location = New System.Drawing.Point(3, 486)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(173, 25)
        Me.Label14.TabIndex = 181
        Me.Label14.Text = "Sub Title CD 2 Location"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label15.Location = New System.Drawing.Point(3, 459)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 25)
        Me.Label15.TabIndex = 178
        Me.Label15.Text = "Sub Title Location"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label16.Location = New System.Drawing.Point(3, 432)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(154, 25)
        Me.Label16.TabIndex = 175
        Me.Label16.Text = "Movie CD 2 Location"
        '
        'LblHeader
        '
        Me.LblHeader.Font = New System.Drawing.Font("Verdana", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHeader.ForeColor = System.Drawing.Color.OrangeRed
        Me.LblHeader.Location = New System.Drawing.Point(0, 3)
        Me.LblHeader.Name = "LblHeader"
        Me.LblHeader.Size = New System.Drawing.Size(563, 23)
        Me.LblHeader.TabIndex = 171
        Me.LblHeader.Text = "Transoformers"
        Me.LblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButSave
        '
        Me.ButSave.AutoSize = True
        Me.ButSave.Image = CType(resources.GetObject("ButSave.Image"), System.Drawing.Image)
        Me.ButSave.Location = New System.Drawing.Point(597, 432)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(82, 58)
        Me.ButSave.TabIndex = 170
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'TxtUsrCom
        '
        Me.TxtUsrCom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsrCom.Location = New System.Drawing.Point(403, 286)
        Me.TxtUsrCom.Multiline = True
        Me.TxtUsrCom.Name = "TxtUsrCom"
        Me.TxtUsrCom.Size = New System.Drawing.Size(276, 56)
        Me.TxtUsrCom.TabIndex = 168
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label12.Location = New System.Drawing.Point(398, 263)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 25)
        Me.Label12.TabIndex = 169
        Me.Label12.Text = "User Comments"
        '
        'TxtParental
        '
        Me.TxtParental.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtParental.Location = New System.Drawing.Point(117, 379)
        Me.TxtParental.Name = "TxtParental"
        Me.TxtParental.Size = New System.Drawing.Size(562, 22)
        Me.TxtParental.TabIndex = 166
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label11.Location = New System.Drawing.Point(3, 375)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 25)
        Me.Label11.TabIndex = 167
        Me.Label11.Text = "Parental Rating"
        '
        'TxtPlot
        '
        Me.TxtPlot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPlot.Location = New System.Drawing.Point(117, 181)
        Me.TxtPlot.Multiline = True
        Me.TxtPlot.Name = "TxtPlot"
        Me.TxtPlot.Size = New System.Drawing.Size(262, 161)
        Me.TxtPlot.TabIndex = 164
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label10.Location = New System.Drawing.Point(3, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 25)
        Me.Label10.TabIndex = 165
        Me.Label10.Text = "Plot"
        '
        'TxtCountry
        '
        Me.TxtCountry.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCountry.Location = New System.Drawing.Point(513, 241)
        Me.TxtCountry.Name = "TxtCountry"
        Me.TxtCountry.Size = New System.Drawing.Size(166, 22)
        Me.TxtCountry.TabIndex = 162
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label5.Location = New System.Drawing.Point(398, 236)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 25)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Country"
        '
        'TxtTrailer
        '
        Me.TxtTrailer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTrailer.Location = New System.Drawing.Point(117, 351)
        Me.TxtTrailer.Name = "TxtTrailer"
        Me.TxtTrailer.Size = New System.Drawing.Size(562, 22)
        Me.TxtTrailer.TabIndex = 160
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label6.Location = New System.Drawing.Point(3, 347)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 25)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "Trailer"
        '
        'TxtUsBox
        '
        Me.TxtUsBox.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsBox.Location = New System.Drawing.Point(513, 182)
        Me.TxtUsBox.Name = "TxtUsBox"
        Me.TxtUsBox.Size = New System.Drawing.Size(166, 22)
        Me.TxtUsBox.TabIndex = 158
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label7.Location = New System.Drawing.Point(398, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 25)
        Me.Label7.TabIndex = 159
        Me.Label7.Text = "U.S Box Office"
        '
        'TxtRating
        '
        Me.TxtRating.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRating.Location = New System.Drawing.Point(513, 211)
        Me.TxtRating.Name = "TxtRating"
        Me.TxtRating.Size = New System.Drawing.Size(50, 22)
        Me.TxtRating.TabIndex = 156
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label8.Location = New System.Drawing.Point(398, 207)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 25)
        Me.Label8.TabIndex = 157
        Me.Label8.Text = "Rating"
        '
        'TxtGenre
        '
        Me.TxtGenre.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGenre.Location = New System.Drawing.Point(513, 150)
        Me.TxtGenre.Name = "TxtGenre"
        Me.TxtGenre.Size = New System.Drawing.Size(166, 22)
        Me.TxtGenre.TabIndex = 154
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label4.Location = New System.Drawing.Point(398, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 25)
        Me.Label4.TabIndex = 155
        Me.Label4.Text = "Genre"
        '
        'TxtTime
        '
        Me.TxtTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTime.Location = New System.Drawing.Point(513, 116)
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.Size = New System.Drawing.Size(32, 22)
        Me.TxtTime.TabIndex = 152
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label3.Location = New System.Drawing.Point(398, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 25)
        Me.Label3.TabIndex = 153
        Me.Label3.Text = "Time"
        '
        'TxtCast
        '
        Me.TxtCast.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCast.Location = New System.Drawing.Point(117, 115)
        Me.TxtCast.Multiline = True
        Me.TxtCast.Name = "TxtCast"
        Me.TxtCast.Size = New System.Drawing.Size(262, 56)
        Me.TxtCast.TabIndex = 150
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label1.Location = New System.Drawing.Point(3, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 25)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "Cast"
        '
        'TxtDirector
        '
        Me.TxtDirector.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDirector.Location = New System.Drawing.Point(117, 83)
        Me.TxtDirector.Name = "TxtDirector"
        Me.TxtDirector.Size = New System.Drawing.Size(262, 22)
        Me.TxtDirector.TabIndex = 148
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label2.Location = New System.Drawing.Point(3, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 25)
        Me.Label2.TabIndex = 149
        Me.Label2.Text = "Director"
        '
        'ButBrowse
        '
        Me.ButBrowse.BackColor = System.Drawing.Color.Black
        Me.ButBrowse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButBrowse.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButBrowse.Location = New System.Drawing.Point(117, 56)
        Me.ButBrowse.Name = "ButBrowse"
        Me.ButBrowse.Size = New System.Drawing.Size(66, 22)
        Me.ButBrowse.TabIndex = 147
        Me.ButBrowse.Text = "Browse"
        Me.ButBrowse.UseVisualStyleBackColor = False
        '
        'TxtPicPath
        '
        Me.TxtPicPath.Enabled = False
        Me.TxtPicPath.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPicPath.Location = New System.Drawing.Point(117, 30)
        Me.TxtPicPath.Name = "TxtPicPath"
        Me.TxtPicPath.Size = New System.Drawing.Size(428, 22)
        Me.TxtPicPath.TabIndex = 146
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label9.Location = New System.Drawing.Point(3, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 25)
        Me.Label9.TabIndex = 145
        Me.Label9.Text = "Poster Path"
        '
        'PicFilm
        '
        Me.PicFilm.Location = New System.Drawing.Point(569, 4)
        Me.PicFilm.Name = "PicFilm"
        Me.PicFilm.Size = New System.Drawing.Size(110, 132)
        Me.PicFilm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFilm.TabIndex = 144
        Me.PicFilm.TabStop = False
        '
        'EditMovieInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 520)
        Me.Controls.Add(Me.CustomPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "EditMovieInfo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Movie Information"
        Me.CustomPanel1.ResumeLayout(False)
        Me.CustomPanel1.PerformLayout()
        CType(Me.PicFilm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CustomPanel1 As CustomPanel
    Public WithEvents PicFilm As System.Windows.Forms.PictureBox
    Friend WithEvents ButBrowse As System.Windows.Forms.Button
    Friend WithEvents TxtPicPath As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtDirector As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTime As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCast As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtGenre As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTrailer As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtUsBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtRating As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtPlot As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtParental As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtUsrCom As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents LblHeader As System.Windows.Forms.Label
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TxtCd2 As System.Windows.Forms.TextBox
    Friend WithEvents ButCd2 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtCd1 As System.Windows.Forms.TextBox
    Friend WithEvents ButCd1 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtSub2 As System.Windows.Forms.TextBox
    Friend WithEvents ButSubCd2 As System.Windows.Forms.Button
    Friend WithEvents TxtSub1 As System.Windows.Forms.TextBox
    Friend WithEvents ButSubCd1 As System.Windows.Forms.Button
End Class
