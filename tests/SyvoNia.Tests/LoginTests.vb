Public Class LoginTests
    Implements IDisposable

    Private ReadOnly server As New StubServer()

    <Fact>
    Public Sub SignInWithTheSeedAccountOpensTheDashboard()
        SignIn()
        Ui.WaitFor(Function() Forms.FrmHome.LblWelcomeTitle.Text = "Welcome back, Admin!")
        Assert.False(Ui.Run(Function() Forms.FrmLogin.Visible))
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedAndTheWindowStays()
        Ui.Run(Sub()
                   Forms.FrmLogin.Show()
                   Forms.FrmLogin.TxtUserName.Text = "admin"
                   Forms.FrmLogin.TxtPassword.Text = "wrong"
                   Forms.FrmLogin.BtnSignIn.PerformClick()
               End Sub)
        Ui.WaitFor(Function() Forms.FrmLogin.LblMessage.Text = "Invalid username or password")
        Assert.True(Ui.Run(Function() Forms.FrmLogin.Visible AndAlso Application.OpenForms.OfType(Of SyvoNia.FrmMain)().Count() = 0))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        server.Dispose()
    End Sub
End Class
