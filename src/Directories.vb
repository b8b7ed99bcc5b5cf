' Edits a comma-separated folder list kept in Settings.MDirectories. Loading splits it into the
' list box, the add and remove buttons change the box, and saving joins the box back into one
' string and closes the form. The import lets Exists mean Directory.Exists.
Imports System.IO.Directory
Public Class Directories

  Private dirs() As String
  Private Sub Directories_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      Dim StrTemp As String
      Dim formColors As Colors = Colors.Instance()
      formColors.LoadDirectoriesColors()

      LstDirectories.Items.Clear()

      If Settings.MDirectories <> "" Then
        dirs = Settings.MDirectories.Split(","c)
        For Each StrTemp In dirs
          LstDirectories.Items.Add(StrTemp)
        Next
      End If
    Catch objException As Exception
      ' If loading fails, the whole stored string is shown as a single entry.
      If Settings.MDirectories.Length > 0 Then LstDirectories.Items.Add(Settings.MDirectories)
    End Try
  End Sub

  Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
    ' The folder dialog opens in the saved movies folder if it exists, otherwise on the desktop.
    If Exists(My.Settings.MoviesDir) Then
      Me.FBD.SelectedPath = My.Settings.MoviesDir
    Else
      Me.FBD.SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
    End If
    If FBD.ShowDialog() = DialogResult.OK AndAlso Me.FBD.SelectedPath <> "" Then
      LstDirectories.Items.Add(Me.FBD.SelectedPath)
    End If
  End Sub

  Private Sub ButRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRemove.Click
    If LstDirectories.SelectedIndex >= 0 Then
      LstDirectories.Items.RemoveAt(LstDirectories.SelectedIndex)
    End If
  End Sub


  Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
    Try
      ' One item is stored as it is. Otherwise each item gets a leading comma, so "C:\a" and
      ' "D:\b" give ",C:\a,D:\b", and the first comma is then removed.
      If LstDirectories.Items.Count = 1 Then
        Settings.MDirectories = LstDirectories.Items(0).ToString
      Else
        Dim s As String
        Settings.MDirectories = ""
        For Each s In LstDirectories.Items
          Settings.MDirectories = Settings.MDirectories + "," + s
        Next
        ' With an empty list the string is still empty here, so Remove throws and the setting
        ' stays empty.
        Settings.MDirectories = Settings.MDirectories.Remove(0, 1)
      End If
    Catch objException As Exception
    End Try
    ' The form closes whether or not saving succeeded.
    Me.Close()
  End Sub

End Class
