''' <summary>
''' Shows a progress bar reset to a 0–100 range, and lets the user stop work by setting the main
''' form's Abort flag before closing.
''' </summary>
Public Class FindProgress

    Private Sub FindProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Resources.MyFilms1
        Dim appColors As Colors = Colors.Instance()
        appColors.LoadFindProgressColors()
        FindProg.Value = 0
        FindProg.Maximum = 100
        ' Handles pending window messages so the form can paint before loading returns.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub ButAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAbort.Click
        My.Forms.Main.Abort = True
        Me.Close()
    End Sub

End Class
