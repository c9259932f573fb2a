' Windows form that backtests an AIM run over one stock's price history and shows the daily
' results in a grid and in several dialogs. On load it fills the shared globalVar.stocksymbol
' table from EQUITY_L.csv, but only while that table is empty, and binds the symbol combo to it.
' Simulate validates the inputs with textboxcheck and downloads the symbol's price file only while
' rebacktesting is False. It then reads the days in the chosen range and fills AimSims and
' temptable day by day. Changing the symbol clears rebacktesting so the next run downloads again,
' and focus or hover handlers write help text into tootltiptext.
Imports System.Math
Imports Microsoft
Public Class Backtesting
    Dim stockshow(1500) As Stock

    Dim com As New OleDb.OleDbCommand
    Dim Symbol As String
    ''' <summary>
    ''' True once the selected symbol's history has been downloaded by this form. Load and a symbol
    ''' change set it False, and btnsimulate_Click sets it True after downloading, so repeated runs
    ''' on one symbol reuse the local price file.
    ''' </summary>
    Dim rebacktesting As Boolean
    Dim talib As TicTacTec.TA.Library.Core
    Dim smartstockprofit As Single
    Dim buyandholdprofit As Single
    Dim stockopen, stockhigh, stocklow As Double()
   
    Dim URL As String

    ''' <summary>
    ''' btnsimulate_Click has no Handles clause, so its Click event is attached here after the
    ''' designer controls exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler btnsimulate.Click, AddressOf btnsimulate_Click
    End Sub

    Private Sub Backtesting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' The symbol table is shared through globalVar, so a later opening of this form finds
            ' rows already present and only rebinds the combo.
            If globalVar.stocksymbol.Rows.Count = 0 Then
                ' Columns are added only when absent, so a table that has columns but no rows is
                ' refilled without adding a second pair of columns.
                If globalVar.stocksymbol.Columns.Count = 0 Then
                    globalVar.stocksymbol.Columns.Add("name", Type.GetType("System.String"))
                    globalVar.stocksymbol.Columns.Add("yahoonse", Type.GetType("System.String"))
                End If
                Dim startbackfname As String = My.Application.Info.DirectoryPath & "\EQUITY_L.csv"

                Using fileReader As New FileIO.TextFieldParser(startbackfname)
                    fileReader.SetDelimiters(",")
                    Dim rowFields As String()
                    Dim stockfield As DataRow
                    Do While Not fileReader.EndOfData
                        rowFields = fileReader.ReadFields()
                        ' Any line whose first field is "SYMBOL" is treated as the header and
                        ' skipped.
                        If rowFields(0) <> "SYMBOL" Then
                            stockfield = globalVar.stocksymbol.NewRow
                            ' Fields are swapped on the way in: for a row "ABC,Abc Ltd,…" the name
                            ' column gets "Abc Ltd", which the combo shows, and yahoonse gets
                            ' "ABC", which becomes SelectedValue and the price file name.
                            stockfield(0) = rowFields(1)
                            stockfield(1) = rowFields(0)
                            globalVar.stocksymbol.Rows.Add(stockfield)
                        End If

                    Loop
                    Cmbsymbol.DataSource = globalVar.stocksymbol
                    Cmbsymbol.DisplayMember = "name"
                    Cmbsymbol.ValueMember = "yahoonse"
                End Using
            Else
                Cmbsymbol.DataSource = globalVar.stocksymbol
                Cmbsymbol.DisplayMember = "name"
                Cmbsymbol.ValueMember = "yahoonse"
            End If
            ' Forces the first simulation after opening to download fresh prices.
            rebacktesting = False
        Catch ex As Exception
            ' Every handler here follows the same pattern: show the message, then pass message and
            ' stack trace to globalVar.uploaderror.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Runs AIM over the symbol's daily closes from startdate to Enddate: the first day buys shares
    ''' with the investment less its base cash part, and each day then trades as AIM advises. Every day
    ''' goes into AimSims for the grid and into temptable for the charts.
    ''' </summary>
    Private Sub btnsimulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' textboxcheck only sets or clears error texts, so the loop below reads them back. Any
            ' non-empty error ends the run without a message; the error provider's icons are the
            ' only feedback.
            textboxcheck()
            For Each field As Control In New Control() {TxtBuySafe, TxtSellSafe, TxtStockqty, TxtMintradeamount, Cmbsymbol, startdate, Enddate}
                If ErrorBacktesting.GetError(field) <> "" Then Exit Sub
            Next
            Symbol = Cmbsymbol.SelectedValue
            ' The download happens once per symbol selection. Later runs with other dates or
            ' settings reread the same Price\<symbol>.csv.
            If rebacktesting = False Then
                URL = My.Settings.smartstockweb & "/websmartstock/downloadhistory/Default.aspx?symbol=" & Symbol & "_NS"
                globalVar.DownloadPrice(URL, Symbol)
                rebacktesting = True
            End If
            ' The file is newest first; the days in range are kept oldest first.
            Dim days As New List(Of String())
            Using fileReader As New FileIO.TextFieldParser(My.Application.Info.DirectoryPath & "\Price\" & Symbol & ".csv")
                fileReader.SetDelimiters(",")
                Do While Not fileReader.EndOfData
                    Dim rowFields As String() = fileReader.ReadFields()
                    ' The range is inclusive at both ends and compares dates only. CDate parses
                    ' with the current culture, so a first field it cannot read throws and lands
                    ' in the Catch below.
                    If rowFields(0) <> "Date" AndAlso CDate(rowFields(0)) >= startdate.Value.Date AndAlso CDate(rowFields(0)) <= Enddate.Value.Date Then days.Insert(0, rowFields)
                Loop
            End Using
            ' Entries from a previous run are cleared before refilling, because AimSims(i) is
            ' written by day index and a shorter run would otherwise leave old days behind.
            Array.Clear(AimSims, 0, AimSims.Length)
            temptable = New DataTable
            ' Columns.Add with only a name creates String columns, so the numbers added at each
            ' row are stored as text in this order.
            For Each column As String In {"price", "stocktrade", "sdate", "stockqty", "buyandhold", "smartstock", "portfolio", "cash", "difference"}
                temptable.Columns.Add(column)
            Next
            ' An empty range still leaves the cleared array and an empty temptable, so the grid
            ' and charts show nothing rather than the previous run.
            If days.Count = 0 Then Exit Sub
            ' Val reads the leading number and ignores the rest, so "10000abc" gives 10000 and
            ' non-numeric text gives 0.
            Dim investment As Double = Val(TxtStockqty.Text)
            Dim firstprice As Double = CDbl(days(0)(4))
            ' Only the part above basepercent is put into stock, rounded down to whole shares. For
            ' example, with investment 10000, basepercent 50 and first price 120, 5000/120 = 41.67
            ' gives 41 shares.
            Dim shares As Integer = Int((investment - investment * basepercent / 100) / firstprice)
            Dim aimtest As New AIM
            aimtest.SPrice = firstprice
            ' The minimum trade amount is turned into a share count at the first price and kept
            ' for the whole run, so 500 at price 120 gives about 4.17 shares.
            aimtest.MinTradeQty = Val(TxtMintradeamount.Text) / firstprice
            aimtest.StockQty = shares
            ' Cash holds the base part plus the rounding leftover: 10000 − 41×120 = 5080, while
            ' Aimport starts at 4920.
            aimtest.Portcash = investment - shares * firstprice
            aimtest.Aimport = shares * firstprice
            For i As Integer = 0 To days.Count - 1
                Dim price As Double = CDbl(days(i)(4))
                aimtest.SPrice = price
                aimtest.BuySafe = Val(TxtBuySafe.Text)
                aimtest.SellSafe = Val(TxtSellSafe.Text)
                ' Next-trade figures and Tradeqty are blanked for every day before it is recorded,
                ' so each row starts without values carried over from the day before.
                aimtest.SNextBuyTrade = 0
                aimtest.SNextSellTrade = 0
                aimtest.Aimport = aimtest.Aimport
                aimtest.Portcash = aimtest.Portcash
                aimtest.StockQty = aimtest.StockQty
                aimtest.Tradeqty = ""
                ' Strategy value is cash plus shares at today's price: with 5080 cash, 41 shares
                ' and price 132, that is 5080 + 5412 = 10492.
                Dim smartstock As Double = aimtest.Portcash + aimtest.StockQty * price
                ' Buy-and-hold puts the whole investment in at the first price with fractional
                ' shares: 10000/120×132 = 11000, so the difference column is 10492 − 11000 = −508.
                Dim buyandhold As Double = investment / firstprice * price
                AimSims(i) = New Aimdata(CDate(days(i)(0)), aimtest.Portcash, price, aimtest.StockQty, aimtest.Tradeqty, aimtest.Aimport, smartstock, buyandhold, smartstock - buyandhold)
                ' The same day's figures go into the chart table, with Aimport in the portfolio
                ' column and Tradeqty in stocktrade.
                temptable.Rows.Add(price, aimtest.Tradeqty, AimSims(i).sdate, aimtest.StockQty, buyandhold, smartstock, aimtest.Aimport, aimtest.Portcash, smartstock - buyandhold)
            Next
            SimtradesDataGridView.DataSource = AimSims
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' A control fails this check only when its text is blank after trimming. Numeric content is
    ''' not checked here; Val later turns such text into 0.
    ''' </summary>
    Public Sub textboxcheck()

        Try


            If TxtBuySafe.Text.Trim.Length = 0 Then
                ErrorBacktesting.SetError(TxtBuySafe, "Buy Safe Value Require")
            Else
                ErrorBacktesting.SetError(TxtBuySafe, "")
            End If
            If TxtSellSafe.Text.Trim.Length = 0 Then
                ErrorBacktesting.SetError(TxtSellSafe, "Sell Safe Value Require")
            Else
                ErrorBacktesting.SetError(TxtSellSafe, "")
            End If

            If TxtStockqty.Text.Trim.Length = 0 Then
                ErrorBacktesting.SetError(TxtStockqty, "Stock Qty Value Require")
            Else
                ErrorBacktesting.SetError(TxtStockqty, "")
            End If
            If TxtMintradeamount.Text.Trim.Length = 0 Then
                ErrorBacktesting.SetError(TxtMintradeamount, "Minimun Trade Amount Require")
            Else
                ErrorBacktesting.SetError(TxtMintradeamount, "")
            End If

            If Cmbsymbol.Text.Trim.Length = 0 Then
                ErrorBacktesting.SetError(Cmbsymbol, "Stock Name Require")
            Else
                ErrorBacktesting.SetError(Cmbsymbol, "")
            End If
            If startdate.Text.Trim.Length = 0 Then
                ErrorBacktesting.SetError(startdate, "Start Date Require")
            Else
                ErrorBacktesting.SetError(startdate, "")
            End If

            If Enddate.Text.Trim.Length = 0 Then
                ErrorBacktesting.SetError(Enddate, "Start Date Require")
            Else
                ErrorBacktesting.SetError(Enddate, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' The hint and help handlers below run on both focus and mouse entry, except TxtStockqty and
    ''' the grid, which react to focus only.
    ''' </summary>
    Private Sub btnsimulate_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsimulate.GotFocus, btnsimulate.MouseEnter
        Try

            tootltiptext.Text = "This run the Simulation, Please make sure you entered all values correctly"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub Button1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.MouseEnter, Button1.GotFocus
        Try

            tootltiptext.Text = "It will close the form"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub Cmbsymbol_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbsymbol.GotFocus, Cmbsymbol.MouseEnter
        Try

            tootltiptext.Text = "Select Equity on which Simulation to be done."
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub Enddate_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enddate.GotFocus, Enddate.MouseEnter
        Try

            tootltiptext.Text = "Select the End Date of the Historical data.(Upto which simulation to be done)"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub TxtBuySafe_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuySafe.GotFocus, TxtBuySafe.MouseEnter
        Try

            tootltiptext.Text = "Buy Safe: It is the Minimum change at which buy  recommendation will be generated, Keep  from 5 to 15 percent."
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub TxtSellSafe_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSellSafe.GotFocus, TxtSellSafe.MouseEnter
        Try

            tootltiptext.Text = "Sell Safe: It is the Minimum change at which sell  recommendation will be generated, Keep  from 5 to 15 percent."
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub TxtMintradeamount_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMintradeamount.GotFocus, TxtMintradeamount.MouseEnter
        Try

            tootltiptext.Text = "Min Trade Amount: It is the Minimum trade amount at which recommendation will be generated in simulation."
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub


    Private Sub TxtStockqty_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtStockqty.GotFocus
        Try

            tootltiptext.Text = "Initial Investment Amount: Initial Invemtment amount before start of the simulation."
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub SimtradesDataGridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimtradesDataGridView.GotFocus
        Try

            tootltiptext.Text = "Grid View of the Simulation Result."
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    
   
    Private Sub startdate_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles startdate.GotFocus, startdate.MouseEnter
        Try

            tootltiptext.Text = "Select the Start Date of the Historical data.(From which simulation to be done)"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

 
 
    ''' <summary>
    ''' Opens the chart dialog modally, owned by this form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try

            bactestingchart.ShowDialog(Me)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub


    ''' <summary>
    ''' A new symbol means the downloaded prices no longer match, so the next simulation must
    ''' download again.
    ''' </summary>
    Private Sub Cmbsymbol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbsymbol.SelectedIndexChanged
        Try
            rebacktesting = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
 

    ''' <summary>
    ''' The dialog openers below have no Try block, so an exception from them is not shown or
    ''' uploaded here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        compareportfolio.ShowDialog(Me)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        portfoliocash.ShowDialog(Me)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Priceqty.ShowDialog(Me)

    End Sub
End Class
