' Records and maintains the trades of one equity, chosen by Cequityid, in an OleDb database and
' shows them in a Telerik grid. On load the form fills the grid with that equity's Trades rows,
' sets the side from TMethod, and works out commission live from shares and price. Saving inserts
' a Trades row, then folds it into the matching Equity row through updateequity, stores the symbol
' in settings, closes the form and triggers the recommendation button. Editing starts with
' btnedit, which copies the current grid row into the fields and enables Update and Delete, which
' act on that trade and reload the grid. Every database call shares one command object, so each
' one resets its text and parameters first.
Imports System.Data.OleDb
Imports Telerik.WinControls.UI

Public Class Addtrade
    ''' <summary>
    ''' Held at class level so that the catch in updateequity can close the reader if the failure
    ''' came while it was still open.
    ''' </summary>
    Private reader As OleDbDataReader
    Private da As OleDbDataAdapter
    ''' <summary>
    ''' One command is reused by every database method. Each sets Connection and CommandText and
    ''' clears Parameters before binding, because parameters left from an earlier call would
    ''' otherwise be bound into the next statement.
    ''' </summary>
    Private com As New OleDbCommand
    Private dst As New DataSet
    Private dtrade As New DataSet
    ''' <summary>
    ''' Selects which clear and enable mode StateChange applies; as an enum field it starts at
    ''' StateIdle, its zero value.
    ''' </summary>
    Dim State As StateEnum
    Dim newtradeid As Integer
    Dim deltradeid As Integer

    ''' <summary>
    ''' Rebuilds the grid from scratch. A new DataSet drops any stale or edited rows before it is
    ''' refilled with the Trades rows whose fkequityid equals Cequityid, which is placed straight
    ''' into the SQL text. Called after update, delete and a failed save so that the grid matches
    ''' the table.
    ''' </summary>
    Private Sub loaddata()

        Try

            dst = New DataSet
            da = New OleDbDataAdapter("SELECT * FROM Trades where fkequityid=" & Cequityid & "", conn)
            da.Fill(dst, "Trades")
            dataGridView1.DataSource = dst.Tables("Trades")

           
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())

        End Try

    End Sub
    Private Sub Addtrade_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try


            da = New OleDbDataAdapter("SELECT * FROM Trades where fkequityid=" & Cequityid & "", conn)
            dst.Clear()
            da.Fill(dst, "Trades")
            dataGridView1.DataSource = dst.Tables("Trades")
            ' Label6 holds the trade side that calculatecommission reads and that is saved as
            ' BuySellType. If TMethod is neither "Buy" nor "Sell" it keeps its designer text, and
            ' calculatecommission then treats the trade as a sell.
            If TMethod = "Buy" Then
                Label6.Text = "Buy"
            ElseIf TMethod = "Sell" Then
                Label6.Text = "Sell"
            End If
           
            fkequityidTextBox.Text = Cequityid
            ' Runs after Label6 is set so that the commission sign matches the side. Update and
            ' Delete start disabled because no trade has been loaded into pktradeidTextBox yet,
            ' and only btnedit enables them.
            calculatecommission()
            Btnupdate.Enabled = False
            deletebutton.Enabled = False
            savebutton.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())

        End Try


    End Sub
    Private Enum StateEnum
        StateIdle
        StateNew
        StateEdit
    End Enum

    ''' <summary>
    ''' Applies State through checks. Idle clears the fields and then disables them, New enables
    ''' them and then clears them, and Edit only enables them so the loaded values stay.
    ''' </summary>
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

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())

        End Try
    End Sub
    ''' <summary>
    ''' Clears the bindings of the form's top-level controls only; controls nested inside panels or
    ''' group boxes are not reached by this loop.
    ''' </summary>
    Private Sub RemoveDataBindings()
        Try

            For Each ctrl As Control In Controls
                ctrl.DataBindings.Clear()
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())

        End Try

    End Sub

    ''' <summary>
    ''' Commission is shares times price times brokerfee, negated for anything other than "Buy".
    ''' Example: 100 shares at 12.5 with brokerfee 0.01 gives 12.5, or -12.5 as a sell. Val returns
    ''' 0 for non-numeric text, so empty fields give 0. It is worked out again whenever the shares or
    ''' the price change.
    ''' </summary>
    Private Sub calculatecommission() Handles tradedsharesTextBox.TextChanged, PricepershareTextBox.TextChanged
        Try

            If Label6.Text = "Buy" Then
                ' Val reads only the leading number, so "12abc" counts as 12. The product is
                ' written back to the box as text.
                commissionTextBox.Text = Val(tradedsharesTextBox.Text) * Val(PricepershareTextBox.Text) * brokerfee
            Else
                commissionTextBox.Text = Val(tradedsharesTextBox.Text) * Val(PricepershareTextBox.Text) * brokerfee * -1

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())

        End Try

    End Sub

    ''' <summary>
    ''' OleDb parameters are positional: each ? takes the next added value, whatever name it
    ''' carries. The AddWithValue calls must therefore follow the column order in the SQL. The text
    ''' box strings are passed unconverted, and the provider converts them.
    ''' </summary>
    Private Sub UpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnupdate.Click

        Try

            com.Connection = conn
            com.CommandText = "UPDATE `Trades` SET  `TradedShares` = ?, `PricePerShare` = ?, `Commission` = ?, `BuySellType` = ?, `Equitysymbol` = ?, `portname` = ?, `TradeDate` = ? WHERE (`pktradeID` = ?)"
            com.Parameters.Clear()
            com.Parameters.AddWithValue("@TradedShares", Me.tradedsharesTextBox.Text)
            com.Parameters.AddWithValue("@PricePerShare", Me.PricepershareTextBox.Text)
            com.Parameters.AddWithValue("@Commission", Me.commissionTextBox.Text)
            com.Parameters.AddWithValue("@BuySellType", Me.Label6.Text)
            com.Parameters.AddWithValue("@Equitysymbol", Tradedshare)
            com.Parameters.AddWithValue("@portname", Portname)
            com.Parameters.AddWithValue("@TradeDate", Format(TradeDateDateTimePicker.Value, "yyy-MM-dd"))
            ' The key is the trade loaded by Select Row, kept in pktradeidTextBox, whichever grid
            ' row is current now.
            com.Parameters.AddWithValue("@pktradeID", pktradeidTextBox.Text)
            com.ExecuteNonQuery()
            MsgBox("Record has been updated", MsgBoxStyle.Information)
            ' After a successful update the grid is reloaded and Update and Delete are disabled
            ' again, so btnedit is needed before the next change. Unlike Save, this path leaves
            ' the Equity row as it was.
            loaddata()
            Btnupdate.Enabled = False
            deletebutton.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
            loaddata()

        End Try

    End Sub

    ''' <summary>
    ''' Order matters here. The trade row is inserted first, and updateequity then adjusts Equity
    ''' cash, shares and commission from the same field values, so the fields must not change in
    ''' between. updateequity catches its own errors, so the success message and the close still
    ''' happen if that second step fails.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savebutton.Click

        Try


            com.Connection = conn
            com.CommandText = "insert into trades(fkequityid,tradedshares,pricepershare,commission,tradedate,buyselltype,equitysymbol,portname) values(?,?,?,?,?,?,?,?)"
            com.Parameters.Clear()
            com.Parameters.AddWithValue("@fkequityid", fkequityidTextBox.Text)
            com.Parameters.AddWithValue("@tradedshares", tradedsharesTextBox.Text)
            com.Parameters.AddWithValue("@pricepershare", PricepershareTextBox.Text)
            com.Parameters.AddWithValue("@commission", commissionTextBox.Text)
            com.Parameters.AddWithValue("@tradedate", TradeDateDateTimePicker.Text)
            com.Parameters.AddWithValue("@buyselltype", Label6.Text)
            com.Parameters.AddWithValue("@equitysymbol", Tradedshare)
            com.Parameters.AddWithValue("@portname", Portname)

            com.ExecuteNonQuery()
            Call updateequity()
            MsgBox("New record has been added", MsgBoxStyle.Information)

            My.Settings.lasttraded = Tradedshare

            ' The form closes before the click on Recommendation's button is raised, so the
            ' recommendation runs after both this trade and its Equity update have been written.
            Me.Close()
            Recommendation.btnrecommend.PerformClick()
           


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
            loaddata()

        End Try

    End Sub
    ''' <summary>
    ''' Folds the saved trade into its Equity row for Tradedshare and Cportid. A buy adds the shares
    ''' and spends their value from cash, a sell takes the shares off and brings their value into
    ''' cash, and commission is always added. Example: 50 shares at 10 on a buy with currentcash 1000
    ''' and portcontrol 2000 gives cash 500 and portcontrol 2250.
    ''' </summary>
    Private Sub updateequity()
        Dim commission As Single
        Dim lastcash As Single
        Dim equity As Single
        Dim share As Single

        Try


            com.Connection = conn
            com.CommandText = "Select * from `Equity` where equitysymbol = ? and fkportfolioid = ?"
            com.Parameters.Clear()
            com.Parameters.AddWithValue("@equitysymbol", Tradedshare)
            com.Parameters.AddWithValue("@fkportfolioid", Cportid)

            ' Read moves to the first matching row. If no Equity row matches, HasRows is False and
            ' lastcash, share, equity and commission keep their zero defaults. The UPDATE below
            ' still runs with those values, but its WHERE uses the same key and so matches no row.
            reader = com.ExecuteReader()
            reader.Read()
            If reader.HasRows Then

                If TMethod = "Buy" Then
                    lastcash = reader.Item("currentcash") - (Val(PricepershareTextBox.Text) * Val(tradedsharesTextBox.Text))
                    share = reader.Item("currentshares") + Val(tradedsharesTextBox.Text)
                    ' On a buy, portcontrol grows by half the traded value, so 50 shares at 10
                    ' adds 250. A sell leaves it unchanged.
                    equity = reader.Item("portcontrol") + ((Val(PricepershareTextBox.Text) * Val(tradedsharesTextBox.Text)) / 2)

                    ' commissionTextBox holds the signed value from calculatecommission. A sell of
                    ' 100 shares at 12.5 with brokerfee 0.01 therefore adds -12.5, which lowers
                    ' the stored total.
                    commission = reader.Item("commission") + commissionTextBox.Text
                Else
                    lastcash = reader.Item("currentcash") + (Val(PricepershareTextBox.Text) * Val(tradedsharesTextBox.Text))
                    share = reader.Item("currentshares") - Val(tradedsharesTextBox.Text)
                    equity = reader.Item("portcontrol")

                    commission = reader.Item("commission") + commissionTextBox.Text
                End If

            End If


            ' The reader must be closed before the same command and connection run the UPDATE;
            ' OleDb refuses a second execution while a reader is open on the connection.
            reader.Close()

            com.CommandText = "Update `equity` set Lasttradeprice = ?,portcontrol = ?,commission = ?,currentcash = ?,currentshares = ? where equitysymbol = ? and fkportfolioid = ?"
            com.Parameters.Clear()
            ' Lasttradeprice becomes this trade's price. The parameters again follow the order of
            ' the ? placeholders in the statement.
            com.Parameters.AddWithValue("@Lasttradeprice", Val(PricepershareTextBox.Text))
            com.Parameters.AddWithValue("@portcontrol", equity)
            com.Parameters.AddWithValue("@commission", commission)
            com.Parameters.AddWithValue("@currentcash", lastcash)
            com.Parameters.AddWithValue("@currentshares", share)
            com.Parameters.AddWithValue("@equitysymbol", Tradedshare)
            com.Parameters.AddWithValue("@fkportfolioid", Cportid)

            com.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
            ' Closes the reader only when the failure left it open, so that later commands on the
            ' shared connection can run.
            If reader IsNot Nothing AndAlso reader.IsClosed = False Then reader.Close()

        End Try
    End Sub
    
    ''' <summary>
    ''' Copies a grid row into the edit fields. Setting shares and then price raises
    ''' calculatecommission twice with the old Label6. The stored commission is assigned afterwards
    ''' and overwrites that result, so the value shown is the saved one. pktradeidTextBox receives
    ''' the trade key that Update later targets.
    ''' </summary>
    Private Sub UpdatePanelInfo(ByVal currentRow As GridViewRowInfo)

        Try


            If Not currentRow Is Nothing AndAlso Not TypeOf currentRow Is GridViewNewRowInfo Then
                tradedsharesTextBox.Text = CStr(currentRow.Cells("tradedshares").Value)
                PricepershareTextBox.Text = CStr(currentRow.Cells("Pricepershare").Value)
                commissionTextBox.Text = CStr(currentRow.Cells("commission").Value)
                TradeDateDateTimePicker.Value = CDate(currentRow.Cells("TradeDate").Value)
                Label6.Text = CStr(currentRow.Cells("BuySellType").Value)
                fkequityidTextBox.Text = CStr(currentRow.Cells("fkequityid").Value)

                pktradeidTextBox.Text = CStr(currentRow.Cells("pktradeid").Value)


            Else
                ' For no row, or for the grid's new-row placeholder, the value fields are blanked
                ' and the date is reset to today. pktradeidTextBox and fkequityidTextBox keep
                ' their earlier contents.
                tradedsharesTextBox.Text = String.Empty
                PricepershareTextBox.Text = String.Empty

                commissionTextBox.Text = String.Empty
                TradeDateDateTimePicker.Value = Now.Date
                Label6.Text = String.Empty


            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())

        End Try


    End Sub


    ''' <summary>
    ''' Writes the fields back into the bound DataRowView by column positions 1 to 7, so it depends
    ''' on the column order that SELECT * returns for Trades; position 0 is left as it is. BeginEdit
    ''' and EndEdit commit the seven values as one edit of the DataSet row only, not of the
    ''' database.
    ''' </summary>
    Private Sub UpdateGridInfo(ByVal currentRow As GridViewRowInfo)

        Try


            If currentRow Is Nothing Then

                Return

            End If
            Dim currentDataRowView As DataRowView = CType(currentRow.DataBoundItem, DataRowView)
            If Not currentDataRowView Is Nothing Then
                currentDataRowView.BeginEdit()
                currentDataRowView(1) = pktradeidTextBox.Text
                currentDataRowView(2) = fkequityidTextBox.Text
                currentDataRowView(3) = tradedsharesTextBox.Text
                currentDataRowView(4) = PricepershareTextBox.Text
                currentDataRowView(5) = commissionTextBox.Text
                currentDataRowView(6) = Label6.Text
                currentDataRowView(7) = TradeDateDateTimePicker.Value

                currentDataRowView.EndEdit()

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())

        End Try

    End Sub


    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closebutton.Click

        Try


            Me.Close()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())

        End Try

    End Sub

    Private Sub deleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deletebutton.Click
        Try

            ' The key comes from the first cell of the grid's current row, not from
            ' pktradeidTextBox, so the row deleted is whichever row is selected at the moment of
            ' the click.
            Dim tradeid As String = CStr(dataGridView1.CurrentRow.Cells(0).Value)

            com.Connection = conn
            com.CommandText = "Delete from `Trades` where pktradeid = ?"
            com.Parameters.Clear()
            com.Parameters.AddWithValue("@pktradeid", tradeid)
            ' The confirmation is asked only after the command is prepared; answering No leaves
            ' the table and the grid untouched.
            Dim answer As DialogResult = MsgBox("Are you Sure You want to Delete ", vbYesNo, "Confirmation")

            If answer = DialogResult.Yes Then
                com.ExecuteNonQuery()
                loaddata()
            End If

            ' Update and Delete end up enabled whether or not anything was deleted.
            Btnupdate.Enabled = True
            deletebutton.Enabled = True


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")

            Call globalVar.uploaderror(ex.Message, ex.StackTrace())


        End Try

    End Sub

    
    ''' <summary>
    ''' Each MouseEnter and GotFocus handler from here down writes a fixed hint for its control into
    ''' tootltiptext; they share no state beyond that label.
    ''' </summary>
    Private Sub savebutton_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles savebutton.MouseEnter, savebutton.GotFocus

        Try

            tootltiptext.Text = "It will add your trade data to the portfolio, please make sure you have entered all the value correctly"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
        End Try

    End Sub
    Private Sub deletebutton_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles deletebutton.MouseEnter, deletebutton.GotFocus

        Try

            tootltiptext.Text = "It will delete the Selected Row from your trade table."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
        End Try

    End Sub
    Private Sub closebutton_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles closebutton.MouseEnter, closebutton.GotFocus

        Try

            tootltiptext.Text = "Close the form"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
        End Try

    End Sub
    Private Sub Btnupdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnupdate.MouseEnter, Btnupdate.GotFocus

        Try

            tootltiptext.Text = "It will update the data for the Selected trade in the Grid Row."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
        End Try

    End Sub


    Private Sub tradedsharesTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tradedsharesTextBox.MouseEnter, tradedsharesTextBox.GotFocus

        Try

            tootltiptext.Text = "Traded : Enter quantity you have traded."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
        End Try
    End Sub
    Private Sub PricepershareTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PricepershareTextBox.MouseEnter, PricepershareTextBox.GotFocus

        Try

            tootltiptext.Text = " Price: Enter the price at you have traded the shares."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
        End Try
    End Sub
    Private Sub TradeDateDateTimePicker_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TradeDateDateTimePicker.MouseEnter, TradeDateDateTimePicker.GotFocus

        Try

            tootltiptext.Text = "Select the traded Date."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
        End Try
    End Sub
   
    ''' <summary>
    ''' Loads the selected grid row into the fields and switches to edit mode. With Save disabled,
    ''' the loaded values cannot be inserted again from here as a new trade, and Update and Delete
    ''' become available.
    ''' </summary>
    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click

        Try

            UpdatePanelInfo(dataGridView1.CurrentRow)
            savebutton.Enabled = False
            Btnupdate.Enabled = True
            deletebutton.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
        End Try

    End Sub
    ''' <summary>
    ''' The hint says that a row must be selected first, which matches btnedit being the only
    ''' handler that loads a trade and enables Update and Delete.
    ''' </summary>
    Private Sub btnedit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnedit.MouseEnter, btnedit.GotFocus

        Try

            tootltiptext.Text = "Select row to perform update and delete action"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            Call globalVar.uploaderror(ex.Message, ex.StackTrace())
        End Try

    End Sub

   
End Class
