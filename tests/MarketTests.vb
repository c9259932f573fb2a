Imports Smartstock
Imports App = Smartstock.My.MyProject

''' <summary>What comes from the web: price history, the market summary, the symbol list, the forum's users.</summary>
Public Class MarketTests
    Implements IDisposable

    Public Sub New()
        Start("ravi")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub

    <Fact>
    Public Sub DownloadShowsTheHistoryAndItsChart()
        Run(Sub()
                Entry("Download History")
                Dim form As Download = App.Forms.Download
                form.CmbSymbol.SelectedValue = "NILGIRI"
                form.Button1.PerformClick()
                ' The saved Price file is the reference: its line count less the header must equal
                ' the grid's rows, and the close in column 4 of its first data row must lead the
                ' grid.
                Dim lines() As String = IO.File.ReadAllLines(IO.Path.Combine(Application.StartupPath, "Price", "NILGIRI.csv"))
                Assert.Equal(lines.Length - 1, form.RadGridView1.RowCount)
                Assert.Equal(lines(1).Split(","c)(4), form.RadGridView1.Rows(0).Cells("Close").Value)
                Assert.NotNull(form.chartpriceregion.Image)
            End Sub)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub TheSummaryTabsComputeGainAndLossFromTheBhavCopy()
        Run(Sub()
                Entry("Market Summary")
                Dim form As summary = App.Forms.summary
                ' Single requires exactly one bhav copy in the history folder and throws on none
                ' or several.
                Dim bhav As String = IO.Directory.GetFiles(IO.Path.Combine(Application.StartupPath, "history"), "cm*bhav.csv").Single
                Dim first() As String = IO.File.ReadAllLines(bhav)(1).Split(","c)
                ' Close is column 5 and PREVCLOSE is column 7, and the change is rounded to two
                ' decimals before scaling. A close of 101.234 on 100 gives "1.23", then 1.23 × 100
                ' / 100 = 1.23.
                Dim gain As Double = Val(Format(CDbl(first(5)) - CDbl(first(7)), "0.##") * 100 / first(7))
                Assert.Equal(first(0), form.RadGridView1.Rows(0).Cells("Symbol").Value)
                Assert.Equal(CStr(gain), form.RadGridView1.Rows(0).Cells("Gain/Loss").Value)
                form.TabItem2.IsSelected = True
                ' The first row of the second tab carries the same size of change with the
                ' opposite sign.
                Assert.Equal(CStr(-gain), form.RadGridView2.Rows(0).Cells("Gain/Loss").Value)
                For Each tab As Telerik.WinControls.UI.RadGridView In {form.RadGridView3, form.RadGridView4, form.RadGridView5, form.RadGridView6}
                    ' The tab advances before each of the remaining four grids is counted, and
                    ' each must hold five rows.
                    form.RadTabStrip1.SelectedIndex += 1
                    Assert.Equal(5, tab.RowCount)
                Next
            End Sub)
        Assert.Empty(Messages)
    End Sub

    ''' <summary>
    ''' An unchanged stock shows 0 on every tab; offline, with no saved copy, the tabs stay empty.
    ''' </summary>
    <Fact>
    Public Sub TheSummaryShowsAnUnchangedStockAndNothingOffline()
        Dim settings As Smartstock.My.MySettings = Smartstock.My.MySettings.Default
        ' The setting is kept so that the Finally block can restore it whatever fails.
        Dim checkurl As String = settings.checkurl
        Dim history As String = IO.Path.Combine(Application.StartupPath, "history")
        Try
            Run(Sub()
                    Entry("Market Summary")
                    Dim bhav As String = IO.Directory.GetFiles(history, "cm*bhav.csv").Single
                    App.Forms.summary.Close()
                    ' One unchanged stock is written, with close and PREVCLOSE both 100, so the
                    ' first row of every tab must show 0.
                    IO.File.WriteAllLines(bhav, {"SYMBOL,SERIES,OPEN,HIGH,LOW,CLOSE,LAST,PREVCLOSE", "KAVERI,EQ,100,100,100,100,100,100"})
                    ' The first pass runs online with the rewritten copy, and the second runs
                    ' offline with no copy at all.
                    For Each offline As Boolean In {False, True}
                        If offline Then
                            IO.File.Delete(bhav)
                            globalVar.internetconn = False
                            ' Nothing is served on port 1, unlike the test web server on 8088, so
                            ' a check against this address cannot reach it.
                            settings("checkurl") = "http://127.0.0.1:1/"
                        End If
                        Entry("Market Summary")
                        Dim form As summary = App.Forms.summary
                        Dim grids() As Telerik.WinControls.UI.RadGridView = {form.RadGridView1, form.RadGridView2, form.RadGridView3, form.RadGridView4, form.RadGridView5, form.RadGridView6}
                        ' Selecting the second tab and then stepping through the rest visits all
                        ' six grids before they are read.
                        form.TabItem2.IsSelected = True
                        For Each tab As Telerik.WinControls.UI.RadGridView In grids.Skip(2)
                            form.RadTabStrip1.SelectedIndex += 1
                        Next
                        ' Offline every grid is empty, so the joined text holds only the five
                        ' separators.
                        Assert.Equal(If(offline, "|||||", "0|0|0|0|0|0"), String.Join("|", grids.Select(Function(g) If(g.RowCount = 0, "", g.Rows(0).Cells("Gain/Loss").Value))))
                        form.Close()
                    Next
                End Sub)
        Finally
            settings("checkurl") = checkurl
            ' Every bhav copy made here is removed, so the history folder is left without one.
            Array.ForEach(IO.Directory.GetFiles(history, "cm*bhav.csv"), AddressOf IO.File.Delete)
        End Try
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub UpdatingSymbolsBringsTheExchangesList()
        Dim list As String = IO.Path.Combine(Application.StartupPath, "EQUITY_L.csv")
        ' The list file's text is kept and written back in Finally, as the update changes the
        ' file.
        Dim kept As String = IO.File.ReadAllText(list)
        Try
            Run(Sub() Entry("Update Symbols"))
            ' After the update the file must carry this row from the exchange's list.
            Assert.Contains("DECCANSW,Deccan Software Limited", IO.File.ReadAllText(list))
            ' The caption is checked in a second Run, after the first has finished.
            Run(Sub() Assert.Equal("Stock Symbol Updated", App.Forms.MDIParent.Text))
        Finally
            IO.File.WriteAllText(list, kept)
        End Try
    End Sub

    <Fact>
    Public Sub OnlineUsersListsTheMembersWhoVisited()
        Run(Sub()
                Entry("Online Users")
                Dim form As onlineusers = App.Forms.onlineusers
                ' Two members are expected, listed in this order.
                Assert.Equal("No of users are 2", form.Label1.Text)
                Assert.Equal({"ravi", "arjun"}, form.dataGridView1.Rows.Select(Function(r) CStr(r.Cells("username").Value)))
            End Sub)
        Assert.Empty(Messages)
    End Sub
End Class
