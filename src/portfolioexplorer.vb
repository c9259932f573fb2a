''' <summary>
''' Picks one of the signed-in user's portfolios (cmbport, read by Portfoliochart and Recommendation)
''' and opens its pie chart or its AIM recommendations.
''' </summary>
Public Class portfolioexplorer

    Private Sub portfolioexplorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Loads only the portfolios whose fkUserID is the signed-in userid; earlier rows are
            ' cleared first only when the adapter's ClearBeforeFill is set.
            PortfolioTableAdapter.FillByportfolioid(SmartstockDataSet.Portfolio, userid)
            ' Bound after the fill, so the list starts on the first of the user's portfolios.
            cmbport.DataSource = SmartstockDataSet.Portfolio
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchart.Click
        Try
            ' Portfoliochart and Recommendation read cmbport.SelectedValue, so this form has to
            ' stay open behind them.
            My.Forms.MDIParent.Open(Portfoliochart)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnrecommendation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrecommendation.Click
        Try
            My.Forms.MDIParent.Open(Recommendation)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
            uploaderror(ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
