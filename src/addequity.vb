' Form code for adding, editing and deleting equity holdings in a user's portfolio, each holding
' stored as a row in the equity table plus an opening Buy row in the trades table. On load it
' fills a shared symbol table from a CSV file beside the program and binds it to the equity combo,
' loads the user's portfolios, and then shows the selected portfolio's holdings in the grid
' through loaddata. Adding takes two steps: btnselect checks that the chosen symbol is not already
' in the portfolio and enables savebutton, which inserts the equity row and its trade; changing
' the combo selection re-enables btnselect. Clicking or moving in the grid copies the row into the
' input panel, which btnupdate writes back to both tables, and btndelete removes the holding and
' its trades. All database handlers share one command object, and the save, update and delete
' handlers call loaddata afterwards to refresh the grid.
Imports System.Data.OleDb
Imports Telerik.WinControls.UI
Imports System.IO


Public Class addequity
    ''' <summary>
    ''' Helper whose Empty_Checks is run against the whole form at the start of a save, before any
    ''' other validation.
    ''' </summary>
    Private checks As New texthandling()
    ''' <summary>
    ''' Reader shared by the handlers that query through com. Each handler closes it before com runs
    ''' again, since other commands on the connection fail while a reader is open.
    ''' </summary>
    Dim reader As OleDb.OleDbDataReader
    Dim da As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' One command object is reused by every database handler. OleDb binds ? placeholders by
    ''' position, so each handler clears Parameters and adds values in the exact order of the
    ''' placeholders; the names given to AddWithValue are only labels.
    ''' </summary>
    Dim com As New OleDb.OleDbCommand
    ''' <summary>
    ''' Holds the selected portfolio's equity rows that the grid is bound to; loaddata clears and
    ''' refills it.
    ''' </summary>
    Dim dst As New DataSet
    Dim dtrade As New DataSet
    ''' <summary>
    ''' Id read back after inserting a holding, used as the foreign key of its opening trade.
    ''' </summary>
    Dim newequityid As Integer
    ''' <summary>
    ''' Symbol, the combo's value member, of the chosen equity. It is set on load and in btnselect
    ''' and read by SaveButton_Click.
    ''' </summary>
    Dim equitysymbol As String

    ''' <summary>
    ''' Reloads the grid with the holdings of the portfolio chosen in cmbportid. Clearing dst first
    ''' stops Fill from appending onto rows already loaded. The SELECT column order fixes the cell
    ''' positions used elsewhere: 0 is pkequityid, 1 fkportfolioid, 2 equitysymbol, and 3 to 8
    ''' follow the list, which UpdateGridInfo relies on.
    ''' </summary>
    Private Sub loaddata()
        Try
            dst.Clear()
            da = New OleDb.OleDbDataAdapter("SELECT pkequityid,fkportfolioid,equitysymbol,OriginalPrice,Originalshares,commission,BuyResistance,SellResistance,equitystartdate FROM equity where fkportfolioid=?", conn)
            da.SelectCommand.Parameters.AddWithValue("fkportfolioid", cmbportid.SelectedValue)
            da.Fill(dst, "equity")
            DataGridView1.DataSource = dst.Tables("equity")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub
    ''' <summary>
    ''' Builds the symbol list, loads the user's portfolios and, when one exists, the grid, then
    ''' fills in default resistance values. The symbol table is read from disk only while it has no
    ''' rows, so later loads rebind the rows already read instead of parsing the CSV again.
    ''' </summary>
    Private Sub addequity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            com.Connection = conn

            If stocksymbol.Rows.Count = 0 Then
                ' Columns are added only when the table has none, so a table that has columns but
                ' no rows is refilled without duplicating them.
                If stocksymbol.Columns.Count = 0 Then
                    stocksymbol.Columns.Add("name", Type.GetType("System.String"))
                    stocksymbol.Columns.Add("yahoonse", Type.GetType("System.String"))
                End If
                ' The CSV must sit in the program's folder. A missing file raises an exception
                ' that the general handler shows and logs, and the rest of the load is skipped.
                Dim path As String = My.Application.Info.DirectoryPath & "\EQUITY_L.csv"
                Dim delimeter As String = ","
                Dim newRow As DataRow
                Dim companies() As String

                Using parser As New FileIO.TextFieldParser(path)
                    parser.SetDelimiters(delimeter)
                    While Not parser.EndOfData
                        companies = parser.ReadFields()

                        ' Skips the header row, recognised by its first field. Every other line
                        ' has the symbol in field 0 and the company name in field 1, so a line
                        ' "ABC,Abc Ltd" gives name "Abc Ltd" as the display text and "ABC" as the
                        ' value.
                        If (companies(0) <> "SYMBOL") Then
                            newRow = stocksymbol.NewRow()
                            newRow(0) = companies(1)
                            newRow(1) = companies(0)

                            stocksymbol.Rows.Add(newRow)
                        End If
                    End While
                End Using
                cmbequity.DataSource = stocksymbol
                cmbequity.DisplayMember = "name"
                cmbequity.ValueMember = "yahoonse"
            Else
                cmbequity.DataSource = stocksymbol
                cmbequity.DisplayMember = "name"
                cmbequity.ValueMember = "yahoonse"
            End If

            ' Portfolios for the logged-in user are loaded before the check below, which treats an
            ' empty selection as meaning none exist and stops before loaddata runs.
            PortfolioTableAdapter.FillByportfolioid(SmartstockDataSet.Portfolio, Userid)

            If cmbportid.SelectedValue = Nothing Then
                MsgBox("You have not created portfolio, Please Create portfolio First", MsgBoxStyle.OkCancel, "No Portfolio")
                Exit Sub
            End If
            loaddata()
            EquityTableAdapter.Fill(SmartstockDataSet.Equity)
            ' Default resistances of 10; the hints for these boxes suggest keeping them between 5
            ' and 15.
            BuyResistanceTextBox.Text = 10
            SellResistanceTextBox.Text = 10


            ' Starting value of the symbol field; btnselect overwrites it with the symbol actually
            ' chosen.
            equitysymbol = cmbequity.SelectedValue

            tootltiptext.Text = " You have selected " + cmbportid.Text + " Portfolio"
            ' Saving stays disabled until btnselect has accepted a symbol that is not yet in the
            ' portfolio.
            savebutton.Enabled = False

        Catch ex As OleDbException
            MessageBox.Show("Error Connecting to Database: " & ex.Message)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new holding and its opening Buy trade from the input panel. Original cash, current
    ''' cash and portcontrol all start at price times shares, the current quote price equals the
    ''' original price, and the last trade price is 0. For a price of 100.5 and 10 shares, each cash
    ''' column gets 1005.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savebutton.Click
        Dim query As String
        Dim cashflow As Single
        Dim originalprice As Single
        Dim originalshare As Single
        Dim originalcash As Single
        Try
            checks.Empty_Checks(Me)
            ' btnselect is disabled only after it accepts a symbol, and choosing another symbol
            ' re-enables it. An enabled button therefore means the current choice has not been
            ' checked.
            If btnselect.Enabled Then
                MsgBox("You have not selected the equity", MsgBoxStyle.Critical, "Select Equity")
                Exit Sub
            End If
            If String.IsNullOrEmpty(OriginalPriceTextBox.Text) Or String.IsNullOrEmpty(OriginalSharesTextBox.Text) Then
                MsgBox("Please enter value for Price or Shares", MsgBoxStyle.Critical, "No Value Entered")
                Exit Sub
            Else
                ' Val reads the leading number in the text and returns 0 when there is none, so
                ' "12.5abc" becomes 12.5 and "abc" becomes 0 without raising an error.
                originalprice = CSng(Val(OriginalPriceTextBox.Text))
                originalshare = CSng(Val(OriginalSharesTextBox.Text))
            End If


            ' Both cash values are recomputed from the text rather than taken from the Single
            ' fields, and both give the same product, for example 100.5 * 10 = 1005.
            originalcash = Val(Val(OriginalPriceTextBox.Text) * Val(OriginalSharesTextBox.Text))
            cashflow = Val(Val(OriginalPriceTextBox.Text) * Val(OriginalSharesTextBox.Text))
            'add values to equity table using sql query
            query = "Insert into equity(fkportfolioid,fkuserid,equitysymbol,originalprice,originalshares,originalcash,currentquoteprice,lasttradeprice,currentcash,currentshares,commission,BuyResistance,SellResistance,portcontrol,equitystartdate,lastupdated"
            ' There are fifteen placeholders for sixteen columns. lasttradeprice, the eighth
            ' column, is written as the literal 0, so the parameters below go straight from
            ' currentquoteprice to currentcash.
            query += ") Values (?,?,?,?,?,?,?,0,?,?,?,?,?,?,?,?)"

            com.CommandText = query
            com.Parameters.Clear()
            com.Parameters.AddWithValue("fkportfolioid", cmbportid.SelectedValue)
            com.Parameters.AddWithValue("fkuserid", Userid)
            ' Stores an empty string when no symbol has been set.
            com.Parameters.AddWithValue("equitysymbol", If(equitysymbol, ""))
            com.Parameters.AddWithValue("originalprice", originalprice)
            com.Parameters.AddWithValue("originalshares", originalshare)
            com.Parameters.AddWithValue("originalcash", originalcash)
            com.Parameters.AddWithValue("currentquoteprice", originalprice)
            com.Parameters.AddWithValue("currentcash", originalcash)
            com.Parameters.AddWithValue("currentshares", originalshare)
            com.Parameters.AddWithValue("commission", Val(commissionbuyTextBox.Text))
            com.Parameters.AddWithValue("BuyResistance", Val(BuyResistanceTextBox.Text))
            com.Parameters.AddWithValue("SellResistance", Val(SellResistanceTextBox.Text))
            com.Parameters.AddWithValue("portcontrol", cashflow)
            ' The start date is the purchase date chosen in the date picker, as btnupdate stores it.
            com.Parameters.AddWithValue("equitystartdate", Format(EquityStartDateDateTimePicker.Value, "yyy-MM-dd"))
            ' lastupdated is the current time as text, formatted with the machine's culture
            ' settings.
            com.Parameters.AddWithValue("lastupdated", Now.ToString)
            com.ExecuteNonQuery()
            tootltiptext.Text = " Data Saved successfully to equity table"
            ' The opening trade belongs to the holding just inserted, the one with the highest id.
            com.CommandText = "select max(pkequityid) from equity"
            com.Parameters.Clear()
            reader = com.ExecuteReader
            reader.Read()
            newequityid = reader(0)
            reader.Close()

            com.Connection = conn
            query = "Insert into trades ("

            query += "fkequityid,pricepershare,commission,tradedshares,tradedate,buyselltype,equitysymbol,portname"
            query += ") Values ("
            ' The trade type is fixed as 'Buy' in the SQL text, which leaves seven parameters.
            query += "?,?,?,?,?,'Buy',?,?)"
            ' Any earlier trades under the new holding's id are removed first, so its opening Buy
            ' trade is the only one left.
            com.CommandText = "delete from trades where fkequityid=?"
            com.Parameters.Clear()
            com.Parameters.AddWithValue("fkequityid", newequityid)
            com.ExecuteNonQuery()
            com.CommandText = query
            com.Parameters.Clear()
            com.Parameters.AddWithValue("fkequityid", newequityid)
            com.Parameters.AddWithValue("pricepershare", Val(OriginalPriceTextBox.Text))
            com.Parameters.AddWithValue("commission", Val(commissionbuyTextBox.Text))
            com.Parameters.AddWithValue("tradedshares", Val(OriginalSharesTextBox.Text))
            com.Parameters.AddWithValue("tradedate", Format(EquityStartDateDateTimePicker.Value, "yyy-MM-dd"))
            com.Parameters.AddWithValue("equitysymbol", If(equitysymbol, ""))
            ' The portfolio's display text is stored with the trade as its portname.
            com.Parameters.AddWithValue("portname", cmbportid.Text)
            com.ExecuteNonQuery()

            ' Save is disabled again. Adding another holding needs a new symbol choice and a new
            ' check through btnselect.
            savebutton.Enabled = False
            tootltiptext.Text = " Data Saved successfully to Equity  and trade table"
            loaddata()
        Catch ex As Exception
            ' Errors whose message starts with "Conversion" get a short prompt and return at once,
            ' with no logging and no reload. Every other error is shown, logged and followed by a
            ' grid reload.
            If (ex.Message.StartsWith("Conversion")) Then
                MsgBox("You have not entered data correctly , please correct any mistake")
                Exit Sub
            End If
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
            loaddata()
        End Try

    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closebutton.Click
        Try

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Focus and mouse-over both show the same hint in the status text. The other hint handlers
    ''' below follow this pattern.
    ''' </summary>
    Private Sub cmbequity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbequity.GotFocus, cmbequity.MouseEnter
        Try
            tootltiptext.Text = "Select the Equity you wish to add to the selected Portfolio."


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the input panel back to the holding selected in the grid, identified by its first
    ''' cell, pkEquityID, and then to that holding's earliest trade. Portfolio and symbol are in
    ''' neither update, so only prices, shares, commission, resistances and date change.
    ''' OriginalCash and PortControl are both recalculated as price times shares.
    ''' </summary>
    Private Sub btnupdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnupdate.Click
        Try
            ' The inner handler shows the message and reloads the grid without calling
            ' uploaderror. The outer handler therefore sees only errors raised from inside that
            ' handler.
            Try
                com.Connection = conn
                com.CommandText = "UPDATE `Equity` SET  `OriginalPrice` = ?, `OriginalShares` =?, `OriginalCash` = ?,  `Commission` = ?, `BuyResistance` = ?, `SellResistance` = ?, `PortControl` = ?, `EquityStartDate` = ? WHERE `pkEquityID` = ?"
                com.Parameters.Clear()
                com.Parameters.AddWithValue("OriginalPrice", OriginalPriceTextBox.Text)
                com.Parameters.AddWithValue("OriginalShares", OriginalSharesTextBox.Text)
                ' Multiplying two text values makes VB convert each one to a number first, so "20"
                ' * "5" gives 100. Text that is not a number throws here, and the equity update
                ' does not run.
                com.Parameters.AddWithValue("OriginalCash", Val(OriginalPriceTextBox.Text * OriginalSharesTextBox.Text))
                com.Parameters.AddWithValue("Commission", Val(commissionbuyTextBox.Text))
                com.Parameters.AddWithValue("BuyResistance", BuyResistanceTextBox.Text)
                com.Parameters.AddWithValue("SellResistance", SellResistanceTextBox.Text)
                com.Parameters.AddWithValue("PortControl", Val(OriginalPriceTextBox.Text * OriginalSharesTextBox.Text))
                com.Parameters.AddWithValue("EquityStartDate", Format(EquityStartDateDateTimePicker.Value, "yyy-MM-dd"))
                ' When no grid row is current, CurrentRow is Nothing and this line throws before
                ' anything is written.
                com.Parameters.AddWithValue("pkEquityID", DataGridView1.CurrentRow.Cells(0).Value)
                com.ExecuteNonQuery()
                ' The trade row is the holding's opening trade, its first one, found by the same
                ' pkEquityID.
                com.CommandText = "update trades set pricepershare=?,commission =?,tradedshares=?,tradedate=?,buyselltype='Buy' where pktradeid = (select min(pktradeid) from trades where fkequityid=?)"
                com.Parameters.Clear()
                com.Parameters.AddWithValue("pricepershare", Val(OriginalPriceTextBox.Text))
                com.Parameters.AddWithValue("commission", commissionbuyTextBox.Text)
                com.Parameters.AddWithValue("tradedshares", OriginalSharesTextBox.Text)
                com.Parameters.AddWithValue("tradedate", Format(EquityStartDateDateTimePicker.Value, "yyy-MM-dd"))
                com.Parameters.AddWithValue("fkequityid", DataGridView1.CurrentRow.Cells(0).Value)
                ' The two updates are separate commands. If this one fails, the equity row keeps
                ' its new values and the trade keeps its old ones.
                com.ExecuteNonQuery()
                tootltiptext.Text = "Record has been updated successfully"
                loaddata()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
                loaddata()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the given grid row into the input panel. No row, or the grid's new-row placeholder,
    ''' clears the boxes and sets today's date so fresh values can be typed. Otherwise it looks up
    ''' the portfolio name from cell 1 and the company name from cell 2 so both combos show the
    ''' row's values, then fills the boxes from the named cells.
    ''' </summary>
    Private Sub UpdatePanelInfo(ByVal currentRow As GridViewRowInfo)
        Try
            If currentRow Is Nothing OrElse TypeOf currentRow Is GridViewNewRowInfo Then
                'If the user has not selected a row, we allow input.
                OriginalPriceTextBox.Text = String.Empty
                OriginalSharesTextBox.Text = String.Empty
                BuyResistanceTextBox.Text = String.Empty
                SellResistanceTextBox.Text = String.Empty
                commissionbuyTextBox.Text = String.Empty
                EquityStartDateDateTimePicker.Value = Now.Date
                Return
            End If

            ' Position of the row in the grid view, used below to read its portfolio id from
            ' DataGridView1.Rows.
            Dim index As Integer = currentRow.ViewInfo.CurrentIndex

            If DataGridView1.Rows.Count = 0 Then
                Return
            End If
            com.CommandText = "select portfolioname from portfolio where pkportfolioid=?"
            com.Parameters.Clear()
            com.Parameters.AddWithValue("pkportfolioid", DataGridView1.Rows(index).Cells(1).Value)
            reader = com.ExecuteReader
            reader.Read()
            ' The combo shows the portfolio name returned for the row's fkportfolioid. The reader
            ' is closed right away so com can be reused.
            cmbportid.Text = reader.Item(0)
            reader.Close()
            ' create a filter
            Dim filter As String = "[yahoonse] =  '" + currentRow.Cells(2).Value + "'"
            ' use select method of the datatable to retrieve all the rows matching the filter and then get
            ' the name of the first one
            Dim RowArray As DataRow() = stocksymbol.Select(filter)
            ' RowArray(0) throws when the symbol is not in the CSV list. The handler below shows
            ' and logs that, and the remaining boxes keep their old values.
            cmbequity.Text = RowArray(0).Item(0)
            OriginalPriceTextBox.Text = currentRow.Cells("OriginalPrice").Value
            OriginalSharesTextBox.Text = currentRow.Cells("OriginalShares").Value
            BuyResistanceTextBox.Text = currentRow.Cells("BuyResistance").Value
            SellResistanceTextBox.Text = currentRow.Cells("SellResistance").Value
            commissionbuyTextBox.Text = currentRow.Cells("commission").Value
            ' A null start-date cell cannot be converted to a date and throws here, after the
            ' other boxes have been filled.
            EquityStartDateDateTimePicker.Value = currentRow.Cells("EquityStartDate").Value


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub
    ''' <summary>
    ''' Writes the input panel into the given row's bound DataRowView at positions 1 to 8, which
    ''' match the column order of loaddata's SELECT. The edits change only the in-memory table in
    ''' dst; nothing here sends them to the database.
    ''' </summary>
    Private Sub UpdateGridInfo(ByVal currentRow As GridViewRowInfo)
        Try
            If currentRow Is Nothing Then
                Return
            End If

            Dim dataItem As DataRowView = currentRow.DataBoundItem
            If dataItem IsNot Nothing Then
                dataItem.BeginEdit()
                dataItem(1) = cmbportid.SelectedValue
                dataItem(2) = cmbequity.SelectedValue
                dataItem(3) = OriginalPriceTextBox.Text
                dataItem(4) = OriginalSharesTextBox.Text
                dataItem(5) = commissionbuyTextBox.Text
                dataItem(6) = BuyResistanceTextBox.Text
                dataItem(7) = SellResistanceTextBox.Text
                dataItem(8) = EquityStartDateDateTimePicker.Value
                dataItem.EndEdit()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub
    
    ''' <summary>
    ''' Deletes the selected holding and all its trades after an OK/Cancel prompt. MsgBox returns 1
    ''' for OK, so Cancel or closing the box leaves both tables untouched. The equity row is removed
    ''' first and the trades second, both keyed by the grid's first cell.
    ''' </summary>
    Private Sub btndelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btndelete.Click
        Try

            Dim result As Integer = MsgBox("This will delete all the trades done under this equity", MsgBoxStyle.OkCancel, "Shall i Delete")
            If result = 1 Then
                com.CommandText = "delete from equity  WHERE (`pkEquityID` = ?)"
                com.Parameters.Clear()
                com.Parameters.AddWithValue("pkEquityID", DataGridView1.CurrentRow.Cells(0).Value)
                com.ExecuteNonQuery()
                com.CommandText = "delete from trades where fkequityid = ?"
                com.Parameters.Clear()
                com.Parameters.AddWithValue("fkequityid", DataGridView1.CurrentRow.Cells(0).Value)
                com.ExecuteNonQuery()
                loaddata()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
            loaddata()
        End Try
    End Sub


    ''' <summary>
    ''' Clicking refreshes the panel even when the current row has not changed, which
    ''' CurrentRowChanged alone would not do.
    ''' </summary>
    Private Sub DataGridView1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.Click
        Try
            UpdatePanelInfo(DataGridView1.CurrentRow)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' Whenever the grid's current row moves, the panel is refreshed to match it.
    ''' </summary>
    Private Sub DataGridView1_CurrentRowChanged(ByVal sender As Object, ByVal e As CurrentRowChangedEventArgs) Handles DataGridView1.CurrentRowChanged
        Try
            UpdatePanelInfo(DataGridView1.CurrentRow)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub
    Private Sub cmbportid_Mouseenter(ByVal sender As Object, ByVal e As EventArgs) Handles cmbportid.MouseEnter, cmbportid.GotFocus, cmbportid.Click
        Try
            tootltiptext.Text = "Select Your Portfolio From the list"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub closebutton_Mouseenter(ByVal sender As Object, ByVal e As EventArgs) Handles closebutton.MouseEnter, closebutton.GotFocus
        Try
            tootltiptext.Text = "Close the form"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btndelete_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles btndelete.MouseEnter, btndelete.GotFocus
        Try
            tootltiptext.Text = " It will delete the Selected Row from your Equity table."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnupdate_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles btnupdate.MouseEnter, btnupdate.GotFocus
        Try
            tootltiptext.Text = "It will update the data for the Selected Equity in the Grid Row."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub BuyResistanceTextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Try
            tootltiptext.Text = "Buy Resistance: it is the Minimum change at which buy  recommendation will be generated, Keep  from 5 to 15 percent."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub SellResistanceTextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Try
            tootltiptext.Text = "Sell Resistance: it is the Minimum change at which a  Sell recommendation will be generated, Keep  from 5 to 15 percent."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

   

    Private Sub DataGridView1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.GotFocus, DataGridView1.MouseEnter
        Try
            tootltiptext.Text = "The Grid View of your Equities under a selected portfolio. You can select a Row for Updating data or deleting row."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub OriginalPriceTextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Try
            tootltiptext.Text = "Original price: Initial purchase price of the equity."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub OriginalSharesTextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Try
            tootltiptext.Text = "Original Shares : Initial purchased equity quantity"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub


    Private Sub savebutton_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles savebutton.MouseEnter, savebutton.GotFocus
        Try
            tootltiptext.Text = " It will add your equity data to the portfolio, please make sure you have entered all the value correctly"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub commissionbuyTextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Try
            tootltiptext.Text = "Commission : commission paid to broker for stock purchase."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

   
    Private Sub EquityStartDateDateTimePicker_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles EquityStartDateDateTimePicker.MouseEnter, EquityStartDateDateTimePicker.GotFocus
        Try
            tootltiptext.Text = "Select the purchase date of the stock, this help monitor equity performance."

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the symbol chosen in cmbequity against the selected portfolio. A symbol the portfolio
    ''' already holds keeps Save disabled and leaves this button enabled. A new symbol loads a chart
    ''' for it, disables this button and enables Save, which is the state SaveButton_Click checks
    ''' for.
    ''' </summary>
    Private Sub btnselect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnselect.Click
        Try


            ' Empty combo text means nothing is chosen, so the click does nothing.
            If cmbequity.Text = "" Then
                Exit Sub
            End If
            equitysymbol = cmbequity.SelectedValue
            If Not cmbportid.SelectedValue = Nothing Then

                com.CommandText = "Select * from `equity` where  fkportfolioid = ? and equitysymbol =?"
                com.Parameters.Clear()
                com.Parameters.AddWithValue("fkportfolioid", cmbportid.SelectedValue)
                com.Parameters.AddWithValue("equitysymbol", If(equitysymbol, ""))
                reader = com.ExecuteReader
                ' Any existing row with this portfolio and symbol counts as a duplicate, so
                ' through this form a portfolio holds each symbol at most once.
                If reader.HasRows = True Then
                    tootltiptext.Text = "You cannot have duplicate equity under same portfolio, Please select Different Stock"
                    reader.Close()
                    savebutton.Enabled = False
                    Exit Sub
                End If
                reader.Close()
                ' The chart image address is built from a public finance chart service, the NSE
                ' exchange prefix and the symbol.
                livechart.ImageLocation = "http://www.google.com/finance/chart?tlf=12&q=NSE:" + equitysymbol + "&ebp=1"
                livechart.Refresh()
                btnselect.Enabled = False
                savebutton.Enabled = True
            Else
                MsgBox(" you have not created portfolio, please create portfolio before adding Equity", MsgBoxStyle.Information, "No Portfolio Created")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            If reader.IsClosed = False Then : reader.Close() : End If
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub cmbportid_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbportid.SelectedIndexChanged
        Try
            ' The grid always shows the holdings of the portfolio in cmbportid, so every change of
            ' selection reloads it.
            loaddata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub cmbequity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbequity.SelectedIndexChanged
        Try
            ' A new symbol choice re-enables btnselect, which makes SaveButton_Click refuse to
            ' save until the choice is checked again.
            btnselect.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
End Class
