''' <summary>
''' Tests signing in against a default StubServer. The seed account reaches a dashboard with no
''' invoices and "No Recent Activity", and the login window hides. A missing password or a wrong one
''' is refused with a message, while the login window stays and no main window opens.
''' </summary>
Public Class LoginTests
    Implements IDisposable

    Private ReadOnly server As New StubServer()

    <Fact>
    Public Sub SignInWithTheSeedAccountOpensTheDashboard()
        SignIn()
        Ui.WaitFor(Function() Forms.FrmHome.LblTotalInvoicesValue.Text = "0" AndAlso
                       Forms.FrmHome.FlowRecentActivity.Controls.OfType(Of SyvoNia.UChomeItem)().Any(Function(i) i.LblTitle.Text = "No Recent Activity"))
        Assert.Equal("Welcome back, Admin!", Ui.Run(Function() Forms.FrmHome.LblWelcomeTitle.Text))
        Assert.False(Ui.Run(Function() Forms.FrmLogin.Visible))
    End Sub

    <Fact>
    Public Sub AnEmptyFieldOrAWrongPasswordIsRefusedAndTheWindowStays()
        Ui.Run(Sub()
                   Forms.FrmLogin.Show()
                   Forms.FrmLogin.TxtUserName.Text = "admin"
                   Forms.FrmLogin.BtnSignIn.PerformClick()
               End Sub)
        ' Read right after the click with no wait: the empty-field message is already set.
        Assert.Equal("Please enter your user name and password.", Ui.Run(Function() Forms.FrmLogin.LblMessage.Text))
        Ui.Run(Sub()
                   Forms.FrmLogin.TxtPassword.Text = "wrong"
                   Forms.FrmLogin.BtnSignIn.PerformClick()
               End Sub)
        ' The wrong-password message is waited for, unlike the empty-field one.
        Ui.WaitFor(Function() Forms.FrmLogin.LblMessage.Text = "Invalid username or password")
        Assert.True(Ui.Run(Function() Forms.FrmLogin.Visible AndAlso Application.OpenForms.OfType(Of SyvoNia.FrmMain)().Count() = 0))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        server.Dispose()
    End Sub
End Class
