Imports System.Net.Http
Imports Newtonsoft.Json

''' <summary>
''' Shows one invoice as GetInvoiceDetails.ashx returns it: the header, the items and the rule of
''' its type. FrmInvoices opens it with ShowDialog for the selected row.
''' </summary>
Public Class FrmInvoiceDetails
    ''' <summary>
    ''' Set once by the constructor; used in the request's query string and as a provisional header
    ''' until the server's InvoiceID arrives.
    ''' </summary>
    Private ReadOnly invoiceId As Integer

    Public Sub New(invoiceId As Integer)
        InitializeComponent()
        Me.invoiceId = invoiceId
    End Sub

    Private Sub FrmInvoiceDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The header shows the requested number at once; ShowDetails later overwrites it with the
        ' server's InvoiceID.
        LblInvoiceNo.Text = $"Invoice #{invoiceId}"
        LoadDetails()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Async Sub started from Load. A refusal or a failed request shows its message, then closes
    ''' the dialog.
    ''' </summary>
    Private Async Sub LoadDetails()
        ' ShowDetails runs inside this Try. A missing rule object (for example, a type 1 invoice
        ' with no SinglePaymentRule) throws there and ends at the Catch, which closes the dialog.
        Try
            Using client As New HttpClient()
                client.DefaultRequestHeaders.Add("Authorization", $"Bearer {config.APIKey}")

                Dim response As HttpResponseMessage = Await client.GetAsync($"{config.BaseURL}GetInvoiceDetails.ashx?invoiceid={invoiceId}")

                ' On a non-success status the body is not read, so any server message is lost and
                ' only the status code is shown.
                If response.IsSuccessStatusCode Then
                    Dim jsonResponse As String = Await response.Content.ReadAsStringAsync()
                    Dim apiResponse As InvoiceDetailsApiResponse = JsonConvert.DeserializeObject(Of InvoiceDetailsApiResponse)(jsonResponse)

                    ' An empty body deserializes to Nothing, and reading success then throws; the
                    ' Catch below reports it.
                    If apiResponse.success AndAlso apiResponse.data IsNot Nothing Then
                        ShowDetails(apiResponse.data)
                    Else
                        MessageBox.Show($"Error loading invoice details: {apiResponse.message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Close runs after an Await, so Load has already finished and the dialog
                        ' is shown before it closes.
                        Me.Close()
                    End If
                Else
                    MessageBox.Show($"HTTP Error: {response.StatusCode}", "Network Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show($"Error loading invoice details: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub ShowDetails(invoice As InvoiceDetailsModel)
        ' Header
        LblInvoiceNo.Text = $"Invoice #{invoice.InvoiceID}"
        LblType.Text = $"Type: {invoice.InvoiceTypeText}"
        LblDate.Text = $"Date: {invoice.InvoiceDate:dd/MM/yyyy}"
        LblCustomer.Text = invoice.Name
        LblPhone.Text = $"Phone: {invoice.Phone}"
        LblEmail.Text = $"Email: {invoice.Email}"
        LblDescription.Text = invoice.Description
        ' In the custom format "QAR #,##0.00", the letters are copied as they are, so 1234.5 shows
        ' as "QAR 1,234.50".
        LblAmount.Text = $"Amount: {invoice.Amount:QAR #,##0.00}"
        ' Tax and Discount are shown as the raw whole numbers stored, with no percent sign or
        ' amount.
        LblTax.Text = $"Tax: {invoice.Tax}"
        LblDiscount.Text = $"Discount: {invoice.Discount}"
        ' CollectAmount comes as stored. For example, FrmSingleInvoice turns Amount 1000, Tax 5
        ' and Discount 10 into 1000 + 50 - 100 = 950, shown as "QAR 950.00".
        LblCollectAmount.Text = $"To collect: {invoice.CollectAmount:QAR #,##0.00}"

        ' Items
        If invoice.Items IsNot Nothing AndAlso invoice.Items.Count > 0 Then
            For Each item In invoice.Items
                ' Each row's Total is shown as the server sent it; it is not recomputed from
                ' UnitPrice and Quantity.
                GridItems.Rows.Add(item.Description, item.UnitPrice.ToString("QAR #,##0.00"), item.Quantity, item.Total.ToString("QAR #,##0.00"))
            Next
        Else
            LblItemsTitle.Text = "Items: none"
            GridItems.Visible = False
        End If

        ' The rule of the invoice's type: 1 Single, 2 Pre/Post, 3 Schedule
        LblRuleTitle.Text = $"Payment Rule: {invoice.InvoiceTypeText}"
        ' A type other than 1, 2 or 3 leaves LblRule with the text it already had.
        Select Case invoice.InvoiceType
            Case 1
                Dim rule = invoice.SinglePaymentRule
                LblRule.Text = $"Due date: {rule.DueDate:dd/MM/yyyy}" & vbCrLf &
                    $"Expiry date: {rule.ExpiryDate:dd/MM/yyyy}" & vbCrLf &
                    $"Amount: {rule.Amount:QAR #,##0.00}" & vbCrLf &
                    $"Collected: {CollectedText(rule.Collected, rule.CollectionDate)}" & vbCrLf &
                    $"Status: {rule.Status}"
            Case 2
                Dim rule = invoice.PrePostPaymentRule
                LblRule.Text = $"Due date: {rule.DueDate:dd/MM/yyyy}" & vbCrLf &
                    $"Pre-payment: {rule.PrePaidAmount:QAR #,##0.00}, collected: {CollectedText(rule.PrePaidAmountCollected, rule.PrePaidAmountCollectionDate)}" & vbCrLf &
                    $"Post-payment: {rule.PostPaidAmount:QAR #,##0.00}, collected: {CollectedText(rule.PostPaidAmountCollected, rule.PostPaidAmountCollectionDate)}" & vbCrLf &
                    $"Post-payment approved: {If(rule.ActionIsDone, "Yes", "No")}" & vbCrLf &
                    $"Status: {rule.Status}"
            Case 3
                LblRule.Visible = False
                GridRule.Visible = True
                ' Rows appear in the order the server lists the instalments.
                For Each instalment In invoice.SchedulePaymentRules
                    GridRule.Rows.Add(instalment.PaymentDate.ToString("dd/MM/yyyy"), instalment.Amount.ToString("QAR #,##0.00"),
                                      CollectedText(instalment.IsCollected, instalment.CollectionDate), instalment.Status)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' An uncollected payment reads "No" whatever its date. A collected one reads "Yes, on
    ''' 05/03/2024" with a date, or plain "Yes" without one.
    ''' </summary>
    Private Function CollectedText(collected As Boolean, collectionDate As DateTime?) As String
        If Not collected Then Return "No"
        Return If(collectionDate.HasValue, $"Yes, on {collectionDate.Value:dd/MM/yyyy}", "Yes")
    End Function
End Class
