Imports Smartstock
Imports App = Smartstock.My.MyProject

''' <summary>Portfolios, holdings and their opening trades, each test on a fresh database.</summary>
Public Class PortfolioTests
    Implements IDisposable

    Public Sub New()
        Start("ravi")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub

    ''' <summary>A deleted portfolio takes its own trades along, whatever the name box holds.</summary>
    <Fact>
    Public Sub PortfoliosAreAddedRenamedAndDeletedWithTheirHoldings()
        Run(Sub()
                AddPortfolio("Growth")
                AddPortfolio("Income")
                AddHolding("KAVERI", "100", "50")
                ' Index 1 is Income, the second portfolio, so SUNRISE is held there while KAVERI
                ' stays in Growth.
                App.Forms.addequity.cmbportid.SelectedIndex = 1
                AddHolding("SUNRISE", "100", "50")
                Dim form As create_portfolio = App.Forms.create_portfolio
                Dim rows As Telerik.WinControls.UI.RadGridView = Grid(form)
                ' Row 1 is Income, ID 2. Renaming it keeps both IDs, and fkUserID 101 is the
                ' signed-in user's ID.
                rows.CurrentRow = rows.Rows(1)
                form.txtportfolioname.Text = "Savings"
                form.btnupdate.PerformClick()
                Assert.Equal("1,101,Growth|2,101,Savings", Query("select pkPortfolioID, fkUserID, PortfolioName from Portfolio"))
                ' This answers the delete confirmation with Yes.
                Reply = DialogResult.Yes
                rows.CurrentRow = rows.Rows(0)
                form.txtportfolioname.Text = "Savings"
                form.btndelete.PerformClick()
                Assert.Equal("Savings", Query("select PortfolioName from Portfolio"))
                Assert.Equal("2,SUNRISE", Query("select pkEquityID, EquitySymbol from Equity"))
                ' The trade still carries Income as portname, because renaming the portfolio left
                ' the Trades row unchanged.
                Assert.Equal("2,SUNRISE,Income", Query("select fkEquityID, EquitySymbol, portname from Trades"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ASelectedSymbolIsSavedWithItsOpeningBuyOnceAPortfolio()
        Run(Sub()
                AddPortfolio("Growth")
                AddHolding("KAVERI", "100", "50")
                ' OriginalCash and PortControl are 100 × 50 = 5000, LastTradePrice starts at 0 and
                ' CurrentShares at the 50 bought.
                Assert.Equal("1,1,101,KAVERI,100,50,5000,100,0,5000,50,5,10,10,5000,2026-01-05", Query("select pkEquityID, fkPortfolioID, fkUserID, EquitySymbol, OriginalPrice, OriginalShares, OriginalCash, CurrentQuotePrice, LastTradePrice, CurrentCash, CurrentShares, Commission, BuyResistance, SellResistance, PortControl, EquityStartDate from Equity"))
                ' One Buy trade mirrors the holding: 50 shares at 100 with the same commission of
                ' 5.
                Assert.Equal("1,50,100,5,Buy,KAVERI,Growth,2026-01-05", Query("select fkEquityID, TradedShares, PricePerShare, Commission, BuySellType, EquitySymbol, portname, TradeDate from Trades"))
                Dim form As addequity = App.Forms.addequity
                form.cmbequity.SelectedValue = "SUNRISE"
                ' Moving to SUNRISE and back to KAVERI raises a selection change that lands on the
                ' symbol already held.
                form.cmbequity.SelectedValue = "KAVERI"
                form.btnselect.PerformClick()
                ' A duplicate symbol disables saving and explains why in the tooltip text.
                Assert.False(form.savebutton.Enabled)
                Assert.StartsWith("You cannot have duplicate equity", form.tootltiptext.Text)
            End Sub)
    End Sub

    ''' <summary>An update rewrites the holding's opening trade alone, whatever the symbol box holds.</summary>
    <Fact>
    Public Sub AHoldingIsUpdatedAndDeletedWithItsTrades()
        Run(Sub()
                AddPortfolio("Growth")
                AddHolding("KAVERI", "100", "50")
                AddHolding("SUNRISE", "100", "50")
                ' A later Sell on KAVERI, added straight to the table, must survive the update
                ' untouched.
                Query("insert into Trades (fkEquityID, TradedShares, BuySellType) values (1, 20, 'Sell')")
                Dim form As addequity = App.Forms.addequity
                Dim rows As Telerik.WinControls.UI.RadGridView = Grid(form)
                rows.CurrentRow = rows.Rows(0)
                Assert.Equal("50", form.OriginalSharesTextBox.Text)
                form.OriginalSharesTextBox.Text = "80"
                form.cmbequity.SelectedValue = "SUNRISE"
                form.btnupdate.PerformClick()
                ' 80 × 100 = 8000 goes to both OriginalCash and PortControl, while SUNRISE keeps
                ' 5000.
                Assert.Equal("80,8000,8000|50,5000,5000", Query("select OriginalShares, OriginalCash, PortControl from Equity"))
                ' Only KAVERI's Buy becomes 80; its Sell of 20 and SUNRISE's Buy stay as they
                ' were.
                Assert.Equal("1,80,Buy|2,50,Buy|1,20,Sell", Query("select fkEquityID, TradedShares, BuySellType from Trades"))
                rows.CurrentRow = rows.Rows(0)
                form.btndelete.PerformClick()
                Assert.Equal("2,SUNRISE", Query("select pkEquityID, EquitySymbol from Equity"))
                ' Deleting KAVERI removes both its Buy and its Sell, leaving SUNRISE's one trade.
                Assert.Equal("2,50", Query("select fkEquityID, TradedShares from Trades"))
            End Sub)
    End Sub
End Class
