Imports System.Data.OleDb
''' <summary>
''' A form for viewing and editing the users table. The grid shows the table. Update and Delete copy
''' the selected row into the text boxes through short-lived data bindings. Save then writes the
''' boxes back to the database, either by an adapter insert or by a parameterised command.
''' </summary>
Public Class userdetails
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Shared adapter on "SELECT * FROM users". It is rebuilt on each reload, and Save's insert
    ''' path needs it to be the adapter that filled the current dataset.
    ''' </summary>
    Dim da As OleDbDataAdapter
    ''' <summary>
    ''' Reused for both the update and the delete; its parameters are cleared before each use.
    ''' </summary>
    Dim com As New OleDbCommand
    ''' <summary>
    ''' Grid data source; replaced by a fresh dataset on each reload.
    ''' </summary>
    Dim dst As New DataSet
    ''' <summary>
    ''' Picks the branch in StateChange and in SaveButton_Click.
    ''' </summary>
    Dim State As StateEnum
    ''' <summary>
    ''' Idle clears and disables the inputs, New enables and clears them, and Edit enables them
    ''' without clearing, so the values copied in by UpdateButton stay.
    ''' </summary>
    Private Enum StateEnum
        StateIdle
        StateNew
        StateEdit

    End Enum

    Private Sub loaddata()
        Try


            dst = New DataSet
            da = New OleDbDataAdapter("SELECT * FROM users", conn)

            da.Fill(dst, "users")
            DataGridView1.DataSource = dst.Tables("users")
            ' Hides the second column in the order SELECT * returns it, so this depends on the
            ' table's column order.
            DataGridView1.Columns(1).Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub


    Private Sub userdetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            ' StateChange isn't called here, so the inputs keep their designer settings until a
            ' button runs it.
            State = StateEnum.StateIdle

            Try
                da = New OleDbDataAdapter("SELECT * FROM users", conn)

                ' Fills the dataset created with the field, not a new one.
                da.Fill(dst, "users")
                DataGridView1.DataSource = dst.Tables("users")
                DataGridView1.Columns(1).Visible = False


            Catch ex As OleDbException
                ' Database errors are only shown here; any other exception reaches the outer
                ' handler, which also calls uploaderror.
                MessageBox.Show("Error Connecting to Database: " + ex.Message)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub StateChange()
        Try


            Select Case State
                Case StateEnum.StateIdle

                    checks.cLearMe(Me)

                    checks.Disable_Txt(Me)

                Case StateEnum.StateNew

                    checks.Enable_Txt(Me)

                    checks.cLearMe(Me)

                Case StateEnum.StateEdit


                    checks.Enable_Txt(Me)


            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub RemoveDataBindings()
        Try


            Dim ctrl As Control
            For Each ctrl In Me.Controls
                ctrl.DataBindings.Clear()
                ' The bound boxes sit inside the group boxes.
                For Each child As Control In ctrl.Controls
                    child.DataBindings.Clear()
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub UpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updatebutton.Click
        Try

            Dim c As Control
            State = StateEnum.StateEdit
            StateChange()

            ' The grid's row index is used as the table row index, so the bindings below pick up
            ' that row's values.
            Me.BindingContext(dst.Tables("users")).Position = Me.DataGridView1.CurrentRow.Index

            For Each c In GroupBox1.Controls
                If TypeOf c Is TextBox Then
                    ' The column name is the control name without "TextBox", so LastNameTextBox
                    ' binds to LastName. A name with no matching column makes Add throw, and the
                    ' outer handler reports it.
                    c.DataBindings.Add("text", dst.Tables("users"), c.Name.Replace("TextBox", ""))
                End If

            Next
            For Each c In GroupBox2.Controls
                If TypeOf c Is TextBox Then
                    c.DataBindings.Add("text", dst.Tables("users"), c.Name.Replace("TextBox", ""))
                End If

            Next
            ' Removing the bindings keeps the copied text but detaches the boxes, so typing
            ' doesn't change the DataTable until Save runs its UPDATE.
            RemoveDataBindings()

            ' Disabled so the selected row can't change during the edit; it is re-enabled only
            ' after a successful update.
            DataGridView1.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try

    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveButton.Click
        Try


            Select Case State
                Case StateEnum.StateNew
                    Dim dr As DataRow
                    Dim ctrl As Control
                    ' NewRow takes the table's schema but isn't in the table until Rows.Add.
                    dr = dst.Tables("users").NewRow
                    Try
                        For Each ctrl In GroupBox1.Controls
                            If TypeOf ctrl Is TextBox Then

                                dr(ctrl.Name.Replace("TextBox", "")) = ctrl.Text
                            End If
                        Next
                        For Each ctrl In GroupBox2.Controls
                            If TypeOf ctrl Is TextBox Then

                                dr(ctrl.Name.Replace("TextBox", "")) = ctrl.Text
                            End If
                        Next
                        ' Overwrites whatever plain text the loop put into the Password column.
                        dr("Password") = hashpassword(PasswordTextBox.Text)
                        dst.Tables("users").Rows.Add(dr)

                        ' The builder derives the insert command from the adapter's SELECT; Update
                        ' then inserts the row that Rows.Add marked as Added.
                        Dim cBuilder As New OleDbCommandBuilder(da)
                        da.Update(dst, "users")

                        MsgBox("New record has been added", MsgBoxStyle.Information)


                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
                        ' Reloading drops the unsaved row. Exit Sub skips the return to idle, so
                        ' the form stays in the New state with the entries intact.
                        dst = New DataSet
                        da = New OleDbDataAdapter("SELECT * FROM users", conn)

                        da.Fill(dst, "users")
                        DataGridView1.DataSource = dst.Tables("users")
                        DataGridView1.Columns(1).Visible = False
                        Exit Sub

                    End Try
                Case StateEnum.StateEdit
                    Try
                        com.Connection = conn
                        ' OleDb parameters are positional, so the AddWithValue calls below must
                        ' follow the order of the ? marks, with LoginID last for the WHERE.
                        com.CommandText = "update users set [Password]=?, lastname=?, firstname=?, mintradeamount=?, brokerfee=?, beginningcash=?, basecashpercent=? where LoginID=?"
                        com.Parameters.Clear()
                        ' A password left as loaded keeps its stored hash; a new one is hashed.
                        com.Parameters.AddWithValue("?", If(PasswordTextBox.Text = dst.Tables("users").Rows(Me.DataGridView1.CurrentRow.Index)("Password", DataRowVersion.Original).ToString, PasswordTextBox.Text, hashpassword(PasswordTextBox.Text)))
                        com.Parameters.AddWithValue("?", LastNameTextBox.Text)
                        com.Parameters.AddWithValue("?", FirstNameTextBox.Text)
                        com.Parameters.AddWithValue("?", MinTradeAmountTextBox.Text)
                        com.Parameters.AddWithValue("?", BrokerFeeTextBox.Text)
                        com.Parameters.AddWithValue("?", BeginningCashTextBox.Text)
                        ' Taken from a combo box, unlike the other fields.
                        com.Parameters.AddWithValue("?", BaseCashPercentComboBox.Text)
                        ' Identifies the row and is not itself updated.
                        com.Parameters.AddWithValue("?", LoginIDTextBox.Text)
                        com.ExecuteNonQuery()

                        MsgBox("Record has been updated", MsgBoxStyle.Information)
                        ' Reloaded, so that a later edit starts from the saved values.
                        loaddata()

                        DataGridView1.Enabled = True
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
                        dst = New DataSet
                        da = New OleDbDataAdapter("SELECT * FROM users", conn)

                        da.Fill(dst, "users")
                        DataGridView1.DataSource = dst.Tables("users")
                        DataGridView1.Columns(1).Visible = False
                        Exit Sub

                    End Try
            End Select
            ' Reached after a successful save, or directly when State was Idle and no case ran.
            State = StateEnum.StateIdle
            StateChange()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' A password is stored as a salted PBKDF2 (SHA-256) hash: the salt and the hash in Base64,
    ''' joined by ":".
    ''' </summary>
    Private Function hashpassword(ByVal password As String) As String
        ' A 16-byte random salt, 100000 iterations and a 32-byte key. Base64 makes the salt 24
        ' characters and the hash 44, so the result is 69 characters with the colon. The salt is
        ' new on each call, so hashing the same password twice gives different strings.
        Using pbkdf2 As New Security.Cryptography.Rfc2898DeriveBytes(password, 16, 100000, Security.Cryptography.HashAlgorithmName.SHA256)
            Return Convert.ToBase64String(pbkdf2.Salt) & ":" & Convert.ToBase64String(pbkdf2.GetBytes(32))
        End Using
    End Function

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closebutton.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub deleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deletebutton.Click
        Try


            Dim c As Control
            Dim MyDialogResult As DialogResult


            ' Binds only GroupBox1's boxes, which is enough to fill LoginIDTextBox for the prompt
            ' and the DELETE.
            Me.BindingContext(dst.Tables("users")).Position = Me.DataGridView1.CurrentRow.Index
            For Each c In GroupBox1.Controls
                If TypeOf c Is TextBox Then
                    c.DataBindings.Add("text", dst.Tables("users"), c.Name.Replace("TextBox", ""))
                End If
            Next
            RemoveDataBindings()

            ' MsgBox returns a MsgBoxResult, and its Yes has the same value, 6, as
            ' DialogResult.Yes.
            MyDialogResult = MsgBox("Are you Sure You want to Delete " & LoginIDTextBox.Text, MsgBoxStyle.YesNo, "Confirmation")
            If MyDialogResult = Windows.Forms.DialogResult.Yes Then
                com.Connection = conn
                com.CommandText = "delete from users where LoginID=?"
                com.Parameters.Clear()
                com.Parameters.AddWithValue("?", LoginIDTextBox.Text)
                com.ExecuteNonQuery()
                ' Reloads so the grid no longer lists the deleted user.
                loaddata()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
End Class
