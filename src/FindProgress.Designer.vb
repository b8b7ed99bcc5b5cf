<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindProgress
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CustomPanel1 = New MyFilms.CustomPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.LblLog = New System.Windows.Forms.Label
        Me.ButAbort = New System.Windows.Forms.Button
        Me.FindProg = New System.Windows.Forms.ProgressBar
        Me.CustomPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.Color.Black
        Me.CustomPanel1.BackColor2 = System.Drawing.Color.Black
        Me.CustomPanel1.BorderColor = System.Drawing.SystemColors.Menu
        Me.CustomPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomPanel1.BorderWidth = 2
        Me.CustomPanel1.Controls.Add(Me.PictureBox1)
        Me.CustomPanel1.Controls.Add(Me.PictureBox2)
        Me.CustomPanel1.Controls.Add(Me.PictureBox3)
        Me.CustomPanel1.Controls.Add(Me.PictureBox4)
        Me.CustomPanel1.Controls.Add(Me.LblLog)
        Me.CustomPanel1.Controls.Add(Me.ButAbort)
        Me.CustomPanel1.Controls.Add(Me.FindProg)
        Me.CustomPanel1.Location = New System.Drawing.Point(0, 0)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(490, 93)
        Me.CustomPanel1.TabIndex = 9
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Stripes
        Me.PictureBox1.Location = New System.Drawing.Point(15, 41)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(242, 11)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 118
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.Stripes
        Me.PictureBox2.Location = New System.Drawing.Point(203, 41)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(185, 11)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 119
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Stripes
        Me.PictureBox3.Location = New System.Drawing.Point(15, 67)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(242, 11)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 116
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = My.Resources.Resources.Stripes
        Me.PictureBox4.Location = New System.Drawing.Point(203, 67)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(185, 11)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 117
        Me.PictureBox4.TabStop = False
        '
        'LblLog
        '
        Me.LblLog.AutoSize = True
        Me.LblLog.Font = New System.Drawing.Font("JasmineUPC", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblLog.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblLog.Location = New System.Drawing.Point(11, 12)
        Me.LblLog.Name = "LblLog"
        Me.LblLog.Size = New System.Drawing.Size(54, 24)
        Me.LblLog.TabIndex = 13
        Me.LblLog.Text = "Label1"
        '
        'ButAbort
        '
        Me.ButAbort.AutoSize = True
        Me.ButAbort.Image = My.Resources.Resources.Abort
        Me.ButAbort.Location = New System.Drawing.Point(394, 24)
        Me.ButAbort.Name = "ButAbort"
        Me.ButAbort.Size = New System.Drawing.Size(84, 60)
        Me.ButAbort.TabIndex = 115
        Me.ButAbort.UseVisualStyleBackColor = True
        '
        'FindProg
        '
        Me.FindProg.Location = New System.Drawing.Point(15, 52)
        Me.FindProg.Name = "FindProg"
        Me.FindProg.Size = New System.Drawing.Size(373, 15)
        Me.FindProg.TabIndex = 8
        '
        'FindProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(490, 93)
        Me.Controls.Add(Me.CustomPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FindProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FindProgress"
        Me.CustomPanel1.ResumeLayout(False)
        Me.CustomPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblLog As System.Windows.Forms.Label
    Friend WithEvents FindProg As System.Windows.Forms.ProgressBar
    Friend WithEvents ButAbort As System.Windows.Forms.Button
    Friend WithEvents CustomPanel1 As MyFilms.CustomPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
