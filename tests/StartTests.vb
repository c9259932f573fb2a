Imports Smartstock
Imports App = Smartstock.My.MyProject

''' <summary>The start: the main window, the sign-in over it, and the user's settings read after it.</summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' The class has no constructor, so each test signs in through Start itself with its own name.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub

    <Fact>
    Public Sub MemberWithPostsSignsInAndGetsAUsersRow()
        Start("ravi")
        Run(Sub()
                Assert.Equal(101, globalVar.userid)
                Assert.True(App.Forms.MDIParent.RadPanelBar1.Enabled)
                ' The fee is compared to 5 decimal places.
                Assert.Equal(0.05, globalVar.brokerfee, 5)
                Assert.Equal(50, globalVar.basepercent)
            End Sub)
        Assert.Empty(Messages)
    End Sub

    <Theory>
    <InlineData("meera", "No Post in forum")>
    <InlineData("nobody", "Not Registered")>
    <InlineData("", "Username Required")>
    Public Sub RefusedNamesLeaveTheEntriesGreyed(ByVal name As String, ByVal caption As String)
        Start(name)
        Run(Sub() Assert.False(App.Forms.MDIParent.RadPanelBar1.Enabled))
        ' The first message must begin with the refusal caption for that name.
        Assert.StartsWith(caption, Messages(0))
    End Sub

    <Fact>
    Public Sub ExitFromTheSignInEndsTheProgram()
        Finish()
        Run(Sub()
                Dialog = Sub(login) CType(login, LoginForm1).Cancel.PerformClick()
                Dim main As MDIParent = App.Forms.MDIParent
                main.Show()
                Pump()
                ' Cancelling the sign-in must dispose the main window.
                Assert.True(main.IsDisposed)
            End Sub)
        ' Start is called again, as in the other tests, before Dispose calls Finish.
        Start("ravi")
    End Sub
End Class
