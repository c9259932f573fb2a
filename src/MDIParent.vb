Imports System.Data.OleDb

''' <summary>
''' The main window: an MDI container whose entry bar opens each part of Smartstock. The entries stay
''' greyed until LoginForm1, shown over it at start, signs a user in.
''' </summary>
Public Class MDIParent
    Dim com As New OleDbCommand

    Public Sub New()
        InitializeComponent()
        For Each entry As String In {"Portfolio", "Add Equity", "Portfolio Explorer", "Back Testing", "Technical Recommendation", "Download History", "Market Summary", "Stock Symbol Database", "User Details", "Online Users", "Online Details", "Browser", "Feedback", "Update Symbols"}
            Dim button As New Button With {.Text = entry, .Width = 170}
            AddHandler button.Click, AddressOf Entry_Click
            RadPanelBar1.Controls.Add(button)
        Next
    End Sub

    ''' <summary>Shows a form inside the main window.</summary>
    Public Sub Open(ByVal child As Form)
        child.MdiParent = Me
        child.Show()
        child.Activate()
    End Sub

    Private Sub Entry_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Select Case CType(sender, Button).Text
                Case "Portfolio" : Open(create_portfolio)
                Case "Add Equity" : Open(addequity)
                Case "Portfolio Explorer" : Open(portfolioexplorer)
                Case "Back Testing" : Open(Backtesting)
                Case "Technical Recommendation" : Open(TechnicalRecommendation)
                Case "Download History" : Open(Download)
                Case "Market Summary" : Open(summary)
                Case "Stock Symbol Database" : Open(stockdatabase)
                Case "User Details" : Open(userdetails)
                Case "Online Users" : Open(onlineusers)
                Case "Online Details" : Open(OnlineDetails)
                Case "Browser" : Open(Browser)
                Case "Feedback" : Open(Feedback)
                Case "Update Symbols" : updatesymbol()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Signs the user in over the main window, then keeps the user's trading settings in globalVar for
    ''' the trade and back-test forms.
    ''' </summary>
    Private Sub MDIParent_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Try
            LoginForm1.ShowDialog(Me)
            If userid <> 0 Then
                com.Connection = conn
                com.CommandText = "Select BrokerFee, BeginningCash, BaseCashPercent from `users` where pkuserid = ?"
                com.Parameters.Clear()
                com.Parameters.AddWithValue("@pkuserid", userid)
                Dim reader As OleDbDataReader = com.ExecuteReader
                If reader.Read Then
                    brokerfee = Val(reader("BrokerFee").ToString)
                    begincash = Val(reader("BeginningCash").ToString)
                    basepercent = Val(reader("BaseCashPercent").ToString)
                End If
                reader.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub
End Class
