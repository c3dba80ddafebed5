Imports SyvoNia

''' <summary>
''' Tests payment requests end to end: creating one from a picked contact and finding it in the list
''' and on the dashboard, and paying one and seeing its status and the collected total change. Also
''' covers refused sends, and the list's error when the server can't be reached.
''' </summary>
Public Class PaymentRequestTests
    Implements IDisposable

    ''' <summary>
    ''' Each test builds its server with its own seed.
    ''' </summary>
    Private server As StubServer

    ''' <summary>
    ''' A seeded request of the seed account, for Omar Haddad, expiring in a week.
    ''' </summary>
    Private Shared Function Request(id As Integer, amount As String, collected As Boolean) As String
        ' RequestDate is id hours back, so a higher id is older. ":s" gives a sortable ISO date,
        ' and the Boolean is lowercased as JSON needs; amount goes in as given, e.g. "120.5".
        Return $"{{""ID"":{id},""AccountID"":1,""Name"":""Omar Haddad"",""Phone"":""5550199"",""Description"":""Consulting"",""Amount"":{amount}," &
               $"""RequestDate"":""{DateTime.Now.AddHours(-id):s}"",""ExpiryDate"":""{Date.Today.AddDays(7):s}"",""IsCollected"":{collected.ToString().ToLower()}}}"
    End Function

    ''' <summary>
    ''' The Status cell of request id in the list, or Nothing while it is not there.
    ''' </summary>
    Private Shared Function StatusOf(id As Integer) As Object
        ' The null-conditional yields Nothing for a missing row. Callers compare with
        ' "Pending".Equals(...), so that case is simply false.
        Return Forms.FrmPaymentRequests.DataGridRequests.Rows.Cast(Of DataGridViewRow)().
            FirstOrDefault(Function(r) CInt(r.Cells("ID").Value) = id)?.Cells("Status").Value
    End Function

    <Fact>
    Public Sub ARequestToAPickedContactShowsInTheListAndOnTheDashboard()
        AddressBook.Use("[{""Name"":""Sara Ali"",""Mobile"":""5550101"",""Email"":""sara@example.com""}]")
        server = New StubServer(Seed())
        SignIn()
        Ui.Run(Sub()
                   Forms.FrmMain.BtnPaymentRequest.PerformClick()
                   ' "sara" matches the one contact, which the picker selects; Select copies its
                   ' name, mobile and email into the form.
                   Forms.FrmPaymentRequest.TxtName.Text = "sara"
               End Sub)
        Ui.Post(Sub() Forms.FrmPaymentRequest.BtnPickContact.PerformClick())
        Dim picker = Ui.WaitForForm(Of FrmContactPicker)()
        Ui.WaitFor(Function() picker.ListContacts.SelectedItems.Count = 1)
        Ui.Run(Sub() picker.BtnSelect.PerformClick())
        Ui.WaitFor(Function() Forms.FrmPaymentRequest.TxtName.Text = "Sara Ali" AndAlso Forms.FrmPaymentRequest.TxtPhone.Text = "5550101" AndAlso
                       Forms.FrmPaymentRequest.TxtEmail.Text = "sara@example.com")
        Ui.Run(Sub()
                   Forms.FrmPaymentRequest.TxtAmount.Text = "250"
                   Forms.FrmPaymentRequest.TxtDescription.Text = "Logo design"
               End Sub)
        Ui.Post(Sub() Forms.FrmPaymentRequest.BtnSend.PerformClick())
        ' The empty seed makes this request #1.
        Assert.Contains("#1", Ui.AnswerMessageBox())
        ' The form clears after a successful send.
        Ui.WaitFor(Function() Forms.FrmPaymentRequest.TxtName.Text = "" AndAlso Forms.FrmPaymentRequest.TxtAmount.Text = "")

        Ui.Run(Sub() Forms.FrmMain.BtnPaymentRequestReport.PerformClick())
        Ui.WaitFor(Function() Forms.FrmPaymentRequests.LblTotalRecords.Text = "Total: 1 records" AndAlso "Pending".Equals(StatusOf(1)))
        Assert.Equal("Sara Ali", Ui.Run(Function() Forms.FrmPaymentRequests.DataGridRequests.Rows(0).Cells("Name").Value))

        Ui.Run(Sub() Forms.FrmMain.BtnDashBoard.PerformClick())
        ' The dashboard's total counts the new request.
        Ui.WaitFor(Function() Forms.FrmHome.LblTotalInvoicesValue.Text = "1" AndAlso
                       Forms.FrmHome.FlowRecentActivity.Controls.OfType(Of UChomeItem)().Any(Function(i) i.LblTitle.Text = "Request to Sara Ali"))
    End Sub

    <Fact>
    Public Sub PayingItFromItsDashboardRowShowsItPaidAndGrowsTotalCollected()
        ' Request 1 is already collected at 100, and request 2 is pending at 120.5.
        server = New StubServer(Seed(requestsJson:=$"[{Request(1, "100", True)},{Request(2, "120.5", False)}]"))
        SignIn()
        Ui.Run(Sub() Forms.FrmMain.BtnPaymentRequestReport.PerformClick())
        Ui.WaitFor(Function() "Pending".Equals(StatusOf(2)))
        Ui.Run(Sub() Forms.FrmMain.BtnDashBoard.PerformClick())
        Dim row As TransactionItem = Nothing
        Ui.WaitFor(Function()
                       row = Forms.FrmHome.FlowRecentActivity.Controls.OfType(Of UChomeItem)().Select(Function(i) TryCast(i.Tag, TransactionItem)).
                           FirstOrDefault(Function(t) t IsNot Nothing AndAlso t.ReferenceID = 2)
                       ' The collected total must show 100 before paying, so the later change is
                       ' measured from it.
                       Return row IsNot Nothing AndAlso Val(Forms.FrmHome.LblCollectedAmountValue.Text) = 100
                   End Function)
        ' Pays the request found through the dashboard row's TransactionItem tag.
        server.Pay($"{SyvoNia.config.BaseURL}PaymentRequest.aspx?id={row.ReferenceID}")

        Ui.Run(Sub() Forms.FrmMain.BtnPaymentRequestReport.PerformClick())
        Ui.WaitFor(Function() "Paid".Equals(StatusOf(2)))
        Ui.Run(Sub() Forms.FrmMain.BtnDashBoard.PerformClick())
        ' 100 plus request 2's 120.5 gives 220.5.
        Ui.WaitFor(Function() Val(Forms.FrmHome.LblCollectedAmountValue.Text) = 220.5)
    End Sub

    <Fact>
    Public Sub SendingWithoutAnAmountAboveZeroOrAPhoneOrEmailIsRefusedAndNothingIsPosted()
        server = New StubServer(Seed())
        SignIn()
        Ui.Run(Sub() Forms.FrmHome.BtnPaymentRequest.PerformClick())
        ' An empty or zero amount is refused for the amount, and an empty phone with no email
        ' typed is refused for the contact.
        For Each c In {({"5550101", ""}, "amount above 0"), ({"5550101", "0"}, "amount above 0"), ({"", "50"}, "phone or email")}
            Ui.Run(Sub()
                       Forms.FrmPaymentRequest.TxtName.Text = "Sara Ali"
                       Forms.FrmPaymentRequest.TxtPhone.Text = c.Item1(0)
                       Forms.FrmPaymentRequest.TxtAmount.Text = c.Item1(1)
                   End Sub)
            Ui.Post(Sub() Forms.FrmPaymentRequest.BtnSend.PerformClick())
            Assert.Contains(c.Item2, Ui.AnswerMessageBox())
        Next
        Ui.Run(Sub() Forms.FrmMain.BtnPaymentRequestReport.PerformClick())
        ' Zero records shows that none of the refused sends was posted.
        Ui.WaitFor(Function() Forms.FrmPaymentRequests.LblTotalRecords.Text = "Total: 0 records")
    End Sub

    <Fact>
    Public Sub TheListWhileTheServerIsDownShowsTheErrorAndAnEmptyGrid()
        server = New StubServer(Seed(requestsJson:=$"[{Request(1, "80", False)}]"))
        SignIn()
        Ui.Run(Sub() Forms.FrmMain.BtnPaymentRequestReport.PerformClick())
        Ui.WaitFor(Function() "Pending".Equals(StatusOf(1)))
        ' Binding port 0 gets a free port; stopping the listener leaves nothing on it, so
        ' connections there fail.
        Dim closed As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        closed.Start()
        SyvoNia.config.BaseURL = $"http://127.0.0.1:{CType(closed.LocalEndpoint, Net.IPEndPoint).Port}/"
        closed.Stop()

        Ui.Run(Sub() Forms.FrmMain.BtnDashBoard.PerformClick())
        ' The dashboard is shown and its load waited for before the list is opened again.
        Ui.WaitFor(AddressOf Loaded)
        ' Posted because the failing load shows a message box.
        Ui.Post(Sub() Forms.FrmMain.BtnPaymentRequestReport.PerformClick())
        Assert.StartsWith("Error loading payment requests:", Ui.AnswerMessageBox())
        ' The row loaded earlier is gone after the failure.
        Assert.Equal(0, Ui.Run(Function() Forms.FrmPaymentRequests.DataGridRequests.Rows.Count))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        server?.Dispose()
    End Sub
End Class
