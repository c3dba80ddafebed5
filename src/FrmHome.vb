' Drives the home dashboard: on load it sets the welcome text, wires hover and click handlers, and
' fills four statistic labels from a statistics endpoint, reloading them every 35 seconds. A
' second timer, along with the Load event, rebuilds the recent-transactions list from another
' endpoint on a background thread and passes the results back to the UI thread. Both requests
' build their URL from config.BaseURL and CurrentUser.UserSequence and send config.APIKey as a
' bearer token. Clicking a transaction row opens its web page, the quick-action buttons open other
' forms through ShowForm, and disposing the form disposes both timers.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class FrmHome
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub FrmHome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeDashboard()
        SetupEventHandlers()
        ' InitializeDashboard has already written a time-of-day greeting into this label; this
        ' assignment runs after it, so this text is the one shown.
        LblWelcomeTitle.Text = $"Welcome back, {CurrentUser.Name}!"
        ' Statistics are loaded once here on load; after that, loadStatisticsTimer reloads them on
        ' each tick.
        LoadStatisticsFromAPI()
    End Sub
    ''' <summary>
    ''' The timer is enabled in its initializer, so it is counting from construction; its first tick
    ''' comes 35 seconds after that, and the call in FrmHome_Load covers the time before.
    ''' </summary>
    Private WithEvents loadStatisticsTimer As New Timer With {.Interval = 35000, .Enabled = True}
    Private Sub loadStatistics_Tick(sender As Object, e As EventArgs) Handles loadStatisticsTimer.Tick
        LoadStatisticsFromAPI()
    End Sub
    Private Sub InitializeDashboard()
        WindowState = FormWindowState.Maximized

        ' The local clock picks the greeting: hours 0 to 11 give morning, 12 to 16 afternoon, and
        ' 17 to 23 evening. For example, hour 16 passes the first test and gives "Good afternoon",
        ' while hour 17 falls to the ElseIf.
        Dim hour = DateTime.Now.Hour
        Dim greeting As String = "Good morning"
        If hour >= 12 And hour < 17 Then
            greeting = "Good afternoon"
        ElseIf hour >= 17 Then
            greeting = "Good evening"
        End If
        LblWelcomeTitle.Text = $"{greeting},{CurrentUser.Name}!"

        ' The date is formatted with the current culture: full day name, full month name,
        ' two-digit day and four-digit year.
        LblWelcomeMessage.Text = $"Here's what's happening with your invoices and payments today - {DateTime.Now.ToString("dddd, MMMM dd, yyyy")}"

        AddPanelShadows()
    End Sub
    ''' <summary>
    ''' Despite the name, the only change is that the border is removed from each of the six panels.
    ''' </summary>
    Private Sub AddPanelShadows()
        Dim panels = {
            PanelWelcome, PanelTotalInvoices, PanelPendingPayments,
            PanelCollectedAmount, PanelOverdueInvoices, PanelRecentActivity
            }

        For Each panel In panels
            panel.BorderStyle = BorderStyle.None
        Next
    End Sub
    ''' <summary>
    ''' RefreshDashboard, which is public, reaches these two methods only through this one.
    ''' </summary>
    Private Sub LoadMockData()
        LoadStatistics()
        LoadRecentActivity()
    End Sub
    Private Sub LoadStatistics()
    End Sub
    Private Sub AnimateNumbers()

        LblTotalInvoicesValue.Font = New Font("Segoe UI", 12, FontStyle.Bold)
        LblPendingPaymentsValue.Font = New Font("Segoe UI", 12, FontStyle.Bold)
        LblOverdueInvoicesValue.Font = New Font("Segoe UI", 12, FontStyle.Bold)
        LblCollectedAmountValue.Font = New Font("Segoe UI", 12, FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Each entry is split on "|" into time, description and amount. An entry with any other number
    ''' of fields is skipped.
    ''' </summary>
    Private Sub LoadRecentActivity()

        Dim activities = {
            "10:30 AM|Invoice #1001 created for Karim Haddad|QAR 2,500.00",
            "09:45 AM|Payment received for Invoice #998|QAR 1,750.00",
            "09:15 AM|Payment request sent to Lina Carter|QAR 890.00",
            "08:30 AM|Invoice #999 marked as overdue|QAR 3,200.00",
            "Yesterday|Pre-payment collected for Invoice #995|QAR 5,000.00"
        }

        For Each activity In activities
            Dim parts = activity.Split("|"c)
            If parts.Length = 3 Then
                Dim item As New ListViewItem(parts(0))
                item.SubItems.Add(parts(1))
                item.SubItems.Add(parts(2))

                ' The checks run in order, and Contains is case-sensitive here, unlike
                ' AddActivity, which lowercases. For example, "Invoice #999 marked as overdue"
                ' misses the first test and matches "overdue".
                If parts(1).Contains("received") Or parts(1).Contains("collected") Then
                    item.ForeColor = Color.FromArgb(40, 167, 69)
                ElseIf parts(1).Contains("overdue") Then
                    item.ForeColor = Color.FromArgb(220, 53, 69)
                ElseIf parts(1).Contains("sent") Then
                    item.ForeColor = Color.FromArgb(255, 193, 7)
                Else
                    item.ForeColor = Color.FromArgb(15, 116, 220)
                End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' Only the hover effects are attached here; the button clicks are bound by Handles clauses
    ''' further down. Since this adds handlers without removing any, calling it a second time would
    ''' make each event fire twice.
    ''' </summary>
    Private Sub SetupEventHandlers()

        AddHandler BtnCreateInvoice.MouseEnter, AddressOf Button_MouseEnter
        AddHandler BtnCreateInvoice.MouseLeave, AddressOf Button_MouseLeave
        AddHandler BtnPaymentRequest.MouseEnter, AddressOf Button_MouseEnter
        AddHandler BtnPaymentRequest.MouseLeave, AddressOf Button_MouseLeave
        AddHandler BtnViewContacts.MouseEnter, AddressOf Button_MouseEnter
        AddHandler BtnViewContacts.MouseLeave, AddressOf Button_MouseLeave
        AddHandler BtnViewReports.MouseEnter, AddressOf Button_MouseEnter
        AddHandler BtnViewReports.MouseLeave, AddressOf Button_MouseLeave

        ' Only the panel surface raises this Click. A click that lands on a child control inside
        ' the panel raises that control's own event instead.
        AddHandler PanelTotalInvoices.Click, AddressOf StatisticsPanel_Click
        AddHandler PanelPendingPayments.Click, AddressOf StatisticsPanel_Click
        AddHandler PanelCollectedAmount.Click, AddressOf StatisticsPanel_Click
        AddHandler PanelOverdueInvoices.Click, AddressOf StatisticsPanel_Click

        PanelTotalInvoices.Cursor = Cursors.Hand
        PanelPendingPayments.Cursor = Cursors.Hand
        PanelCollectedAmount.Cursor = Cursors.Hand
        PanelOverdueInvoices.Cursor = Cursors.Hand
    End Sub
    ''' <summary>
    ''' The button grows by 2 pixels and moves up-left by 1, so it grows evenly around its centre.
    ''' For example, 120x40 at (10,10) becomes 122x42 at (9,9). Button_MouseLeave undoes exactly
    ''' this, so the sizes stay right only while enter and leave come in pairs.
    ''' </summary>
    Private Sub Button_MouseEnter(sender As Object, e As EventArgs)
        Dim btn = DirectCast(sender, Button)
        btn.Size = New Size(btn.Width + 2, btn.Height + 2)
        btn.Location = New Point(btn.Location.X - 1, btn.Location.Y - 1)
    End Sub
    Private Sub Button_MouseLeave(sender As Object, e As EventArgs)
        Dim btn = DirectCast(sender, Button)
        btn.Size = New Size(btn.Width - 2, btn.Height - 2)
        btn.Location = New Point(btn.Location.X + 1, btn.Location.Y + 1)
    End Sub
    ''' <summary>
    ''' The panel briefly takes the highlight color, and a one-shot 200 ms timer restores the base
    ''' color and then disposes itself. The message box is modal, but its message loop still runs
    ''' timer ticks, so the color is restored while the dialog is open.
    ''' </summary>
    Private Sub StatisticsPanel_Click(sender As Object, e As EventArgs)
        Dim panel = DirectCast(sender, Panel)
        panel.BackColor = Color.FromArgb(15, 116, 220)
        Dim resetTimer As New Timer With {.Interval = 200}
        AddHandler resetTimer.Tick, Sub()
                                        panel.BackColor = Color.FromArgb(24, 30, 54)
                                        resetTimer.Stop()
                                        resetTimer.Dispose()
                                    End Sub
        resetTimer.Start()
        ' The match is on the designer Name strings. A renamed panel still flashes but falls
        ' through every Case without showing a message.
        Select Case panel.Name
            Case "PanelTotalInvoices"
                MessageBox.Show("Navigate to All Invoices view", "Navigation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case "PanelPendingPayments"
                MessageBox.Show("Navigate to Pending Payments view", "Navigation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case "PanelCollectedAmount"
                MessageBox.Show("Navigate to Collection Reports", "Navigation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case "PanelOverdueInvoices"
                MessageBox.Show("Navigate to Overdue Invoices", "Navigation", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
    End Sub
    Private Sub BtnCreateInvoice_Click(sender As Object, e As EventArgs) Handles BtnCreateInvoice.Click
        ShowForm(FrmSingleInvoice)
    End Sub
    Private Sub BtnPaymentRequest_Click(sender As Object, e As EventArgs) Handles BtnPaymentRequest.Click
        ShowForm(FrmPaymentRequest)
    End Sub
    Private Sub BtnViewContacts_Click(sender As Object, e As EventArgs) Handles BtnViewContacts.Click
        ShowForm(FrmContacts)
    End Sub
    Private Sub BtnViewReports_Click(sender As Object, e As EventArgs) Handles BtnViewReports.Click
        ShowForm(FrmInvoices)
    End Sub
    Public Sub RefreshDashboard()
        LoadMockData()
    End Sub
    ''' <summary>
    ''' Collected amount is shown in thousands with one decimal. For example, 12345 becomes 12.345
    ''' and is shown as "QAR 12.3K". Group and decimal separators follow the current culture.
    ''' </summary>
    Public Sub UpdateStatistics(totalInvoices As Integer, pendingPayments As Integer, collectedAmount As Decimal, overdueInvoices As Integer)
        LblTotalInvoicesValue.Text = totalInvoices.ToString("N0")
        LblPendingPaymentsValue.Text = pendingPayments.ToString()
        LblCollectedAmountValue.Text = $"QAR {(collectedAmount / 1000).ToString("N1")}K"
        LblOverdueInvoicesValue.Text = overdueInvoices.ToString()
    End Sub
    Public Sub AddActivity(time As String, description As String, amount As String, activityType As String)

        Dim newItem As New ListViewItem(time)
        newItem.SubItems.Add(description)
        newItem.SubItems.Add(amount)

        ' The type is lowercased, so "Received" and "received" both match the first case. Unknown
        ' types fall to the default color, and a Nothing type throws at ToLower.
        Select Case activityType.ToLower()
            Case "income", "collected", "received"
                newItem.ForeColor = Color.FromArgb(40, 167, 69)
            Case "failed", "overdue"
                newItem.ForeColor = Color.FromArgb(220, 53, 69)
            Case "pending", "sent"
                newItem.ForeColor = Color.FromArgb(255, 193, 7)
            Case Else
                newItem.ForeColor = Color.FromArgb(15, 116, 220)
        End Select

    End Sub
    Private Sub ShowErrorState(errorMessage As String)

        ' All four labels are overwritten so no stale number stays next to a failure. The detail
        ' goes only to the console.
        LblTotalInvoicesValue.Text = "Error"
        LblPendingPaymentsValue.Text = "Error"
        LblCollectedAmountValue.Text = "Error"
        LblOverdueInvoicesValue.Text = "Error"

        Console.WriteLine($"Statistics Load Error: {errorMessage}")

    End Sub
    Private Sub ShowActivityError(errorMessage As String)

        Dim errorItem As New ListViewItem("Error")
        errorItem.SubItems.Add(errorMessage)
        errorItem.SubItems.Add("")
        errorItem.ForeColor = Color.FromArgb(220, 53, 69)

        Console.WriteLine($"Recent Activity Load Error: {errorMessage}")

    End Sub
    ''' <summary>
    ''' Runs on the UI thread: it clears the list, shows a "Loading..." row, then hands the request
    ''' to a thread. The catch here only sees failures raised before or while starting that thread.
    ''' </summary>
    Private Sub LoadRecentTransactions()

        Try

            ClearTransactionItems()

            Dim loadingItem As New UChomeItem()
            loadingItem.LblTitle.Text = "Loading..."
            loadingItem.LblDescription.Text = "Loading recent transactions..."
            loadingItem.lblTime.Text = ""
            loadingItem.lblAmount.Text = ""
            FlowRecentActivity.Controls.Add(loadingItem)

            ' The request runs on its own background thread, and all control updates go back
            ' through Invoke; an error goes through BeginInvoke, which does not wait on a form
            ' that may be closing. Each call starts a new thread, so with a 30 s request timeout
            ' and a 15 s tick two requests can be in flight at once, and whichever finishes last
            ' draws the list.
            Dim t As New Threading.Thread(AddressOf LoadTransactionsFromAPI)
            t.IsBackground = True
            t.Start()

        Catch ex As Exception
            ShowTransactionError($"Error loading transactions: {ex.Message}")
        End Try

    End Sub
    ''' <summary>
    ''' Runs on the background thread, so every control access below goes through Invoke or
    ''' BeginInvoke. config.BaseURL is joined straight to the handler name, so it must already end
    ''' with a path separator.
    ''' </summary>
    Private Sub LoadTransactionsFromAPI()

        Try

            Dim apiUrl As String = $"{config.BaseURL}GetRecentTransactions.ashx?accountid={CurrentUser.UserSequence}"

            Dim web_req As System.Net.HttpWebRequest = System.Net.WebRequest.Create(apiUrl)
            web_req.Method = "GET"
            web_req.ContentType = "application/json"
            web_req.Headers.Add("Authorization", $"Bearer {config.APIKey}")
            web_req.Timeout = 30000

            ' The response body is read in full and deserialized before any UI work. Invoke then
            ' blocks this thread until UpdateTransactionsUI has finished on the UI thread.
            Using response As System.Net.HttpWebResponse = web_req.GetResponse()
                Using reader As New System.IO.StreamReader(response.GetResponseStream())

                    Dim responseText = reader.ReadToEnd()

                    Dim result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TransactionApiResponse)(responseText)

                    If InvokeRequired Then
                        Invoke(New UpdateTransactionsDelegate(AddressOf UpdateTransactionsUI), result)
                    Else
                        UpdateTransactionsUI(result)
                    End If

                End Using
            End Using

        Catch httpEx As System.Net.WebException
            Dim errorMessage = $"Network Error: {httpEx.Message}"

            ' When the server answered with an error status, the status name replaces the network
            ' message. For example, a 404 gives "HTTP Error: NotFound". The error response is
            ' disposed once it has been read.
            If httpEx.Response IsNot Nothing Then
                Using errorResponse As System.Net.HttpWebResponse = httpEx.Response
                    errorMessage = $"HTTP Error: {errorResponse.StatusCode}"
                End Using
            End If

            If InvokeRequired Then
                BeginInvoke(New UpdateErrorDelegate(AddressOf ShowTransactionError), errorMessage)
            Else
                ShowTransactionError(errorMessage)
            End If
        Catch ex As Exception
            Dim errorMessage = $"Error: {ex.Message}"
            If InvokeRequired Then
                BeginInvoke(New UpdateErrorDelegate(AddressOf ShowTransactionError), errorMessage)
            Else
                ShowTransactionError(errorMessage)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Matches UpdateTransactionsUI so it can be passed to Invoke with the deserialized result.
    ''' </summary>
    Private Delegate Sub UpdateTransactionsDelegate(result As TransactionApiResponse)
    ''' <summary>
    ''' Always runs on the UI thread. If the result deserialized to Nothing, reading result.success
    ''' throws, and the catch shows "Error updating UI".
    ''' </summary>
    Private Sub UpdateTransactionsUI(result As TransactionApiResponse)
        Try
            ClearTransactionItems()

            ' And and AndAlso have equal precedence and group left to right. A Nothing data list
            ' makes the left part false, so Count is not read, and a Nothing or empty list both
            ' lead to the "No Recent Activity" row.
            If result.success And result.data IsNot Nothing AndAlso result.data.Count > 0 Then
                For Each transaction As TransactionItem In result.data
                    Dim transactionItem As New UChomeItem()

                    ' Only the exact string "Invoice" gives the invoice title; any other type,
                    ' including a different case, is labelled as a request.
                    If transaction.TransactionType = "Invoice" Then
                        transactionItem.LblTitle.Text = "Invoice to " & transaction.CustomerName
                    Else
                        transactionItem.LblTitle.Text = "Request to " & transaction.CustomerName
                    End If

                    If Not String.IsNullOrEmpty(transaction.Description) Then
                        transactionItem.LblDescription.Text = transaction.Description
                    Else
                        ' Used when the server sends no description. For example, type "Invoice"
                        ' with ReferenceID 1001 gives "Invoice #1001".
                        transactionItem.LblDescription.Text = $"{transaction.TransactionType} #{transaction.ReferenceID}"
                    End If

                    Dim timeToShow As String = transaction.TimeDisplay

                    ' The server's relative time is used unless it is empty or "Just now"; those
                    ' two cases are recomputed from TransactionDate on the local clock.
                    If String.IsNullOrEmpty(timeToShow) OrElse timeToShow = "Just now" Then

                        timeToShow = CalculateTimeDisplay(transaction.TransactionDate)

                    End If

                    transactionItem.lblTime.Text = timeToShow

                    transactionItem.lblAmount.Text = transaction.Amount.ToString("N2")

                    AddHandler transactionItem.Click, AddressOf TransactionItem_Click
                    ' The click handler reads the transaction back from Tag, so Tag must hold the
                    ' TransactionItem.
                    transactionItem.Tag = transaction
                    transactionItem.Cursor = Cursors.Hand
                    transactionItem.Margin = New Padding(1)
                    FlowRecentActivity.Controls.Add(transactionItem)
                Next
            Else
                Dim noDataItem As New UChomeItem()
                noDataItem.LblTitle.Text = "No Recent Activity"
                noDataItem.LblDescription.Text = "No recent transactions found"
                noDataItem.lblTime.Text = ""
                noDataItem.lblAmount.Text = ""
                noDataItem.LblTitle.ForeColor = Color.FromArgb(150, 156, 172)
                FlowRecentActivity.Controls.Add(noDataItem)
            End If

        Catch ex As Exception
            ShowTransactionError($"Error updating UI: {ex.Message}")
        End Try
    End Sub
    ''' <summary>
    ''' Relative label from the local clock. Traces: a gap of 45 seconds gives "Just now"; 90
    ''' minutes has TotalHours 1.5, which floors to "1 hour ago"; 3.2 days gives "3 days ago"; 20
    ''' days gives floor(20/7) = "2 weeks ago"; 40 days falls to the full month, day and year
    ''' format.
    ''' </summary>
    Private Function CalculateTimeDisplay(transactionDate As DateTime) As String
        Try
            Dim now As DateTime = DateTime.Now
            Dim timeSpan As TimeSpan = now.Subtract(transactionDate)

            Debug.WriteLine($"Client Time Calc - Now: {now.ToString("yyyy-MM-dd HH:mm:ss")}, Transaction: {transactionDate.ToString("yyyy-MM-dd HH:mm:ss")}, Diff Minutes: {timeSpan.TotalMinutes}")

            ' A transaction time later than now, such as from clock skew between server and
            ' client, gives a short date instead of a negative count.
            If timeSpan.TotalSeconds < 0 Then
                Return transactionDate.ToString("MMM dd")
            End If

            If timeSpan.TotalMinutes < 1 Then
                Return "Just now"
            ElseIf timeSpan.TotalMinutes < 60 Then
                Return $"{CInt(Math.Floor(timeSpan.TotalMinutes))} min ago"
            ElseIf timeSpan.TotalHours < 24 Then
                Dim hours As Integer = CInt(Math.Floor(timeSpan.TotalHours))
                Return $"{hours} hour{If(hours = 1, "", "s")} ago"
            ElseIf timeSpan.TotalDays < 7 Then
                Dim days As Integer = CInt(Math.Floor(timeSpan.TotalDays))
                Return $"{days} day{If(days = 1, "", "s")} ago"
            ElseIf timeSpan.TotalDays < 30 Then
                Dim weeks As Integer = CInt(Math.Floor(timeSpan.TotalDays / 7))
                Return $"{weeks} week{If(weeks = 1, "", "s")} ago"
            Else
                Return transactionDate.ToString("MMM dd, yyyy")
            End If

        Catch ex As Exception
            Return transactionDate.ToString("MMM dd")
        End Try
    End Function
    ''' <summary>
    ''' Empties the recent-activity list. Each row is disposed, which takes it out of the list and
    ''' frees its window handles; the list is refilled every 15 seconds.
    ''' </summary>
    Private Sub ClearTransactionItems()
        ' ToList takes a snapshot first. Each Dispose removes the control from
        ' FlowRecentActivity.Controls, so looping over the live collection would skip every other
        ' row.
        For Each item In FlowRecentActivity.Controls.Cast(Of Control)().ToList()
            item.Dispose()
        Next
    End Sub
    ''' <summary>
    ''' Reached both directly and through BeginInvoke from the worker thread. The catch keeps a
    ''' failure while building the error row from escaping the UI thread.
    ''' </summary>
    Private Sub ShowTransactionError(errorMessage As String)
        Try
            ClearTransactionItems()

            Dim errorItem As New UChomeItem()
            errorItem.LblTitle.Text = "Error"
            errorItem.LblDescription.Text = errorMessage
            errorItem.lblTime.Text = ""
            errorItem.lblAmount.Text = ""
            errorItem.LblTitle.ForeColor = Color.FromArgb(220, 53, 69)
            FlowRecentActivity.Controls.Add(errorItem)

            Console.WriteLine($"Transaction Load Error: {errorMessage}")

        Catch ex As Exception
            Console.WriteLine($"Critical Error in ShowTransactionError: {ex.Message}")
        End Try
    End Sub
    Private Sub TransactionItem_Click(sender As Object, e As EventArgs)
        Try
            Dim item As UChomeItem = CType(sender, UChomeItem)
            ' The cast gives Nothing if Tag is empty, and that case is guarded so nothing opens.
            ' The loading, empty and error rows get no click handler.
            Dim transaction As TransactionItem = CType(item.Tag, TransactionItem)

            If transaction IsNot Nothing Then
                Dim url As String
                If transaction.TransactionType = "Invoice" Then
                    url = $"{config.BaseURL}Invoice.aspx?id={transaction.ReferenceID}"
                Else
                    url = $"{config.BaseURL}PaymentRequest.aspx?id={transaction.ReferenceID}"
                End If
                ' Opening a URL depends on the shell handling it. Any exception, for example when
                ' shell execute is not used, is reported in a message box.
                Process.Start(url)
            End If

        Catch ex As Exception
            MessageBox.Show($"Error opening transaction: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private WithEvents transactionRefreshTimer As New Timer With {.Interval = 15000, .Enabled = True}
    ''' <summary>
    ''' Handling MyBase.Load too makes the list fill as soon as the form opens, not only after the
    ''' first 15-second tick.
    ''' </summary>
    Private Sub transactionRefreshTimer_Tick(sender As Object, e As EventArgs) Handles MyBase.Load, transactionRefreshTimer.Tick
        LoadRecentTransactions()
    End Sub
    ''' <summary>
    ''' An Async Sub started from the UI thread resumes on the UI thread after each Await, so the
    ''' labels can be set directly without Invoke. The "..." placeholders show while the request is
    ''' in flight.
    ''' </summary>
    Private Async Sub LoadStatisticsFromAPI()

        Try
            LblTotalInvoicesValue.Text = "..."
            LblPendingPaymentsValue.Text = "..."
            LblCollectedAmountValue.Text = "..."
            LblOverdueInvoicesValue.Text = "..."

            Using client As New HttpClient()
                client.DefaultRequestHeaders.Add("Authorization", $"Bearer {config.APIKey}")

                ' A fresh HttpClient is made and disposed on every call and keeps the default
                ' HttpClient timeout. A failed request status goes to the Else branch below; an
                ' exception in sending goes to the catch.
                Dim response = Await client.GetAsync($"{config.BaseURL}GetStatistics.ashx?accountid={CurrentUser.UserSequence}")
                If response.IsSuccessStatusCode Then
                    Dim jsonResponse = Await response.Content.ReadAsStringAsync()
                    Dim apiResult = JsonConvert.DeserializeObject(Of StatisticsApiResponse)(jsonResponse)
                    ' A Nothing deserialization result throws here and ends in the catch as
                    ' "Error: ...". The four counts are shown as the server sends them, with only
                    ' TotalSent grouped with N0.
                    If apiResult.success And apiResult.data IsNot Nothing Then
                        LblTotalInvoicesValue.Text = apiResult.data.TotalSent.ToString("N0")
                        LblPendingPaymentsValue.Text = apiResult.data.TotalPending.ToString()
                        LblCollectedAmountValue.Text = apiResult.data.TotalCollected.ToString()
                        LblOverdueInvoicesValue.Text = apiResult.data.TotalNeedAction.ToString()
                    Else
                        ShowErrorState("API Error: " & apiResult.message)
                    End If
                Else
                    ' The status is shown by enum name. For example, a 500 response gives "Network
                    ' Error: InternalServerError".
                    ShowErrorState("Network Error: " & response.StatusCode.ToString())
                End If
            End Using
        Catch ex As Exception
            ShowErrorState("Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Used with BeginInvoke so that an error message reaches ShowTransactionError on the UI thread
    ''' without the worker thread waiting.
    ''' </summary>
    Private Delegate Sub UpdateErrorDelegate(errorMessage As String)
    ''' <summary>
    ''' The two timers are not in components, so they are stopped here; otherwise they keep
    ''' loading for a form that is gone.
    ''' </summary>
    Private Sub FrmHome_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        loadStatisticsTimer.Dispose()
        transactionRefreshTimer.Dispose()
    End Sub
End Class
