Imports System.IO
Imports Newtonsoft.Json

''' <summary>
''' Tests the Invoices list on five seeded invoices: status and action cells, type, date and search
''' filters, approving a post-payment from the action cell or the context menu, and CSV export
''' through the save dialog.
''' </summary>
Public Class InvoicesTests
    Implements IDisposable

    ''' <summary>
    ''' ReadOnly because xUnit builds a new instance for each test, and so a new server and sign-in.
    ''' </summary>
    Private ReadOnly server As StubServer

    ''' <summary>
    ''' 1 Single; 2 Pre/Post with its pre-payment collected; 3 Pre/Post with nothing collected;
    ''' 4 Schedule, 45 days old (outside the default range); 5 Pre/Post already approved.
    ''' </summary>
    Public Sub New()
        ' A pre-payment of 40 plus a post-payment of 60 make the amount of 100; collected and done
        ' choose the rule's state.
        Dim rule = Function(collected As Boolean, done As Boolean) New With {.DueDate = Date.Today.AddDays(10), .PrePaidAmount = 40, .PrePaidAmountCollected = collected, .ActionIsDone = done, .PostPaidAmount = 60}
        Dim invoices = JsonConvert.SerializeObject({
            New With {.InvoiceID = 1, .AccountID = 1, .InvoiceType = 1, .Name = "Karim Haddad", .Phone = "5550101", .Email = "karim@example.com", .Description = "Website design",
                      .InvoiceDate = DateTime.Now.AddDays(-1), .Amount = 100, .CollectAmount = 100,
                      .SinglePaymentRule = New With {.DueDate = Date.Today.AddDays(10), .ExpiryDate = Date.Today.AddDays(30)}},
            New With {.InvoiceID = 2, .AccountID = 1, .InvoiceType = 2, .Name = "Lina Carter", .Phone = "5550102", .Email = "lina@example.com", .Description = "Kitchen ""L"" shape",
                      .InvoiceDate = DateTime.Now.AddDays(-2), .Amount = 100, .CollectAmount = 100, .PrePostPaymentRule = rule(True, False)},
            New With {.InvoiceID = 3, .AccountID = 1, .InvoiceType = 2, .Name = "Sara Haddad", .Phone = "5550103", .Email = "sara@example.com", .Description = "Garden",
                      .InvoiceDate = DateTime.Now.AddDays(-3), .Amount = 100, .CollectAmount = 100, .PrePostPaymentRule = rule(False, False)},
            New With {.InvoiceID = 4, .AccountID = 1, .InvoiceType = 3, .Name = "Omar Nasser", .Phone = "5550104", .Email = "omar@example.com", .Description = "Training",
                      .InvoiceDate = DateTime.Now.AddDays(-45), .Amount = 100, .CollectAmount = 100,
                      .SchedulePaymentRules = {New With {.RuleID = 1, .PaymentDate = Date.Today.AddDays(5), .Amount = 100}}},
            New With {.InvoiceID = 5, .AccountID = 1, .InvoiceType = 2, .Name = "Nour Saleh", .Phone = "5550105", .Email = "nour@example.com", .Description = "Roof",
                      .InvoiceDate = DateTime.Now.AddDays(-4), .Amount = 100, .CollectAmount = 100, .PrePostPaymentRule = rule(True, True)}})
        server = New StubServer(Seed(invoices))
        SignIn()
        Ui.Run(Sub() Forms.FrmMain.BtnInvoiceReport.PerformClick())
        ' Waiting for four records means the first load has ended; invoice 4 falls outside the
        ' default range.
        Ui.WaitFor(Function() Forms.FrmInvoices.LblTotalRecords.Text = "Total: 4 records")
    End Sub

    Private Shared Function Grid() As DataGridView
        Return Ui.Run(Function() Forms.FrmInvoices.DataGridInvoices)
    End Function

    ''' <summary>
    ''' Each row as "ID:Status:Action", the Action cell as CellFormatting shows it.
    ''' </summary>
    Private Shared Function Rows() As String()
        ' Status is read as its value, and Action as CellFormatting displays it.
        Return Ui.Run(Function() Grid().Rows.Cast(Of DataGridViewRow)().Select(
            Function(r) $"{r.Cells("InvoiceID").Value}:{r.Cells("Status").Value}:{r.Cells("Action").FormattedValue}").ToArray())
    End Function

    Private Shared Sub WaitForRows(ParamArray expected As String())
        Try
            ' Done once loading has ended and the rows match.
            Ui.WaitFor(Function() Not Forms.FrmInvoices.LblTotalRecords.Text.StartsWith("Loading") AndAlso Rows().SequenceEqual(expected))
        Catch ex As TimeoutException
            ' On timeout, the assertion reports the rows actually shown instead of a bare timeout.
            Assert.Equal(expected, Rows())
        End Try
    End Sub

    Private Shared Sub ClickAction(rowIndex As Integer)
        Dim view = Grid()
        ' Raises the grid's cell click on the Action column of the given row, as a click on that
        ' cell would.
        Ui.Raise(view, "OnCellClick", New DataGridViewCellEventArgs(view.Columns("Action").Index, rowIndex))
    End Sub

    <Fact>
    Public Sub TheListShowsTheAccountsInvoicesInTheRangeWithTheirCount()
        ' Rows are newest first. Only invoice 2, whose pre-payment is collected and not yet
        ' approved, offers "Approve"; the approved invoice 5 reads "Post-Payment Due".
        Assert.Equal({"1:Pending:Not Required", "2:Pre-Payment Collected:Approve", "3:Pending:Not Required", "5:Post-Payment Due:Not Required"}, Rows())
        ' Amount is formatted "QAR 100.00", and InvoiceType shows its name rather than its number.
        Assert.Equal({"Karim Haddad", "QAR 100.00", "Single"}, Ui.Run(Function() {"Name", "Amount", "InvoiceType"}.Select(Function(c) CStr(Grid().Rows(0).Cells(c).FormattedValue)).ToArray()))
    End Sub

    <Fact>
    Public Sub TypeDateAndSearchFiltersNarrowTheList()
        Ui.Run(Sub() Forms.FrmInvoices.RadioPrePost.Checked = True)
        WaitForRows("2:Pre-Payment Collected:Approve", "3:Pending:Not Required", "5:Post-Payment Due:Not Required")
        Ui.Run(Sub() Forms.FrmInvoices.RadioSchedule.Checked = True)
        ' The only Schedule invoice is 45 days old, outside the default range, so the list is
        ' empty.
        WaitForRows()
        Assert.Equal("Total: 0 records", Ui.Run(Function() Forms.FrmInvoices.LblTotalRecords.Text))
        Ui.Run(Sub()
                   ' Moving DateFrom back 50 days brings invoice 4 into range.
                   Forms.FrmInvoices.DateFrom.SelectedDate = DateTime.Now.AddDays(-50)
                   Forms.FrmInvoices.BtnSearch.PerformClick()
               End Sub)
        WaitForRows("4:Pending:Not Required")
        Ui.Run(Sub() Forms.FrmInvoices.RadioAll.Checked = True)
        ' All types within the widened range, with the 45-day-old invoice last.
        WaitForRows("1:Pending:Not Required", "2:Pre-Payment Collected:Approve", "3:Pending:Not Required", "5:Post-Payment Due:Not Required", "4:Pending:Not Required")
        Ui.Run(Sub()
                   Forms.FrmInvoices.DateTo.SelectedDate = DateTime.Now.AddDays(-2)
                   ' The search matches "Karim Haddad" and "Sara Haddad" regardless of case.
                   ' DateTo two days back drops Karim's one-day-old invoice, leaving invoice 3.
                   Forms.FrmInvoices.TxtSearch.Text = "HADDAD"
                   Forms.FrmInvoices.BtnSearch.PerformClick()
               End Sub)
        WaitForRows("3:Pending:Not Required")
        Ui.Run(Sub() Forms.FrmInvoices.BtnClearDates.PerformClick())
        ' Clearing the dates returns to the default range, which again leaves out invoice 4.
        WaitForRows("1:Pending:Not Required", "2:Pre-Payment Collected:Approve", "3:Pending:Not Required", "5:Post-Payment Due:Not Required")
    End Sub

    <Fact>
    Public Sub TheActionCellApprovesThePostPayment()
        ' Row 1 is invoice 2. The click asks for confirmation, answered Yes, and then reports
        ' success.
        Ui.Post(Sub() ClickAction(1))
        Assert.StartsWith("Approve post-payment for Invoice #2?", Ui.AnswerMessageBox(DialogResult.Yes))
        Assert.StartsWith("Post-payment approved successfully!", Ui.AnswerMessageBox())
        ' Once approved, invoice 2 moves to "Post-Payment Due" and no longer offers Approve.
        WaitForRows("1:Pending:Not Required", "2:Post-Payment Due:Not Required", "3:Pending:Not Required", "5:Post-Payment Due:Not Required")
    End Sub

    <Fact>
    Public Sub TheContextMenuApprovesAndRefusalsSayWhy()
        ' Row 2 is invoice 3, whose pre-payment is not collected, so only the refusal box appears.
        Ui.Run(Sub() Grid().Rows(2).Selected = True)
        Ui.Post(Sub() Forms.FrmInvoices.ApprovePostPaymentToolStripMenuItem.PerformClick())
        Assert.StartsWith("This invoice cannot be approved.", Ui.AnswerMessageBox())

        ' Approved meanwhile in another session: the server refuses and the list shows its state.
        Using client As New Net.Http.HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", $"Bearer {StubServer.Key}")
            ' Approves invoice 2 on the server directly with the stub's key, while the grid still
            ' shows Approve.
            client.PostAsync(server.BaseURL & "UpdateAction.ashx", New Net.Http.StringContent("{""invoiceId"":2}")).Wait()
        End Using
        Ui.Run(Sub() Grid().Rows(1).Selected = True)
        Ui.Post(Sub() Forms.FrmInvoices.ApprovePostPaymentToolStripMenuItem.PerformClick())
        ' The confirmation is answered Yes; the server then refuses, and its reason is shown.
        Ui.AnswerMessageBox(DialogResult.Yes)
        Assert.Equal("Error: The post-payment is already approved", Ui.AnswerMessageBox())
        ' The list is reloaded after the refusal and shows the server's state.
        WaitForRows("1:Pending:Not Required", "2:Post-Payment Due:Not Required", "3:Pending:Not Required", "5:Post-Payment Due:Not Required")
    End Sub

    <Fact>
    Public Sub TheActionCellOfAnInvoiceThatNeedsNoApprovalDoesNothing()
        ' Rows 0, 2 and 3 are invoices 1, 3 and 5, none of which needs approval.
        For Each row In {0, 2, 3}
            Ui.Run(Sub() ClickAction(row))
        Next
        Assert.False(Ui.MessageBoxOpen())
    End Sub

    <Fact>
    Public Sub ExportWritesTheGridToCsv()
        Dim csv = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".csv")
        ' Posted because the link opens a modal save dialog.
        Ui.Post(Sub() Ui.Raise(Forms.FrmInvoices.LinkExportCSV, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Forms.FrmInvoices.LinkExportCSV.Links(0))))
        Dim dialog As Form = Nothing
        Ui.WaitFor(Function()
                       ' The save dialog is found as an open, visible form whose type is named
                       ' DialogForm.
                       dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "DialogForm")
                       Return dialog IsNot Nothing
                   End Function)
        Ui.Run(Sub()
                   Dim all = Descendants(dialog).ToList()
                   ' The file-name box is the combo prefilled with a name starting "Invoices_";
                   ' the temporary path replaces it.
                   all.OfType(Of ComboBox)().First(Function(c) c.Text.StartsWith("Invoices_")).Text = csv
                   ' The "&" of a mnemonic is stripped before comparing the button text.
                   all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
               End Sub)
        Assert.Equal($"Exported successfully to: {csv}", Ui.AnswerMessageBox())
        Dim lines = File.ReadAllLines(csv)
        Assert.Equal("""ID"",""Customer Name"",""Phone"",""Email"",""Amount"",""Invoice Date"",""Type"",""Status"",""Description""", lines(0))
        ' A header line plus the four listed rows.
        Assert.Equal(5, lines.Length)
        ' Every field is quoted, and Amount is written as its raw value "100.0", not as the "QAR"
        ' display.
        Assert.StartsWith("""2"",""Lina Carter"",""5550102"",""lina@example.com"",""100.0"",", lines(2))
        ' A quote in a field is doubled, so the columns stay in place.
        Assert.EndsWith(",""Pre/Post"",""Pre-Payment Collected"",""Kitchen """"L"""" shape""", lines(2))
    End Sub

    ''' <summary>
    ''' Depth-first, each control before its children, so controls nested inside the dialog's panels
    ''' are reached.
    ''' </summary>
    Private Shared Iterator Function Descendants(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d In Descendants(c)
                Yield d
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        server.Dispose()
    End Sub
End Class
