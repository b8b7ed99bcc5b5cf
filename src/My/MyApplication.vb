Namespace My

    ' The following events are available for MyApplication:
    ' 
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active. 
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Try
                ' Checks run in order and the first match wins, so a message naming both a form
                ' and a codec is tagged QT.
                If e.Exception.Message.ToLower.Contains("creating the form") Then
                    My.Forms.Message.ErrorItem = "QT"
                ElseIf e.Exception.Message.ToLower.Contains("not found") Or _
                        e.Exception.Message.ToLower.Contains("mv2player") Then
                    ' Any message containing "not found" lands here, whatever raised it.
                    My.Forms.Message.ErrorItem = "MV2"
                ElseIf e.Exception.Message.ToLower.Contains("codec") Then
                    My.Forms.Message.ErrorItem = "KLITE"
                Else
                    My.Forms.Message.ErrorItem = "UNKOWN"
                    ' Left empty when there is no inner exception, so that report line ends blank.
                    Dim innerMessage As String = ""
                    If e.Exception.InnerException IsNot Nothing Then innerMessage = e.Exception.InnerException.Message
                    ' Only the unmatched category gets a description.
                    My.Forms.Message.ErrorDes = "Please Enter Steps To Recreate The Error : " & vbCrLf & vbCrLf & _
                                               "Exception : " & e.Exception.Message & vbCrLf & vbCrLf & _
                                               "InnerException : " & innerMessage & vbCrLf & vbCrLf & _
                                               "StackTrace : " & e.Exception.StackTrace
                End If
            Catch ex As Exception

            End Try
            ' Outside the Try, so the dialog opens even if sorting failed.
            My.Forms.Message.ShowDialog()
        End Sub

    End Class

End Namespace
