' Backtests a simple buy-and-sell rule on one stock's daily price history and shows the resulting
' trades in a grid. On load the symbol combo is filled from a CSV of listed equities. On Simulate,
' the chosen symbol's history CSV is downloaded once and parsed twice, first to count its lines
' and then to fill parallel price arrays. Those arrays feed the TA-Lib indicator picked in the
' indicator combo, and onbars lines its output up with the bars. One run routine per indicator
' then walks the bars, calling buydata and selldata, which share i, j, ji, the flags, buyprice and
' profit with it.
Imports Microsoft.VisualBasic.FileIO
Imports System.Data
Imports TicTacTec.TA.Library
Public Class TechnicalRecommendation
    Dim Filename As String
    ''' <summary>
    ''' One trade row per entry, filled from index 0 through j. Each simulation resizes it to one
    ''' slot per data row, which is enough because no bar can meet both a buy and a sell test. Slots
    ''' after the last trade stay Nothing.
    ''' </summary>
    Dim techadvise(1500) As Techrecommend
    ''' <summary>
    ''' buyf and sellf are never both True, so trades alternate buy, sell, buy. Every run routine
    ''' starts with buyf True, so the first trade is a buy.
    ''' </summary>
    Dim buyf As Boolean
    Dim sellf As Boolean
    ''' <summary>
    ''' i is the bar index of the running loop and is read by buydata and selldata. j is the next
    ''' free slot in techadvise.
    ''' </summary>
    Dim i As Integer = 0
    Dim j As Integer = 0
    ''' <summary>
    ''' Running total of all sell results, shown on each Sell row. It is reset before every
    ''' simulation.
    ''' </summary>
    Dim profit As Single = 0
    Dim buyprice As Single = 0
    ''' <summary>
    ''' Holds the line count of the file after the first parse, and the number of data rows after
    ''' the second.
    ''' </summary>
    Dim ji As Integer
    Dim resultout1() As Double
    Dim resultout2() As Double
    Dim resultout3() As Double
    ''' <summary>
    ''' Set once a symbol's history is fetched, so repeated simulations on the same symbol reuse the
    ''' local CSV. Cleared when the symbol selection changes.
    ''' </summary>
    Dim historydownloaded As Boolean = False
    Dim closeData() As Double
    Dim highData() As Double
    Dim lowData() As Double
    Private Sub btnsimulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsimulate.Click
        Try
            Dim symbol As String = Cmbsymbol.SelectedValue
            MDIParent.Text = "Connecting and downloading stock history from Miterix.com"
            ' Any existing copy is deleted before the download so that DownloadFile writes a fresh
            ' file.
            If historydownloaded = False Then
                Dim historyurl As String = My.Settings.smartstockweb & "/websmartstock/downloadhistory/Default.aspx?symbol=" & symbol & "_NS"
                Filename = My.Application.Info.DirectoryPath & "\history\" & symbol & ".csv"
                If My.Computer.FileSystem.FileExists(Filename) = True Then
                    My.Computer.FileSystem.DeleteFile(Filename)
                End If
                My.Computer.Network.DownloadFile(historyurl, Filename)
                historydownloaded = True
            End If
            ' Rebuilt here because the download branch that sets it may be skipped.
            Filename = My.Application.Info.DirectoryPath & "\history\" & symbol & ".csv"
            Dim currentRow As String()
            Dim aRow As String()
            Dim Delimiters As String = ","
            Using MyReader As New TextFieldParser(Filename)
                MyReader.SetDelimiters(Delimiters)
                ' The first pass only counts lines, header included, so the arrays can be sized
                ' before any values are stored.
                ji = 0
                While Not MyReader.EndOfData
                    currentRow = MyReader.ReadFields
                    ji += 1
                End While
            End Using

            ' ji - 1 slots, one line fewer than counted, to leave out the single header. Example:
            ' 251 lines give indices 0 to 249, which is 250 rows.
            ReDim Stocks(0 To (ji - 2))
            ReDim stockclose(0 To (ji - 2))
            ReDim stockopen(0 To (ji - 2))
            ReDim stockhigh(0 To (ji - 2))
            ReDim stocklow(0 To (ji - 2))
            ReDim stockvol(0 To (ji - 2))
            ReDim techadvise(0 To (ji - 2))
            ji = 0
            Using MyReader As New TextFieldParser(Filename)
                MyReader.SetDelimiters(Delimiters)

                While Not MyReader.EndOfData
                    aRow = MyReader.ReadFields
                    ' The header row is recognised by its first field and skipped. CDate and CDbl
                    ' parse using the current culture.
                    If aRow(0) <> "Date" Then
                        Stocks(ji).msdate = CDate(aRow(0))
                        Stocks(ji).mopen = CDbl(aRow(1))
                        Stocks(ji).mhigh = CDbl(aRow(2))
                        Stocks(ji).mlow = CDbl(aRow(3))
                        Stocks(ji).mclose = CDbl(aRow(4))
                        stockopen(ji) = CDbl(aRow(1))
                        stockhigh(ji) = CDbl(aRow(2))
                        stocklow(ji) = CDbl(aRow(3))
                        stockclose(ji) = CDbl(aRow(4))
                        stockvol(ji) = CInt(aRow(5))
                        ji += 1
                    End If
                End While
            End Using
            ' Only the parallel arrays are reversed; Stocks keeps file order. Example: with ji =
            ' 250, stockclose(0) is the file's last data row, the same as Stocks(249), which is
            ' why buydata and selldata read Stocks(ji - 1 - i).
            Array.Reverse(stockopen)
            Array.Reverse(stockhigh)
            Array.Reverse(stocklow)
            Array.Reverse(stockclose)
            Array.Reverse(stockvol)
            profit = 0
            buyprice = 0
            ' TA-Lib writes its output from index 0, starting at the first bar with enough
            ' history (begidx), nbelement values in all. onbars moves each output read below onto
            ' its bars.
            ReDim resultout1(ji - 1)
            ReDim resultout2(ji - 1)
            ReDim resultout3(ji - 1)
            ' begidx and nbelement are set by each Core call and must be passed to onbars before
            ' the next call overwrites them.
            Dim begidx, nbelement As Integer

            Select Case cmbindicator.Text
                Case "MACD"
                    ' Only the first MACD output is used: the rule tests it against zero.
                    Core.Macd(0, ji - 1, stockclose, My.Settings.MACDlen1, My.Settings.MACDlen2, My.Settings.MACDlen3, begidx, nbelement, resultout1, resultout2, resultout3)
                    resultout1 = onbars(resultout1, begidx, nbelement)
                    runmacd()
                Case "CCI"
                    Core.Cci(0, ji - 1, stockhigh, stocklow, stockclose, My.Settings.ccilen, begidx, nbelement, resultout1)
                    resultout1 = onbars(resultout1, begidx, nbelement)
                    runcci()
                Case "ROC"
                    Core.Roc(0, ji - 1, stockclose, My.Settings.ROClen, begidx, nbelement, resultout1)
                    resultout1 = onbars(resultout1, begidx, nbelement)
                    runroc()
                Case "RSI"
                    Core.Rsi(0, ji - 1, stockclose, My.Settings.rsilen, begidx, nbelement, resultout1)
                    resultout1 = onbars(resultout1, begidx, nbelement)
                    runrsi()
                Case "Stoch"
                    ' %K over the usual 14 bars, slowed over stochslow bars, and its %D signal line.
                    Core.Stoch(0, ji - 1, stockhigh, stocklow, stockclose, 14, My.Settings.stochslow, TicTacTec.TA.Library.Core.MAType.Sma, My.Settings.stochslow, TicTacTec.TA.Library.Core.MAType.Sma, begidx, nbelement, resultout1, resultout2)
                    resultout1 = onbars(resultout1, begidx, nbelement)
                    resultout2 = onbars(resultout2, begidx, nbelement)
                    runstoch()
                Case "Moving Average"
                    Core.MovingAverage(0, ji - 1, stockclose, My.Settings.Avglen1, TicTacTec.TA.Library.Core.MAType.Sma, begidx, nbelement, resultout1)
                    resultout1 = onbars(resultout1, begidx, nbelement)
                    ' The second average reuses begidx and nbelement, which is why the first
                    ' output is aligned just before this call.
                    Core.MovingAverage(0, ji - 1, stockclose, My.Settings.Avglen2, TicTacTec.TA.Library.Core.MAType.Sma, begidx, nbelement, resultout2)
                    resultout2 = onbars(resultout2, begidx, nbelement)
                    runmovavg()
                Case "Exponential MA"
                    Core.MovingAverage(0, ji - 1, stockclose, My.Settings.Avglen1, TicTacTec.TA.Library.Core.MAType.Ema, begidx, nbelement, resultout1)
                    resultout1 = onbars(resultout1, begidx, nbelement)
                    Core.MovingAverage(0, ji - 1, stockclose, My.Settings.Avglen2, TicTacTec.TA.Library.Core.MAType.Ema, begidx, nbelement, resultout2)
                    resultout2 = onbars(resultout2, begidx, nbelement)
                    runexpmov()
                ' Returning here leaves the grid bound to its previous data.
                Case Else
                    MessageBox.Show("Kindly Select The Indicator", "Select Indicator", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
            End Select
            ' Binds the grid again after the run routine has already bound it, so the grid shows
            ' the newly filled array.
            dataGrid1.DataSource = techadvise


        Catch ex As Exception
            ' Every handler in this form reports the error in a box and then passes the message
            ' and stack trace to uploaderror.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' An indicator output as TA-Lib gives it, moved so that index i is bar i. The bars without a
    ''' value are NaN, which no buy or sell test passes.
    ''' </summary>
    Private Function onbars(ByVal result() As Double, ByVal begidx As Integer, ByVal nbelement As Integer) As Double()
        ' The output is sized to the same length as the input array, which here is one entry per
        ' bar.
        Dim bars(result.Length - 1) As Double
        For k As Integer = 0 To bars.Length - 1
            ' Example: with begidx = 13 and nbelement = 237, bar 20 takes result(7), and bars 0 to
            ' 12 become NaN.
            bars(k) = If(k >= begidx AndAlso k < begidx + nbelement, result(k - begidx), Double.NaN)
        Next
        Return bars
    End Function

    Private Sub buydata()
        Try
            ' Records a buy of 100 units at that bar's close. It is date-matched to stockclose(i)
            ' through the reversed index, and the close becomes buyprice for the next sell.
            techadvise(j) = New Techrecommend(Stocks(ji - 1 - i).msdate, 100, CSng(Stocks(ji - 1 - i).mclose), "buy", 0)
            buyf = False
            sellf = True
            buyprice = Stocks(ji - 1 - i).mclose
            j += 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub selldata()
        Try
            Dim profit1 As Single = 0
            ' The gain on 100 units. Example: a buy at 50 and a sell at 52.5 give 250, which is
            ' added to profit before the Sell row is written.
            profit1 = (Stocks(ji - 1 - i).mclose - buyprice) * 100
            profit = profit + profit1
            techadvise(j) = New Techrecommend(Stocks(ji - 1 - i).msdate, -100, CSng(Stocks(ji - 1 - i).mclose), "Sell", profit)
            buyf = True
            sellf = False
            j += 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub runmovavg()
        Try
            buyf = True
            sellf = False
            j = 0
            ' Crossover rule: a buy when the first average is above the second, and a sell when it
            ' drops below. The equality case does neither.
            For i = 0 To UBound(stockclose)
                'signal adv
                If resultout1(i) > resultout2(i) And buyf = True Then 'buy data show
                    buydata()
                End If
                If resultout1(i) < resultout2(i) And sellf = True Then
                    selldata()
                End If
            Next
            dataGrid1.DataSource = techadvise
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub runmacd()
        Try
            j = 0
            buyf = True
            sellf = False
            ' Uses the MACD line only: a buy when it turns positive and a sell when it turns
            ' negative.
            For i = 0 To UBound(stockclose)
                'signal adv
                If resultout1(i) > 0 And buyf = True Then 'buy data show
                    buydata()
                End If
                If resultout1(i) < 0 And sellf = True Then
                    selldata()
                End If
            Next
            dataGrid1.DataSource = techadvise
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try

    End Sub
    Private Sub runcci()
        Try
            j = 0
            buyf = True
            sellf = False
            For i = 0 To UBound(stockclose)
                ' Uses the same crossover test as the moving-average rules, on the two result
                ' arrays.
                If resultout1(i) > resultout2(i) And buyf = True Then 'buy data show
                    buydata()
                End If
                If resultout1(i) < resultout2(i) And sellf = True Then
                    selldata()
                End If
            Next
            dataGrid1.DataSource = techadvise
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub runroc()
        Try
            buyf = True
            sellf = False
            j = 0
            For i = 0 To UBound(stockclose)
                ' A buy needs a rate of change above 5 and a sell needs one below 0. A value from
                ' 0 to 5 keeps the current position.
                If resultout1(i) > 5 And buyf = True Then 'buy data show
                    buydata()
                End If
                If resultout1(i) < 0 And sellf = True Then
                    selldata()
                End If
            Next
            dataGrid1.DataSource = techadvise
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Buys below 5 and sells above 95.
    ''' </summary>
    Private Sub runrsi()
        Try
            j = 0
            buyf = True
            sellf = False
            For i = 0 To UBound(stockclose)
                ' NaN bars at the start fail both tests, so no trade happens before the RSI has
                ' enough history.
                If resultout1(i) < 5 And buyf = True Then 'buy data show
                    buydata()
                End If
                If resultout1(i) > 95 And sellf = True Then
                    selldata()
                End If
            Next
            dataGrid1.DataSource = techadvise
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Buys when %K rises above %D and sells when it falls below.
    ''' </summary>
    Private Sub runstoch()
        Try
            buyf = True
            sellf = False
            j = 0
            ' resultout1 holds %K and resultout2 holds %D, both aligned by onbars.
            For i = 0 To UBound(stockclose)
                If resultout1(i) > resultout2(i) And buyf = True Then 'buy data show
                    buydata()
                End If
                If resultout1(i) < resultout2(i) And sellf = True Then
                    selldata()
                End If
            Next
            dataGrid1.DataSource = techadvise
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub runexpmov()
        Try
            j = 0
            buyf = True
            sellf = False
            ' Same crossover test as runmovavg, but on the exponential averages.
            For i = 0 To UBound(stockclose)
                'signal adv
                If resultout1(i) > resultout2(i) And buyf = True Then 'buy data show
                    buydata()
                End If
                If resultout1(i) < resultout2(i) And sellf = True Then
                    selldata()
                End If
            Next
            dataGrid1.DataSource = techadvise
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub TechnicalRecommendation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The table is only filled when it is empty. Later loads just rebind it, so the equity CSV
        ' is read once while the table keeps its rows.
        If stocksymbol.Rows.Count = 0 Then
            If stocksymbol.Columns.Count = 0 Then
                stocksymbol.Columns.Add("name", Type.GetType("System.String"))
                stocksymbol.Columns.Add("yahoonse", Type.GetType("System.String"))
            End If
            Dim Filename As String = My.Application.Info.DirectoryPath & "\EQUITY_L.csv"
            Dim currentRow As String()
            Dim Delimiters As String = ","
            Dim myrow As DataRow
            Using MyReader As New TextFieldParser(Filename)
                MyReader.SetDelimiters(Delimiters)
                While Not MyReader.EndOfData
                    currentRow = MyReader.ReadFields 'read the current row
                    ' The header row is recognised by its first field. The file's second column
                    ' becomes the display name and its first column becomes the value passed as
                    ' symbol to the download.
                    If currentRow(0) <> "SYMBOL" Then
                        myrow = stocksymbol.NewRow()
                        myrow(0) = currentRow(1)
                        myrow(1) = currentRow(0)
                        stocksymbol.Rows.Add(myrow)
                    End If

                End While
                Cmbsymbol.DataSource = stocksymbol
                Cmbsymbol.DisplayMember = "name"
                Cmbsymbol.ValueMember = "yahoonse"
            End Using
        Else
            ' The rebind is needed because the combo on a new form instance starts with no data
            ' source.
            Cmbsymbol.DataSource = stocksymbol
            Cmbsymbol.DisplayMember = "name"
            Cmbsymbol.ValueMember = "yahoonse"
        End If
    End Sub

    Private Sub Cmbsymbol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbsymbol.SelectedIndexChanged
        ' Forces a new download on the next simulation, since the cached CSV belongs to the
        ' previous symbol.
        historydownloaded = False
    End Sub
End Class
