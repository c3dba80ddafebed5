Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json

''' <summary>
''' Sends a payment request for the current account: a customer (typed or picked from the address
''' book), an amount, a description and an expiry date.
''' </summary>
Public Class FrmPaymentRequest
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmPaymentRequest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClearForm()
    End Sub

    ''' <summary>
    ''' Empties every field. The expiry date starts a week ahead: a request with no date would
    ''' already be expired on the server.
    ''' </summary>
    Private Sub ClearForm()
        TxtName.Text = String.Empty
        TxtPhone.Text = String.Empty
        TxtEmail.Text = String.Empty
        TxtAmount.Text = String.Empty
        TxtDescription.Text = String.Empty
        DateExpiry.SelectedDate = Date.Today.AddDays(7)
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        ClearForm()
    End Sub

    Private Sub BtnPickContact_Click(sender As Object, e As EventArgs) Handles BtnPickContact.Click
        ' The name typed so far filters the picker's list. Cancel leaves the fields as they are.
        Dim picked As Contact = FrmContactPicker.ShowContactPicker(Me, TxtName.Text)
        If picked IsNot Nothing Then
            TxtName.Text = picked.Name
            TxtPhone.Text = picked.Mobile
            TxtEmail.Text = picked.Email
        End If
    End Sub

    ''' <summary>
    ''' Checks the fields before anything is posted: a name, a phone or an email, and an amount
    ''' above 0. The server's own refusal (its message) is shown as it comes.
    ''' </summary>
    Private Async Sub BtnSend_Click(sender As Object, e As EventArgs) Handles BtnSend.Click
        Dim amount As Decimal
        If String.IsNullOrWhiteSpace(TxtName.Text) Then
            MessageBox.Show("Please enter the customer name.", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If String.IsNullOrWhiteSpace(TxtPhone.Text) AndAlso String.IsNullOrWhiteSpace(TxtEmail.Text) Then
            MessageBox.Show("Please enter the customer's phone or email.", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If Not Decimal.TryParse(TxtAmount.Text, amount) OrElse amount <= 0 Then
            MessageBox.Show("Please enter an amount above 0.", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' Disabled while the request runs, so a second click does not send it twice.
        BtnSend.Enabled = False
        Try
            Dim request As New PaymentRequestModel With {
                .AccountID = AccountModule.CurrentUser.UserSequence,
                .Name = TxtName.Text.Trim(),
                .Phone = TxtPhone.Text.Trim(),
                .Email = TxtEmail.Text.Trim(),
                .Description = TxtDescription.Text.Trim(),
                .Amount = amount,
                .RequestDate = DateTime.Now,
                .ExpiryDate = DateExpiry.SelectedDate}

            Using client As New HttpClient()
                client.DefaultRequestHeaders.Add("Authorization", $"Bearer {config.APIKey}")
                Dim content As New StringContent(JsonConvert.SerializeObject(request), Encoding.UTF8, "application/json")
                Dim response As HttpResponseMessage = Await client.PostAsync($"{config.BaseURL}CreatePaymentRequest.ashx", content)

                If response.IsSuccessStatusCode Then
                    Dim responseContent As String = Await response.Content.ReadAsStringAsync()
                    ' data is the new request's number.
                    Dim result = JsonConvert.DeserializeAnonymousType(responseContent, New With {.success = False, .message = "", .data = 0})
                    If result.success Then
                        MessageBox.Show($"Payment request #{result.data} sent to {request.Name}.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ClearForm()
                    Else
                        MessageBox.Show($"Error: {result.message}", "API Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    MessageBox.Show($"HTTP Error: {response.StatusCode}", "Network Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show($"Error sending payment request: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            BtnSend.Enabled = True
        End Try
    End Sub
End Class
