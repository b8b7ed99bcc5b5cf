<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report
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
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.CustomPanel1 = New MyFilms.CustomPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButBrowse = New System.Windows.Forms.Button()
        Me.TxtPath = New System.Windows.Forms.TextBox()
        Me.CustomPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.CustomPanel1.Controls.Add(Me.Label1)
        Me.CustomPanel1.Controls.Add(Me.TxtName)
        Me.CustomPanel1.Controls.Add(Me.ButSave)
        Me.CustomPanel1.Controls.Add(Me.Label9)
        Me.CustomPanel1.Controls.Add(Me.ButBrowse)
        Me.CustomPanel1.Controls.Add(Me.TxtPath)
        Me.CustomPanel1.Location = New System.Drawing.Point(0, 0)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(391, 215)
        Me.CustomPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label1.Location = New System.Drawing.Point(140, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 25)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = "Report File Name"
        '
        'TxtName
        '
        Me.TxtName.Location = New System.Drawing.Point(141, 37)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(124, 20)
        Me.TxtName.TabIndex = 0
        Me.TxtName.Text = "MyMovies"
        Me.TxtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButSave
        '
        Me.ButSave.AutoSize = True
        Me.ButSave.Image = My.Resources.Resources.Report
        Me.ButSave.Location = New System.Drawing.Point(162, 148)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(82, 58)
        Me.ButSave.TabIndex = 134
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label9.Location = New System.Drawing.Point(10, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 25)
        Me.Label9.TabIndex = 133
        Me.Label9.Text = "Report Path"
        '
        'ButBrowse
        '
        Me.ButBrowse.BackColor = System.Drawing.Color.Black
        Me.ButBrowse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButBrowse.ForeColor = System.Drawing.Color.OrangeRed
        Me.ButBrowse.Location = New System.Drawing.Point(309, 114)
        Me.ButBrowse.Name = "ButBrowse"
        Me.ButBrowse.Size = New System.Drawing.Size(66, 22)
        Me.ButBrowse.TabIndex = 132
        Me.ButBrowse.Text = "Browse"
        Me.ButBrowse.UseVisualStyleBackColor = False
        '
        'TxtPath
        '
        Me.TxtPath.Location = New System.Drawing.Point(15, 88)
        Me.TxtPath.Name = "TxtPath"
        Me.TxtPath.Size = New System.Drawing.Size(360, 20)
        Me.TxtPath.TabIndex = 2
        '
        'Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(390, 214)
        Me.Controls.Add(Me.CustomPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Report"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.CustomPanel1.ResumeLayout(False)
        Me.CustomPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CustomPanel1 As MyFilms.CustomPanel
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ButBrowse As System.Windows.Forms.Button
    Friend WithEvents TxtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents ButSave As System.Windows.Forms.Button
End Class
