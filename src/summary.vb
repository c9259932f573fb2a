' Builds tables of each symbol's percentage gain or loss from a daily comma-separated file and
' shows them in six Telerik grids. On load the form picks the latest earlier weekday. If there is
' no local copy of that day's file in the history folder, it downloads one, then fills the first
' grid. The click handlers for tabs two to six reread the same file through the shared path field,
' so they depend on Load having set it. Every handler replaces the shared temptable and computes
' field 5 minus field 7, or the reverse, as a percentage of field 7.
Imports Telerik.WinControls.UI
Public Class summary
    ''' <summary>
    ''' Set during Load and read by every tab click handler. Those handlers have no Try block, so an
    ''' unreadable file raises an error there; a missing one leaves the grid empty.
    ''' </summary>
    Dim path As String
    Private Sub summary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The day chosen is always a Monday to Friday date before today. Saturday and Sunday
            ' both go back to Friday, and Monday goes back three days to Friday. Any other day
            ' goes back one day, so a Wednesday gives the Tuesday before it.
            Dim prevdate As Date
            Dim d(4, 1500) As Object
            prevdate = Now.Date
            If Now.DayOfWeek = DayOfWeek.Sunday Then
                prevdate = Now.Date.AddDays(-2)
            ElseIf Now.DayOfWeek = DayOfWeek.Saturday Then
                prevdate = Now.Date.AddDays(-1)
            ElseIf Now.DayOfWeek = DayOfWeek.Monday Then
                prevdate = Now.Date.AddDays(-3)
            Else
                prevdate = Now.Date.AddDays(-1)
            End If
            ' The month folder and file name use upper-cased month abbreviations. Under an English
            ' culture, 5 March 2010 gives the folder MAR and the file cm05MAR2010bhav.csv. The
            ' year folder is the fixed text 2009 whatever the chosen date.
            Dim file_name As String = My.Settings.nseweb & "/content/historical/EQUITIES/2009/" & prevdate.Date.ToString("MMM").ToUpper & "/cm" & prevdate.Date.ToString("ddMMMyyyy").ToUpper & "bhav.csv"
            ' The local copy uses a numeric day-month-year stamp, so the same date is stored as
            ' cm05032010bhav.csv. This string is also what the tab handlers read.
            path = My.Application.Info.DirectoryPath & "\history\cm" & prevdate.Date.ToString("ddMMyyyy") & "bhav.csv"
            ' A file already in the history folder is reused as it is, so each date is downloaded
            ' at most once.
            If Not My.Computer.FileSystem.FileExists(path) Then
                ' IsConnection is only called when internetconn is False, and internetconn is then
                ' checked again. If there is still no connection, nothing is downloaded and the
                ' FileExists test below skips the grid.
                If internetconn = False Then
                    IsConnection()
                End If
                If internetconn = True Then
                    My.Computer.Network.DownloadFile(file_name, path)
                End If
            End If
            If My.Computer.FileSystem.FileExists(path) Then

                Dim delimiter As String = ","

                ' Load and every tab handler assign a new table to temptable. A grid bound earlier
                ' keeps the table it was given, because assigning the variable again does not
                ' change that grid's DataSource.
                temptable = New DataTable
                temptable.Columns.Add("Symbol")
                temptable.Columns.Add("Gain/Loss")

                ' Each record must have at least eight fields, and fields 5 and 7 must convert to
                ' numbers. Otherwise the row throws, and in Load that ends up in the Catch below
                ' with the grid left unbound.
                Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(path)

                    MyReader.SetDelimiters(delimiter)
                    Dim rowcount As Integer = 0

                    While Not MyReader.EndOfData

                        Dim currentRow As String()

                        currentRow = MyReader.ReadFields()
                        ' The header record is recognised only by its first field being SYMBOL.
                        ' Every other record becomes one row in the table.
                        If currentRow(0) <> "SYMBOL" Then
                            Dim TempDataRow As DataRow = temptable.NewRow
                            TempDataRow(0) = currentRow(0)
                            ' Field 5 minus field 7 is rounded to two decimals by the "0.##"
                            ' format before scaling, so the rounding applies to the price
                            ' difference and not to the percentage. For example, 110 and 100 give
                            ' a difference of 10, and 10 * 100 / 100 = 10.
                            TempDataRow(1) = Val(Format(currentRow(5) - currentRow(7), "0.##") * 100 / currentRow(7))
                            temptable.Rows.Add(TempDataRow)
                            rowcount += 1
                        End If
                    End While

                End Using

                ' Binding creates the grid columns from the two table columns. BestFit then sizes
                ' each one to its content, so it has to run after the DataSource is set.
                RadGridView1.DataSource = temptable
                For Each col As GridViewDataColumn In RadGridView1.Columns
                    col.BestFit()
                Next

            End If

        Catch ex As Exception
            If ex.Message.StartsWith("Remote") Then
                Dim file_name As String = My.Settings.nseweb & "/content/historical/EQUITIES/2009/" & (Now.Date.AddDays(-3)).ToString("MMM").ToUpper & "/cm" & (Now.Date).ToString("ddMMMyyyy").ToUpper & "bhav.csv"
            End If
            ' Every exception is shown to the user and then passed, with its stack trace, to
            ' uploaderror.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub Top_loosers(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem2.Click

        ' A missing file makes the handler return quietly and leaves this tab's grid as it was.
        If Not My.Computer.FileSystem.FileExists(path) Then Exit Sub
        Dim delimiter As String = ","

        temptable = New DataTable
        temptable.Columns.Add("Symbol")
        temptable.Columns.Add("Gain/Loss")

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(path)

            MyReader.SetDelimiters(delimiter)
            Dim rowcount As Integer = 0

            While Not MyReader.EndOfData

                Dim currentRow As String()

                currentRow = MyReader.ReadFields()
                If currentRow(0) <> "SYMBOL" Then
                    Dim TempDataRow As DataRow = temptable.NewRow
                    TempDataRow(0) = currentRow(0)
                    ' The operands are the reverse of Load's, so a fall shows as a positive
                    ' number. With field 5 at 90 and field 7 at 100, the result is 10 * 100 / 100
                    ' = 10.
                    TempDataRow(1) = Val(Format(currentRow(7) - currentRow(5), "0.##") * 100 / currentRow(7))
                    temptable.Rows.Add(TempDataRow)
                    rowcount += 1
                End If
            End While

        End Using

        RadGridView2.DataSource = temptable
        For Each col As GridViewDataColumn In RadGridView2.Columns
            col.BestFit()
        Next
    End Sub

    ''' <summary>
    ''' Reads the same file as Load and uses the same formula, so this grid shows the same numbers
    ''' as the first tab.
    ''' </summary>
    Private Sub Volume_hitter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem3.Click

        If Not My.Computer.FileSystem.FileExists(path) Then Exit Sub
        Dim delimiter As String = ","

        temptable = New DataTable
        temptable.Columns.Add("Symbol")
        temptable.Columns.Add("Gain/Loss")

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(path)

            MyReader.SetDelimiters(delimiter)
            Dim rowcount As Integer = 0

            While Not MyReader.EndOfData

                Dim currentRow As String()

                currentRow = MyReader.ReadFields()
                If currentRow(0) <> "SYMBOL" Then
                    Dim TempDataRow As DataRow = temptable.NewRow
                    TempDataRow(0) = currentRow(0)
                    TempDataRow(1) = Val(Format(currentRow(5) - currentRow(7), "0.##") * 100 / currentRow(7))
                    temptable.Rows.Add(TempDataRow)
                    rowcount += 1
                End If
            End While

        End Using

        RadGridView3.DataSource = temptable
        For Each col As GridViewDataColumn In RadGridView3.Columns
            col.BestFit()
        Next
    End Sub

    ''' <summary>
    ''' Uses the same fields as Load but converts them with Val and does no rounding.
    ''' </summary>
    Private Sub weekly_gainer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem4.Click
        If Not My.Computer.FileSystem.FileExists(path) Then Exit Sub
        Dim delimiter As String = ","

        temptable = New DataTable
        temptable.Columns.Add("Symbol")
        temptable.Columns.Add("Gain/Loss")

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(path)

            MyReader.SetDelimiters(delimiter)
            Dim rowcount As Integer = 0

            While Not MyReader.EndOfData

                Dim currentRow As String()

                currentRow = MyReader.ReadFields()
                If currentRow(0) <> "SYMBOL" Then
                    Dim TempDataRow As DataRow = temptable.NewRow
                    TempDataRow(0) = currentRow(0)
                    ' Val turns a non-numeric field into 0 instead of throwing. Because the
                    ' difference is not rounded first, 100.456 against 100 gives 0.456 here, where
                    ' Load's "0.##" step gives 0.46. If field 7 is zero, the Double division
                    ' yields an infinite or NaN value rather than an exception.
                    TempDataRow(1) = Val((Val(currentRow(5)) - Val(currentRow(7))) * 100 / Val(currentRow(7)))
                    temptable.Rows.Add(TempDataRow)
                    rowcount += 1
                End If
            End While

        End Using

        RadGridView4.DataSource = temptable
        For Each col As GridViewDataColumn In RadGridView4.Columns
            col.BestFit()
        Next
    End Sub

    ''' <summary>
    ''' Uses the same formula and file as Load, with field 5 minus field 7, and binds the result to
    ''' the fifth grid.
    ''' </summary>
    Private Sub weekly_looser(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem5.Click

        If Not My.Computer.FileSystem.FileExists(path) Then Exit Sub
        Dim delimiter As String = ","

        temptable = New DataTable
        temptable.Columns.Add("Symbol")
        temptable.Columns.Add("Gain/Loss")

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(path)

            MyReader.SetDelimiters(delimiter)
            Dim rowcount As Integer = 0

            While Not MyReader.EndOfData

                Dim currentRow As String()

                currentRow = MyReader.ReadFields()
                If currentRow(0) <> "SYMBOL" Then
                    Dim TempDataRow As DataRow = temptable.NewRow
                    TempDataRow(0) = currentRow(0)
                    TempDataRow(1) = Val(Format(currentRow(5) - currentRow(7), "0.##") * 100 / currentRow(7))
                    temptable.Rows.Add(TempDataRow)
                    rowcount += 1
                End If
            End While

        End Using

        RadGridView5.DataSource = temptable
        For Each col As GridViewDataColumn In RadGridView5.Columns
            col.BestFit()
        Next
    End Sub

    ''' <summary>
    ''' Repeats Load's computation on the same one-day file and binds the result to the sixth grid.
    ''' No range of dates is read.
    ''' </summary>
    Private Sub Monthly_gainer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem6.Click

        If Not My.Computer.FileSystem.FileExists(path) Then Exit Sub
        Dim delimiter As String = ","

        temptable = New DataTable
        temptable.Columns.Add("Symbol")
        temptable.Columns.Add("Gain/Loss")

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(path)

            MyReader.SetDelimiters(delimiter)
            Dim rowcount As Integer = 0

            While Not MyReader.EndOfData

                Dim currentRow As String()

                currentRow = MyReader.ReadFields()
                If currentRow(0) <> "SYMBOL" Then
                    Dim TempDataRow As DataRow = temptable.NewRow
                    TempDataRow(0) = currentRow(0)
                    TempDataRow(1) = Val(Format(currentRow(5) - currentRow(7), "0.##") * 100 / currentRow(7))
                    temptable.Rows.Add(TempDataRow)
                    rowcount += 1
                End If
            End While

        End Using

        RadGridView6.DataSource = temptable
        For Each col As GridViewDataColumn In RadGridView6.Columns
            col.BestFit()
        Next
    End Sub


End Class
