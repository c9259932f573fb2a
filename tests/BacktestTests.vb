Imports Smartstock
Imports App = Smartstock.My.MyProject

''' <summary>
''' Back-tests and technical simulations. Each first runs on the downloaded history, whose file is then
''' replaced by a short made-up one, as the forms read it again without downloading.
''' </summary>
Public Class BacktestTests
    Implements IDisposable

    Public Sub New()
        Start("ravi")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub

    ''' <summary>Writes a history file, newest day first, of the given closes on days from 5 Jan 2026.</summary>
    Private Sub WriteHistory(ByVal folder As String, ByVal closes() As Double)
        ' The header and column order match what the web server's Bhav routine reads: the date in
        ' column 0 as yyyy-MM-dd, the close in column 4 and the volume in column 5.
        Dim lines As New List(Of String) From {"Date,Open,High,Low,Close,Volume"}
        ' Counting down puts the newest day first. For {100, 80, 100, 125} the rows run 2026-01-08
        ' at 125, 01-07 at 100, 01-06 at 80 and 01-05 at 100, and each row has open, high, low and
        ' close equal.
        For i As Integer = closes.Length - 1 To 0 Step -1
            lines.Add(String.Format("{0:yyyy-MM-dd},{1},{1},{1},{1},1000", New Date(2026, 1, 5).AddDays(i), closes(i)))
        Next
        ' The file is written under the program folder, so the folder argument picks which copy
        ' the form reads next, Price or history.
        IO.File.WriteAllLines(IO.Path.Combine(Application.StartupPath, folder, "KAVERI.csv"), lines)
    End Sub

    <Fact>
    Public Sub AFallPastBuySafeBuysAndARisePastSellSafeSells()
        Run(Sub()
                Entry("Back Testing")
                Dim form As Backtesting = App.Forms.Backtesting
                form.Cmbsymbol.SelectedValue = "KAVERI"
                form.TxtBuySafe.Text = "10"
                form.TxtSellSafe.Text = "10"
                form.btnsimulate.PerformClick()
                ' More than 200 rows shows that the first run used the full downloaded history,
                ' not a short made-up file.
                Assert.True(globalVar.temptable.Rows.Count > 200)
                ' Each chart opens on the last 360 days of the history.
                Dim span As Double = (CDate(globalVar.temptable.Rows(globalVar.temptable.Rows.Count - 1)(2)) - CDate(globalVar.temptable.Rows(0)(2))).TotalDays
                Dim charts As New List(Of String)
                For Each button As Button In {form.Button2, form.Button3, form.Button4, form.Button5}
                    ' The handler is set anew before each click. It keeps the viewer's viewport
                    ' width and left edge only when an image was drawn, then closes the chart
                    ' window so the next button can be tried.
                    Dialog = Sub(chart)
                                 Dim viewer As ChartDirector.WinChartViewer = chart.Controls("chartpie")
                                 If viewer.Image IsNot Nothing Then charts.Add(Math.Round(viewer.ViewPortWidth, 4) & "," & Math.Round(viewer.ViewPortLeft, 4))
                                 chart.Close()
                             End Sub
                    button.PerformClick()
                Next
                ' The expected window is 360 days at the right end of the span. With a 720-day
                ' span each chart gives "0.5,0.5", and all four charts must match.
                Assert.Equal(Enumerable.Repeat(Math.Round(360 / span, 4) & "," & Math.Round(1 - 360 / span, 4), 4), charts)
                ' The closes are 100, 80, 100 and 125 on the days from 5 Jan, and the next click
                ' reads this file without downloading.
                WriteHistory("Price", {100, 80, 100, 125})
                form.btnsimulate.PerformClick()
                Dim days = globalVar.AimSims.TakeWhile(Function(d) d IsNot Nothing).Select(Function(d) String.Join(",", d.stocktrade, d.stockqty, d.cash, d.portfolio))
                ' Traced from the expected rows: buying 75 at 80 spends 6000 and leaves 44000
                ' cash, and 53000 is 50000 plus half of 6000. Selling 94 at 125 brings in 11750,
                ' giving 55750, while 53000 stays.
                Assert.Equal({"0,500,50000,50000", "75,575,44000,53000", "0,575,44000,53000", "-94,481,55750,53000"}, days)
                ' Column 2, the date, is left out. 481 × 125 = 60125, plus 55750 cash, gives
                ' 115875. 125000 equals 100000 put in at 100 and valued at 125, and −9125 is the
                ' difference between them.
                Assert.Equal("125,-94,481,125000,115875,53000,55750,-9125", String.Join(",", globalVar.temptable.Rows(3).ItemArray.Where(Function(v, i) i <> 2)))
            End Sub)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AnEmptyFieldStopsTheBacktest()
        Run(Sub()
                Entry("Back Testing")
                Dim form As Backtesting = App.Forms.Backtesting
                ' The table is cleared first, so the null check below proves that the click built
                ' no new table.
                globalVar.temptable = Nothing
                ' A lone space is expected to count as an empty field.
                form.TxtStockqty.Text = " "
                form.btnsimulate.PerformClick()
                Assert.Null(globalVar.temptable)
                Assert.Equal("Stock Qty Value Require", form.ErrorBacktesting.GetError(form.TxtStockqty))
            End Sub)
    End Sub

    ''' <summary>
    ''' Each indicator's trades on a made-up series ("riseN" and "fallN" are N closes from 100 up or
    ''' down by 1). Each value is read against its own bar, and bars without one give no signal.
    ''' </summary>
    <Theory>
    <InlineData("ROC", "100,100,104,100,100,100,100,100,100,100,110,100,90,100", "buy@110=0;Sell@90=-2000")>
    <InlineData("MACD", "rise35,1", "buy@133=0;Sell@1=-13200")>
    <InlineData("CCI", "100,100,100,100,100,100,100,100,100,100,100,100,100,90,120", "buy@120=0")>
    <InlineData("Stoch", "fall20,rise20,90", "buy@100=0;Sell@90=-1000")>
    <InlineData("RSI", "fall16,rise45", "buy@86=0;Sell@139=5300")>
    <InlineData("Moving Average", "rise52", "buy@149=0")>
    <InlineData("Exponential MA", "rise52", "buy@149=0")>
    Public Sub IndicatorsTradeOnTheirSignals(ByVal indicator As String, ByVal series As String, ByVal trades As String)
        Dim closes As New List(Of Double)
        For Each part As String In series.Split(","c)
            Dim slope As Integer = If(part.StartsWith("rise"), 1, If(part.StartsWith("fall"), -1, 0))
            ' "rise35" expands to 100 through 134 and "fall16" to 100 down to 85, while a plain
            ' number is added as a single close.
            If slope = 0 Then closes.Add(CDbl(part)) Else closes.AddRange(Enumerable.Range(0, CInt(part.Substring(4))).Select(Function(c) CDbl(100 + slope * c)))
        Next
        Run(Sub()
                Entry("Technical Recommendation")
                Dim form As TechnicalRecommendation = App.Forms.TechnicalRecommendation
                form.Cmbsymbol.SelectedValue = "KAVERI"
                ' This first run uses the downloaded history with no indicator chosen yet, and the
                ' one message asserted at the end is the indicator prompt.
                form.btnsimulate.PerformClick()
                WriteHistory("history", closes.ToArray)
                form.cmbindicator.Text = indicator
                form.btnsimulate.PerformClick()
                ' Nothing entries are dropped, so only the filled slots of the array are compared.
                Dim advice = CType(form.dataGrid1.DataSource, Techrecommend()).Where(Function(t) t IsNot Nothing)
                ' Each profit is (sell − buy) × 100 against the previous buy. Sell@90 after
                ' buy@110 gives −2000, and RSI's 139 after 86 gives 5300.
                Assert.Equal(trades, String.Join(";", advice.Select(Function(t) t.advise & "@" & t.price & "=" & t.profit)))
            End Sub)
        Assert.Equal({"Select Indicator: Kindly Select The Indicator"}, Messages)
    End Sub
End Class
