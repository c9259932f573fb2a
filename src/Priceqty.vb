Public Class Priceqty
    Dim minDate As DateTime ' The starting date of all data series
    Dim dateRange As Double ' Duration of the data series in seconds
    Dim currentDuration As Double = 360 * 24 * 3600 ' Initial zoom duration = 360 days
    Dim minDuration As Double = 10 * 24 * 3600 ' Can zoom until 10 days
    Dim hasFinishedInitialization As Boolean = False ' Flag to let use know that charts are ready
    Dim maxValue As Double
    Dim minValue As Double
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub

    Private Sub Priceqty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            createChart(chartpie, "piechart")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub
    Private Sub createChart(ByVal viewer As ChartDirector.WinChartViewer, ByVal img As String)
        Try
            Dim c As New ChartDirector.XYChart(850, 455)
            Dim t As New ChartDirector.DBTable(globalVar.temptable)
            c.setPlotArea(70, 20, 750, 370)

            ' Column 0 is drawn as the price line on the left axis, and column 3 as quantity bars
            ' on the right axis.
            Dim price() As Double = t.getCol(0)
            Dim stockqty() As Double = t.getCol(3)
            c.yAxis().setTitle("Price")
            c.yAxis2().setTitle("Stock Qty")
            Dim lines As ChartDirector.LineLayer = c.addLineLayer(price, &HC00000)
            lines.setHTMLImageMap("", "", "title='Price:{value}'")
            lines.setLineWidth(3)
            Dim bars As ChartDirector.BarLayer = c.addBarLayer(stockqty, &HC000)
            ' The bars are moved to the right axis so share counts do not share a scale with
            ' prices.
            bars.setUseYAxis2()
            bars.setHTMLImageMap("", "", "title='Stock Qty:{value} Shares'")


            ' With fewer than two rows there is no date range to compute, so the form closes and
            ' nothing else is drawn.
            If stockqty.Length < 2 Then
                Me.Close()
                Exit Sub

            End If

            ' Column 2 gives the dates for the range and for the x-axis labels, one label per row.
            Dim timeStamps() As DateTime = t.getColAsDateTime(2)
            ' Set the starting date of the date series as the start date of the price series
            minDate = timeStamps(0)
            'Set the range of the x-axis as the duration of the price series
            dateRange = timeStamps(timeStamps.Length - 1).Subtract(minDate).TotalSeconds

            ' Set the zoom in limit
            chartpie.ZoomInWidthLimit = minDuration / dateRange

            ' Set the scroll bar to reflect the visible range of the view port and allow panning
            chartpie.ViewPortWidth = currentDuration / dateRange
            ' The left edge at 1 minus the width anchors the view at the newest dates; a width of
            ' 0.4 gives a left edge of 0.6.
            chartpie.ViewPortLeft = 1 - chartpie.ViewPortWidth

            ' Done with initialization
            hasFinishedInitialization = True

            ' Trigger the initial update of the view port
            chartpie.updateViewPort(True, True)
            ' The symbol comes from the Backtesting form's combo box as it reads when this form
            ' loads.
            Dim b As ChartDirector.Box = c.addTitle("Simulation Result of " & Backtesting.Cmbsymbol.Text, "Times New Roman Bold Italic", 15)
            b.setBackground(ChartDirector.Chart.metalColor(&HFF9999))

            ' Add a light blue zone where the value is > 0
            c.yAxis2().addZone(0, 9999, &HCCCCFF)

            ' Add a light red zone where the value is < 0
            c.yAxis2().addZone(-9999, 0, &HFFCCCC)

            ' Labels are taken from the same rows as the plotted values, so the row order sets the
            ' order of the dates.
            c.xAxis().setLabels(timeStamps)
            c.xAxis().setLabelFormat("{value|ddMMM}")

            ' Color the left y-axis red as values on the left axis represent prices
            c.yAxis().setColors(&HC00000, &HC00000, &HC00000)

            ' Color the right y-axis green as values on the right axis represent the
            ' stock quantity.
            c.yAxis2().setColors(&H8000, &H8000, &H8000)

            viewer.Image = c.makeImage
            ' The image map is what carries the Price and Stock Qty tooltips; without it only the
            ' picture is shown.
            viewer.ImageMap = c.getHTMLImageMap("clickable")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub
End Class
