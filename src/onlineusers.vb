Imports MySql.Data.MySqlClient
Public Class onlineusers
    Dim reader As Odbc.OdbcDataReader
    Dim da As MySqlDataAdapter
    Dim dst As New DataSet
    Private Sub onlineusers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The shared connection is opened only when it is closed, with its connection string
            ' taken from settings, and the Finally block closes it again whether the fill succeeds
            ' or fails.
            If mysqlconn.State = ConnectionState.Closed Then
                mysqlconn.ConnectionString = My.Settings.forumdb
                mysqlconn.Open()
            End If

            ' A new DataSet on each load keeps the "jos_users" table from adding rows to those from
            ' an earlier fill.
            dst = New DataSet
            ' Only users whose hits value is above zero are selected.
            da = New MySqlDataAdapter("select name,username,lastsmartstocklogin,hits,email from jos_users where hits > 0", mysqlconn)
            da.Fill(dst, "jos_users")
            dataGridView1.DataSource = dst.Tables("jos_users")
            ' The count is read from the grid after binding, so it reflects the rows just filled.
            Label1.Text = "No of users are " & dataGridView1.RowCount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            ' Each error is shown to the user and also passed to uploaderror with its stack trace.
            uploaderror(ex.Message, ex.StackTrace)
        Finally
            mysqlconn.Close()
        End Try

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
