''' <summary>
''' Checks the main window shell. Each sidebar button hosts its screen as the one borderless,
''' fill-docked child form of PnlForms. Exit asks first, and No keeps the window; Sign Out returns
''' to the login window, and a second sign-in works. Each test gets its own empty StubServer, and
''' Dispose closes the forms before disposing it.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly server As New StubServer()

    <Fact>
    Public Sub EachSidebarButtonShowsItsScreenInThePanel()
        AddressBook.Use()
        SignIn()
        Dim main = Ui.Run(Function() Forms.FrmMain)
        Dim shown As New List(Of String)
        ' Dashboard is clicked last, after the other screens have replaced it.
        For Each button In {main.BtnSingleInvoice, main.BtnPaymentRequest, main.BtnPaymentRequestReport, main.BtnContacts, main.BtnInvoiceReport, main.BtnDashBoard}
            shown.Add(Ui.Run(Function()
                                 button.PerformClick()
                                 ' Single checks that the previous screen was removed; the screen
                                 ' is a Form hosted as a control, not a top-level window.
                                 Dim screen = DirectCast(main.PnlForms.Controls.Cast(Of Control)().Single(), Form)
                                 Assert.True(Not screen.TopLevel AndAlso screen.Visible AndAlso screen.Dock = DockStyle.Fill AndAlso screen.FormBorderStyle = FormBorderStyle.None)
                                 Return screen.GetType().Name
                             End Function))
            ' The next click closes the screen: its load ends first.
            Ui.WaitFor(AddressOf Loaded)
        Next
        Assert.Equal({"FrmSingleInvoice", "FrmPaymentRequest", "FrmPaymentRequests", "FrmContacts", "FrmInvoices", "FrmHome"}, shown)
    End Sub

    ''' <summary>
    ''' Minimize (BtnMinimize) is not checked here: under Xvfb no window manager iconifies a window.
    ''' </summary>
    <Fact>
    Public Sub ExitAsksFirst()
        SignIn()
        Ui.Post(Sub() Forms.FrmMain.BtnExit.PerformClick())
        ' Answering No must leave the main window open.
        Assert.Equal("Are you sure you want to exit?", Ui.AnswerMessageBox(DialogResult.No))
        Assert.True(Ui.Run(Function() Application.OpenForms.OfType(Of SyvoNia.FrmMain)().Any()))
    End Sub

    <Fact>
    Public Sub SignOutGoesBackToSignInAndSigningInAgainWorks()
        SignIn()
        Ui.Run(Sub() Forms.FrmMain.BtnSignOut.PerformClick())
        ' Checked right after the click: the login window is shown and no main window remains.
        Assert.True(Ui.Run(Function() Forms.FrmLogin.Visible AndAlso Not Application.OpenForms.OfType(Of SyvoNia.FrmMain)().Any()))
        SignIn()
        Ui.WaitFor(Function() Forms.FrmHome.LblWelcomeTitle.Text = "Welcome back, Admin!")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        server.Dispose()
    End Sub
End Class
