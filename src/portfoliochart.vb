Imports ChartDirector
Public Class Portfoliochart
    Dim com As New OleDb.OleDbCommand
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Me.Close()

        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(EX.Message, EX.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' The chart is drawn once, at load. Choosing another portfolio later does not redraw it.
    ''' </summary>
    Private Sub Portfoliochart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            createChart(chartpie, "piechart")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try

    End Sub
    Private Sub createChart(ByVal viewer As WinChartViewer, ByVal img As String)

        Try
            ' With no portfolio selected, nothing is queried and the viewer stays empty.
            If Not portfolioexplorer.cmbport.SelectedValue = Nothing Then
                Dim data() As Double
                Dim labels() As String
                com.Connection = conn
                ' Each sector is one holding's value, price times shares; e.g. 120.5 × 10 gives
                ' 1205. OleDb binds "?" by position, so the parameter name is not matched.
                com.CommandText = "SELECT equitysymbol,currentquoteprice * currentshares as Total FROM  equity where fkportfolioid=?"
                ' The command is a shared field, so clearing stops parameters from an earlier call
                ' from piling up.
                com.Parameters.Clear()
                com.Parameters.AddWithValue("@fkportfolioid", portfolioexplorer.cmbport.SelectedValue)
                Dim reader As OleDb.OleDbDataReader = com.ExecuteReader
                Dim t As New DBTable(reader)
                reader.Close()
                ' Get the data from the query into arrays
                data = t.getCol(1)
                ' Both arrays follow row order, so data(i) and labels(i) belong to the same
                ' holding.
                labels = t.getColAsString(0)
                com.Dispose()
                ' Create a PieChart object of size 650 x 417 pixels

                Dim c As New PieChart(650, 417)
                With c
                    With .addTitle("Portfolio view of " & portfolioexplorer.cmbport.Text & "", "Times New Roman Bold Italic", 15)
                        ' Set the title background to metallic pink
                        .setBackground(Chart.metalColor(&HFF9999))
                    End With

                    ' Set the center of the pie at (300, 200) and the radius to 150 pixels
                    .setPieSize(300, 200, 150)

                    ' Set 3D depth to 20 pixels
                    .set3D(20)

                    ' Use the circular label layout
                    .setLabelLayout(Chart.CircleLayout)

                    ' Give the labels a glass background with rounded corners
                    With .setLabelStyle()
                        .setBackground(&HFFFF0007, &HFF000000, Chart.glassEffect())
                        .setRoundedCorners(5)
                    End With

                    ' Set the label line colors
                    .setLineColor(&HFFFF0007, 0)

                    ' Set the start angle to 135 degrees may improve layout when there are many 
                    ' small sectors at the end of the data set.
                    .setStartAngle(135)

                    ' Pass the data and the data labels to the pie chart
                    .setData(data, labels)

                    ' Output the chart
                    viewer.Image = .makeImage()

                    ' Gives each sector a hover tooltip with its label, value and percent share.
                    viewer.ImageMap = .getHTMLImageMap("clickable", "", _
                     "title='{label}: Rs. {value} ({percent}%)'")

                End With
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
End Class
