<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Top10Progress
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
        Me.CustomPanel1 = New MyFilms.CustomPanel
        Me.LblSearching = New System.Windows.Forms.Label
        Me.ProgBarMovie = New System.Windows.Forms.ProgressBar
        Me.ProgBarAll = New System.Windows.Forms.ProgressBar
        Me.CustomPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CustomPanel1
        '
        Me.CustomPanel1.Controls.Add(Me.LblSearching)
        Me.CustomPanel1.Controls.Add(Me.ProgBarMovie)
        Me.CustomPanel1.Controls.Add(Me.ProgBarAll)
        Me.CustomPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomPanel1.Location = New System.Drawing.Point(0, 0)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(360, 100)
        Me.CustomPanel1.TabIndex = 0
        '
        'LblSearching
        '
        Me.LblSearching.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblSearching.Location = New System.Drawing.Point(10, 8)
        Me.LblSearching.Name = "LblSearching"
        Me.LblSearching.Size = New System.Drawing.Size(340, 20)
        Me.LblSearching.TabIndex = 0
        Me.LblSearching.Text = "Searching..."
        '
        'ProgBarMovie
        '
        Me.ProgBarMovie.Location = New System.Drawing.Point(10, 36)
        Me.ProgBarMovie.Maximum = 3
        Me.ProgBarMovie.Name = "ProgBarMovie"
        Me.ProgBarMovie.Size = New System.Drawing.Size(340, 20)
        Me.ProgBarMovie.TabIndex = 1
        '
        'ProgBarAll
        '
        Me.ProgBarAll.Location = New System.Drawing.Point(10, 66)
        Me.ProgBarAll.Maximum = 10
        Me.ProgBarAll.Name = "ProgBarAll"
        Me.ProgBarAll.Size = New System.Drawing.Size(340, 20)
        Me.ProgBarAll.TabIndex = 2
        '
        'Top10Progress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 100)
        Me.Controls.Add(Me.CustomPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Top10Progress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Searching Top 10"
        Me.CustomPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CustomPanel1 As MyFilms.CustomPanel
    Friend WithEvents LblSearching As System.Windows.Forms.Label
    Friend WithEvents ProgBarMovie As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgBarAll As System.Windows.Forms.ProgressBar
End Class
