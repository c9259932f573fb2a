Imports Smartstock
Imports App = Smartstock.My.MyProject

''' <summary>The symbol database, the users' details and the forms that only show or link.</summary>
Public Class RecordTests
    Implements IDisposable

    Public Sub New()
        Start("ravi")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub

    <Fact>
    Public Sub SymbolsAreAddedUpdatedAndDeleted()
        Run(Sub()
                Entry("Stock Symbol Database")
                Dim form As stockdatabase = App.Forms.stockdatabase
                form.Add_Button.PerformClick()
                form.NameTextBox.Text = "Kaveri Textiles"
                form.YahoonseTextBox.Text = "KAVERI"
                form.Save_button.PerformClick()
                ' The table has two columns, the name and then the symbol.
                Assert.Equal("Kaveri Textiles,KAVERI", Query("select * from qoutense"))
                form.DataGridView1.CurrentCell = form.DataGridView1.Rows(0).Cells(0)
                form.Update_button.PerformClick()
                ' Pending window messages are let run so that the loaded values reach the text
                ' boxes before the check.
                Application.DoEvents()
                Assert.Equal("KAVERI", form.YahoonseTextBox.Text)
                ' Focus moves into each box before typing and on to Save afterwards, so each edit
                ' leaves its box as it would by hand.
                form.NameTextBox.Focus()
                form.NameTextBox.Text = "Kaveri Textiles Limited"
                form.YahoonseTextBox.Focus()
                form.YahoonseTextBox.Text = "KAVERITX"
                form.Save_button.Focus()
                form.Save_button.PerformClick()
                Assert.Equal("Kaveri Textiles Limited,KAVERITX", Query("select * from qoutense"))
                ' This answers the delete confirmation, whose text is the last message expected
                ' below.
                Reply = DialogResult.Yes
                form.DataGridView1.CurrentCell = form.DataGridView1.Rows(0).Cells(0)
                form.Delete_button.PerformClick()
                Assert.Equal("", Query("select * from qoutense"))
            End Sub)
        ' Each message is its caption, a colon and its text, in the order shown.
        Assert.Equal({"Smartstock: New record has been added", "Smartstock: Record has been updated", "Confirmation: Are you Sure You want to Delete Kaveri Textiles Limited"}, Messages)
    End Sub

    ''' <summary>A new password is kept as a salted hash; a second edit starts from the saved values.</summary>
    <Fact>
    Public Sub UserDetailsAreEditedSavedAndDeleted()
        Run(Sub()
                Entry("User Details")
                Dim form As userdetails = App.Forms.userdetails
                form.DataGridView1.CurrentCell = form.DataGridView1.Rows(0).Cells(0)
                form.updatebutton.PerformClick()
                ' The update button has loaded the selected user into the boxes.
                Assert.Equal("ravi", form.LoginIDTextBox.Text)
                form.BrokerFeeTextBox.Text = "0.02"
                form.MinTradeAmountTextBox.Text = "2000"
                form.PasswordTextBox.Focus()
                form.PasswordTextBox.Text = "secret"
                form.saveButton.Focus()
                form.saveButton.PerformClick()
                Assert.Equal("0.02,2000", Query("select BrokerFee, MinTradeAmount from users"))
                Dim stored As String = Query("select Password from users")
                ' Base64 of 16 bytes is 22 characters plus "==", and of 32 bytes is 43 plus "=",
                ' with the two parts joined by a colon.
                Assert.Matches("^[A-Za-z0-9+/]{22}==:[A-Za-z0-9+/]{43}=$", stored)
                form.DataGridView1.CurrentCell = form.DataGridView1.Rows(0).Cells(0)
                form.updatebutton.PerformClick()
                form.LastNameTextBox.Text = "Kumar"
                form.saveButton.PerformClick()
                ' The second edit changes only the last name, so the stored hash and the 0.02 fee
                ' come back unchanged.
                Assert.Equal(stored & ",Kumar,0.02", Query("select Password, LastName, BrokerFee from users"))
                Reply = DialogResult.Yes
                form.DataGridView1.CurrentCell = form.DataGridView1.Rows(0).Cells(0)
                form.deletebutton.PerformClick()
                ' Deleting the only user leaves the table empty.
                Assert.Equal("", Query("select * from users"))
            End Sub)
        Assert.Equal({"Smartstock: Record has been updated", "Smartstock: Record has been updated", "Confirmation: Are you Sure You want to Delete ravi"}, Messages)
    End Sub

    <Fact>
    Public Sub TheLinkFormsOpenAndClose()
        Run(Sub()
                Entry("Online Details")
                App.Forms.OnlineDetails.Button2.PerformClick()
                App.Forms.OnlineDetails.Button1.PerformClick()
                Entry("Browser")
                Entry("Feedback")
                App.Forms.Feedback.btnfeedback.PerformClick()
                App.Forms.Feedback.btn.PerformClick()
                ' Only the Browser is expected to stay among the main window's children, so the
                ' other link forms must close through their buttons.
                Assert.Equal({"Browser"}, App.Forms.MDIParent.MdiChildren.Select(Function(f) f.Name))
            End Sub)
        Assert.Empty(Messages)
    End Sub
End Class
