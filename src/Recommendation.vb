Imports System.Data.OleDb

''' <summary>
''' Lists each holding of the portfolio chosen in portfolioexplorer with its AIM advice; Buy and Sell
''' open Addtrade for the selected holding.
''' </summary>
Public Class Recommendation
    Dim com As New OleDbCommand

    ''' <summary>
    ''' Clicking the recommend button on load fills the grid as soon as the form opens, so
    ''' portfolioexplorer must already have a portfolio chosen in cmbport.
    ''' </summary>
    Private Sub Recommendation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnrecommend.PerformClick()
    End Sub

    ''' <summary>
    ''' Feeds each holding to an AIM in the order its class comment asks. The price is the last trade's,
    ''' or the quote while the holding has no trade.
    ''' </summary>
    Private Sub btnrecommend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrecommend.Click
        Try
            com.Connection = conn
            ' The join adds the owning user's MinTradeAmount to each holding row, and only
            ' holdings of the portfolio selected in portfolioexplorer are read.
            com.CommandText = "SELECT e.*, u.MinTradeAmount FROM Equity e, users u WHERE u.pkuserid = e.fkUserID AND e.fkPortfolioID = ?"
            com.Parameters.Clear()
            com.Parameters.AddWithValue("@fkPortfolioID", portfolioexplorer.cmbport.SelectedValue)
            Dim reader As OleDbDataReader = com.ExecuteReader
            Dim advice As New DataTable
            For Each column As String In {"pkEquityID", "Symbol", "Price", "Shares", "Recommendation", "Next Buy Price", "Next Buy Qty", "Next Sell Price", "Next Sell Qty"}
                advice.Columns.Add(column)
            Next
            Do While reader.Read
                Dim aim As New AIM
                Dim price As Single = Val(reader("LastTradePrice").ToString)
                If price = 0 Then price = Val(reader("CurrentQuotePrice").ToString)
                aim.SPrice = price
                ' The minimum trade is turned from money into shares at the chosen price: a
                ' MinTradeAmount of 500 at a price of 25 gives 20.
                aim.MinTradeQty = Val(reader("MinTradeAmount").ToString) / price
                aim.StockQty = reader("CurrentShares")
                aim.Portcash = reader("CurrentCash")
                aim.Aimport = reader("PortControl")
                aim.BuySafe = reader("BuyResistance")
                aim.SellSafe = reader("SellResistance")
                aim.Recomendation = ""
                aim.NextBuyQty = 0
                aim.NextSellQty = 0
                ' Each row is read back from the AIM after the values above are set, so its advice
                ' columns show what the AIM holds at that point.
                advice.Rows.Add(reader("pkEquityID"), reader("EquitySymbol"), price, aim.StockQty, aim.Recomendation, aim.NextbuyPrice, aim.NextBuyQty, aim.NextSellPrice, aim.NextSellQty)
            Loop
            reader.Close()
            DataGridView1.DataSource = advice
            ' The key column is only hidden, not removed, because btnbuy_Click reads it from the
            ' current row.
            DataGridView1.Columns(0).Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both buttons. TMethod tells Addtrade which side to trade, and the other
    ''' globals carry the selected holding and its portfolio to it.
    ''' </summary>
    Private Sub btnbuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbuy.Click, btnsell.Click
        Try
            TMethod = If(sender Is btnbuy, "Buy", "Sell")
            ' With no row selected, CurrentRow is Nothing, and the exception ends in the message
            ' box and uploaderror instead of opening Addtrade.
            Tradedshare = DataGridView1.CurrentRow.Cells("Symbol").Value
            Cequityid = DataGridView1.CurrentRow.Cells("pkEquityID").Value
            Cportid = portfolioexplorer.cmbport.SelectedValue
            Portname = portfolioexplorer.cmbport.Text
            My.Forms.MDIParent.Open(Addtrade)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
