''' <summary>
''' The error report that MyApplication_UnhandledException opens. ErrorItem names the category of
''' the error; ErrorDes, set only for UNKOWN, is the report the user can copy.
''' </summary>
Public Class Message
    Public ErrorItem As String = ""
    Public ErrorDes As String = ""

    Private Sub Message_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtErrorDes.Visible = False
        Select Case ErrorItem
            Case "QT"
                LblMessage.Text = "The trailer player could not be created. Please install a player for trailers and try again."
            Case "MV2"
                LblMessage.Text = "The player or a file was not found. Please check the player directory in Settings and the film's files."
            Case "KLITE"
                LblMessage.Text = "A codec is missing. Please install a codec pack that plays this film."
            Case Else
                LblMessage.Text = "An unexpected error occurred. Please send this report to the author:"
                TxtErrorDes.Text = ErrorDes
                TxtErrorDes.Visible = True
        End Select
    End Sub

    Private Sub ButOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOk.Click
        Close()
    End Sub

End Class
