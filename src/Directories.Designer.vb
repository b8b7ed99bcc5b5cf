<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Directories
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
    Me.LstDirectories = New System.Windows.Forms.ListBox
    Me.ButAdd = New System.Windows.Forms.Button
    Me.ButRemove = New System.Windows.Forms.Button
    Me.ButSave = New System.Windows.Forms.Button
    Me.FBD = New System.Windows.Forms.FolderBrowserDialog
    Me.Label5 = New System.Windows.Forms.Label
    Me.CustomPanel1 = New MyFilms.CustomPanel
    Me.CustomPanel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'LstDirectories
    '
    Me.LstDirectories.FormattingEnabled = True
    Me.LstDirectories.Location = New System.Drawing.Point(8, 36)
    Me.LstDirectories.Name = "LstDirectories"
    Me.LstDirectories.Size = New System.Drawing.Size(268, 264)
    Me.LstDirectories.TabIndex = 0
    '
    'ButAdd
    '
    Me.ButAdd.BackColor = System.Drawing.SystemColors.ControlText
    Me.ButAdd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
    Me.ButAdd.ForeColor = System.Drawing.Color.OrangeRed
    Me.ButAdd.Location = New System.Drawing.Point(8, 306)
    Me.ButAdd.Name = "ButAdd"
    Me.ButAdd.Size = New System.Drawing.Size(66, 26)
    Me.ButAdd.TabIndex = 3
    Me.ButAdd.Text = "Add"
    Me.ButAdd.UseVisualStyleBackColor = False
    '
    'ButRemove
    '
    Me.ButRemove.BackColor = System.Drawing.SystemColors.ControlText
    Me.ButRemove.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
    Me.ButRemove.ForeColor = System.Drawing.Color.OrangeRed
    Me.ButRemove.Location = New System.Drawing.Point(80, 306)
    Me.ButRemove.Name = "ButRemove"
    Me.ButRemove.Size = New System.Drawing.Size(68, 26)
    Me.ButRemove.TabIndex = 4
    Me.ButRemove.Text = "Remove"
    Me.ButRemove.UseVisualStyleBackColor = False
    '
    'ButSave
    '
    Me.ButSave.BackColor = System.Drawing.SystemColors.ControlText
    Me.ButSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
    Me.ButSave.ForeColor = System.Drawing.Color.OrangeRed
    Me.ButSave.Location = New System.Drawing.Point(212, 306)
    Me.ButSave.Name = "ButSave"
    Me.ButSave.Size = New System.Drawing.Size(64, 26)
    Me.ButSave.TabIndex = 5
    Me.ButSave.Text = "OK"
    Me.ButSave.UseVisualStyleBackColor = False
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.PeachPuff
    Me.Label5.Location = New System.Drawing.Point(3, 9)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(274, 25)
    Me.Label5.TabIndex = 100
    Me.Label5.Text = "Add All Movies And Subtitles Directories"
    '
    'CustomPanel1
    '
    Me.CustomPanel1.BackColor = System.Drawing.Color.Black
    Me.CustomPanel1.BackColor2 = System.Drawing.Color.Black
    Me.CustomPanel1.Controls.Add(Me.Label5)
    Me.CustomPanel1.Controls.Add(Me.LstDirectories)
    Me.CustomPanel1.Controls.Add(Me.ButSave)
    Me.CustomPanel1.Controls.Add(Me.ButAdd)
    Me.CustomPanel1.Controls.Add(Me.ButRemove)
    Me.CustomPanel1.Location = New System.Drawing.Point(0, 0)
    Me.CustomPanel1.Name = "CustomPanel1"
    Me.CustomPanel1.Size = New System.Drawing.Size(284, 342)
    Me.CustomPanel1.TabIndex = 101
    '
    'Directories
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.ControlText
    Me.ClientSize = New System.Drawing.Size(282, 340)
    Me.Controls.Add(Me.CustomPanel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "Directories"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Directories"
    Me.CustomPanel1.ResumeLayout(False)
    Me.CustomPanel1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents LstDirectories As System.Windows.Forms.ListBox
  Friend WithEvents ButAdd As System.Windows.Forms.Button
  Friend WithEvents ButRemove As System.Windows.Forms.Button
  Friend WithEvents ButSave As System.Windows.Forms.Button
  Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents CustomPanel1 As MyFilms.CustomPanel
End Class
