Imports Smartstock
Imports App = Smartstock.My.MyProject
Imports System.Text.RegularExpressions

''' <summary>AIM recommendations on the holdings of a portfolio, and the trades that follow them.</summary>
Public Class TradeTests
    Implements IDisposable

    ''' <summary>Three holdings of 100 shares bought at 100, then last traded at 70, 130 and not at all.</summary>
    Public Sub New()
        Start("ravi")
        Run(Sub()
                AddPortfolio("Growth")
                AddHolding("KAVERI", "100", "100")
                AddHolding("SUNRISE", "100", "100")
                AddHolding("NILGIRI", "100", "100")
                Query("update Equity set LastTradePrice = 70 where EquitySymbol = 'KAVERI'")
                Query("update Equity set LastTradePrice = 130 where EquitySymbol = 'SUNRISE'")
                ' The users' minimum trade amount is lowered to 1000 before the advice is made.
                Query("update users set MinTradeAmount = 1000")
                Entry("Portfolio Explorer")
                ' The advice is made once here, so each test starts with the grid already filled.
                App.Forms.portfolioexplorer.btnrecommendation.PerformClick()
            End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub

    Private Function Advice() As DataGridView
        Return App.Forms.Recommendation.DataGridView1
    End Function

    ''' <summary>Opens the row's Buy or Sell trade, enters shares and price, and saves it.</summary>
    Private Sub Trade(ByVal row As Integer, ByVal side As String, ByVal shares As String, ByVal price As String)
        ' Column 1 of the row is made current before the trade form opens.
        Advice.CurrentCell = Advice.Rows(row).Cells(1)
        If side = "Buy" Then App.Forms.Recommendation.btnbuy.PerformClick() Else App.Forms.Recommendation.btnsell.PerformClick()
        ' Label6 shows which side the trade form opened for.
        Assert.Equal(side, App.Forms.Addtrade.Label6.Text)
        App.Forms.Addtrade.tradedsharesTextBox.Text = shares
        App.Forms.Addtrade.PricepershareTextBox.Text = price
        App.Forms.Addtrade.savebutton.PerformClick()
    End Sub

    <Fact>
    Public Sub AFallBuysARiseSellsAndNoChangeHolds()
        Run(Sub()
                ' Column 0 is skipped and numbers are rounded to two places, while text such as
                ' Buy passes through unchanged.
                Dim rows = CType(Advice.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray.Skip(1).Select(Function(v) If(IsNumeric(v), Math.Round(CDbl(v), 2).ToString, v))))
                ' KAVERI, last traded at 70 below its cost of 100, is advised to buy; SUNRISE at
                ' 130 is advised to sell; NILGIRI, never traded, is advised to hold at 100.
                Assert.Equal({"KAVERI,70,100,Buy,70,33,118.89,8", "SUNRISE,130,100,Sell,79.09,13,130,13", "NILGIRI,100,100,Hold,81.82,12,122.22,8"}, rows)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheExplorerChartsTheHoldingsOfTheChosenPortfolio()
        Run(Sub()
                App.Forms.portfolioexplorer.btnchart.PerformClick()
                ' The image map has one area per holding.
                Assert.Equal(3, Regex.Matches(App.Forms.Portfoliochart.chartpie.ImageMap, "<area").Count)
                ' 100 shares at 100 is 10000, one third of the 30000 held, hence 33.3%; the last
                ' trade price of 70 is not used.
                Assert.Contains("title='KAVERI: Rs. 10000 (33.3%)'", App.Forms.Portfoliochart.chartpie.ImageMap)
                Assert.NotNull(App.Forms.Portfoliochart.chartpie.Image)
            End Sub)
        Assert.Empty(Messages)
    End Sub

    ''' <summary>
    ''' A buy adds shares and spends cash; a sell takes shares off and brings cash in. The broker fee
    ''' of 0.05 on the entered trade is added to the commission, negated on a sell.
    ''' </summary>
    <Theory>
    <InlineData(0, "Buy", "33", "70", "70,11155,7690,133,120.5")>
    <InlineData(1, "Sell", "13", "130", "130,10000,11690,87,-79.5")>
    Public Sub TheAdvisedTradeFoldsIntoTheHolding(ByVal row As Integer, ByVal side As String, ByVal shares As String, ByVal price As String, ByVal holding As String)
        Run(Sub()
                Trade(row, side, shares, price)
                ' Buy: 33 × 70 = 2310 takes cash to 7690 and shares to 133, adds half of 2310 to
                ' make 11155, and makes the commission 5 + 0.05 × 2310 = 120.5. Sell: 13 × 130 =
                ' 1690 gives 11690 cash and 87 shares, leaves 10000 unchanged, and makes the
                ' commission 5 − 84.5 = −79.5.
                Assert.Equal(holding, Query("select LastTradePrice, PortControl, CurrentCash, CurrentShares, round(Commission, 2) from Equity where pkEquityID = " & row + 1))
                ' The opening Buy of 100 stays first, followed by the new trade.
                Assert.Equal("100,Buy|" & shares & "," & side, Query("select TradedShares, BuySellType from Trades where fkEquityID = " & row + 1))
                ' Once the trade is folded in, the row's advice turns to Hold.
                Assert.Equal("Hold", Advice.Rows(row).Cells("Recommendation").Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub ASoldOutHoldingIsAdvisedToBuyBack()
        Run(Sub()
                Trade(1, "Sell", "100", "130")
                ' After all 100 shares are sold at 130, the holding shows 0 shares and a Buy
                ' advice.
                Assert.Equal("SUNRISE,130,0,Buy,130,77,0,0", String.Join(",", CType(Advice.DataSource, DataTable).Rows(1).ItemArray.Skip(1)))
            End Sub)
        ' Saving the sell produces the only message.
        Assert.Equal({"Smartstock: New record has been added"}, Messages)
    End Sub

    ''' <summary>The trade loaded with Select Row is the one updated, whichever row is clicked after.</summary>
    <Fact>
    Public Sub ATradeRowIsSelectedUpdatedAndDeleted()
        Run(Sub()
                Trade(1, "Sell", "13", "130")
                Advice.CurrentCell = Advice.Rows(1).Cells(1)
                ' Reopening the Sell form lists SUNRISE's trades, with the opening Buy first.
                App.Forms.Recommendation.btnsell.PerformClick()
                Dim form As Addtrade = App.Forms.Addtrade
                form.dataGridView1.CurrentRow = form.dataGridView1.Rows(0)
                ' Edit loads row 0's 100 shares into the box.
                form.btnedit.PerformClick()
                Assert.Equal("100", form.tradedsharesTextBox.Text)
                form.tradedsharesTextBox.Text = "90"
                form.dataGridView1.CurrentRow = form.dataGridView1.Rows(1)
                ' Row 1, the Sell, is current at the click, yet the Buy loaded by Edit is the one
                ' that becomes 90.
                form.Btnupdate.PerformClick()
                Assert.Equal("90,Buy,SUNRISE,Growth|13,Sell,SUNRISE,Growth", Query("select TradedShares, BuySellType, EquitySymbol, portname from Trades where fkEquityID = 2"))
                Reply = DialogResult.Yes
                form.dataGridView1.CurrentRow = form.dataGridView1.Rows(1)
                ' Edit loads the Sell so that Delete removes it, leaving the Buy of 90.
                form.btnedit.PerformClick()
                form.deletebutton.PerformClick()
                Assert.Equal("90", Query("select TradedShares from Trades where fkEquityID = 2"))
            End Sub)
    End Sub
End Class
