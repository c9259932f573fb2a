' A small form: one button closes it, and the feedback button stores an export address in the url
' field only while internetconn is true.
Imports System.Net.WebClient
Imports System.Net.Mime.MediaTypeNames
Public Class Feedback

    Dim url As String

    Private Sub Feedback_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btn_Click(sender As System.Object, e As System.EventArgs) Handles btn.Click
        Me.Close()
    End Sub

    Private Sub btnfeedback_Click(sender As System.Object, e As System.EventArgs) Handles btnfeedback.Click
        ' When internetconn is false, clicking the feedback button does nothing.
        If internetconn Then
            url = "http://www.stockhistory.example/history/export.php?stockcode="

        End If

    End Sub
End Class
