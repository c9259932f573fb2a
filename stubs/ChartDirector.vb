' Stand-in for the ChartDirector charting library, which no registry serves. It is no renderer:
' it draws the given data plainly with System.Drawing (lines, bars, areas, pie sectors, polar
' areas, titles and labels), and accepts styling calls (zones, colours, 3D, glass, legends) without
' drawing them. Only the members that Smartstock calls are here.
Imports System.Drawing.Drawing2D

Namespace Global.ChartDirector

    Public Class Chart
        Public Const NoValue As Double = 1.7E+308
        Public Const Transparent As Integer = &HFF000000
        Public Const TopCenter As Integer = 8
        Public Const CircleLayout As Integer = 2

        ''' <summary>
        ''' Returns the colour unchanged, where ChartDirector returns a metallic gradient colour
        ''' built from it.
        ''' </summary>
        Public Shared Function metalColor(ByVal color As Integer) As Integer
            Return color
        End Function

        ''' <summary>
        ''' Gives 0, where ChartDirector returns a glass shading effect for setBackground.
        ''' </summary>
        Public Shared Function glassEffect() As Integer
            Return 0
        End Function

        ''' <summary>ChartDirector colours are &amp;HAARRGGBB with 00 as opaque; -1 takes the palette's next.</summary>
        Friend Shared Function ToColor(ByVal color As Integer, ByVal index As Integer) As Color
            If color = -1 Then color = {&H3366CC, &HDC3912, &HFF9900, &H109618, &H990099, &H0099C6}(index Mod 6)
            Return System.Drawing.Color.FromArgb(255 - ((color >> 24) And &HFF), (color >> 16) And &HFF, (color >> 8) And &HFF, color And &HFF)
        End Function

        Friend Shared Function IsValue(ByVal v As Double) As Boolean
            Return v <> NoValue AndAlso Not Double.IsNaN(v) AndAlso Not Double.IsInfinity(v)
        End Function
    End Class

    Public Class Box
        Public Sub setBackground(ByVal color As Integer, Optional ByVal edgeColor As Integer = -1, Optional ByVal raisedEffect As Integer = 0)
        End Sub
    End Class

    Public Class TextBox
        Inherits Box
        Public Sub setRoundedCorners(ByVal radius As Integer)
        End Sub
    End Class

    Public Class LegendBox
        Inherits TextBox
        Public Sub setAlignment(ByVal alignment As Integer)
        End Sub
    End Class

    Public Class Axis
        Friend Labels() As String
        Friend Dates() As DateTime
        Friend Format As String = "dd MMM yy"

        Public Function setTitle(ByVal text As String) As TextBox
            Return New TextBox
        End Function

        Public Sub addZone(ByVal startValue As Double, ByVal endValue As Double, ByVal color As Integer)
        End Sub

        Public Sub setColors(ByVal axisColor As Integer, ByVal labelColor As Integer, ByVal titleColor As Integer)
        End Sub

        Public Function setLabelStyle() As TextBox
            Return New TextBox
        End Function

        Public Sub setLabels(ByVal texts() As String)
            Labels = texts
        End Sub

        Public Sub setLabels(ByVal values() As DateTime)
            Dates = values
        End Sub

        ''' <summary>Takes the date pattern of a "{value|pattern}" format.</summary>
        Public Sub setLabelFormat(ByVal formatString As String)
            ' Only the pattern after the bar is kept and later given to .NET date formatting,
            ' where mm means minutes, not ChartDirector's month. Formats without a bar change
            ' nothing here, while ChartDirector applies them to the axis labels.
            If formatString.Contains("|") Then Format = formatString.Split("|"c)(1).TrimEnd("}"c)
        End Sub

        Friend Function Label(ByVal i As Integer) As String
            If Dates IsNot Nothing AndAlso i < Dates.Length Then Return Dates(i).ToString(Format)
            ' The <*br*> mark becomes a space here, while ChartDirector breaks the label onto a
            ' new line there.
            If Labels IsNot Nothing AndAlso i < Labels.Length Then Return Labels(i).Replace("<*br*>", " ")
            Return ""
        End Function
    End Class

    Public Class Layer
        Friend ReadOnly DataSets As New List(Of Tuple(Of Double(), Integer, String))
        Friend MapTemplate As String = ""
        Friend LineWidth As Integer = 1
        Friend OnAxis2 As Boolean

        Friend Sub New(ByVal data() As Double, ByVal color As Integer, ByVal name As String)
            addDataSet(data, color, name)
        End Sub

        Public Sub addDataSet(ByVal data() As Double, ByVal color As Integer, Optional ByVal name As String = "")
            DataSets.Add(Tuple.Create(data, color, name))
        End Sub

        Public Sub setHTMLImageMap(ByVal url As String, ByVal queryFormat As String, ByVal extraAttr As String)
            ' Only extraAttr is kept; url and queryFormat are dropped, so the map areas carry no
            ' link, unlike ChartDirector, which builds each area's link from them.
            MapTemplate = extraAttr
        End Sub

        Public Sub setLineWidth(ByVal width As Integer)
            LineWidth = width
        End Sub

        Public Sub setDataLabelFormat(ByVal formatString As String)
        End Sub

        Public Sub setUseYAxis2()
            OnAxis2 = True
        End Sub
    End Class

    Public Class LineLayer
        Inherits Layer
        Friend Sub New(ByVal data() As Double, ByVal color As Integer, ByVal name As String)
            MyBase.New(data, color, name)
        End Sub
    End Class

    Public Class AreaLayer
        Inherits Layer
        Friend Sub New(ByVal data() As Double, ByVal color As Integer, ByVal name As String)
            MyBase.New(data, color, name)
        End Sub
    End Class

    Public Class BarLayer
        Inherits Layer
        Friend Sub New(ByVal data() As Double, ByVal color As Integer, ByVal name As String)
            MyBase.New(data, color, name)
        End Sub
    End Class

    ''' <summary>What all charts share: size, title, drawing surface and the image map of drawn points.</summary>
    Public MustInherit Class BaseChart
        Protected ReadOnly Width, Height As Integer
        Protected Title As String = ""
        Protected ReadOnly Layers As New List(Of Layer)
        Private ReadOnly spots As New List(Of Func(Of String, String))

        Protected Sub New(ByVal width As Integer, ByVal height As Integer)
            Me.Width = width
            Me.Height = height
        End Sub

        ''' <summary>
        ''' The font and size are ignored: the title is always drawn in 12-point bold sans serif,
        ''' centred at the top.
        ''' </summary>
        Public Function addTitle(ByVal text As String, Optional ByVal font As String = "", Optional ByVal fontSize As Double = 12) As TextBox
            Title = text
            Return New TextBox
        End Function

        ''' <summary>
        ''' Gives plain white instead of a fill pattern loaded from the image file.
        ''' </summary>
        Public Function patternColor(ByVal fileName As String) As Integer
            Return &HFFFFFF
        End Function

        ''' <summary>Remembers a drawn point for the image map: its layer's template, or else the map's, filled with its values.</summary>
        Protected Sub AddSpot(ByVal template As String, ByVal area As Rectangle, ByVal value As Double, ByVal label As String, ByVal name As String, Optional ByVal percent As Double = 0)
            ' Only {value}, {label}, {dataSetName} and {percent} are filled; any other field stays
            ' as written, while ChartDirector fills its wider set of fields.
            spots.Add(Function(extraAttr) String.Format("<area shape=""rect"" coords=""{0},{1},{2},{3}"" {4}>", area.Left, area.Top, area.Right, area.Bottom, _
                If(String.IsNullOrEmpty(template), extraAttr, template).Replace("{value}", value.ToString("0.##")).Replace("{label}", label).Replace("{dataSetName}", name).Replace("{percent}", percent.ToString("0.#"))))
        End Sub

        Protected Function AddLayer(Of T As Layer)(ByVal layer As T) As T
            Layers.Add(layer)
            Return layer
        End Function

        Protected MustOverride Sub Draw(ByVal g As Graphics)

        Public Function makeImage() As Image
            Dim image As New Bitmap(Width, Height)
            spots.Clear()
            Using g As Graphics = Graphics.FromImage(image)
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.Clear(System.Drawing.Color.White)
                Using font As New Font(FontFamily.GenericSansSerif, 12, FontStyle.Bold)
                    g.DrawString(Title, font, Brushes.Black, New RectangleF(0, 2, Width, 24), New StringFormat With {.Alignment = StringAlignment.Center})
                End Using
                Draw(g)
            End Using
            Return image
        End Function

        ''' <summary>
        ''' url and queryFormat are ignored here, and extraAttr is used only for points whose layer
        ''' set no template.
        ''' </summary>
        Public Function getHTMLImageMap(ByVal url As String, Optional ByVal queryFormat As String = "", Optional ByVal extraAttr As String = "") As String
            Return String.Join(vbCrLf, spots.Select(Function(spot) spot(extraAttr)))
        End Function
    End Class

    Public Class XYChart
        Inherits BaseChart
        Private plot As New Rectangle(60, 30, 0, 0)
        Private ReadOnly axes() As Axis = {New Axis, New Axis, New Axis}

        Public Sub New(ByVal width As Integer, ByVal height As Integer)
            MyBase.New(width, height)
            plot.Size = New Size(width - 120, height - 80)
        End Sub

        Public Sub setPlotArea(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
            plot = New Rectangle(x, y, width, height)
        End Sub

        Public Function xAxis() As Axis
            Return axes(0)
        End Function

        Public Function yAxis() As Axis
            Return axes(1)
        End Function

        Public Function yAxis2() As Axis
            Return axes(2)
        End Function

        Public Function addLineLayer(ByVal data() As Double, Optional ByVal color As Integer = -1, Optional ByVal name As String = "") As LineLayer
            Return AddLayer(New LineLayer(data, color, name))
        End Function

        Public Function addBarLayer(ByVal data() As Double, Optional ByVal color As Integer = -1, Optional ByVal name As String = "") As BarLayer
            Return AddLayer(New BarLayer(data, color, name))
        End Function

        Public Function addAreaLayer(ByVal data() As Double, Optional ByVal color As Integer = -1, Optional ByVal name As String = "") As AreaLayer
            Return AddLayer(New AreaLayer(data, color, name))
        End Function

        ''' <summary>Each layer is scaled to its own axis: the range of the values on that axis, with zero.</summary>
        Protected Overrides Sub Draw(ByVal g As Graphics)
            g.DrawRectangle(Pens.Gray, plot)
            Dim count As Integer = Layers.SelectMany(Function(l) l.DataSets).Select(Function(d) d.Item1.Length).DefaultIfEmpty(0).Max
            If count = 0 Then Return
            Dim stepX As Single = CSng(plot.Width / count)
            For Each onAxis2 As Boolean In {False, True}
                Dim values = Layers.Where(Function(l) l.OnAxis2 = onAxis2).SelectMany(Function(l) l.DataSets).SelectMany(Function(d) d.Item1).Where(AddressOf Chart.IsValue).ToList
                If values.Count = 0 Then Continue For
                Dim low As Double = Math.Min(0, values.Min), high As Double = Math.Max(0, values.Max)
                If high = low Then high = low + 1
                Dim toY As Func(Of Double, Single) = Function(v) CSng(plot.Bottom - (v - low) / (high - low) * plot.Height)
                g.DrawString(high.ToString("0.##"), SystemFonts.DefaultFont, Brushes.Black, If(onAxis2, plot.Right + 2, 0), plot.Top)
                g.DrawString(low.ToString("0.##"), SystemFonts.DefaultFont, Brushes.Black, If(onAxis2, plot.Right + 2, 0), plot.Bottom - 12)
                For Each layer As Layer In Layers.Where(Function(l) l.OnAxis2 = onAxis2)
                    For Each ds In layer.DataSets
                        ' The palette index is the set's place in its own layer, so separate
                        ' layers left on -1 all get the first palette colour, unlike
                        ' ChartDirector, which gives each automatic data set of the chart its own
                        ' colour.
                        Dim color As Color = Chart.ToColor(ds.Item2, layer.DataSets.IndexOf(ds))
                        Dim points As New List(Of PointF)
                        For i As Integer = 0 To ds.Item1.Length - 1
                            Dim v As Double = ds.Item1(i)
                            If Not Chart.IsValue(v) Then Continue For
                            Dim p As New PointF(plot.Left + stepX * (i + 0.5F), toY(v))
                            points.Add(p)
                            Dim spot As New Rectangle(CInt(p.X - stepX / 2), CInt(Math.Min(p.Y, toY(0))), CInt(Math.Max(stepX, 1)), CInt(Math.Abs(toY(0) - p.Y)) + 1)
                            If TypeOf layer Is BarLayer Then
                                Using brush As New SolidBrush(color)
                                    g.FillRectangle(brush, spot.X, spot.Y, Math.Max(stepX * 0.8F, 1), spot.Height)
                                End Using
                            End If
                            AddSpot(layer.MapTemplate, spot, v, axes(0).Label(i), ds.Item3)
                        Next
                        If points.Count > 1 AndAlso TypeOf layer Is AreaLayer Then
                            Dim area As New List(Of PointF)(points)
                            area.Add(New PointF(points.Last.X, toY(0)))
                            area.Add(New PointF(points.First.X, toY(0)))
                            Using brush As New SolidBrush(Color.FromArgb(128, color))
                                g.FillPolygon(brush, area.ToArray)
                            End Using
                        End If
                        If points.Count > 1 AndAlso Not TypeOf layer Is BarLayer Then
                            Using pen As New Pen(color, layer.LineWidth)
                                g.DrawLines(pen, points.ToArray)
                            End Using
                        End If
                    Next
                Next
            Next
            Dim every As Integer = Math.Max(1, count \ 8)
            For i As Integer = 0 To count - 1 Step every
                g.DrawString(axes(0).Label(i), SystemFonts.DefaultFont, Brushes.Black, plot.Left + stepX * i, plot.Bottom + 4)
            Next
        End Sub
    End Class

    Public Class PieChart
        Inherits BaseChart
        Private center As New Point(0, 0)
        Private radius As Integer
        Private startAngle As Double
        Private data() As Double = {}
        Private labels() As String = {}

        Public Sub New(ByVal width As Integer, ByVal height As Integer)
            MyBase.New(width, height)
            center = New Point(width \ 2, height \ 2)
            radius = Math.Min(width, height) \ 3
        End Sub

        Public Sub setPieSize(ByVal x As Integer, ByVal y As Integer, ByVal r As Integer)
            center = New Point(x, y)
            radius = r
        End Sub

        Public Sub set3D(Optional ByVal depth As Integer = -1)
        End Sub

        Public Sub setLabelLayout(ByVal layoutMethod As Integer)
        End Sub

        Public Function setLabelStyle() As TextBox
            Return New TextBox
        End Function

        Public Sub setLineColor(ByVal color As Integer, Optional ByVal joinLineColor As Integer = -1)
        End Sub

        Public Sub setStartAngle(ByVal angle As Double)
            startAngle = angle
        End Sub

        Public Sub setData(ByVal data() As Double, ByVal labels() As String)
            Me.data = data
            Me.labels = labels
        End Sub

        Protected Overrides Sub Draw(ByVal g As Graphics)
            Dim total As Double = data.Where(Function(v) v > 0).Sum
            If total <= 0 Then Return
            Dim angle As Double = startAngle - 90
            For i As Integer = 0 To data.Length - 1
                If data(i) <= 0 Then Continue For
                Dim sweep As Double = data(i) / total * 360
                Using brush As New SolidBrush(Chart.ToColor(-1, i))
                    g.FillPie(brush, center.X - radius, center.Y - radius, radius * 2, radius * 2, CSng(angle), CSng(sweep))
                End Using
                Dim middle As Double = (angle + sweep / 2) * Math.PI / 180
                Dim at As New Point(CInt(center.X + Math.Cos(middle) * radius * 1.15), CInt(center.Y + Math.Sin(middle) * radius * 1.15))
                Dim text As String = String.Format("{0} ({1:0.#}%)", labels(i), data(i) / total * 100)
                g.DrawString(text, SystemFonts.DefaultFont, Brushes.Black, at, New StringFormat With {.Alignment = StringAlignment.Center})
                AddSpot("", New Rectangle(at.X - 20, at.Y - 8, 40, 16), data(i), labels(i), "", data(i) / total * 100)
                angle += sweep
            Next
        End Sub
    End Class

    Public Class PolarChart
        Inherits BaseChart
        Private center As Point
        Private radius As Integer
        Private ReadOnly angular As New Axis

        Public Sub New(ByVal width As Integer, ByVal height As Integer, Optional ByVal bgColor As Integer = &HFFFFFF, Optional ByVal edgeColor As Integer = Chart.Transparent, Optional ByVal raisedEffect As Integer = 0)
            MyBase.New(width, height)
            center = New Point(width \ 2, height \ 2)
            radius = Math.Min(width, height) \ 3
        End Sub

        Public Sub setPlotArea(ByVal x As Integer, ByVal y As Integer, ByVal r As Integer, Optional ByVal bgColor As Integer = -1)
            center = New Point(x, y)
            radius = r
        End Sub

        Public Sub setGridStyle(ByVal polygonGrid As Boolean)
        End Sub

        Public Function addLegend(ByVal x As Integer, ByVal y As Integer, Optional ByVal vertical As Boolean = True, Optional ByVal font As String = "", Optional ByVal fontSize As Double = 10) As LegendBox
            Return New LegendBox
        End Function

        Public Function angularAxis() As Axis
            Return angular
        End Function

        Public Function radialAxis() As Axis
            ' Returns a new Axis on each call, so anything set on it is lost, while ChartDirector
            ' returns the chart's one radial axis.
            Return New Axis
        End Function

        Public Function addAreaLayer(ByVal data() As Double, Optional ByVal color As Integer = -1, Optional ByVal name As String = "") As AreaLayer
            Return AddLayer(New AreaLayer(data, color, name))
        End Function

        ''' <summary>Each area layer is a polygon: point i at angle i / count x 360, at value / largest x radius.</summary>
        Protected Overrides Sub Draw(ByVal g As Graphics)
            g.DrawEllipse(Pens.Gray, center.X - radius, center.Y - radius, radius * 2, radius * 2)
            Dim values = Layers.SelectMany(Function(l) l.DataSets(0).Item1).Where(AddressOf Chart.IsValue).ToList
            Dim high As Double = If(values.Count = 0, 1, Math.Max(values.Max, 1.0E-300))
            Dim labelCount As Integer = If(angular.Labels Is Nothing, 0, angular.Labels.Length)
            For i As Integer = 0 To labelCount - 1
                Dim a As Double = i / labelCount * 2 * Math.PI - Math.PI / 2
                g.DrawString(angular.Label(i), SystemFonts.DefaultFont, Brushes.Black, CSng(center.X + Math.Cos(a) * (radius + 16)), CSng(center.Y + Math.Sin(a) * (radius + 16)), New StringFormat With {.Alignment = StringAlignment.Center})
            Next
            For Each layer As Layer In Layers
                Dim data() As Double = layer.DataSets(0).Item1
                If data Is Nothing OrElse data.Length < 3 Then Continue For
                Dim points(data.Length - 1) As PointF
                For i As Integer = 0 To data.Length - 1
                    Dim a As Double = i / data.Length * 2 * Math.PI - Math.PI / 2
                    Dim r As Double = If(Chart.IsValue(data(i)), Math.Max(data(i), 0) / high * radius, 0)
                    points(i) = New PointF(CSng(center.X + Math.Cos(a) * r), CSng(center.Y + Math.Sin(a) * r))
                    AddSpot(layer.MapTemplate, New Rectangle(CInt(points(i).X) - 2, CInt(points(i).Y) - 2, 4, 4), data(i), angular.Label(i), layer.DataSets(0).Item3)
                Next
                Using brush As New SolidBrush(Color.FromArgb(90, Chart.ToColor(layer.DataSets(0).Item2, Layers.IndexOf(layer))))
                    g.FillPolygon(brush, points)
                End Using
            Next
        End Sub
    End Class

    ''' <summary>A table of values read from a DataTable or a data reader, taken column by column.</summary>
    Public Class DBTable
        Private ReadOnly table As DataTable

        Public Sub New(ByVal table As DataTable)
            Me.table = table
        End Sub

        Public Sub New(ByVal reader As IDataReader)
            table = New DataTable
            table.Load(reader)
        End Sub

        Public Function getCol(ByVal i As Integer) As Double()
            Return table.Rows.Cast(Of DataRow).Select(Function(r) If(IsDBNull(r(i)), Chart.NoValue, CDbl(r(i)))).ToArray
        End Function

        Public Function getColAsDateTime(ByVal i As Integer) As DateTime()
            Return table.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(i))).ToArray
        End Function

        Public Function getColAsString(ByVal i As Integer) As String()
            Return table.Rows.Cast(Of DataRow).Select(Function(r) r(i).ToString).ToArray
        End Function
    End Class

    Public Class ArrayMath
        Private ReadOnly values() As Double

        Public Sub New(ByVal data() As Double)
            values = CType(data.Clone, Double())
        End Sub

        ''' <summary>Keeps the entries whose mask entry (the data itself when no mask is given) passes; others become fillValue.</summary>
        Private Function SelectWhere(ByVal mask() As Double, ByVal fillValue As Double, ByVal keep As Func(Of Double, Boolean)) As ArrayMath
            If mask Is Nothing Then mask = CType(values.Clone, Double())
            For i As Integer = 0 To values.Length - 1
                If Not keep(mask(i)) Then values(i) = fillValue
            Next
            Return Me
        End Function

        Public Function selectGEZ(Optional ByVal mask() As Double = Nothing, Optional ByVal fillValue As Double = 0) As ArrayMath
            Return SelectWhere(mask, fillValue, Function(v) v >= 0)
        End Function

        Public Function selectLTZ(Optional ByVal mask() As Double = Nothing, Optional ByVal fillValue As Double = 0) As ArrayMath
            Return SelectWhere(mask, fillValue, Function(v) v < 0)
        End Function

        Public Function result() As Double()
            Return values
        End Function
    End Class

    ''' <summary>Shows the chart's image and keeps its image map and view-port numbers.</summary>
    Public Class WinChartViewer
        Inherits PictureBox
        ''' <summary>
        ''' Only stored: no tool tips or hot spots come from it, unlike ChartDirector's viewer.
        ''' </summary>
        Public Property ImageMap As String
        Public Property ZoomInWidthLimit As Double
        Public Property ViewPortWidth As Double = 1
        Public Property ViewPortLeft As Double

        Public Sub updateViewPort(ByVal needUpdateChart As Boolean, ByVal needUpdateImageMap As Boolean)
            ' Only clamps the numbers, so a width of 2 becomes 1, and a left of 0.9 with width 0.5
            ' becomes 0.5. ChartDirector's viewer also raises ViewPortChanged, which this stub
            ' never does.
            ViewPortWidth = Math.Min(Math.Max(ViewPortWidth, ZoomInWidthLimit), 1)
            ViewPortLeft = Math.Min(Math.Max(ViewPortLeft, 0), 1 - ViewPortWidth)
        End Sub
    End Class
End Namespace
