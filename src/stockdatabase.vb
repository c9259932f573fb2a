' Shows the rows of the qoutense table in a grid and lets the user add, edit or delete them
' through text boxes whose names are a column name followed by "TextBox". A three-value state
' (idle, new, edit) set by the Add and Update buttons decides what Save does and which text boxes
' are enabled, so Save must come after one of those buttons. The DataSet dst, adapter da and
' command com are shared form fields, and every change ends with loaddata rebuilding dst and the
' grid.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Public Class stockdatabase

    Private reader As OleDbDataReader
    Private da As OleDbDataAdapter
    Private com As New OleDbCommand
    Dim dst As New DataSet
    Private Enum StateEnum
        StateIdle
        StateNew
        StateEdit
    End Enum

    Private State As StateEnum

    ''' <summary>
    ''' Replaces dst with a fresh DataSet each time, so any unsaved row changes are dropped and the
    ''' grid shows the table as stored; the first two columns are relabelled.
    ''' </summary>
    Private Sub loaddata()
        dst = New DataSet
        da = New OleDb.OleDbDataAdapter("SELECT * FROM `qoutense`", conn)
        da.Fill(dst, "qoutense")
        DataGridView1.DataSource = dst.Tables("qoutense")
        DataGridView1.Columns.Item(0).HeaderText = "Name"
        DataGridView1.Columns.Item(1).HeaderText = "Symbol"
    End Sub

    Private Sub stockdatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        State = StateEnum.StateIdle
        StateChange()
        Try
            Call loaddata()
        Catch ex As OleDbException
            MessageBox.Show("Error Connecting to Database: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Idle clears and disables the text boxes, New enables and then empties them, and Edit only
    ''' enables them so the values copied from the selected row stay.
    ''' </summary>
    Private Sub StateChange()
        ' Save is for a new or edited row only.
        Save_button.Enabled = State <> StateEnum.StateIdle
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
    End Sub
    ''' <summary>
    ''' Clears bindings only on the form's direct child controls.
    ''' </summary>
    Private Sub RemoveDataBindings()
        Dim ctrl As Control
        For Each ctrl In Me.Controls
            ctrl.DataBindings.Clear()
        Next
    End Sub
    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_Button.Click
        State = StateEnum.StateNew

        StateChange()
    End Sub

    Private Sub UpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Update_button.Click
        State = StateEnum.StateEdit
        StateChange()
        ' Moves the binding position to the grid's selected row, so the bindings added next read
        ' that row.
        Me.BindingContext(dst.Tables("qoutense")).Position = Me.DataGridView1.CurrentRow.Index

        Dim ctrl As Control

        ' Binding and then at once unbinding each text box leaves it holding the selected row's
        ' value, for example NameTextBox gets the Name column, while typing no longer writes into
        ' the table.
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.DataBindings.Add("text", dst.Tables("qoutense"), ctrl.Name.Replace("TextBox", ""))
            End If
        Next
        Me.RemoveDataBindings()
        ' The grid stays disabled until an edit is saved, so the selected row index used by Save
        ' cannot change.
        Me.DataGridView1.Enabled = False
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_button.Click

        da = New OleDb.OleDbDataAdapter("SELECT * FROM `qoutense`", conn)
        da.Fill(dst, "qoutense")
        Dim newRow As DataRow
        Dim editrow As DataRow
        Select Case State
            Case StateEnum.StateNew

                ' Each text box fills the column named by its control name with "TextBox" removed.
                newRow = dst.Tables("qoutense").NewRow()
                Try
                    For Each ctrl As Control In Me.Controls
                        If TypeOf ctrl Is TextBox Then
                            newRow(ctrl.Name.Replace("TextBox", "")) = ctrl.Text
                        End If

                    Next

                    dst.Tables("qoutense").Rows.Add(newRow)
                    Dim cBuilder As OleDbCommandBuilder
                    ' The command builder derives the INSERT command that da.Update needs from the
                    ' adapter's SELECT.
                    cBuilder = New OleDbCommandBuilder(da)
                    da.Update(dst, "qoutense")
                    MsgBox("New record has been added", MsgBoxStyle.Information)
                Catch ex As Exception

                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

                    ' After a failed insert the half-added row is discarded by reloading from the
                    ' table.
                    dst = New DataSet
                    Call loaddata()
                    Exit Sub
                End Try

            Case StateEnum.StateEdit
                Try
                    ' Takes the table row at the grid's current index as the row being edited.
                    editrow = dst.Tables("qoutense").Rows(Me.DataGridView1.CurrentRow.Index)

                    editrow.BeginEdit()
                    Dim Sql As String = "update qoutense set ", cmdSql As String
                    com.Parameters.Clear()
                    For Each ctrl As Control In Me.Controls
                        If TypeOf ctrl Is TextBox Then
                            ' Only non-empty boxes are written, so clearing a box leaves that
                            ' column unchanged; with Name and Yahoonse filled the command becomes
                            ' "update qoutense set Name = ?,Yahoonse = ? WHERE yahoonse = ?".
                            If ctrl.Text <> "" Then
                                editrow(ctrl.Name.Replace("TextBox", "")) = ctrl.Text
                                Sql += ctrl.Name.Replace("TextBox", "")
                                Sql = Sql & " = ?,"
                                com.Parameters.AddWithValue("@" & ctrl.Name.Replace("TextBox", ""), ctrl.Text)
                            End If
                        End If
                    Next
                    ' Drops the trailing comma left by the last SET item.
                    Sql = Sql.Remove(Sql.Length - 1, 1)
                    cmdSql = " WHERE yahoonse = ?"
                    ' OleDb binds parameters by position, not name, so the WHERE value must be
                    ' added after all SET values. It is the symbol the row had before the edit.
                    com.Parameters.AddWithValue("@where_yahoonse", editrow("yahoonse", DataRowVersion.Original))
                    cmdSql = Sql & cmdSql
                    com.Connection = conn
                    com.CommandText = cmdSql
                    com.ExecuteNonQuery()
                    MsgBox("Record has been updated", MsgBoxStyle.Information)
                    DataGridView1.Enabled = True
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
                    Call loaddata()
                    Exit Sub
                End Try
        End Select
        State = StateEnum.StateIdle

        StateChange()

        Call loaddata()
    End Sub

    ''' <summary>
    ''' The row to delete is found by the Yahoonse text copied from the selected row, and the name
    ''' shown in the prompt comes from the same copy.
    ''' </summary>
    Private Sub deleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_button.Click
        Me.BindingContext(dst.Tables("qoutense")).Position = Me.DataGridView1.CurrentRow.Index

        Dim ctrl As Control
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.DataBindings.Add("text", dst.Tables("qoutense"), ctrl.Name.Replace("TextBox", ""))
            End If
        Next
        Me.RemoveDataBindings()
        com.CommandText = "Delete from `qoutense` where yahoonse = ?"
        com.Parameters.Clear()
        com.Parameters.AddWithValue("@yahoonse", YahoonseTextBox.Text)

        Dim DelOK As DialogResult = MsgBox("Are you Sure You want to Delete " & NameTextBox.Text, MsgBoxStyle.YesNo, "Confirmation")

        ' Answering No leaves the table untouched, but the text boxes still hold the copied
        ' values.
        If DelOK = Windows.Forms.DialogResult.Yes Then
            com.Connection = conn
            com.ExecuteNonQuery()
            Call loaddata()
        End If

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub


End Class
