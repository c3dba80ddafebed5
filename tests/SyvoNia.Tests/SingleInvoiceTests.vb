Imports System.Reflection
Imports SyvoNia

Public Class SingleInvoiceTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance, so each test starts its own stub server; the constructor of
    ''' StubServer points the program's config at it, and each test expects its first invoice to be
    ''' numbered #1.
    ''' </summary>
    Private ReadOnly server As New StubServer()

    Public Sub New()
        ' Each test gets a new address book of four contacts: Bob has no address, and Dan has
        ' neither mobile nor email, which the picker's search has to tolerate.
        AddressBook.Use("[{""Name"":""Alice Martin"",""Mobile"":""55510001"",""Email"":""alice@example.com"",""Address"":""Doha""}," &
                        "{""Name"":""Bob Stone"",""Mobile"":""55520002"",""Email"":""bob@example.org"",""Address"":null}," &
                        "{""Name"":""Carol King"",""Mobile"":""55530003"",""Email"":""carol@example.org"",""Address"":""Lusail""}," &
                        "{""Name"":""Dan Ross"",""Mobile"":null,""Email"":null,""Address"":""Wakra""}]")
    End Sub

    ''' <summary>
    ''' Signs in and opens NEW INVOICE from the sidebar.
    ''' </summary>
    Private Shared Sub OpenNewInvoice()
        ' SignIn leaves FrmMain open with the dashboard loaded, so the sidebar button exists when
        ' it is clicked.
        SignIn()
        Ui.Run(Sub() Forms.FrmMain.BtnSingleInvoice.PerformClick())
    End Sub

    ''' <summary>
    ''' Empty strings clear a field, which is how the validation test blanks the name, phone or
    ''' email between sends.
    ''' </summary>
    Private Shared Sub Fill(name As String, phone As String, email As String, amount As String)
        Ui.Run(Sub()
                   With Forms.FrmSingleInvoice
                       .TxtName.Text = name
                       .TxtPhone.Text = phone
                       .TxtEmail.Text = email
                       .TxtAmount.Text = amount
                   End With
               End Sub)
    End Sub

    ''' <summary>
    ''' Clicks a button of the screen that opens a modal window and returns the window of type T.
    ''' </summary>
    Private Shared Function Open(Of T As Form)(button As Func(Of Button)) As T
        ' The click is posted, not invoked, because it shows a modal window that would block
        ' Invoke until closed; the test thread then polls for the visible form.
        Ui.Post(Sub() button().PerformClick())
        Return Ui.WaitForForm(Of T)()
    End Function

    ''' <summary>
    ''' Clicks Send and returns the MessageBox it shows.
    ''' </summary>
    Private Shared Function Send() As String
        ' Send is posted for the same reason: it ends in a MessageBox that AnswerMessageBox
        ' answers with OK.
        Ui.Post(Sub() Forms.FrmSingleInvoice.BtnSend.PerformClick())
        Return Ui.AnswerMessageBox()
    End Function

    ''' <summary>
    ''' Types the schedule's first rows into the grid: date, amount, date, amount, …
    ''' </summary>
    Private Shared Sub SetRows(plan As FrmSchedulePayment, ParamArray cells As Object())
        ' Cells alternate date and amount, so cell i goes to row i \ 2: for (d1, 100, d2, 200), i
        ' = 0 and 1 fill row 0, and i = 2 and 3 fill row 1. The grid must already hold those rows.
        For i = 0 To cells.Length - 1
            plan.DataGridSchedule.Rows(i \ 2).Cells(If(i Mod 2 = 0, "PaymentDate", "Amount")).Value = cells(i)
        Next
    End Sub

    ''' <summary>
    ''' Nothing unless the grid holds exactly one row, so WaitFor can poll until the list has loaded
    ''' the single invoice.
    ''' </summary>
    Private Shared Function FirstInvoice() As InvoiceDetailModel
        Return Ui.Run(Function() If(Forms.FrmInvoices.DataGridInvoices.Rows.Count = 1,
                                    CType(Forms.FrmInvoices.DataGridInvoices.Rows(0).DataBoundItem, InvoiceDetailModel), Nothing))
    End Function

    <Fact>
    Public Sub ASingleInvoiceForAPickedContactShowsInInvoicesAndOnTheDashboard()
        SignIn()
        ' This opens the form from the dashboard's own button rather than the sidebar; "ali"
        ' becomes the picker's first search, so only Alice is listed.
        Ui.Run(Sub()
                   Forms.FrmHome.BtnCreateInvoice.PerformClick()
                   Forms.FrmSingleInvoice.TxtName.Text = "ali"
               End Sub)
        Dim picker = Open(Of FrmContactPicker)(Function() Forms.FrmSingleInvoice.BtnPickContact)
        Ui.WaitFor(Function() picker.ListContacts.Items.Count = 1)
        Ui.Run(Sub() picker.BtnSelect.PerformClick())
        ' Selecting a contact replaces the partial name with the full one and fills phone and
        ' email, which are checked next.
        Ui.WaitFor(Function() Forms.FrmSingleInvoice.TxtName.Text = "Alice Martin")
        Ui.Run(Sub()
                   With Forms.FrmSingleInvoice
                       Assert.Equal({"55510001", "alice@example.com"}, {.TxtPhone.Text, .TxtEmail.Text})
                       .TxtDescription.Text = "Website"
                       .TxtAmount.Text = "200"
                       .TxtTax.Text = "10"
                       .TxtDiscount.Text = "5"
                       ' The expected 210.00 equals 200 plus 10% of 200 minus 5% of 200 (200 + 20
                       ' − 10), not 200 + 10 − 5 = 205.
                       Assert.Equal("Amount to collect: QAR 210.00", .LblCollectAmount.Text)
                   End With
               End Sub)
        Assert.Equal("Invoice #1 created.", Send())
        ' Both fields must be empty for the concatenation to equal "", which shows the form was
        ' cleared after a successful send.
        Ui.WaitFor(Function() Forms.FrmSingleInvoice.TxtName.Text & Forms.FrmSingleInvoice.TxtAmount.Text = "")

        Ui.Run(Sub() Forms.FrmMain.BtnInvoiceReport.PerformClick())
        Ui.WaitFor(Function() FirstInvoice() IsNot Nothing)
        Dim listed = FirstInvoice()
        ' The amount is formatted with "0" so that 210 compares as text with the other fields.
        Assert.Equal({"Alice Martin", "Single", "Pending", "210"}, {listed.Name, listed.InvoiceTypeText, listed.Status, listed.CollectAmount.ToString("0")})

        Ui.Run(Sub() Forms.FrmMain.BtnDashBoard.PerformClick())
        Ui.WaitFor(Function() Forms.FrmHome.FlowRecentActivity.Controls.OfType(Of UChomeItem)().Any(Function(i) i.LblTitle.Text = "Invoice to Alice Martin"))
    End Sub

    <Fact>
    Public Sub APrePostInvoiceIsSplitItsPrePaymentPaidAndItsPostPaymentApproved()
        ' Bob is given only a phone, which is enough to pass the phone-or-email check.
        OpenNewInvoice()
        Fill("Bob Stone", "55520002", "", "300")
        Ui.Run(Sub() Forms.FrmSingleInvoice.RadioPrePost.Checked = True)
        Dim split = Open(Of FrmPrePost)(Function() Forms.FrmSingleInvoice.BtnPrePost)
        Ui.Run(Sub()
                   Assert.Equal("QAR 300.00", split.LblTotalAmount.Text)
                   split.TxtPrePayment.Focus()
                   split.TxtPrePayment.Text = "100"
                   ' Leaving the pre-payment fills in the post-payment.
                   split.TxtPostPayment.Focus()
               End Sub)
        ' 200.00 is the 300 total minus the 100 pre-payment.
        Ui.WaitFor(Function() split.TxtPostPayment.Text = "200.00")
        ' OK is posted like the other clicks in the dialog, so a refusal box would not block the
        ' test thread.
        Ui.Post(Sub() split.BtnOK.PerformClick())
        Ui.WaitFor(Function() Forms.FrmSingleInvoice.LblRule.Text = "Pre-payment QAR 100.00, post-payment QAR 200.00")
        Assert.Equal("Invoice #1 created.", Send())

        ' Paying the customer page collects only what is due now, here the pre-payment of 100.
        Assert.Contains("Paid: QAR 100.00", server.Pay(SyvoNia.config.BaseURL & "Invoice.aspx?id=1"))
        Ui.Run(Sub() Forms.FrmMain.BtnInvoiceReport.PerformClick())
        Ui.WaitFor(Function() FirstInvoice()?.Status = "Pre-Payment Collected")
        ' Approving is posted because it first asks for confirmation in a modal box. That box is
        ' answered Yes, and the success box after it is answered OK, in that order.
        Ui.Post(Sub()
                    Forms.FrmInvoices.DataGridInvoices.Rows(0).Selected = True
                    Forms.FrmInvoices.ApprovePostPaymentToolStripMenuItem.PerformClick()
                End Sub)
        Assert.StartsWith("Approve post-payment for Invoice #1?", Ui.AnswerMessageBox(DialogResult.Yes))
        Assert.StartsWith("Post-payment approved successfully!", Ui.AnswerMessageBox())
        Ui.WaitFor(Function() FirstInvoice()?.Status = "Post-Payment Due")
    End Sub

    <Fact>
    Public Sub AScheduleInvoiceIsLaidOutInInstalments()
        OpenNewInvoice()
        Fill("Carol King", "", "carol@example.org", "300")
        Ui.Run(Sub() Forms.FrmSingleInvoice.RadioSchedule.Checked = True)
        Dim plan = Open(Of FrmSchedulePayment)(Function() Forms.FrmSingleInvoice.BtnSchedule)
        ' Both dates lie in the future so the schedule passes its past-date rule, and 100 + 200
        ' matches the 300 invoice total.
        Ui.Run(Sub() SetRows(plan, Date.Today.AddDays(10), 100D, Date.Today.AddDays(40), 200D))
        Ui.Post(Sub() plan.BtnOK.PerformClick())
        Ui.WaitFor(Function() Forms.FrmSingleInvoice.LblRule.Text = "2 payment(s) totalling QAR 300.00")
        Assert.Equal("Invoice #1 created.", Send())
        ' The customer pays the earliest instalment first.
        Assert.Contains("Paid: QAR 100.00", server.Pay(SyvoNia.config.BaseURL & "Invoice.aspx?id=1"))
    End Sub

    <Fact>
    Public Sub ThePickerSearchesPicksWithEnterOrDoubleClickAndEscapeLeavesTheFields()
        OpenNewInvoice()
        Dim picker = Open(Of FrmContactPicker)(Function() Forms.FrmSingleInvoice.BtnPickContact)
        ' With the name field empty, the picker lists all four contacts.
        Ui.WaitFor(Function() picker.ListContacts.Items.Count = 4)
        Ui.Run(Sub()
                   ' The search ignores case and looks at email and mobile too, where a contact has them.
                   picker.TxtSearch.Text = "EXAMPLE.ORG"
                   ' ".org" matches Bob's and Carol's email; Alice's is ".com" and Dan has none,
                   ' so two are found.
                   Assert.Equal("Found 2 contact(s)", picker.LblStatus.Text)
                   ' Only Bob's mobile 55520002 contains 5552; Alice has 55510001 and Carol
                   ' 55530003.
                   picker.TxtSearch.Text = "5552"
                   Assert.Equal({"Bob Stone"}, picker.ListContacts.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                   picker.TxtSearch.Text = "nobody"
                   Assert.Equal(0, picker.ListContacts.Items.Count)
                   picker.TxtSearch.Text = "bob"
                   ' ProcessDialogKey is protected, so Ui.Raise calls it by reflection as a real
                   ' Enter key press would reach it.
                   Ui.Raise(picker, "ProcessDialogKey", Keys.Enter)
               End Sub)
        Ui.WaitFor(Function() Forms.FrmSingleInvoice.TxtPhone.Text = "55520002" AndAlso Forms.FrmSingleInvoice.TxtEmail.Text = "bob@example.org")

        ' The name typed so far is the picker's first search; Escape closes it and changes nothing.
        picker = Open(Of FrmContactPicker)(Function() Forms.FrmSingleInvoice.BtnPickContact)
        Ui.WaitFor(Function() picker.ListContacts.Items.Count = 1)
        Ui.Run(Sub() Ui.Raise(picker, "ProcessDialogKey", Keys.Escape))
        ' The picker only hides, so visibility rather than disposal shows it has closed.
        Ui.WaitFor(Function() Not picker.Visible)
        Assert.Equal({"Bob Stone", "55520002"}, Ui.Run(Function() {Forms.FrmSingleInvoice.TxtName.Text, Forms.FrmSingleInvoice.TxtPhone.Text}))

        Ui.Run(Sub() Forms.FrmSingleInvoice.TxtName.Text = "carol")
        picker = Open(Of FrmContactPicker)(Function() Forms.FrmSingleInvoice.BtnPickContact)
        Ui.WaitFor(Function() picker.ListContacts.Items.Count = 1)
        ' The double-click goes through the list's protected OnDoubleClick, with the list already
        ' narrowed to Carol.
        Ui.Run(Sub() Ui.Raise(picker.ListContacts, "OnDoubleClick", EventArgs.Empty))
        Ui.WaitFor(Function() Forms.FrmSingleInvoice.TxtName.Text = "Carol King" AndAlso Forms.FrmSingleInvoice.TxtPhone.Text = "55530003")
    End Sub

    <Fact>
    Public Sub SendRefusesWhatIsMissingAndShowsTheServersRefusal()
        OpenNewInvoice()
        ' The checks come in a fixed order: name, then phone or email, then amount, then the
        ' pre/post split, then the schedule. Each Fill fixes only the field the previous refusal
        ' named.
        Fill("", "555", "", "100")
        Assert.Equal("Please enter the customer's name.", Send())
        Fill("Dan", "", "", "100")
        Assert.Equal("Please enter the customer's phone or email.", Send())
        Fill("Dan", "555", "", "0")
        Assert.Equal("Please enter an amount above 0.", Send())
        Fill("Dan", "555", "", "100")
        Ui.Run(Sub() Forms.FrmSingleInvoice.RadioPrePost.Checked = True)
        Assert.Equal("Please split the amount to collect (QAR 100.00) into pre- and post-payment.", Send())
        Ui.Run(Sub() Forms.FrmSingleInvoice.RadioSchedule.Checked = True)
        Assert.Equal("Please set a schedule that adds up to the amount to collect (QAR 100.00).", Send())
        ' None of the refused sends reached the server, so it has no invoice 1.
        Assert.Contains("Invoice not found", server.Pay(SyvoNia.config.BaseURL & "Invoice.aspx?id=1"))

        ' A refusal by the server shows its message and keeps what was typed.
        Ui.Run(Sub() Forms.FrmSingleInvoice.RadioSingle.Checked = True)
        ' The key is changed only in config, and the next test's StubServer sets it back.
        SyvoNia.config.APIKey = "wrong-key"
        Assert.Equal("Error: Unauthorized", Send())
        Assert.Equal("Dan", Ui.Run(Function() Forms.FrmSingleInvoice.TxtName.Text))
    End Sub

    <Fact>
    Public Sub ThePrePostSplitRefusesAWrongSumANegativeAmountAndTwoZeros()
        Dim split As FrmPrePost = Nothing
        Ui.Run(Sub()
                   ' The dialog is created inside Run so that it belongs to the UI thread that
                   ' owns the other forms.
                   split = New FrmPrePost()
                   split.SetTotalAmount(100D)
                   split.Show()
                   split.TxtPrePayment.Text = "30"
                   split.TxtPostPayment.Text = "20"
                   Assert.False(split.BtnOK.Enabled)
                   ' 30 + 20 = 50 falls short of 100, so OK stays disabled and the label shows
                   ' both totals.
                   Assert.Equal("⚠ Total must equal QAR 100.00. Current total: QAR 50.00", split.LblValidation.Text)
                   split.TxtPrePayment.Text = "-50"
                   ' −50 + 150 adds up to 100, so OK is enabled and the refusal comes from the
                   ' negative check instead.
                   split.TxtPostPayment.Text = "150"
               End Sub)
        Ui.Post(Sub() split.BtnOK.PerformClick())
        Assert.Equal("Pre-payment amount cannot be negative.", Ui.AnswerMessageBox())

        ' Two zeros add up only to a total of 0, as when no amount is typed yet.
        Ui.Run(Sub()
                   ' With a total of 0, two zeros pass the sum check, so the refusal comes from
                   ' the at-least-one-positive rule.
                   split.SetTotalAmount(0D)
                   split.TxtPrePayment.Text = "0"
                   split.TxtPostPayment.Text = "0"
               End Sub)
        Ui.Post(Sub() split.BtnOK.PerformClick())
        Assert.Equal("At least one payment amount must be greater than zero.", Ui.AnswerMessageBox())
        Assert.True(Ui.Run(Function() split.Visible))
    End Sub

    <Fact>
    Public Sub TheScheduleRefusesAPastDateAnIncompleteRowDuplicateDatesAndAWrongTotal()
        Dim plan As FrmSchedulePayment = Nothing
        Dim today = Date.Today
        Ui.Run(Sub()
                   plan = New FrmSchedulePayment()
                   plan.SetTotalAmount(300D)
                   ' Passing Nothing leaves the grid without an earlier schedule, so the rows
                   ' SetRows fills are new.
                   plan.SetCurrentSchedule(Nothing)
                   plan.Show()
                   SetRows(plan, today.AddDays(10), 100D)
                   Assert.False(plan.BtnOK.Enabled)
                   ' 100 against 300 keeps OK disabled.
                   Assert.Equal("⚠ Schedule total (QAR 100.00) must equal invoice total (QAR 300.00)", plan.LblValidation.Text)
               End Sub)
        ' Leaving an amount cell as it is validates the text it shows, "QAR 100.00".
        Dim leaving = Ui.Run(Function() CType(Activator.CreateInstance(GetType(DataGridViewCellValidatingEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance,
                                                                       Nothing, {1, 0, plan.DataGridSchedule.Rows(0).Cells("Amount").FormattedValue}, Nothing), DataGridViewCellValidatingEventArgs))
        ' The event args are built by reflection because their constructor is not public; the call
        ' is posted so that a refusal box could not block the test thread.
        Ui.Post(Sub() Ui.Raise(plan.DataGridSchedule, "OnCellValidating", leaving))
        Assert.False(Ui.MessageBoxOpen())
        Assert.False(leaving.Cancel)
        ' Each case rewrites the first two rows. The first has a past date in row 1. The second
        ' has a 300 first row, which meets the total, but row 2 has no amount. The third repeats
        ' the same date twice.
        For Each refusal In {({today.AddDays(-1), 100D, today.AddDays(20), 200D}, "Payment date in row 1 cannot be in the past."),
                             ({today.AddDays(10), 300D, today.AddDays(20), DBNull.Value}, "Row 2 is incomplete."),
                             ({today.AddDays(10), 100D, today.AddDays(10), 200D}, "Duplicate payment date found:")}
            Ui.Run(Sub() SetRows(plan, refusal.Item1))
            Ui.Post(Sub() plan.BtnOK.PerformClick())
            ' StartsWith is used because the duplicate-date message goes on after its prefix.
            Assert.StartsWith(refusal.Item2, Ui.AnswerMessageBox())
        Next
        Assert.True(Ui.Run(Function() plan.Visible))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' CloseAll waits for the shown screens to finish loading from the server before the server
        ' is killed on the next line, so no load fails once it is gone.
        Ui.CloseAll()
        server.Dispose()
    End Sub
End Class
