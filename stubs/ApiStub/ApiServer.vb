' Stand-in for the program's web API (shared/api.md), not the real server. Every answer is
' computed from the seeded data and from what the program sends.
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class StubAccount
    Public Property UserSequence As Integer
    Public Property Name As String
    Public Property Username As String
    Public Property Password As String
End Class

Public Class StubData
    Public Property Accounts As New List(Of StubAccount)
    Public Property Invoices As New List(Of InvoiceDetailsModel)
    Public Property PaymentRequests As New List(Of PaymentRequestModel)
End Class

Public Class ApiServer
    Private ReadOnly apiKey As String
    Private ReadOnly data As StubData
    Private ReadOnly listener As New HttpListener()

    Public Sub New(key As String, seedJson As String)
        apiKey = key
        data = JsonConvert.DeserializeObject(Of StubData)(seedJson)
    End Sub

    Public Sub Start(port As Integer)
        listener.Prefixes.Add($"http://127.0.0.1:{port}/")
        listener.Start()
        Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Serve()
        Do
            Dim ctx = listener.GetContext()
            Try
                Handle(ctx)
            Catch ex As Exception
                Try
                    Reply(ctx, 500, Fail(ex.Message))
                Catch closed As ObjectDisposedException
                    ' The listener answered and closed the request itself (411 Length Required).
                End Try
            End Try
        Loop
    End Sub

    Private Sub Handle(ctx As HttpListenerContext)
        Dim req = ctx.Request
        Dim name = req.Url.Segments.Last().ToLowerInvariant()
        Dim body As String = New IO.StreamReader(req.InputStream).ReadToEnd()
        Dim q = req.QueryString

        If name = "invoice.aspx" OrElse name = "paymentrequest.aspx" Then
            ReplyHtml(ctx, CustomerPage(name = "invoice.aspx", ToInt(q("id")), req.HttpMethod = "POST"))
            Return
        End If
        If req.Headers("Authorization") <> $"Bearer {apiKey}" Then
            Reply(ctx, 401, Fail("Unauthorized"))
            Return
        End If

        Select Case name
            Case "login.ashx" : Reply(ctx, 200, Login(JObject.Parse(body)))
            Case "getstatistics.ashx" : Reply(ctx, 200, Ok(Statistics(ToInt(q("accountid")))))
            Case "getrecenttransactions.ashx" : Reply(ctx, 200, Ok(RecentTransactions(ToInt(q("accountid")))))
            Case "getinvoices.ashx" : Reply(ctx, 200, GetInvoices(q))
            Case "updateaction.ashx" : Reply(ctx, 200, UpdateAction(CInt(JObject.Parse(body)("invoiceId"))))
            Case "getinvoicedetails.ashx" : Reply(ctx, 200, GetInvoiceDetails(ToInt(q("invoiceid"))))
            Case "createinvoice.ashx" : Reply(ctx, 200, CreateInvoice(JsonConvert.DeserializeObject(Of InvoiceDetailsModel)(body)))
            Case "createpaymentrequest.ashx" : Reply(ctx, 200, CreatePaymentRequest(JsonConvert.DeserializeObject(Of PaymentRequestModel)(body)))
            Case "getpaymentrequests.ashx" : Reply(ctx, 200, Ok(PaymentRequests(ToInt(q("accountid")))))
            Case Else : Reply(ctx, 404, Fail("Not found"))
        End Select
    End Sub

    ' ---- calls ----

    Private Function Login(body As JObject) As Object
        Dim account = data.Accounts.FirstOrDefault(Function(a) String.Equals(a.Username, CStr(body("username")), StringComparison.OrdinalIgnoreCase) AndAlso a.Password = CStr(body("password")))
        If account Is Nothing Then Return Fail("Invalid username or password")
        Return Ok(New UserModel With {.UserSequence = account.UserSequence, .Name = account.Name})
    End Function

    Private Function Statistics(accountId As Integer) As StatisticsModel
        Dim invoices = data.Invoices.Where(Function(i) i.AccountID = accountId).ToList()
        Dim requests = PaymentRequests(accountId)
        Return New StatisticsModel With {
            .TotalSent = invoices.Count + requests.Count,
            .TotalPending = invoices.Where(Function(i) Not IsCollected(i)).Count() + requests.Where(Function(r) Not r.IsCollected).Count(),
            .TotalCollected = invoices.Sum(Function(i) CollectedAmount(i)) + requests.Where(Function(r) r.IsCollected).Sum(Function(r) r.Amount),
            .TotalNeedAction = invoices.Where(Function(i) NeedsApproval(i)).Count()}
    End Function

    Private Function RecentTransactions(accountId As Integer) As List(Of TransactionItem)
        Dim items = data.Invoices.Where(Function(i) i.AccountID = accountId).Select(Function(i) New TransactionItem With {
            .TransactionType = "Invoice", .ReferenceID = i.InvoiceID, .CustomerName = i.Name, .Description = i.Description,
            .Amount = i.CollectAmount, .TransactionDate = i.InvoiceDate, .TimeDisplay = ""}).ToList()
        items.AddRange(PaymentRequests(accountId).Select(Function(r) New TransactionItem With {
            .TransactionType = "PaymentRequest", .ReferenceID = r.ID, .CustomerName = r.Name, .Description = r.Description,
            .Amount = r.Amount, .TransactionDate = r.RequestDate, .TimeDisplay = ""}))
        Return items.OrderByDescending(Function(t) t.TransactionDate).Take(10).ToList()
    End Function

    Private Function GetInvoices(q As Specialized.NameValueCollection) As Object
        Dim accountId = ToInt(q("accountid"))
        Dim found = data.Invoices.Where(Function(i) i.AccountID = accountId)
        If q("type") IsNot Nothing AndAlso q("type") <> "all" Then
            found = found.Where(Function(i) i.InvoiceType = ToInt(q("type")))
        End If
        If Not String.IsNullOrEmpty(q("fromdate")) Then
            found = found.Where(Function(i) i.InvoiceDate.Date >= Date.Parse(q("fromdate")))
        End If
        If Not String.IsNullOrEmpty(q("todate")) Then
            found = found.Where(Function(i) i.InvoiceDate.Date <= Date.Parse(q("todate")))
        End If
        Dim search = q("search")
        If Not String.IsNullOrEmpty(search) Then
            found = found.Where(Function(i) {i.Name, i.Phone, i.Email, i.Description}.Any(
                Function(f) f IsNot Nothing AndAlso f.IndexOf(search, StringComparison.OrdinalIgnoreCase) >= 0))
        End If
        Dim list = found.OrderByDescending(Function(i) i.InvoiceDate).Select(AddressOf ToListModel).ToList()
        Return New With {.success = True, .message = "", .totalRecords = list.Count, .data = list}
    End Function

    Private Function UpdateAction(invoiceId As Integer) As Object
        Dim inv = data.Invoices.FirstOrDefault(Function(i) i.InvoiceID = invoiceId)
        If inv Is Nothing Then Return Fail("Invoice not found")
        If inv.InvoiceType <> 2 Then Return Fail("Only a Pre/Post invoice has a post-payment to approve")
        If Not inv.PrePostPaymentRule.PrePaidAmountCollected Then Return Fail("The pre-payment has not been collected yet")
        If inv.PrePostPaymentRule.ActionIsDone Then Return Fail("The post-payment is already approved")
        inv.PrePostPaymentRule.ActionIsDone = True
        Return Ok(invoiceId)
    End Function

    Private Function GetInvoiceDetails(invoiceId As Integer) As Object
        Dim inv = data.Invoices.FirstOrDefault(Function(i) i.InvoiceID = invoiceId)
        If inv Is Nothing Then Return Fail("Invoice not found")
        SetStatuses(inv)
        Return Ok(inv)
    End Function

    Private Function CreateInvoice(inv As InvoiceDetailsModel) As Object
        If String.IsNullOrWhiteSpace(inv.Name) Then Return Fail("The customer name is required")
        If inv.Amount <= 0 Then Return Fail("The amount must be above 0")
        Select Case inv.InvoiceType
            Case 1
                If inv.SinglePaymentRule Is Nothing Then Return Fail("A Single invoice needs its due and expiry dates")
                inv.SinglePaymentRule.Amount = inv.CollectAmount
            Case 2
                Dim rule = inv.PrePostPaymentRule
                If rule Is Nothing OrElse Math.Abs(rule.PrePaidAmount + rule.PostPaidAmount - inv.CollectAmount) >= 0.01D Then
                    Return Fail("The pre- and post-payment must add up to the amount to collect")
                End If
            Case 3
                If inv.SchedulePaymentRules Is Nothing OrElse inv.SchedulePaymentRules.Count = 0 OrElse
                   Math.Abs(inv.SchedulePaymentRules.Sum(Function(r) r.Amount) - inv.CollectAmount) >= 0.01D Then
                    Return Fail("The schedule must add up to the amount to collect")
                End If
            Case Else
                Return Fail("Unknown invoice type")
        End Select
        inv.InvoiceID = If(data.Invoices.Count = 0, 1, data.Invoices.Max(Function(i) i.InvoiceID) + 1)
        inv.InvoiceDate = DateTime.Now
        data.Invoices.Add(inv)
        Return Ok(inv.InvoiceID)
    End Function

    Private Function CreatePaymentRequest(request As PaymentRequestModel) As Object
        If String.IsNullOrWhiteSpace(request.Name) Then Return Fail("The customer name is required")
        If request.Amount <= 0 Then Return Fail("The amount must be above 0")
        request.ID = If(data.PaymentRequests.Count = 0, 1, data.PaymentRequests.Max(Function(r) r.ID) + 1)
        request.RequestDate = DateTime.Now
        request.IsCollected = False
        data.PaymentRequests.Add(request)
        Return Ok(request.ID)
    End Function

    Private Function PaymentRequests(accountId As Integer) As List(Of PaymentRequestModel)
        Dim list = data.PaymentRequests.Where(Function(r) r.AccountID = accountId).OrderByDescending(Function(r) r.RequestDate).ToList()
        For Each r In list
            r.Status = If(r.IsCollected, "Paid", If(Date.Today > r.ExpiryDate.Date, "Expired", "Pending"))
        Next
        Return list
    End Function

    ' ---- the customer pages ----

    Private Function CustomerPage(isInvoice As Boolean, id As Integer, pay As Boolean) As String
        Dim who As String, what As String, due As Decimal, collect As Action = Nothing
        If isInvoice Then
            Dim inv = data.Invoices.FirstOrDefault(Function(i) i.InvoiceID = id)
            If inv Is Nothing Then Return Page("Invoice not found", "")
            who = inv.Name : what = inv.Description
            due = DueNow(inv, collect)
        Else
            Dim r = data.PaymentRequests.FirstOrDefault(Function(x) x.ID = id)
            If r Is Nothing Then Return Page("Payment request not found", "")
            who = r.Name : what = r.Description
            If Not r.IsCollected AndAlso Date.Today <= r.ExpiryDate.Date Then
                due = r.Amount
                collect = Sub() r.IsCollected = True
            End If
        End If
        Dim title = WebUtility.HtmlEncode($"{who}: {what}")
        If collect Is Nothing Then Return Page(title, "<p>Nothing is due now.</p>")
        If pay Then
            collect()
            Return Page(title, $"<p>Paid: QAR {due:#,##0.00}. Thank you.</p>")
        End If
        Return Page(title, $"<p>Due now: QAR {due:#,##0.00}</p><form method=""post""><button type=""submit"">Pay</button></form>")
    End Function

    ''' <summary>
    ''' The amount the customer can pay now, with the Action that collects it; collect stays
    ''' Nothing when nothing is due.
    ''' </summary>
    Private Function DueNow(inv As InvoiceDetailsModel, ByRef collect As Action) As Decimal
        Select Case inv.InvoiceType
            Case 1
                Dim rule = inv.SinglePaymentRule
                If rule.Collected OrElse Date.Today > rule.ExpiryDate.Date Then Return 0
                collect = Sub()
                              rule.Collected = True
                              rule.CollectionDate = DateTime.Now
                          End Sub
                Return inv.CollectAmount
            Case 2
                Dim rule = inv.PrePostPaymentRule
                If Not rule.PrePaidAmountCollected Then
                    collect = Sub()
                                  rule.PrePaidAmountCollected = True
                                  rule.PrePaidAmountCollectionDate = DateTime.Now
                              End Sub
                    Return rule.PrePaidAmount
                ElseIf rule.ActionIsDone AndAlso Not rule.PostPaidAmountCollected Then
                    collect = Sub()
                                  rule.PostPaidAmountCollected = True
                                  rule.PostPaidAmountCollectionDate = DateTime.Now
                              End Sub
                    Return rule.PostPaidAmount
                End If
            Case 3
                Dim nextItem = inv.SchedulePaymentRules.Where(Function(r) Not r.IsCollected).OrderBy(Function(r) r.PaymentDate).FirstOrDefault()
                If nextItem IsNot Nothing Then
                    collect = Sub()
                                  nextItem.IsCollected = True
                                  nextItem.CollectionDate = DateTime.Now
                              End Sub
                    Return nextItem.Amount
                End If
        End Select
        Return 0
    End Function

    ' ---- rules ----

    Private Shared Function TypeText(type As Integer) As String
        Return If(type = 1, "Single", If(type = 2, "Pre/Post", "Schedule"))
    End Function

    Private Shared Function IsCollected(inv As InvoiceDetailsModel) As Boolean
        Select Case inv.InvoiceType
            Case 1 : Return inv.SinglePaymentRule.Collected
            Case 2 : Return inv.PrePostPaymentRule.PrePaidAmountCollected AndAlso inv.PrePostPaymentRule.PostPaidAmountCollected
            Case Else : Return inv.SchedulePaymentRules.All(Function(r) r.IsCollected)
        End Select
    End Function

    Private Shared Function CollectedAmount(inv As InvoiceDetailsModel) As Decimal
        Select Case inv.InvoiceType
            Case 1 : Return If(inv.SinglePaymentRule.Collected, inv.CollectAmount, 0D)
            Case 2
                Dim rule = inv.PrePostPaymentRule
                Return If(rule.PrePaidAmountCollected, rule.PrePaidAmount, 0D) + If(rule.PostPaidAmountCollected, rule.PostPaidAmount, 0D)
            Case Else : Return inv.SchedulePaymentRules.Where(Function(r) r.IsCollected).Sum(Function(r) r.Amount)
        End Select
    End Function

    Private Shared Function NeedsApproval(inv As InvoiceDetailsModel) As Boolean
        Return inv.InvoiceType = 2 AndAlso inv.PrePostPaymentRule.PrePaidAmountCollected AndAlso Not inv.PrePostPaymentRule.ActionIsDone
    End Function

    ''' <summary>
    ''' Sets the invoice's rule statuses, as shared/api.md lists them, and returns the invoice's own.
    ''' </summary>
    Private Shared Function SetStatuses(inv As InvoiceDetailsModel) As String
        inv.InvoiceTypeText = TypeText(inv.InvoiceType)
        Dim today = Date.Today
        Select Case inv.InvoiceType
            Case 1
                Dim rule = inv.SinglePaymentRule
                rule.Status = If(rule.Collected, "Paid", If(today > rule.ExpiryDate.Date, "Expired", If(today > rule.DueDate.Date, "Overdue", "Pending")))
                Return rule.Status
            Case 2
                Dim rule = inv.PrePostPaymentRule
                If Not rule.PrePaidAmountCollected Then
                    rule.Status = If(today > rule.DueDate.Date, "Overdue", "Pending")
                ElseIf Not rule.ActionIsDone Then
                    rule.Status = "Pre-Payment Collected"
                Else
                    rule.Status = If(rule.PostPaidAmountCollected, "Completed", "Post-Payment Due")
                End If
                Return rule.Status
            Case Else
                For Each r In inv.SchedulePaymentRules
                    r.Status = If(r.IsCollected, "Paid", If(today > r.PaymentDate.Date, "Overdue", "Pending"))
                Next
                Dim rules = inv.SchedulePaymentRules
                If rules.Any(Function(r) r.Status = "Overdue") Then Return "Overdue"
                If rules.All(Function(r) r.IsCollected) Then Return "Completed"
                Return If(rules.Any(Function(r) r.IsCollected), "Partially Paid", "Pending")
        End Select
    End Function

    Private Shared Function ToListModel(inv As InvoiceDetailsModel) As InvoiceDetailModel
        Dim m As New InvoiceDetailModel With {
            .InvoiceID = inv.InvoiceID, .AccountID = inv.AccountID, .InvoiceType = inv.InvoiceType, .Name = inv.Name,
            .Phone = inv.Phone, .Email = inv.Email, .Description = inv.Description, .InvoiceDate = inv.InvoiceDate,
            .Amount = inv.Amount, .Tax = inv.Tax, .Discount = inv.Discount, .CollectAmount = inv.CollectAmount,
            .PaymentDetails = inv.PaymentDetails, .Status = SetStatuses(inv), .InvoiceTypeText = inv.InvoiceTypeText,
            .IsCollected = IsCollected(inv)}
        Select Case inv.InvoiceType
            Case 1
                m.DueDate = inv.SinglePaymentRule.DueDate
                m.ExpiryDate = inv.SinglePaymentRule.ExpiryDate
            Case 2
                Dim rule = inv.PrePostPaymentRule
                m.DueDate = rule.DueDate
                m.PrePaidAmount = rule.PrePaidAmount
                m.PostPaidAmount = rule.PostPaidAmount
                m.PrePaidCollected = rule.PrePaidAmountCollected
                m.PostPaidCollected = rule.PostPaidAmountCollected
                m.ActionIsDone = rule.ActionIsDone
            Case Else
                m.ScheduleItems = inv.SchedulePaymentRules.Select(Function(r) New SchedulePaymentItemModel With {
                    .RuleID = r.RuleID, .PaymentDate = r.PaymentDate, .Amount = r.Amount, .IsCollected = r.IsCollected,
                    .CollectionDate = r.CollectionDate}).ToList()
        End Select
        Return m
    End Function

    ' ---- plumbing ----

    Private Shared Function ToInt(value As String) As Integer
        Dim n As Integer
        Integer.TryParse(value, n)
        Return n
    End Function

    Private Shared Function Ok(value As Object) As Object
        Return New With {.success = True, .message = "", .data = value}
    End Function

    Private Shared Function Fail(message As String) As Object
        Return New With {.success = False, .message = message}
    End Function

    Private Shared Function Page(title As String, content As String) As String
        Return $"<!DOCTYPE html><html><head><meta charset=""utf-8""><title>{title}</title></head><body><h1>{title}</h1>{content}</body></html>"
    End Function

    Private Shared Sub Reply(ctx As HttpListenerContext, status As Integer, value As Object)
        Send(ctx, status, "application/json", JsonConvert.SerializeObject(value))
    End Sub

    Private Shared Sub ReplyHtml(ctx As HttpListenerContext, html As String)
        Send(ctx, 200, "text/html; charset=utf-8", html)
    End Sub

    Private Shared Sub Send(ctx As HttpListenerContext, status As Integer, contentType As String, text As String)
        Dim bytes = Encoding.UTF8.GetBytes(text)
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = contentType
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.KeepAlive = False
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub
End Class
