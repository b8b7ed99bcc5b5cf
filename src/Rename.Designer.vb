<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rename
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
        Me.TxtMovieName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButRename = New System.Windows.Forms.Button()
        Me.CustomPanel1 = New MyFilms.CustomPanel()
        Me.CustomPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtMovieName
        '
        Me.TxtMovieName.Location = New System.Drawing.Point(15, 38)
        Me.TxtMovieName.Name = "TxtMovieName"
        Me.TxtMovieName.Size = New System.Drawing.Size(307, 20)
        Me.TxtMovieName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("JasmineUPC", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.PeachPuff
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 25)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Movie Name"
        '
        'ButRename
        '
        Me.ButRename.AutoSize = True
        Me.ButRename.Image = My.Resources.Resources.Rename
        Me.ButRename.Location = New System.Drawing.Point(240, 64)
        Me.ButRename.Name = "ButRename"
        Me.ButRename.Size = New System.Drawing.Size(82, 58)
        Me.ButRename.TabIndex = 98
        Me.ButRename.UseVisualStyleBackColor = True
        '
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.CustomPanel1.BackColor2 = System.Drawing.SystemColors.WindowFrame
        Me.CustomPanel1.Controls.Add(Me.ButRename)
        Me.CustomPanel1.Controls.Add(Me.Label1)
        Me.CustomPanel1.Controls.Add(Me.TxtMovieName)
        Me.CustomPanel1.Location = New System.Drawing.Point(-1, 0)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(332, 132)
        Me.CustomPanel1.TabIndex = 99
        '
        'Rename
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.ClientSize = New System.Drawing.Size(330, 131)
        Me.Controls.Add(Me.CustomPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Rename"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rename"
        Me.CustomPanel1.ResumeLayout(False)
        Me.CustomPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TxtMovieName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButRename As System.Windows.Forms.Button
    Friend WithEvents CustomPanel1 As MyFilms.CustomPanel
End Class
