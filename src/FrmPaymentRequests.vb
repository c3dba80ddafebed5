Imports System.Net.Http
Imports Newtonsoft.Json

''' <summary>
''' Lists the current account's payment requests, newest first, as GetPaymentRequests.ashx sends
''' them, with each status in FrmInvoices' colours.
''' </summary>
Public Class FrmPaymentRequests
    ''' <summary>
    ''' The list bound to the grid; ShowRequests replaces it together with DataSource.
    ''' </summary>
    Private requests As New List(Of PaymentRequestModel)

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Columns must exist before binding. LoadPaymentRequests is an Async Sub, so Load returns
    ''' before the data arrives.
    ''' </summary>
    Private Sub FrmPaymentRequests_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetupDataGridView()
        LoadPaymentRequests()
    End Sub

    ''' <summary>
    ''' AutoGenerateColumns is off, so only these columns appear; each DataPropertyName is a
    ''' property of PaymentRequestModel.
    ''' </summary>
    Private Sub SetupDataGridView()
        DataGridRequests.AutoGenerateColumns = False
        ' Clearing first means a second call, or any designer columns, cannot leave duplicate
        ' columns next to these.
        DataGridRequests.Columns.Clear()
        ' AddColumn uses the property name as the column Name too, which is how CellFormatting
        ' finds the Status column.
        AddColumn("ID", "ID", 50)
        AddColumn("Name", "Customer Name", 150)
        AddColumn("Phone", "Phone", 100)
        AddColumn("Email", "Email", 150)
        ' AddColumn returns the column so its DefaultCellStyle can be set in the same statement.
        With AddColumn("Amount", "Amount", 100).DefaultCellStyle
            .Format = "QAR #,##0.00"
            .Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        AddColumn("RequestDate", "Request Date", 90).DefaultCellStyle.Format = "dd/MM/yyyy"
        AddColumn("ExpiryDate", "Expiry Date", 90).DefaultCellStyle.Format = "dd/MM/yyyy"
        AddColumn("Status", "Status", 80)
        AddColumn("Description", "Description", 150)
    End Sub

    Private Function AddColumn(propertyName As String, header As String, width As Integer) As DataGridViewTextBoxColumn
        Dim col As New DataGridViewTextBoxColumn With {
            .Name = propertyName, .HeaderText = header, .DataPropertyName = propertyName, .Width = width, .ReadOnly = True}
        DataGridRequests.Columns.Add(col)
        Return col
    End Function

    ''' <summary>
    ''' The status colours of FrmInvoices' CellFormatting, for the words a request can have.
    ''' </summary>
    Private Sub DataGridRequests_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridRequests.CellFormatting
        ' RowIndex is -1 for the header. Only non-empty Status cells go on to be coloured.
        If e.RowIndex < 0 OrElse DataGridRequests.Columns(e.ColumnIndex).Name <> "Status" OrElse e.Value Is Nothing Then Return
        Select Case e.Value.ToString().ToLower()
            Case "paid", "completed"
                e.CellStyle.ForeColor = Color.Green
            Case "overdue", "expired"
                e.CellStyle.ForeColor = Color.Red
            Case "pending"
                e.CellStyle.ForeColor = Color.Orange
            Case Else
                ' Statuses not listed keep the default colour and are not made bold.
                Return
        End Select
        ' A new bold Font is made from the cell's current one, so the family and size stay the
        ' same.
        e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Public so another screen can reload the list. It returns at once, before the new data
    ''' arrives.
    ''' </summary>
    Public Sub RefreshData()
        LoadPaymentRequests()
    End Sub

    ''' <summary>
    ''' Async Sub: a refusal, an HTTP error or no connection shows its message and leaves the grid
    ''' empty.
    ''' </summary>
    Private Async Sub LoadPaymentRequests()
        Try
            LblTotalRecords.Text = "Loading..."
            ' Unbinding first empties the grid while the request is pending, so old rows are not
            ' shown as current.
            DataGridRequests.DataSource = Nothing

            Using client As New HttpClient()
                client.DefaultRequestHeaders.Add("Authorization", $"Bearer {config.APIKey}")
                ' The account number comes from the signed-in user. Before any sign-in,
                ' CurrentUser is a new UserModel, whose UserSequence is 0.
                Dim response As HttpResponseMessage = Await client.GetAsync($"{config.BaseURL}GetPaymentRequests.ashx?accountid={AccountModule.CurrentUser.UserSequence}")

                If response.IsSuccessStatusCode Then
                    Dim jsonResponse As String = Await response.Content.ReadAsStringAsync()
                    Dim apiResponse As PaymentRequestsApiResponse = JsonConvert.DeserializeObject(Of PaymentRequestsApiResponse)(jsonResponse)

                    ' A body that deserializes to Nothing throws here and is handled by the Catch,
                    ' which shows an empty grid.
                    If apiResponse.success AndAlso apiResponse.data IsNot Nothing Then
                        ShowRequests(apiResponse.data)
                        ' requests was just replaced by ShowRequests, so its count is the number
                        ' of rows now bound.
                        LblTotalRecords.Text = $"Total: {requests.Count} records"
                    Else
                        ' Every failure path binds an empty list, so the grid never keeps rows
                        ' from an earlier load.
                        ShowRequests(New List(Of PaymentRequestModel)())
                        LblTotalRecords.Text = "Error loading data"
                        MessageBox.Show($"Error loading payment requests: {apiResponse.message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    ShowRequests(New List(Of PaymentRequestModel)())
                    LblTotalRecords.Text = "Network error"
                    MessageBox.Show($"HTTP Error: {response.StatusCode}", "Network Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Using
        Catch ex As Exception
            ShowRequests(New List(Of PaymentRequestModel)())
            LblTotalRecords.Text = "Error"
            MessageBox.Show($"Error loading payment requests: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The rows keep the server's order; nothing here sorts them.
    ''' </summary>
    Private Sub ShowRequests(list As List(Of PaymentRequestModel))
        requests = list
        ' A plain List does not tell the grid about later adds or removes, so changes are made by
        ' replacing the whole list through this method.
        DataGridRequests.DataSource = requests
    End Sub
End Class
