<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Message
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
        Me.LblMessage = New System.Windows.Forms.Label
        Me.TxtErrorDes = New System.Windows.Forms.TextBox
        Me.ButOk = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LblMessage
        '
        Me.LblMessage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblMessage.Location = New System.Drawing.Point(12, 9)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(460, 40)
        Me.LblMessage.TabIndex = 0
        '
        'TxtErrorDes
        '
        Me.TxtErrorDes.Location = New System.Drawing.Point(12, 52)
        Me.TxtErrorDes.Multiline = True
        Me.TxtErrorDes.Name = "TxtErrorDes"
        Me.TxtErrorDes.ReadOnly = True
        Me.TxtErrorDes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtErrorDes.Size = New System.Drawing.Size(460, 200)
        Me.TxtErrorDes.TabIndex = 1
        '
        'ButOk
        '
        Me.ButOk.Location = New System.Drawing.Point(397, 260)
        Me.ButOk.Name = "ButOk"
        Me.ButOk.Size = New System.Drawing.Size(75, 25)
        Me.ButOk.TabIndex = 2
        Me.ButOk.Text = "OK"
        '
        'Message
        '
        Me.AcceptButton = Me.ButOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 295)
        Me.Controls.Add(Me.LblMessage)
        Me.Controls.Add(Me.TxtErrorDes)
        Me.Controls.Add(Me.ButOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Message"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MyFilms - Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblMessage As System.Windows.Forms.Label
    Friend WithEvents TxtErrorDes As System.Windows.Forms.TextBox
    Friend WithEvents ButOk As System.Windows.Forms.Button
End Class
