' Opens a fixed stock portal page in the form's web browser control on load.
Imports System.Windows.Forms

Public Class Browser
    Private Sub Browser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate("http://www.stockportal.example")
    End Sub
End Class
