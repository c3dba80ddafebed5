Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json

''' <summary>
''' Creates one invoice for a customer: Single (due and expiry dates), Pre/Post (a split made in
''' FrmPrePost) or Schedule (instalments laid out in FrmSchedulePayment), and posts it to
''' CreateInvoice.ashx.
''' </summary>
Public Class FrmSingleInvoice
    ''' <summary>
    ''' The split and the schedule kept from the dialogs' OK; Nothing until one is made. Each is
    ''' checked against the amount to collect again on Send, since the amount may change after.
    ''' </summary>
    Private prePostConfig As PrePostPaymentRuleModel
    Private schedule As List(Of SchedulePaymentRuleModel)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmSingleInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClearForm()
    End Sub

    ''' <summary>
    ''' Empties every field and sets the default dates: due in 7 days, expiring in 30.
    ''' </summary>
    Private Sub ClearForm()
        TxtName.Text = String.Empty
        TxtPhone.Text = String.Empty
        TxtEmail.Text = String.Empty
        TxtDescription.Text = String.Empty
        TxtAmount.Text = String.Empty
        TxtTax.Text = String.Empty
        TxtDiscount.Text = String.Empty
        DateDue.SelectedDate = Date.Today.AddDays(7)
        DateExpiry.SelectedDate = Date.Today.AddDays(30)
        prePostConfig = Nothing
        schedule = Nothing
        RadioSingle.Checked = True
        UpdateCollectAmount()
        UpdateTypeFields()
    End Sub

    ''' <summary>
    ''' Amount plus Tax% less Discount%, rounded to cents. Text that does not parse counts as 0, and
    ''' Tax and Discount take whole percentages only (the model's Integer fields).
    ''' </summary>
    Private Function CollectAmount() As Decimal
        Dim amount As Decimal, tax As Integer, discount As Integer
        Decimal.TryParse(TxtAmount.Text, amount)
        Integer.TryParse(TxtTax.Text, tax)
        Integer.TryParse(TxtDiscount.Text, discount)
        Return Math.Round(amount + amount * tax / 100D - amount * discount / 100D, 2)
    End Function

    Private Sub UpdateCollectAmount() Handles TxtAmount.TextChanged, TxtTax.TextChanged, TxtDiscount.TextChanged
        LblCollectAmount.Text = $"Amount to collect: {CollectAmount():QAR #,##0.00}"
    End Sub

    ''' <summary>
    ''' Shows the inputs of the checked type and what its split or schedule holds so far.
    ''' </summary>
    Private Sub UpdateTypeFields() Handles RadioSingle.CheckedChanged, RadioPrePost.CheckedChanged, RadioSchedule.CheckedChanged
        DateDue.Visible = Not RadioSchedule.Checked
        DateExpiry.Visible = RadioSingle.Checked
        BtnPrePost.Visible = RadioPrePost.Checked
        BtnSchedule.Visible = RadioSchedule.Checked

        If RadioPrePost.Checked Then
            LblRule.Text = If(prePostConfig Is Nothing, "No split yet",
                $"Pre-payment {prePostConfig.PrePaidAmount:QAR #,##0.00}, post-payment {prePostConfig.PostPaidAmount:QAR #,##0.00}")
        ElseIf RadioSchedule.Checked Then
            LblRule.Text = If(schedule Is Nothing, "No schedule yet",
                $"{schedule.Count} payment(s) totalling {schedule.Sum(Function(s) s.Amount):QAR #,##0.00}")
        Else
            LblRule.Text = String.Empty
        End If
    End Sub

    Private Sub BtnPickContact_Click(sender As Object, e As EventArgs) Handles BtnPickContact.Click
        Dim contact As Contact = FrmContactPicker.ShowContactPicker(Me, TxtName.Text.Trim())
        ' Cancel returns Nothing and leaves the fields as they were.
        If contact IsNot Nothing Then
            TxtName.Text = contact.Name
            TxtPhone.Text = contact.Mobile
            TxtEmail.Text = contact.Email
        End If
    End Sub

    Private Sub BtnPrePost_Click(sender As Object, e As EventArgs) Handles BtnPrePost.Click
        Using dialog As New FrmPrePost()
            dialog.SetTotalAmount(CollectAmount())
            If prePostConfig IsNot Nothing Then dialog.SetCurrentConfig(prePostConfig)
            If dialog.ShowDialog(Me) = DialogResult.OK Then prePostConfig = dialog.GetConfig()
        End Using
        UpdateTypeFields()
    End Sub

    Private Sub BtnSchedule_Click(sender As Object, e As EventArgs) Handles BtnSchedule.Click
        Using dialog As New FrmSchedulePayment()
            dialog.SetTotalAmount(CollectAmount())
            dialog.SetCurrentSchedule(schedule)
            If dialog.ShowDialog(Me) = DialogResult.OK Then schedule = dialog.GetSchedule()
        End Using
        UpdateTypeFields()
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        ClearForm()
    End Sub

    ''' <summary>
    ''' Returns why the invoice cannot be sent, or Nothing when it can.
    ''' </summary>
    Private Function MissingInput() As String
        Dim amount As Decimal, collect As Decimal = CollectAmount()
        Decimal.TryParse(TxtAmount.Text, amount)
        If String.IsNullOrWhiteSpace(TxtName.Text) Then Return "Please enter the customer's name."
        If String.IsNullOrWhiteSpace(TxtPhone.Text) AndAlso String.IsNullOrWhiteSpace(TxtEmail.Text) Then Return "Please enter the customer's phone or email."
        If amount <= 0 OrElse collect <= 0 Then Return "Please enter an amount above 0."
        If RadioPrePost.Checked AndAlso (prePostConfig Is Nothing OrElse Math.Abs(prePostConfig.PrePaidAmount + prePostConfig.PostPaidAmount - collect) >= 0.01D) Then
            Return $"Please split the amount to collect ({collect:QAR #,##0.00}) into pre- and post-payment."
        End If
        If RadioSchedule.Checked AndAlso (schedule Is Nothing OrElse schedule.Count = 0 OrElse Math.Abs(schedule.Sum(Function(s) s.Amount) - collect) >= 0.01D) Then
            Return $"Please set a schedule that adds up to the amount to collect ({collect:QAR #,##0.00})."
        End If
        Return Nothing
    End Function

    Private Function BuildInvoice() As InvoiceDetailsModel
        Dim invoice As New InvoiceDetailsModel With {
            .AccountID = AccountModule.CurrentUser.UserSequence,
            .Name = TxtName.Text.Trim(),
            .Phone = TxtPhone.Text.Trim(),
            .Email = TxtEmail.Text.Trim(),
            .Description = TxtDescription.Text.Trim(),
            .CollectAmount = CollectAmount()}
        Decimal.TryParse(TxtAmount.Text, invoice.Amount)
        Integer.TryParse(TxtTax.Text, invoice.Tax)
        Integer.TryParse(TxtDiscount.Text, invoice.Discount)

        ' The type numbers are the ones FrmInvoices filters on.
        If RadioSingle.Checked Then
            invoice.InvoiceType = 1
            invoice.SinglePaymentRule = New SinglePaymentRuleModel With {
                .DueDate = DateDue.SelectedDate, .ExpiryDate = DateExpiry.SelectedDate, .Amount = invoice.CollectAmount}
        ElseIf RadioPrePost.Checked Then
            invoice.InvoiceType = 2
            prePostConfig.DueDate = DateDue.SelectedDate
            invoice.PrePostPaymentRule = prePostConfig
        Else
            invoice.InvoiceType = 3
            invoice.SchedulePaymentRules = schedule
        End If
        Return invoice
    End Function

    ''' <summary>
    ''' Async Sub; Send stays disabled while the post is pending, so one click posts once.
    ''' </summary>
    Private Async Sub BtnSend_Click(sender As Object, e As EventArgs) Handles BtnSend.Click
        Dim missing As String = MissingInput()
        If missing IsNot Nothing Then
            MessageBox.Show(missing, "Missing Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Try
            BtnSend.Enabled = False
            Using client As New HttpClient()
                client.DefaultRequestHeaders.Add("Authorization", $"Bearer {config.APIKey}")

                Dim jsonPayload As String = JsonConvert.SerializeObject(BuildInvoice())
                Dim content As New StringContent(jsonPayload, Encoding.UTF8, "application/json")
                Dim response As HttpResponseMessage = Await client.PostAsync($"{config.BaseURL}CreateInvoice.ashx", content)

                ' A refusal carries its reason in the body, whatever the status.
                Dim responseContent As String = Await response.Content.ReadAsStringAsync()
                Dim result = JsonConvert.DeserializeAnonymousType(responseContent, New With {.success = False, .message = "", .data = 0})

                If response.IsSuccessStatusCode AndAlso result.success Then
                    MessageBox.Show($"Invoice #{result.data} created.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearForm()
                Else
                    MessageBox.Show($"Error: {result.message}", "API Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show($"Error creating invoice: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            BtnSend.Enabled = True
        End Try
    End Sub
End Class
