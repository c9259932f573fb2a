' Stand-in for the web servers that Smartstock reaches: its own web site (forum member data, price
' history), the exchange's files (the symbol list and the daily bhav copy) and the connectivity
' check. It listens on 127.0.0.1:8088 (Smartstock's settings point there) and answers from the
' data files in the folder given as its argument (stubs/data).
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text

Module Program
    Dim data As String

    Sub Main(ByVal args() As String)
        data = args(0)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:8088/")
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim body As String = Nothing
            Try
                body = Answer(context.Request.Url)
            Catch ex As Exception
                Console.Error.WriteLine(ex)
            End Try
            If body Is Nothing Then context.Response.StatusCode = 404
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(If(body, "not found"))
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Function Answer(ByVal url As Uri) As String
        Dim path As String = url.AbsolutePath.ToLowerInvariant
        Dim query As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each pair As String In url.Query.TrimStart("?"c).Split("&"c)
            If pair.Contains("=") Then query(pair.Split("="c)(0)) = Uri.UnescapeDataString(pair.Split("="c)(1))
        Next
        If path = "/" Then Return "ok"
        If path = "/websmartstock/smartstockusers/default.aspx" Then
            Dim lines() As String = File.ReadAllLines(IO.Path.Combine(data, "members.csv"))
            Return String.Join(vbLf, lines.Where(Function(l) l Is lines(0) OrElse String.Equals(l.Split(","c)(1), query("userdata"), StringComparison.OrdinalIgnoreCase))) & vbLf
        End If
        If path = "/websmartstock/downloadhistory/default.aspx" Then
            Dim file As String = IO.Path.Combine(data, "history", query("symbol").Replace("_NS", "") & ".csv")
            Return If(IO.File.Exists(file), IO.File.ReadAllText(file), Nothing)
        End If
        If path = "/content/equities/equity_l.csv" Then Return IO.File.ReadAllText(IO.Path.Combine(data, "EQUITY_L.csv"))
        If path.StartsWith("/content/historical/equities/") AndAlso path.EndsWith("bhav.csv") Then
            Return Bhav(Date.ParseExact(IO.Path.GetFileName(path).Substring(2, 9), "ddMMMyyyy", CultureInfo.InvariantCulture))
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The bhav copy of a day: each symbol's prices on its latest trading day on or before it, with
    ''' the close of the day before as PREVCLOSE.
    ''' </summary>
    Function Bhav(ByVal day As Date) As String
        Dim text As New StringBuilder("SYMBOL,SERIES,OPEN,HIGH,LOW,CLOSE,LAST,PREVCLOSE,TOTTRDQTY,TOTTRDVAL,TIMESTAMP" & vbLf)
        For Each file As String In Directory.GetFiles(IO.Path.Combine(data, "history"), "*.csv").OrderBy(Function(f) f)
            Dim rows As List(Of String()) = IO.File.ReadAllLines(file).Skip(1).Select(Function(l) l.Split(","c)).ToList
            Dim at As Integer = rows.FindIndex(Function(row) Date.ParseExact(row(0), "yyyy-MM-dd", CultureInfo.InvariantCulture) <= day)
            If at < 0 OrElse at + 1 >= rows.Count Then Continue For
            Dim r() As String = rows(at)
            text.AppendFormat(CultureInfo.InvariantCulture, "{0},EQ,{1},{2},{3},{4},{4},{5},{6},{7:0.00},{8:dd-MMM-yyyy}" & vbLf, IO.Path.GetFileNameWithoutExtension(file), r(1), r(2), r(3), r(4), rows(at + 1)(4), r(5), Double.Parse(r(4), CultureInfo.InvariantCulture) * Double.Parse(r(5), CultureInfo.InvariantCulture), Date.ParseExact(r(0), "yyyy-MM-dd", CultureInfo.InvariantCulture))
        Next
        Return text.ToString
    End Function
End Module
