''' <summary>
''' Small dialog: Button1 closes it, and Button2 points the WebBrowser1 control on the Browser form
''' at the forum page. Every handler shows any exception in a message box and passes its message and
''' stack trace to uploaderror.
''' </summary>
Public Class OnlineDetails

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' This uses the Browser form's default instance. Navigate only changes its page and
            ' does not show that form.
            Browser.WebBrowser1.Navigate("http://www.traderforum.example/forum")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
End Class
