Imports System.Data.OleDb

''' <summary>
''' Login dialog that decides whether the main window's RadPanelBar1 gets enabled, using a per-user
''' CSV that is cached in the application folder and the local users table.
''' </summary>
Public Class LoginForm1
    Dim Reader As OleDbDataReader
    ''' <summary>
    ''' com is reused for every lookup and insert in OK_Click, so its parameters are cleared before
    ''' each new command text.
    ''' </summary>
    Dim com As New OleDb.OleDbCommand

    ''' <summary>
    ''' A cached CSV with zero posts skips the local lookup and forces a fresh download. Otherwise,
    ''' a known LoginID closes the form at once. An unknown LoginID falls through to download the
    ''' CSV and register it.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim fileReader As String
        Try
            com.Connection = conn
            Dim fld As String = Nothing
            Dim udata As String
            If txtusername.Text = "" Then
                MsgBox("Please enter your registered Username at Traderforum.example", , "Username Required")
                Exit Sub
            End If
            ' For user "bob" this gives "<app folder>\bob.csv", the same path checkforpposts
            ' reads.
            fileReader = My.Application.Info.DirectoryPath & "\" & txtusername.Text & ".csv"
            ' AndAlso runs checkforpposts only when the file exists, since its parser opens that
            ' file.
            If My.Computer.FileSystem.FileExists(fileReader) AndAlso checkforpposts() = False Then
            Else
                com.CommandText = "Select * from `users` where LoginID = ?"
                com.Parameters.Clear()
                com.Parameters.AddWithValue("@LoginID", txtusername.Text)
                ' Each branch closes Reader before com runs again or the form closes.
                Reader = com.ExecuteReader
                If Reader.HasRows = True Then
                    Reader.Read()
                    userid = Reader("pkuserid")
                    My.Forms.MDIParent.RadPanelBar1.Enabled = True
                    Reader.Close()
                    Me.Close()
                    Exit Sub
                Else
                    Reader.Close()
                End If
            End If


            ' The username is appended as the userdata query value. The response body becomes the
            ' CSV.
            udata = My.Settings.smartstockweb & "/websmartstock/smartstockusers/default.aspx?userdata=" & txtusername.Text & ""
            ' DownloadFile without an overwrite argument fails if the file exists, so any stale
            ' copy is removed first.
            If My.Computer.FileSystem.FileExists(fileReader) Then
                My.Computer.FileSystem.DeleteFile(fileReader)
            End If
            My.Computer.Network.DownloadFile(udata, fileReader)
            fileReader = My.Application.Info.DirectoryPath & "\" & txtusername.Text & ".csv"

            Dim delimiter As String = ","
            Dim fieldData As String()
            ' Each data row holds the user id, login id and first name in fields 0 to 2, and the
            ' post count in field 3.
            Using parser As New FileIO.TextFieldParser(fileReader)
                parser.SetDelimiters(New String() {delimiter})
                Do Until parser.EndOfData
                    fieldData = parser.ReadFields()
                    ' A row whose first field is "userid" is the header and is skipped.
                    If fieldData(0) <> "userid" Then
                        userid = fieldData(0)
                        fld = fieldData(1)

                        com.CommandText = "Select * from `users` where LoginID = ?"
                        com.Parameters.Clear()
                        com.Parameters.AddWithValue("@LoginID", txtusername.Text)
                        Reader = com.ExecuteReader
                        If Reader.HasRows = True Then
                            Reader.Close()
                        Else
                            Reader.Close()
                            ' OleDb binds ? markers by position, so the AddWithValue calls must
                            ' stay in column order. Broker fee and base cash percent get fixed
                            ' defaults.
                            com.CommandText = "insert into users(pkuserid,loginid,Firstname,brokerfee,basecashpercent) values (?,?,?,'.05','50')"
                            com.Parameters.Clear()
                            com.Parameters.AddWithValue("@pkuserid", userid)
                            com.Parameters.AddWithValue("@loginid", fieldData(1))
                            com.Parameters.AddWithValue("@Firstname", fieldData(2))
                            com.ExecuteNonQuery()
                        End If
                        ' The string field is compared with 0 numerically. A user with zero posts
                        ' is still inserted, but the panel stays disabled and the form stays open.
                        If fieldData(3) = 0 Then
                            MsgBox("You have made any post to the forum , please make atleast one post  to activate the software", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Title:="No Post in forum")
                            Exit Sub
                        End If


                        My.Forms.MDIParent.RadPanelBar1.Enabled = True
                    End If

                Loop
            End Using

            ' userid is only set from a data row, so a download with just a header leaves its
            ' prior value. A zero means not registered.
            If userid = 0 Then
                MsgBox(" You are not a registered member of Traderforum.example, Please register and login again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Title:="Not Registered")
                System.Diagnostics.Process.Start("http://www.traderforum.example")
                Exit Sub
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Only the first non-header row of the cached CSV decides. Zero posts shows a message and
    ''' gives False. Any other count enables the panel and gives True. A file without data rows
    ''' gives False.
    ''' </summary>
    Private Function checkforpposts() As Boolean

        Dim fieldData As String()
        Dim delimiter As String = ","
        Using reader1 As New FileIO.TextFieldParser(My.Application.Info.DirectoryPath & "\" & txtusername.Text & ".csv")
            reader1.SetDelimiters(New String() {delimiter})
            Do Until reader1.EndOfData
                fieldData = reader1.ReadFields()
                If fieldData(3) <> "posts" Then
                    If fieldData(3) = 0 Then
                        MsgBox("You have made any post to the forum , please make atleast one post  to activate the software", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Title:="No Post in forum")
                        checkforpposts = False
                        Return False
                    Else
                        checkforpposts = True
                        My.Forms.MDIParent.RadPanelBar1.Enabled = True
                        Return True
                    End If

                End If

            Loop
        End Using

    End Function

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Try
            Me.Close()
            ' Closing the form alone would leave the application running with the panel disabled.
            System.Windows.Forms.Application.Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub LoginForm1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim Dbpath1 As String = System.Windows.Forms.Application.StartupPath & "\smartstock.mdb"
            ' The connection string cannot be changed while the connection is open, so it is
            ' closed first.
            If conn.State = ConnectionState.Open Then conn.Close()

            conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Dbpath1 & ";Persist Security Info=False"

            If conn.State = ConnectionState.Closed Then conn.Open()

            ' The panel stays disabled until OK_Click enables it.
            My.Forms.MDIParent.RadPanelBar1.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub


End Class
