Imports Microsoft.VisualBasic.FileIO
Imports System.Net.FtpWebRequest
Imports System.Net.WebRequestMethods
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Data.DataRowCollection
Imports ChartDirector
Public Class Download
    Dim reader As OleDb.OleDbDataReader
    Dim com As New OleDb.OleDbCommand
    Dim Url As String
    Dim symbol As String
    Dim timeStamps() As DateTime
    Dim volData() As Double
    Dim highData() As Double
    Dim lowData() As Double
    Dim openData() As Double
    Dim closeData() As Double
    Dim redraw As Boolean
    Dim j As Integer = 0

    Public Sub New()
        InitializeComponent()
        AddHandler Button1.Click, AddressOf Button1_Click
    End Sub

    Private Sub Download_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' stocksymbol is held outside this form, so the CSV is parsed only on the first load.
            ' Later openings rebind the rows already loaded instead of adding the same symbols
            ' again.
            If stocksymbol.Rows.Count = 0 Then
                If stocksymbol.Columns.Count = 0 Then
                    stocksymbol.Columns.Add("name", Type.GetType("System.String"))
                    stocksymbol.Columns.Add("yahoonse", Type.GetType("System.String"))
                End If
                Dim symbolfile As String
                ' The CSV must sit beside the executable. If it is missing, the parser throws and
                ' the Catch below reports the error.
                symbolfile = My.Application.Info.DirectoryPath + "\EQUITY_L.csv"
                Dim delimiter As String = ","
                Using parser As New TextFieldParser(symbolfile)
                    parser.SetDelimiters(New String() {delimiter})
                    Dim currentsymbolrow As DataRow
                    Dim row() As String
                    Do While Not parser.EndOfData
                        row = parser.ReadFields()
                        ' This skips the header line, whose first field is SYMBOL. A line with
                        ' fewer than two fields throws here and ends the load.
                        If row(0) <> "SYMBOL" Then
                            currentsymbolrow = stocksymbol.NewRow()
                            ' The CSV order is swapped into the table's name, yahoonse order. For
                            ' example, the line "ABC,Abc Ltd" gives name "Abc Ltd" and yahoonse
                            ' "ABC".
                            currentsymbolrow(0) = row(1)
                            currentsymbolrow(1) = row(0)
                            stocksymbol.Rows.Add(currentsymbolrow)
                        End If
                    Loop
                    CmbSymbol.DataSource = stocksymbol
                    ' This overrides the designer's DisplayMember, so users pick by company name
                    ' while SelectedValue stays the symbol.
                    CmbSymbol.DisplayMember = "name"
                    CmbSymbol.ValueMember = "yahoonse"
                End Using
            Else
                CmbSymbol.DataSource = stocksymbol
                CmbSymbol.DisplayMember = "name"
                CmbSymbol.ValueMember = "yahoonse"
            End If
        Catch ex As Exception
            ' Each error is shown to the user and also passed to uploaderror with its stack trace.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub


    ''' <summary>
    ''' Downloads the chosen symbol's history, shows its rows and keeps its columns in the price
    ''' arrays; the chart is drawn again only for a newly chosen symbol.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        Try
            symbol = CmbSymbol.SelectedValue
            Url = My.Settings.smartstockweb & "/websmartstock/downloadhistory/Default.aspx?symbol=" & symbol & "_NS"
            DownloadPrice(Url, symbol)
            Dim history As New DataTable
            Using parser As New TextFieldParser(My.Application.Info.DirectoryPath & "\Price\" & symbol & ".csv")
                parser.SetDelimiters(",")
                For Each field As String In parser.ReadFields()
                    history.Columns.Add(field)
                Next
                Do While Not parser.EndOfData
                    history.Rows.Add(parser.ReadFields())
                Loop
            End Using
            j = history.Rows.Count
            ReDim timeStamps(j - 1), openData(j - 1), highData(j - 1), lowData(j - 1), closeData(j - 1), volData(j - 1)
            For i As Integer = 0 To j - 1
                timeStamps(i) = CDate(history.Rows(i)(0))
                openData(i) = CDbl(history.Rows(i)(1))
                highData(i) = CDbl(history.Rows(i)(2))
                lowData(i) = CDbl(history.Rows(i)(3))
                closeData(i) = CDbl(history.Rows(i)(4))
                volData(i) = CDbl(history.Rows(i)(5))
            Next
            RadGridView1.DataSource = history
            If redraw = False Then
                createChart(chartpriceregion, symbol)
                redraw = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
    Private Sub createChart(ByVal viewer As WinChartViewer, ByVal img As String)

        ' The field arrays highData, lowData, closeData and openData must be filled before this
        ' runs. The eight labels give the angular positions.
        Dim data0 As Double() = {12, 6, 17, 6, 7, 9, 4, 7}
        Dim data1 As Double() = {12, 6, 17, 6, 7, 9, 4, 7}
        Dim data2 As Double() = {17, 7, 22, 7, 18, 13, 5, 11}
        Dim labels As String() = {"North", "North<*br*>East", "East", "South<*br*>East", "South", "South<*br*>West", _
            "West", "North<*br*>West"}

        ' Create a PolarChart object of size 460 x 500 pixels, with a background color of
        ' 0xe0e0e0, a border of 0x000000 and a 1 pixel 3D border effect.
        Dim c As New PolarChart(460, 500, &He0e0e0, 0, 1)

        ' Add a title to the chart using 15pt Arial bold/italic font. Use wood.png
        ' as the background pattern.
        c.addTitle("Polar Area Chart Demo", "Arial Bold Italic", 15).setBackground(c.patternColor("wood.png"))

        ' Set the center of the plot region at (230, 280), set the radius to 180 pixels
        ' and use a white background
        c.setPlotArea(230, 280, 180, &Hffffff)

        ' Set the grid style
        c.setGridStyle(False)

        ' Add a legend box at (230, 35), with horizontal layout and using 9pt Arial Bold font
        Dim b As LegendBox = c.addLegend(230, 35, False, "Arial Bold", 9)

        ' Align the legend box at the top center, and set its background and border color
        ' to transparent
        b.setAlignment(Chart.TopCenter)
        b.setBackground(Chart.Transparent, Chart.Transparent, 1)

        ' Use the given labels for the angular axis labels
        c.angularAxis().setLabels(labels)

        ' Set the label format for the radial axis labels
        c.radialAxis().setLabelFormat("{value}%")

        ' Set the background color of the radial axis labels to semi-transparent (0x40cccccc)
        ' and their border color to black
        c.radialAxis().setLabelStyle().setBackground(&H40cccccc, 0)

        ' Add the first area layer using the high data.
        c.addAreaLayer(highData, -1, "5 m/s or above")

        ' Add the second area layer using the low data.
        c.addAreaLayer(lowData, -1, "1 - 5 m/s")

        ' Add the third area layer using the close data.
        c.addAreaLayer(closeData, -1, "less than 1 m/s")

        c.addAreaLayer(openData, -1, "less than 1 m/s")
        ' Output the chart
        viewer.Image = c.makeImage()
        ' The image map always goes to chartpriceregion, so it only matches the image when viewer
        ' is chartpriceregion.
        chartpriceregion.ImageMap = c.getHTMLImageMap("clickable", "", _
            "title='[{label}] {dataSetName}: {value}%'")

    End Sub

    Private Sub CmbSymbol_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbSymbol.SelectedIndexChanged
        ' A new stock selection clears redraw.
        redraw = False
    End Sub
End Class
