' An about dialog that fills its text box with a fixed message on load. Its buttons close the
' form, build a mailto URI for the default mail handler, or pass a web address to Explorer.
Imports System.Diagnostics

Public Class About

Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    TxtAbout.Text = "MyFilms - V4.2 Was Written By TELRILIN WELMEVIA And It's A Trade Mark." & vbCrLf & _
"I Know No One Buy Software Today's But Think About The Developer..." & vbCrLf & _
"Is This The World You Want To Live In ?" & vbCrLf & _
"This Software Costs Only $10 A Price Of A Film With Popcorn :)"
End Sub

Private Sub ButOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOk.Click
Me.Close()
End Sub

Private Sub ButEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEmail.Click
    Dim strsubject As String = "MyFilms - Comment"
    Dim strbody As String = ""
    Dim blnsuccess As Boolean = True
    Dim strmail As String = "author@mail.example"
    ' The prefix check ignores case, so an address that already starts with the scheme does not
    ' get it twice.
    If LCase(Microsoft.VisualBasic.Left(strmail, 7)) <> "mailto:" Then
        strmail = "mailto:" & strmail
    End If
    If strsubject <> "" Then
        strmail = strmail & "?subject=" & strsubject
    End If
    If strbody <> "" Then
        ' "?" starts the query only when no subject was added. Otherwise "&" joins the body to the
        ' subject parameter.
        strmail = strmail & IIf(strsubject = "", "?", "&")
        strmail = strmail & "body=" & strbody
    End If
    Try
        ' Starting a mailto URI hands it to whatever handler is registered. If the start fails,
        ' the Catch keeps the exception from escaping the click handler.
        System.Diagnostics.Process.Start(strmail)
    Catch
        blnsuccess = False
    End Try
End Sub

Private Sub ButUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUpdates.Click
    Shell("explorer.exe http://www.updates.example")
End Sub

End Class
