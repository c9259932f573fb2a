Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Smartstock
Imports App = Smartstock.My.MyProject

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' steps on one thread with a message loop, as the program runs. Message boxes are
''' answered with Reply and their captions and texts kept in Messages; the next modal form that is
''' not a message box is handed to Dialog.
''' </summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)
    Public Reply As DialogResult = DialogResult.OK
    Public Dialog As Action(Of Form)
    Private host As Form
    Private loopThread As Thread

    Private Sub StartLoop()
        Dim ready As New ManualResetEvent(False)
        loopThread = New Thread(Sub()
                                         host = New Form
                                         host.Handle.ToInt32()
                                         Dim answer As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                         AddHandler answer.Tick, AddressOf Answer_Tick
                                         AddHandler Application.ThreadException, Sub(s, e) Messages.Add("unhandled: " & e.Exception.ToString)
                                         ready.Set()
                                         Application.Run()
                                     End Sub)
        loopThread.SetApartmentState(ApartmentState.STA)
        loopThread.IsBackground = True
        loopThread.Start()
        ready.WaitOne()
    End Sub

    Public Sub Run(ByVal steps As Action)
        If loopThread Is Nothing OrElse Not loopThread.IsAlive Then StartLoop()
        Dim failure As ExceptionDispatchInfo = Nothing
        host.Invoke(Sub()
                        Try
                            steps()
                        Catch ex As Exception
                            failure = ExceptionDispatchInfo.Capture(ex)
                        End Try
                    End Sub)
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Handles the program's events until the modal steps it started are done.</summary>
    Public Sub Pump()
        Do
            Application.DoEvents()
        Loop While Dialog IsNot Nothing OrElse Application.OpenForms.OfType(Of LoginForm1).Any
    End Sub

    ''' <summary>
    ''' Starts the program as a user does, on a fresh database: the main window, whose sign-in dialog
    ''' gets the name and OK (and is closed when it stays open, as for a refused name).
    ''' </summary>
    Public Sub Start(ByVal name As String)
        Run(Sub()
                Messages.Clear()
                Reply = DialogResult.OK
                globalVar.userid = 0
                globalVar.conn.Close()
                IO.File.Delete(IO.Path.Combine(Application.StartupPath, "smartstock.mdb"))
                IO.File.Delete(IO.Path.Combine(Application.StartupPath, name & ".csv"))
                Dialog = Sub(login)
                             CType(login, LoginForm1).txtusername.Text = name
                             CType(login, LoginForm1).OK.PerformClick()
                             If Not login.IsDisposed Then login.Close()
                         End Sub
                App.Forms.MDIParent.Show()
                Pump()
            End Sub)
    End Sub

    ''' <summary>Clicks an entry of the main window's entry bar.</summary>
    Public Sub Entry(ByVal text As String)
        App.Forms.MDIParent.RadPanelBar1.Controls.OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Closes the main window with every form in it.</summary>
    Public Sub Finish()
        Run(Sub()
                Dim main As MDIParent = App.Forms.MDIParent
                main.Close()
                Dim closed As Boolean = main.IsDisposed
                If Not closed Then main.Dispose()
                Assert.True(closed, "The main window and its forms did not close.")
            End Sub)
    End Sub

    Private Sub Answer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList
            If open.GetType.Name = "MessageBoxForm" Then
                Dim text As Object = open.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(open)
                Messages.Add(open.Text & ": " & CStr(text))
                open.DialogResult = Reply
            ElseIf open.Modal AndAlso Dialog IsNot Nothing Then
                Dim handler As Action(Of Form) = Dialog
                Dialog = Nothing
                host.BeginInvoke(Sub() handler(open))
            End If
        Next
    End Sub
End Module

''' <summary>What the tests read back: the database through the program's connection, and the grids.</summary>
Public Module Look
    ''' <summary>The rows of a query, each as its values joined by commas, rows joined by "|".</summary>
    Public Function Query(ByVal sql As String) As String
        Dim table As New DataTable
        Call New Mono.Data.Sqlite.SqliteDataAdapter(sql, globalVar.conn.Sqlite).Fill(table)
        Return String.Join("|", table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    Public Function Grid(ByVal form As Form) As Telerik.WinControls.UI.RadGridView
        Return form.Controls.OfType(Of Telerik.WinControls.UI.RadGridView).First
    End Function

    ''' <summary>
    ''' Adds a holding through Add Equity: picks the symbol, selects it, enters price, shares and the
    ''' purchase date 5 Jan 2026, saves.
    ''' </summary>
    Public Sub AddHolding(ByVal symbol As String, ByVal price As String, ByVal shares As String)
        Entry("Add Equity")
        Dim form As addequity = App.Forms.addequity
        form.cmbequity.SelectedValue = symbol
        form.btnselect.PerformClick()
        form.OriginalPriceTextBox.Text = price
        form.OriginalSharesTextBox.Text = shares
        form.commissionbuyTextBox.Text = "5"
        form.EquityStartDateDateTimePicker.Value = New Date(2026, 1, 5)
        form.savebutton.PerformClick()
    End Sub

    Public Sub AddPortfolio(ByVal name As String)
        Entry("Portfolio")
        App.Forms.create_portfolio.txtportfolioname.Text = name
        App.Forms.create_portfolio.btnadd.PerformClick()
    End Sub
End Module
