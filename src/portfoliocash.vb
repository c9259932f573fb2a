Public Class portfoliocash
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

    Private Sub portfoliocash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
            ' The chart is built from globalVar.temptable, so that table must be filled before
            ' this form loads.
            Dim t As New ChartDirector.DBTable(globalVar.temptable)
            c.setPlotArea(70, 20, 750, 370)

            Dim portfolio() As Double = t.getCol(6)
            Dim cash() As Double = t.getCol(7)
            c.yAxis().setTitle("Portfolio")
            c.yAxis2().setTitle("Cash In hand")
            Dim ax As ChartDirector.AreaLayer = c.addAreaLayer(cash, &HC000)
            ' {value} is filled in per data point, so each point shows its own tooltip once the
            ' image map is attached to the viewer.
            ax.setHTMLImageMap("", "", "title='Cash:{value}'")
            ax.setLineWidth(3)
            ' Cash is drawn against the right axis, titled for it.
            ax.setUseYAxis2()
            ax = c.addAreaLayer(portfolio, &HC00000)
            ax.setHTMLImageMap("", "", "title='Portfolio:{value}'")
            ax.setLineWidth(3)


            ' With fewer than two rows there is no first and last date to measure a range from, so
            ' the form closes before the view port is set up.
            If cash.Length < 2 Then
                Me.Close()
                Exit Sub

            End If

            ' Column 2 supplies the dates for both the range and the x-axis labels.
            Dim timeStamps() As DateTime = t.getColAsDateTime(2)
            ' Set the starting date of the date series as the start date of the price series
            minDate = timeStamps(0)
            'Set the range of the x-axis as the duration of the price series
            dateRange = timeStamps(timeStamps.Length - 1).Subtract(minDate).TotalSeconds

            ' Set the zoom in limit
            chartpie.ZoomInWidthLimit = minDuration / dateRange

            ' Set the scroll bar to reflect the visible range of the view port and allow panning
            chartpie.ViewPortWidth = currentDuration / dateRange
            ' Placing the left edge at 1 minus the width shows the latest dates first; for
            ' example, a width of 0.25 gives a left edge of 0.75.
            chartpie.ViewPortLeft = 1 - chartpie.ViewPortWidth

            ' Done with initialization
            hasFinishedInitialization = True

            ' Trigger the initial update of the view port
            chartpie.updateViewPort(True, True)
            ' The title reads the symbol currently selected on the Backtesting form.
            Dim b As ChartDirector.Box = c.addTitle("Simulation Result of " & Backtesting.Cmbsymbol.Text, "Times New Roman Bold Italic", 15)
            b.setBackground(ChartDirector.Chart.metalColor(&HFF9999))

            ' Add a light blue zone where the value is > 0
            c.yAxis2().addZone(0, 9999, &HCCCCFF)

            ' Add a light red zone where the value is < 0
            c.yAxis2().addZone(-9999, 0, &HFFCCCC)

            c.xAxis().setLabels(timeStamps)
            c.xAxis().setLabelFormat("{value|ddMMM}")

            ' Color the left y-axis red
            c.yAxis().setColors(&HC00000, &HC00000, &HC00000)

            ' Color the right y-axis green
            c.yAxis2().setColors(&H8000, &H8000, &H8000)

            ' The image map must come from the same chart that made the image, or the tooltips
            ' will not line up with the points.
            viewer.Image = c.makeImage
            viewer.ImageMap = c.getHTMLImageMap("clickable")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)

        End Try
    End Sub
End Class
