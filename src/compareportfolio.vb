' Charts two series from the shared table globalVar.temptable as thick line layers. Column 5
' carries the Smartstock tooltip, column 4 carries the BuyandHold tooltip and column 2 supplies
' the dates. Loading the form runs createChart, which sets the viewer's zoom limit and view port
' from the date span, then renders the image and its tooltip map. Each handler reports exceptions
' in a message box and through globalVar.uploaderror.
Imports System.Windows.Forms

Public Class compareportfolio
    Dim minDate As DateTime
    ''' <summary>
    ''' First row's date and the seconds from it to the last row, filled in by createChart.
    ''' </summary>
    Dim dateRange As Double

    ''' <summary>
    ''' 360 days times 86,400 seconds give 31,104,000; ten days give 864,000.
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

    Private Sub compareportfolio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Draws straight away from the contents of globalVar.temptable at load time.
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

            ' Columns are read by index, so the table must keep BuyandHold at 4, Smartstock at 5
            ' and dates at 2.
            Dim BuyandHoldcol As Double() = t.getCol(4)
            Dim Smartstockcol As Double() = t.getCol(5)

            c.yAxis().setTitle("Smartstock")
            c.yAxis2().setTitle("BuyandHold")

            Dim lines As ChartDirector.LineLayer = c.addLineLayer(Smartstockcol, &HC00000)
            ' {value} is replaced by each point's value in the tooltip of the final image map.
            lines.setHTMLImageMap("", "", "title='Smartstock:{value}'")
            lines.setLineWidth(3)

            lines = c.addLineLayer(BuyandHoldcol, &HC000)
            lines.setHTMLImageMap("", "", "title='BuyandHold:{value}'")
            lines.setLineWidth(3)


            ' Fewer than two rows close the form unchanged, because a single date gives a zero
            ' span and infinite ratios.
            Dim dateCount = Smartstockcol.Length
            If dateCount < 2 Then
                Me.Close()
            Else
                Dim dateArray As DateTime() = t.getColAsDateTime(2)
                minDate = dateArray(0)

                ' Seconds from the first to the last row, like the durations. The table must be in
                ' date order for this to be the span.
                dateRange = dateArray(dateArray.Length - 1).Subtract(minDate).TotalSeconds
                ' For a span of 63,072,000 seconds the zoom-in limit is 864,000 / 63,072,000,
                ' about 0.014 of the width.
                chartpie.ZoomInWidthLimit = minDuration / dateRange

                ' Initialize the view port to show the latest 1 year
                chartpie.ViewPortWidth = currentDuration / dateRange
                ' That span gives a width of about 0.49 and a left of 0.51, so the view ends at
                ' the latest date.
                chartpie.ViewPortLeft = 1 - chartpie.ViewPortWidth
                hasFinishedInitialization = True

                ' Update the chart again if necessary
                chartpie.updateViewPort(True, True)

                'add title color zone
                c.addTitle("Simulation Result of " + My.Forms.Backtesting.Cmbsymbol.Text, "Times New Roman Bold Italic", 15).setBackground(ChartDirector.Chart.metalColor(&HFF9999))
                ' Positive values on the right-hand axis get a bluish band and negative ones a
                ' reddish band.
                c.yAxis2().addZone(0, 9999, &HCCCCFF)
                c.yAxis2().addZone(-9999, 0, &HFFCCCC)
                'x-axis label format
                c.xAxis().setLabels(dateArray)
                ' Dates label the x axis in ddMMM form, for example 05Mar.
                c.xAxis().setLabelFormat("{value|ddMMM}")

                'legend
                c.yAxis().setColors(&HC00000, &HC00000, &HC00000)
                ' Each y-axis line, its labels and its title share one colour: dark red on the
                ' left and green on the right.
                c.yAxis2().setColors(&H8000, &H8000, &H8000)

                ' Produces the picture and the clickable image map that carries both lines'
                ' tooltips.
                viewer.Image = c.makeImage()
                viewer.ImageMap = c.getHTMLImageMap("clickable")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            globalVar.uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

End Class
