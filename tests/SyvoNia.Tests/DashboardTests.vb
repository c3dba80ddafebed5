Imports System.IO
Imports Newtonsoft.Json

''' <summary>
''' Drives the home dashboard through the real forms against a StubServer seeded per test. The tests
''' cover the greeting and figures, the recent-activity rows and their time text, the error state
''' after a refused key, row clicks and the quick-action buttons.
''' </summary>
Public Class DashboardTests
    Implements IDisposable

    ''' <summary>
    ''' Not ReadOnly because RecentActivityTimesFallIntoTheirBuckets builds a new server for each
    ''' case. Dispose sets it to Nothing, so the loop's Dispose and xUnit's later one do not both
    ''' dispose it.
    ''' </summary>
    Private server As StubServer

    ''' <summary>
    ''' A Single invoice (collected when paid), a Pre/Post invoice with its pre-payment collected and
    ''' a payment request, dated as given (minutes before now).
    ''' </summary>
    Private Shared Function Activity(singleAgo As Double, prePostAgo As Double, requestAgo As Double, Optional singlePaid As Boolean = True) As String
        Dim invoices = JsonConvert.SerializeObject({
            New With {.InvoiceID = 1, .AccountID = 1, .InvoiceType = 1, .Name = "Karim Haddad", .Description = "Website design",
                      .InvoiceDate = DateTime.Now.AddMinutes(-singleAgo), .Amount = 2500, .CollectAmount = 2500,
                      .SinglePaymentRule = New With {.DueDate = Date.Today.AddDays(10), .ExpiryDate = Date.Today.AddDays(30), .Collected = singlePaid}},
            New With {.InvoiceID = 2, .AccountID = 1, .InvoiceType = 2, .Name = "Lina Carter", .Description = "",
                      .InvoiceDate = DateTime.Now.AddMinutes(-prePostAgo), .Amount = 5000, .CollectAmount = 5000,
                      .PrePostPaymentRule = New With {.DueDate = Date.Today.AddDays(10), .PrePaidAmount = 2000, .PrePaidAmountCollected = True, .PostPaidAmount = 3000}}})
        Dim requests = JsonConvert.SerializeObject({
            New With {.ID = 1, .AccountID = 1, .Name = "Omar Nasser", .Description = "Training", .Amount = 900,
                      .RequestDate = DateTime.Now.AddMinutes(-requestAgo), .ExpiryDate = Date.Today.AddDays(5)}})
        Return Seed(invoices, requests)
    End Function

    ''' <summary>
    ''' Signs in, which waits until the dashboard's statistics and recent activity have loaded.
    ''' </summary>
    Private Shared Function OpenDashboard() As FlowLayoutPanel
        SignIn()
        ' Returns the activity panel so Rows can read it again after a reload.
        Return Ui.Run(Function() Forms.FrmHome.FlowRecentActivity)
    End Function

    Private Shared Function Rows(panel As FlowLayoutPanel) As String()
        ' One "Title|Description|Time|Amount" string per UChomeItem, in panel order; an error row
        ' leaves time and amount empty.
        Return Ui.Run(Function() panel.Controls.OfType(Of SyvoNia.UChomeItem)().Select(Function(i) $"{i.LblTitle.Text}|{i.LblDescription.Text}|{i.lblTime.Text}|{i.lblAmount.Text}").ToArray())
    End Function

    <Fact>
    Public Sub TheDashboardGreetsTheUserAndShowsTheAccountsFigures()
        server = New StubServer(Activity(5, 60 * 24 * 2, 30))
        Dim panel = OpenDashboard()
        Ui.Run(Sub()
                   Dim home = Forms.FrmHome
                   Assert.Equal("Welcome back, Admin!", home.LblWelcomeTitle.Text)
                   Assert.EndsWith(DateTime.Now.ToString("dddd, MMMM dd, yyyy"), home.LblWelcomeMessage.Text)
                   ' Collected 4500.0 is the paid Single's 2500 plus the Pre/Post's collected
                   ' pre-payment of 2000. The total of 3 counts both invoices and the request.
                   Assert.Equal({"3", "2", "4500.0", "1"}, {home.LblTotalInvoicesValue.Text, home.LblPendingPaymentsValue.Text, home.LblCollectedAmountValue.Text, home.LblOverdueInvoicesValue.Text})
               End Sub)
        ' Rows are newest first: 5 min, 30 min, then 2 days. Amounts carry group separators and
        ' two decimals, and the Pre/Post invoice's empty description shows as "Invoice #2".
        Assert.Equal({"Invoice to Karim Haddad|Website design|5 min ago|2,500.00",
                      "Request to Omar Nasser|Training|30 min ago|900.00",
                      "Invoice to Lina Carter|Invoice #2|2 days ago|5,000.00"}, Rows(panel))

        ' Load runs the refresh that the 15-second tick runs; the rows it replaces are disposed.
        Dim before = Ui.Run(Function() panel.Controls.Cast(Of Control)().ToList())
        ' Raising OnLoad again reruns the same refresh; the row controls captured before it must
        ' all be disposed, so a refresh keeps no stale rows.
        Ui.Run(Sub() Ui.Raise(Forms.FrmHome, "OnLoad", EventArgs.Empty))
        Ui.WaitFor(AddressOf Loaded)
        Assert.Equal(3, Rows(panel).Length)
        Assert.True(before.All(Function(c) c.IsDisposed))
    End Sub

    <Fact>
    Public Sub RecentActivityTimesFallIntoTheirBuckets()
        ' Each case changes only the Single's age: 0.5 minutes gives "Just now", 90 minutes "1
        ' hour ago" and 20 days "2 weeks ago".
        Dim cases = {(0.5, "Just now"), (90.0, "1 hour ago"), (60.0 * 24 * 20, "2 weeks ago")}
        For Each c In cases
            ' The request two days ahead and the Pre/Post 40 days back frame the Single, giving
            ' the order future request, Single, old invoice. The future date shows as "MMM dd" and
            ' the 40-day-old one as "MMM dd, yyyy".
            server = New StubServer(Activity(c.Item1, 60 * 24 * 40, -60 * 24 * 2))
            Dim times = Rows(OpenDashboard()).Select(Function(r) r.Split("|"c)(2)).ToArray()
            Assert.Equal({DateTime.Now.AddDays(2).ToString("MMM dd"), c.Item2, DateTime.Now.AddDays(-40).ToString("MMM dd, yyyy")}, times)
            ' Closes the forms and the server so the next case signs in from scratch.
            Dispose()
        Next
    End Sub

    <Fact>
    Public Sub ARefusedKeyShowsTheErrorState()
        server = New StubServer(Activity(5, 10, 15))
        SignIn()
        ' Opening Invoices and waiting for its total lets the dashboard's first load finish with
        ' the good key. The Dashboard click after the key change then loads it again with "wrong".
        Ui.Run(Sub() Forms.FrmMain.BtnInvoiceReport.PerformClick())
        Ui.WaitFor(Function() Forms.FrmInvoices.LblTotalRecords.Text.StartsWith("Total:"))
        SyvoNia.config.APIKey = "wrong"
        Ui.Run(Sub() Forms.FrmMain.BtnDashBoard.PerformClick())
        Ui.WaitFor(Function() Forms.FrmHome.LblTotalInvoicesValue.Text = "Error" AndAlso
                       Forms.FrmHome.FlowRecentActivity.Controls.OfType(Of SyvoNia.UChomeItem)().Any(Function(i) i.LblTitle.Text = "Error"))
        ' Statistics and activity fail together, and a single error row carries the HTTP status
        ' text.
        Assert.Equal({"Error|HTTP Error: Unauthorized||"}, Rows(Ui.Run(Function() Forms.FrmHome.FlowRecentActivity)))
        Assert.Equal({"Error", "Error", "Error"}, Ui.Run(Function() {Forms.FrmHome.LblPendingPaymentsValue.Text, Forms.FrmHome.LblCollectedAmountValue.Text, Forms.FrmHome.LblOverdueInvoicesValue.Text}))
    End Sub

    ''' <summary>
    ''' Process.Start runs the row's address. Here BaseURL names a folder whose customer pages are
    ''' scripts that note they were opened, as a browser would be.
    ''' </summary>
    <Fact>
    Public Sub ARowOpensItsCustomerPage()
        server = New StubServer(Activity(5, 10, 15))
        Dim panel = OpenDashboard()
        Dim site = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim opened = Path.Combine(site, "opened.txt")
        ' Activity(5, 10, 15) orders the rows Single, Pre/Post invoice 2, request 1, so items(1)
        ' is the invoice and items(2) the request.
        For Each page In {"Invoice.aspx?id=2", "PaymentRequest.aspx?id=1"}
            ' Each page is a shell script, named like the relative address including its query
            ' string, that appends its own name to opened.txt; chmod makes it executable.
            File.WriteAllText(Path.Combine(site, page), $"#!/bin/sh{vbLf}echo ""{page}"" >> ""{opened}""{vbLf}")
            Process.Start("chmod", $"+x ""{Path.Combine(site, page)}""").WaitForExit()
        Next
        ' The trailing slash lets the row's page name be appended to the folder path.
        SyvoNia.config.BaseURL = site & "/"
        Ui.Run(Sub()
                   Dim items = panel.Controls.OfType(Of SyvoNia.UChomeItem)().ToList()
                   ' The request is clicked on its description label and the invoice on the item
                   ' itself, so both click targets are covered.
                   Ui.Raise(items(2).LblDescription, "OnClick", EventArgs.Empty)
                   Ui.Raise(items(1), "OnClick", EventArgs.Empty)
               End Sub)
        Ui.WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = 2)
        ' Sorted because the two scripts run independently and may append in either order.
        Assert.Equal({"Invoice.aspx?id=2", "PaymentRequest.aspx?id=1"}, File.ReadAllLines(opened).OrderBy(Function(l) l))
        ' No message box open means neither page failed to open.
        Assert.False(Ui.MessageBoxOpen())
    End Sub

    <Fact>
    Public Sub QuickActionsOpenTheirScreens()
        server = New StubServer()
        AddressBook.Use()
        SignIn()
        Dim shown As New List(Of String)
        For Each click In {Sub() Forms.FrmHome.BtnCreateInvoice.PerformClick(), Sub() Forms.FrmHome.BtnPaymentRequest.PerformClick(),
                           Sub() Forms.FrmHome.BtnViewContacts.PerformClick(), Sub() Forms.FrmHome.BtnViewReports.PerformClick()}
            ' The previous quick action replaced the dashboard, so it is shown again before each
            ' click.
            Ui.Run(Sub() Forms.FrmMain.BtnDashBoard.PerformClick())
            ' The click closes the dashboard: its load ends first.
            Ui.WaitFor(AddressOf Loaded)
            shown.Add(Ui.Run(Function()
                                 click()
                                 ' Single checks that the panel holds only the screen the click
                                 ' opened.
                                 Return Forms.FrmMain.PnlForms.Controls.Cast(Of Control)().Single().GetType().Name
                             End Function))
        Next
        Assert.Equal({"FrmSingleInvoice", "FrmPaymentRequest", "FrmContacts", "FrmInvoices"}, shown)
    End Sub

    ''' <summary>
    ''' Can run twice, as in the bucket test: the server is cleared after disposal, so the second
    ''' call skips it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        server?.Dispose()
        server = Nothing
    End Sub
End Class
