' Lists the current user's portfolios in a Telerik grid and lets the user add, rename, re-date and
' delete them, with a help line that changes as controls get focus or the mouse. loaddata builds a
' fresh DataSet from the portfolio table, filtered by the shared userid, and binds it to
' RadGridView1. The add, update and delete buttons each call it afterwards, so the grid shows what
' is now in the database. Selecting a row copies its name and start date into the edit panel, and
' Update writes the panel back through the bound row and PortfolioTableAdapter. Errors are shown
' in a message box and, in the outer handlers, also passed to uploaderror.
Imports System.Data
Imports System.Data.OleDb
Imports Telerik.WinControls
Public Class create_portfolio
    ''' <summary>
    ''' One command object is shared by add and delete. Its parameters are cleared before each use
    ''' because OleDb binds ? placeholders by position, so leftover values would shift into the
    ''' wrong slots.
    ''' </summary>
    Dim com As New OleDbCommand
    Dim da As OleDbDataAdapter
    Dim dst As New DataSet
    Dim dtrade As New DataSet
    Private Sub loaddata()
        Try
            ' A new DataSet on each call means Fill starts from an empty table instead of adding
            ' rows to the previous load.
            dst = New DataSet
            da = New OleDbDataAdapter("SELECT * FROM portfolio where fkuserid=?", conn)
            ' The parameter name is only a label, because OleDb matches values to ? placeholders
            ' by order, so this single value fills the single placeholder.
            da.SelectCommand.Parameters.AddWithValue("@fkuserid", userid)
            da.Fill(dst, "portfolio")
            RadGridView1.DataSource() = dst.Tables("portfolio")

            ' Column widths are fitted after binding, so they match the data just loaded.
            For Each itm As Telerik.WinControls.UI.GridViewDataColumn In RadGridView1.Columns
                itm.BestFit()

            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub create_portfolio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            loaddata()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the selected portfolio, then its equities by id, then their trades. Only a Yes answer
    ''' deletes; No and Cancel just reload.
    ''' </summary>
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        Try
            Try


                ' The MsgBox result is compared with DialogResult.Yes, and both Yes values equal
                ' 6, so only Yes enters the delete path.
                Dim ans As Integer = MsgBox("This will delete all the equities and trades done under this portfolio", vbYesNoCancel, "Shall i Delete")
                If ans = DialogResult.Yes Then
                    ' Cell 0 of the current row is used as the portfolio key here and in the
                    ' equity delete below. With no current row, this line throws, and the inner
                    ' handler reports the error and reloads.
                    Me.PortfolioTableAdapter.DeleteQuery(RadGridView1.CurrentRow.Cells.Item(0).Value)
                    com.Connection = conn
                    com.Parameters.Clear()
                    ' Equities are tied to the portfolio by fkportfolioid and must go before the
                    ' trade cleanup, which finds its targets by their missing equity.
                    com.CommandText = "delete from equity  WHERE (`fkportfolioid` = ?)"
                    com.Parameters.AddWithValue("@fkportfolioid", RadGridView1.CurrentRow.Cells.Item(0).Value)
                    com.ExecuteNonQuery()

                    ' Trades belong to the portfolio through its equities, deleted above, so the
                    ' trades left without an equity are removed.
                    com.Parameters.Clear()
                    com.CommandText = "delete from trades where fkequityid not in (select pkequityid from equity)"
                    com.ExecuteNonQuery()


                    loaddata()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation, "error")
                loaddata()
                Exit Sub
            End Try
            ' Runs after Yes, No or Cancel. After Yes, the grid has already been reloaded once
            ' inside the block.
            loaddata()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub UpdatePanelInfo(ByVal currentRow As Telerik.WinControls.UI.GridViewRowInfo)

        Try
            ' Telerik's new-row placeholder has no data behind it, so it is treated like no
            ' selection and clears the panel.
            If Not currentRow Is Nothing AndAlso Not TypeOf currentRow Is Telerik.WinControls.UI.GridViewNewRowInfo Then
                txtportfolioname.Text = CType(currentRow.Cells("portfolioname").Value, String)
                ' A null start date cannot be converted to Date. The exception is caught below, so
                ' the panel keeps whatever it showed before.
                dtstartdate.Value = CType(currentRow.Cells("portstartdate").Value, Date)


            Else
                txtportfolioname.Text = String.Empty
                ' With nothing selected, the date picker resets to today with no time part, the
                ' default for a new portfolio.
                dtstartdate.Value = Now.Date

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub UpdateGridInfo(ByVal currentRow As Telerik.WinControls.UI.GridViewRowInfo)

        Try
            If Not currentRow Is Nothing Then
                ' The grid is bound to a DataTable, so each row's bound item is a DataRowView. A
                ' row with nothing bound behind it skips the update.
                Dim rowView As DataRowView = DirectCast(currentRow.DataBoundItem, DataRowView)

                If Not rowView Is Nothing Then
                    ' Editing the bound row first makes the grid show the new values at once. The
                    ' adapter call then saves them to the database.
                    rowView.BeginEdit()
                    rowView("portfolioname") = Me.txtportfolioname.Text
                    rowView("portstartdate") = Me.dtstartdate.Value
                    rowView.EndEdit()
                    ' The first column of the bound row is passed as the key, the same column the
                    ' delete uses from cell 0.
                    Me.PortfolioTableAdapter.UpdateQuery(Me.txtportfolioname.Text, dtstartdate.Value, rowView.Item(0))
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try

    End Sub

    Private Sub btnupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnupdate.Click
        Try
            UpdateGridInfo(RadGridView1.CurrentRow)

            ' The reload replaces the locally edited row with what the database now holds.
            loaddata()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        Try
            Try
                com.Connection = conn

                com.Parameters.Clear()
                ' The values fill the three ? placeholders in the order they are added below:
                ' user, name, date.
                com.CommandText = "INSERT INTO Portfolio (fkUserID,PortfolioName, PortStartDate) VALUES (?,?,?)"
                com.Parameters.AddWithValue("@fkUserID", userid)
                com.Parameters.AddWithValue("@PortfolioName", txtportfolioname.Text)
                ' The date is sent as text from CStr, so its format follows the current culture
                ' settings.
                com.Parameters.AddWithValue("@PortStartDate", CStr(dtstartdate.Value))
                com.ExecuteNonQuery()
                ' A successful insert reloads the grid so the new row appears, with its
                ' database-assigned key in column 0.
                loaddata()
            Catch ex As Exception
                ' Insert errors are only shown here and do not reach the outer handler, so they
                ' are not passed to uploaderror.
                MsgBox(ex.Message, vbExclamation, "error")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try


    End Sub
    Private Sub RadGridView1_CurrentRowChanged(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.CurrentRowChangedEventArgs) Handles RadGridView1.CurrentRowChanged
        Try
            ' Current-row changes, row collection changes and grid clicks all refresh the panel.
            ' The three handlers keep the fields in step with whichever row is current.
            UpdatePanelInfo(RadGridView1.CurrentRow)

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub


    Private Sub RadGridView1_RowsChanged(ByVal sender As [Object], ByVal e As Telerik.WinControls.UI.GridViewCollectionChangedEventArgs) Handles RadGridView1.RowsChanged
        Try
            ' Fires when rows change, including when loaddata rebinds, so the panel follows the
            ' new current row after every reload.
            UpdatePanelInfo(RadGridView1.CurrentRow)

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub RadGridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadGridView1.Click
        Try
            UpdatePanelInfo(RadGridView1.CurrentRow)

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Focus and mouse-enter share one handler, so keyboard and mouse users see the same help text.
    ''' </summary>
    Private Sub RadGridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadGridView1.GotFocus, RadGridView1.MouseEnter
        Try
            tootltiptext.Text = "The Grid View of your portfolio. You can select a Row for Updating data or deleting row."
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Only focus is handled here, so hovering over the add button does not change the help text.
    ''' </summary>
    Private Sub btnadd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnadd.GotFocus
        Try
            tootltiptext.Text = " It will create portfolio account, please make sure you have entered all the value correctly"
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnclose_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclose.GotFocus, btnclose.MouseEnter
        Try
            tootltiptext.Text = "Close the form"
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btndelete_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btndelete.GotFocus, btndelete.MouseEnter
        Try
            tootltiptext.Text = " It will delete the Selected Row from your portfolio."
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnupdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnupdate.GotFocus, btnupdate.MouseEnter
        Try
            tootltiptext.Text = "It will update the data for the Selected portfolio in the Grid Row."
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub dtstartdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtstartdate.GotFocus, dtstartdate.MouseEnter
        Try
            tootltiptext.Text = "Select the start date of your portfolio, this help monitor performance."
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub txtportfolioname_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            tootltiptext.Text = "Select the name of the portfolio"
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the form background shows the general description of the form.
    ''' </summary>
    Private Sub create_portfolio_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick

        Try
            tootltiptext.Text = "Portfolio Creation form. You can create multiple portfolio to maintain different account."
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try

    End Sub


End Class
