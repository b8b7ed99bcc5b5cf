<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class About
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
        Me.TxtAbout = New System.Windows.Forms.TextBox
        Me.ButOk = New System.Windows.Forms.Button
        Me.ButEmail = New System.Windows.Forms.Button
        Me.ButUpdates = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TxtAbout
        '
        Me.TxtAbout.BackColor = System.Drawing.SystemColors.WindowText
        Me.TxtAbout.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtAbout.ForeColor = System.Drawing.Color.Gold
        Me.TxtAbout.Location = New System.Drawing.Point(27, 179)
        Me.TxtAbout.Multiline = True
        Me.TxtAbout.Name = "TxtAbout"
        Me.TxtAbout.ReadOnly = True
        Me.TxtAbout.Size = New System.Drawing.Size(240, 141)
        Me.TxtAbout.TabIndex = 1
        Me.TxtAbout.TabStop = False
        Me.TxtAbout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButOk
        '
        Me.ButOk.BackColor = System.Drawing.SystemColors.ControlText
        Me.ButOk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButOk.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButOk.Location = New System.Drawing.Point(25, 324)
        Me.ButOk.Name = "ButOk"
        Me.ButOk.Size = New System.Drawing.Size(46, 26)
        Me.ButOk.TabIndex = 2
        Me.ButOk.Text = "OK"
        Me.ButOk.UseVisualStyleBackColor = False
        '
        'ButEmail
        '
        Me.ButEmail.BackColor = System.Drawing.SystemColors.ControlText
        Me.ButEmail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButEmail.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButEmail.Location = New System.Drawing.Point(77, 324)
        Me.ButEmail.Name = "ButEmail"
        Me.ButEmail.Size = New System.Drawing.Size(104, 26)
        Me.ButEmail.TabIndex = 3
        Me.ButEmail.Text = "E-Mail Author"
        Me.ButEmail.UseVisualStyleBackColor = False
        '
        'ButUpdates
        '
        Me.ButUpdates.BackColor = System.Drawing.SystemColors.ControlText
        Me.ButUpdates.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ButUpdates.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButUpdates.Location = New System.Drawing.Point(187, 324)
        Me.ButUpdates.Name = "ButUpdates"
        Me.ButUpdates.Size = New System.Drawing.Size(80, 26)
        Me.ButUpdates.TabIndex = 4
        Me.ButUpdates.Text = "Updates"
        Me.ButUpdates.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(209, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "V4.2"
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.MyFilms.My.Resources.Resources.AboutFormRed
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(289, 364)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButUpdates)
        Me.Controls.Add(Me.ButEmail)
        Me.Controls.Add(Me.ButOk)
        Me.Controls.Add(Me.TxtAbout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.TransparencyKey = System.Drawing.Color.Red
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtAbout As System.Windows.Forms.TextBox
    Friend WithEvents ButOk As System.Windows.Forms.Button
    Friend WithEvents ButEmail As System.Windows.Forms.Button
    Friend WithEvents ButUpdates As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
