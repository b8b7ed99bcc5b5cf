' Collects a report name and a destination folder, falling back to defaults, and passes both to
' Utils.CreateReport.
Imports System.IO
Public Class Report
    Private _Utils As New Utils
    Private Sub ButBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBrowse.Click
        ' A cancelled dialog keeps the typed path.
        If FBD.ShowDialog() = DialogResult.OK Then TxtPath.Text = FBD.SelectedPath
    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        Dim Path As String
        Dim Name As String = "Report"
        Path = Application.StartupPath
        ' An empty name becomes "Report" and an empty path becomes the application folder.
        If TxtName.Text <> "" Then
            Name = TxtName.Text
        End If
        If TxtPath.Text <> "" Then
            Path = TxtPath.Text
        End If
        ' Adds a trailing separator, so "C:\Out" becomes "C:\Out\".
        If Not Path.EndsWith(IO.Path.DirectorySeparatorChar) Then Path &= IO.Path.DirectorySeparatorChar
        _Utils.CreateReport(Path, Name)
        Close()
    End Sub

    Private Sub Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ReportColors As Colors = Colors.Instance()
        ReportColors.LoadReportColors()
    End Sub
End Class
