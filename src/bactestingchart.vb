' Charts a backtest from the shared table globalVar.temptable. Column 0 is drawn as a price line,
' column 1 as buy or sell quantities in bars on the right-hand axis, and column 2 supplies the
' dates. Loading the form runs createChart, which sets the viewer's zoom limit and view port from
' the date span and then renders the image and its tooltip map. Each handler reports exceptions in
' a message box and through globalVar.uploaderror.
Imports System.Windows.Forms

Public Class bactestingchart
    ''' <summary>
    ''' Date of the first row and the seconds from it to the last row, both set by createChart.
    ''' </summary>
    Dim minDate As DateTime
    Dim dateRange As Double

    ''' <summary>
    ''' Durations are in seconds: 360 days of 86,400 seconds give 31,104,000, and ten days give
    ''' 864,000.
    ''' </summary>
    Dim currentDuration As Double = 31104000 ' One year
    Dim minDuration As Double = 864000 ' ten days

    Dim hasFinishedInitialization As Boolean = False

    Dim maxValue As Double
    Dim minValue As Double

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub bactestingchart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The chart is drawn at once from whatever globalVar.temptable holds when the form
            ' loads.
            createChart(chartpie, "piechart")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub createChart(ByVal viewer As ChartDirector.WinChartViewer, ByVal img As String)
        Try
            Dim c As New ChartDirector.XYChart(850, 455)
            Dim t As New ChartDirector.DBTable(globalVar.temptable)

            c.setPlotArea(70, 20, 750, 370)

            Dim Closecol As Double() = t.getCol(0)
            Dim Tradecol As Double() = t.getCol(1)

            c.yAxis().setTitle("Price")
            c.yAxis2().setTitle("Buy or Sell")

            Dim lines As ChartDirector.LineLayer = c.addLineLayer(Closecol, &HC00000)
            lines.setLineWidth(3)
            ' The {value} fields in these templates become tooltips in the image map built at the
            ' end.
            lines.setHTMLImageMap("", "", "title='Price:{value}'")

            Dim bars As ChartDirector.BarLayer = c.addBarLayer(Tradecol, &HC000)
            ' Quantities use the right-hand axis so they keep their own scale apart from the
            ' price.
            bars.setUseYAxis2()
            bars.setHTMLImageMap("", "", "title='Buy/Sell:{value} Shares'")

            bars.setDataLabelFormat("{value|0}")
            ' Splits quantities by sign so buys (zero or more) and sells (below zero) get their
            ' own colours. Other entries become NoValue.
            bars.addDataSet(New ChartDirector.ArrayMath(Tradecol).selectGEZ(Nothing, ChartDirector.Chart.NoValue).result(), &H6666FF)
            bars.addDataSet(New ChartDirector.ArrayMath(Tradecol).selectLTZ(Nothing, ChartDirector.Chart.NoValue).result(), &HFF6600)

            ' With fewer than two rows the form closes without drawing, since one row gives a zero
            ' span and infinite ratios below.
            Dim dateCount = Tradecol.Length
            If dateCount < 2 Then
                Me.Close()
            Else
                Dim dateArray As DateTime() = t.getColAsDateTime(2)
                minDate = dateArray(0)

                ' Seconds from the first to the last row, like the durations. The table must be in
                ' date order for this to be the span.
                dateRange = dateArray(dateArray.Length - 1).Subtract(minDate).TotalSeconds
                ' Ratios are fractions of the whole date span: for 63,072,000 seconds, zoom-in
                ' stops at 864,000 / 63,072,000, about 0.014.
                chartpie.ZoomInWidthLimit = minDuration / dateRange

                ' Initialize the view port to show the latest 1 year
                chartpie.ViewPortWidth = currentDuration / dateRange
                ' With the same span the year view is about 0.49 wide and starts at 0.51, so its
                ' right edge is the last row.
                chartpie.ViewPortLeft = 1 - chartpie.ViewPortWidth
                hasFinishedInitialization = True

                ' Update the chart again if necessary
                chartpie.updateViewPort(True, True)

                'add title color zone
                c.addTitle("Simulation Result of " + My.Forms.Backtesting.Cmbsymbol.Text, "Times New Roman Bold Italic", 15).setBackground(ChartDirector.Chart.metalColor(&HFF9999))
                ' Shades the right-hand band above zero bluish and below zero reddish, in line
                ' with the buy and sell data sets.
                c.yAxis2().addZone(0, 9999, &HCCCCFF)
                c.yAxis2().addZone(-9999, 0, &HFFCCCC)
                'x-axis label format
                c.xAxis().setLabels(dateArray)
                ' Each row's date is its x label, printed for example as 05Mar.
                c.xAxis().setLabelFormat("{value|ddMMM}")

                'legend
                c.yAxis().setColors(&HC00000, &HC00000, &HC00000)
                c.yAxis2().setColors(&H8000, &H8000, &H8000)

                ' Renders the chart and builds the image map named clickable from the tooltip
                ' templates above.
                viewer.Image = c.makeImage()
                viewer.ImageMap = c.getHTMLImageMap("clickable")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

End Class
