''' <summary>
''' Checks the invoice details dialog opened from the Invoices grid's context menu. OpenInvoices
''' seeds the server, signs in and waits for the list. ViewDetails then selects a row by InvoiceID
''' and clicks View Details. Details waits for the dialog, flattens its visible labels and grid rows
''' into one "|"-joined string and closes it, so tests assert with Contains. A server.Pay between
''' two Details calls shows a rule's state after payment, and restarting or dropping the server
''' gives the error paths.
''' </summary>
Public Class InvoiceDetailsTests
    Implements IDisposable

    ''' <summary>
    ''' Replaced and then cleared by the error test, hence the null-conditional dispose.
    ''' </summary>
    Private server As StubServer

    ''' <summary>
    ''' ISO dates feed the seed JSON, while the dialog's dates are compared in "dd/MM/yyyy"; Day(14,
    ''' "dd/MM/yyyy") is the Single's expiry as shown.
    ''' </summary>
    Private Shared Function Day(offset As Integer, Optional format As String = "yyyy-MM-dd") As String
        Return Date.Today.AddDays(offset).ToString(format)
    End Function

    ' A Single invoice with an item, a Pre/Post one (60 + 40) and a Schedule of two instalments.
    Private Shared ReadOnly Invoices As String =
        $"[{{'InvoiceID':1,'AccountID':1,'InvoiceType':1,'Name':'Ali Hassan','Phone':'5551','Email':'ali@example.com','Description':'Repair','InvoiceDate':'{Day(-1)}','Amount':100,'Tax':5,'CollectAmount':100," &
        $"'Items':[{{'Description':'Labour','UnitPrice':50,'Quantity':2,'Total':100}}],'SinglePaymentRule':{{'DueDate':'{Day(7)}','ExpiryDate':'{Day(14)}','Amount':100}}}}," &
        $"{{'InvoiceID':2,'AccountID':1,'InvoiceType':2,'Name':'Sara','Description':'Build','InvoiceDate':'{Day(-2)}','Amount':100,'CollectAmount':100,'PrePostPaymentRule':{{'DueDate':'{Day(7)}','PrePaidAmount':60,'PostPaidAmount':40}}}}," &
        $"{{'InvoiceID':3,'AccountID':1,'InvoiceType':3,'Name':'Omar','Description':'Course','InvoiceDate':'{Day(-3)}','Amount':100,'CollectAmount':100," &
        $"'SchedulePaymentRules':[{{'PaymentDate':'{Day(1)}','Amount':50}},{{'PaymentDate':'{Day(30)}','Amount':50}}]}}]"

    ''' <summary>
    ''' Starts the stand-in with these invoices, signs in and opens Invoices from the sidebar.
    ''' </summary>
    Private Sub OpenInvoices(invoicesJson As String)
        server = New StubServer(Seed(invoicesJson))
        SignIn()
        Ui.Run(Sub() Forms.FrmMain.BtnInvoiceReport.PerformClick())
        Ui.WaitFor(Function() Forms.FrmInvoices.LblTotalRecords.Text.StartsWith("Total:"))
    End Sub

    ''' <summary>
    ''' Selects the invoice's row and clicks View Details in the grid's context menu.
    ''' </summary>
    Private Sub ViewDetails(id As Integer)
        ' Posted, not run, because the click opens the details dialog or a message box, which the
        ' test waits for afterwards.
        Ui.Post(Sub()
                    Dim grid = Forms.FrmInvoices.DataGridInvoices
                    ' First throws if no row has that id, so the invoice must be listed.
                    grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("InvoiceID").Value) = id).Cells(0)
                    Forms.FrmInvoices.ViewDetailsToolStripMenuItem.PerformClick()
                End Sub)
    End Sub

    ''' <summary>
    ''' Opens the invoice's details, waits for them and returns what the dialog shows (its labels,
    ''' then each grid row's cells joined by commas), then closes it with its Close button.
    ''' </summary>
    Private Function Details(id As Integer) As String
        ViewDetails(id)
        Dim dialog = Ui.WaitForForm(Of SyvoNia.FrmInvoiceDetails)()
        ' LblType reads just "Type:" until the details arrive.
        Ui.WaitFor(Function() dialog.LblType.Text <> "Type:")
        Dim shown = Ui.Run(Function()
                               Dim labels = {dialog.LblInvoiceNo, dialog.LblType, dialog.LblDate, dialog.LblCustomer, dialog.LblPhone, dialog.LblEmail,
                                             dialog.LblDescription, dialog.LblAmount, dialog.LblCollectAmount, dialog.LblItemsTitle, dialog.LblRule}
                               ' Hidden grids are skipped. Each visible row becomes its cell
                               ' values joined by commas, e.g. "Labour,QAR 50.00,2,QAR 100.00".
                               Dim rows = {dialog.GridItems, dialog.GridRule}.Where(Function(g) g.Visible).SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).
                                   Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value)))
                               Return String.Join("|", labels.Where(Function(l) l.Visible).Select(Function(l) l.Text).Concat(rows))
                           End Function)
        Ui.Run(Sub() dialog.BtnClose.PerformClick())
        ' Waiting until the dialog hides keeps the next Details call from finding this one.
        Ui.WaitFor(Function() Not dialog.Visible)
        Return shown
    End Function

    Private Function DetailsOpen() As Boolean
        Return Ui.Run(Function() Application.OpenForms.OfType(Of SyvoNia.FrmInvoiceDetails)().Any(Function(f) f.Visible))
    End Function

    <Fact>
    Public Sub TheDetailsShowEachTypesRuleBeforeAndAfterPayment()
        OpenInvoices(Invoices)
        Dim singleInvoice = Details(1)
        ' The item row shows unit price 50 times quantity 2 as a total of 100; amounts carry "QAR"
        ' and two decimals.
        For Each part In {"Invoice #1", "Type: Single", $"Date: {Day(-1, "dd/MM/yyyy")}", "Ali Hassan", "Phone: 5551", "Email: ali@example.com", "Repair",
                          "To collect: QAR 100.00", "Labour,QAR 50.00,2,QAR 100.00", $"Expiry date: {Day(14, "dd/MM/yyyy")}", "Collected: No", "Status: Pending"}
            Assert.Contains(part, singleInvoice)
        Next

        Dim prePost = Details(2)
        Assert.Contains("Items: none", prePost)
        Assert.Contains("Pre-payment: QAR 60.00, collected: No", prePost)
        Assert.Contains("Status: Pending", prePost)
        ' Paying the Pre/Post invoice collects only its 60 pre-payment, dated today, and leaves
        ' the 40 post-payment uncollected and unapproved.
        server.Pay(SyvoNia.config.BaseURL & "Invoice.aspx?id=2")
        prePost = Details(2)
        For Each part In {$"Pre-payment: QAR 60.00, collected: Yes, on {Day(0, "dd/MM/yyyy")}", "Post-payment: QAR 40.00, collected: No",
                          "Post-payment approved: No", "Status: Pre-Payment Collected"}
            Assert.Contains(part, prePost)
        Next

        ' Paying the Schedule invoice settles today the first instalment, due tomorrow; the one
        ' due in 30 days stays Pending.
        server.Pay(SyvoNia.config.BaseURL & "Invoice.aspx?id=3")
        Dim schedule = Details(3)
        Assert.Contains($"{Day(1, "dd/MM/yyyy")},QAR 50.00,Yes, on {Day(0, "dd/MM/yyyy")},Paid", schedule)
        Assert.Contains($"{Day(30, "dd/MM/yyyy")},QAR 50.00,No,Pending", schedule)
    End Sub

    <Fact>
    Public Sub AnInvoiceTheServerDoesNotKnowOrCannotReachShowsTheMessageAndCloses()
        OpenInvoices(Invoices)
        ' The stand-in starts again without the invoices, which stay listed in the grid.
        server.Dispose()
        ' Seed() has no invoices: the grid still lists them, but the server answers "Invoice not
        ' found".
        server = New StubServer(Seed())
        ViewDetails(1)
        Assert.Equal("Error loading invoice details: Invoice not found", Ui.AnswerMessageBox())
        Ui.WaitFor(Function() Not DetailsOpen())

        server.Dispose()
        ' With no server, the connection error's text varies, so only the prefix is checked;
        ' clearing the field keeps Dispose from disposing the server again.
        server = Nothing
        ViewDetails(1)
        Assert.StartsWith("Error loading invoice details: ", Ui.AnswerMessageBox())
        Ui.WaitFor(Function() Not DetailsOpen())
    End Sub

    <Fact>
    Public Sub ViewDetailsWithNoRowSelectedShowsTheInvoicesMessage()
        ' An empty list leaves no row selected.
        OpenInvoices("[]")
        Ui.Post(Sub() Forms.FrmInvoices.ViewDetailsToolStripMenuItem.PerformClick())
        Assert.Equal("Please select an invoice to view details.", Ui.AnswerMessageBox())
        Assert.False(DetailsOpen())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        server?.Dispose()
    End Sub
End Class
