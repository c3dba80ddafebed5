' Shows the current account's invoices in a grid and lets the user approve post-payment, open
' invoice details and export the grid to CSV. The invoices come from a web endpoint, filtered by
' invoice type, date range and search text. The radio buttons, Search, Clear and RefreshData all
' call LoadInvoices, which replaces filteredInvoices and binds it to the grid. The formatting and
' click handlers look up invoices in that list by row index, so grid row order must match list
' order. The isLoading flag stops a second load from starting while one is waiting on the server,
' and an approval always ends by reloading the grid.
Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json

Public Class FrmInvoices
    ''' <summary>
    ''' True from just before the first request until the load's Finally block. LoadInvoices and the
    ''' radio handler check it so that loads never overlap.
    ''' </summary>
    Private isLoading As Boolean = False
    Private allInvoices As List(Of InvoiceDetailModel)
    ''' <summary>
    ''' The list bound to the grid. CellFormatting and CellClick index it by RowIndex, so it must be
    ''' the exact object set as DataSource.
    ''' </summary>
    Private filteredInvoices As List(Of InvoiceDetailModel)

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The order matters: fixed columns must exist before data is bound, and handlers are attached
    ''' before the first load. The default window is 30 days either side of now.
    ''' </summary>
    Private Sub FrmInvoices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set default date range (last 30 days to next 30 days)
        DateFrom.SelectedDate = DateTime.Now.AddDays(-30)
        DateTo.SelectedDate = DateTime.Now.AddDays(30)

        ' Setup DataGridView columns
        SetupDataGridView()

        ' Setup event handlers
        SetupEventHandlers()

        ' Load invoices
        LoadInvoices()
    End Sub

    ''' <summary>
    ''' Builds every grid column by hand. Each DataPropertyName must match a property of
    ''' InvoiceDetailModel, or that column stays blank.
    ''' </summary>
    Private Sub SetupDataGridView()
        ' With auto-generation off, only the columns added below appear, even if the model has
        ' more properties.
        DataGridInvoices.AutoGenerateColumns = False
        DataGridInvoices.Columns.Clear()

        ' ID Column
        Dim colID As New DataGridViewTextBoxColumn()
        ' The column Name values "InvoiceID", "Status" and "Action" are looked up by string in the
        ' handlers and in ApprovePostPayment, so renaming a column breaks them.
        colID.Name = "InvoiceID"
        colID.HeaderText = "ID"
        colID.DataPropertyName = "InvoiceID"
        colID.Width = 50
        colID.ReadOnly = True
        DataGridInvoices.Columns.Add(colID)

        ' Name Column
        Dim colName As New DataGridViewTextBoxColumn()
        colName.Name = "Name"
        colName.HeaderText = "Customer Name"
        colName.DataPropertyName = "Name"
        colName.Width = 150
        colName.ReadOnly = True
        DataGridInvoices.Columns.Add(colName)

        ' Phone Column
        Dim colPhone As New DataGridViewTextBoxColumn()
        colPhone.Name = "Phone"
        colPhone.HeaderText = "Phone"
        colPhone.DataPropertyName = "Phone"
        colPhone.Width = 100
        colPhone.ReadOnly = True
        DataGridInvoices.Columns.Add(colPhone)

        ' Email Column
        Dim colEmail As New DataGridViewTextBoxColumn()
        colEmail.Name = "Email"
        colEmail.HeaderText = "Email"
        colEmail.DataPropertyName = "Email"
        colEmail.Width = 150
        colEmail.ReadOnly = True
        DataGridInvoices.Columns.Add(colEmail)

        ' Amount Column
        Dim colAmount As New DataGridViewTextBoxColumn()
        colAmount.Name = "Amount"
        colAmount.HeaderText = "Amount"
        ' The Amount column shows CollectAmount; the column name and the property name differ.
        colAmount.DataPropertyName = "CollectAmount"
        colAmount.Width = 80
        ' The literal prefix comes first, then thousands separators and two decimals. For example,
        ' 1234.5 displays with the prefix followed by 1,234.50. This applies to display only; the
        ' CSV export writes the raw value.
        colAmount.DefaultCellStyle.Format = "QAR #,##0.00"
        colAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        colAmount.ReadOnly = True
        DataGridInvoices.Columns.Add(colAmount)

        ' Invoice Date Column
        Dim colInvoiceDate As New DataGridViewTextBoxColumn()
        colInvoiceDate.Name = "InvoiceDate"
        colInvoiceDate.HeaderText = "Invoice Date"
        colInvoiceDate.DataPropertyName = "InvoiceDate"
        colInvoiceDate.Width = 100
        ' A display format only. ExportToCSV calls Value.ToString(), so exported dates use the
        ' default culture format instead.
        colInvoiceDate.DefaultCellStyle.Format = "dd/MM/yyyy"
        colInvoiceDate.ReadOnly = True
        DataGridInvoices.Columns.Add(colInvoiceDate)

        ' Invoice Type Column
        Dim colInvoiceType As New DataGridViewTextBoxColumn()
        colInvoiceType.Name = "InvoiceType"
        colInvoiceType.HeaderText = "Type"
        colInvoiceType.DataPropertyName = "InvoiceTypeText"
        colInvoiceType.Width = 120
        colInvoiceType.ReadOnly = True
        DataGridInvoices.Columns.Add(colInvoiceType)

        ' Status Column
        Dim colStatus As New DataGridViewTextBoxColumn()
        colStatus.Name = "Status"
        colStatus.HeaderText = "Status"
        colStatus.DataPropertyName = "Status"
        colStatus.Width = 100
        colStatus.ReadOnly = True
        DataGridInvoices.Columns.Add(colStatus)

        ' Action Column (Approve Button)
        Dim colAction As New DataGridViewButtonColumn()
        ' The Action column has no DataPropertyName. Its text comes entirely from CellFormatting,
        ' row by row.
        colAction.Name = "Action"
        colAction.HeaderText = "Action"
        colAction.Text = "Approve"
        ' False makes each button show its cell value ("Approve" or "Not Required") instead of the
        ' column's Text.
        colAction.UseColumnTextForButtonValue = False
        colAction.Width = 80
        DataGridInvoices.Columns.Add(colAction)

        ' Description Column
        Dim colDescription As New DataGridViewTextBoxColumn()
        colDescription.Name = "Description"
        colDescription.HeaderText = "Description"
        colDescription.DataPropertyName = "Description"
        colDescription.Width = 150
        colDescription.ReadOnly = True
        DataGridInvoices.Columns.Add(colDescription)
    End Sub

    ''' <summary>
    ''' Uses AddHandler, so calling this more than once would attach each handler again and run it
    ''' twice per event.
    ''' </summary>
    Private Sub SetupEventHandlers()
        ' Radio button events
        AddHandler RadioAll.CheckedChanged, AddressOf RadioButton_CheckedChanged
        AddHandler RadioSingle.CheckedChanged, AddressOf RadioButton_CheckedChanged
        AddHandler RadioPrePost.CheckedChanged, AddressOf RadioButton_CheckedChanged
        AddHandler RadioSchedule.CheckedChanged, AddressOf RadioButton_CheckedChanged

        ' Button events
        AddHandler BtnSearch.Click, AddressOf BtnSearch_Click
        AddHandler BtnClearDates.Click, AddressOf BtnClearDates_Click

        ' Context menu events
        AddHandler ViewDetailsToolStripMenuItem.Click, AddressOf ViewDetailsToolStripMenuItem_Click
        AddHandler ApprovePostPaymentToolStripMenuItem.Click, AddressOf ApprovePostPaymentToolStripMenuItem_Click
        AddHandler ResendInvoiceToolStripMenuItem.Click, AddressOf ResendInvoiceToolStripMenuItem_Click

        ' Grid events
        AddHandler DataGridInvoices.CellFormatting, AddressOf DataGridInvoices_CellFormatting
        AddHandler DataGridInvoices.DoubleClick, AddressOf DataGridInvoices_DoubleClick
        AddHandler DataGridInvoices.CellClick, AddressOf DataGridInvoices_CellClick
    End Sub

    ''' <summary>
    ''' Switching radios raises CheckedChanged on both the old and new button. The first call sets
    ''' isLoading before awaiting, so the second call is skipped and only one request is sent.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(sender As Object, e As EventArgs)
        If Not isLoading Then
            LoadInvoices()
        End If
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs)
        LoadInvoices()
    End Sub

    ''' <summary>
    ''' Restores the same 30-day window that Load sets, empties the search box, and reloads.
    ''' </summary>
    Private Sub BtnClearDates_Click(sender As Object, e As EventArgs)
        DateFrom.SelectedDate = DateTime.Now.AddDays(-30)
        DateTo.SelectedDate = DateTime.Now.AddDays(30)
        TxtSearch.Text = String.Empty
        LoadInvoices()
    End Sub

    ''' <summary>
    ''' Sets status colours and the Action button text every time a cell is painted. It reads the
    ''' invoice from filteredInvoices at the same row index.
    ''' </summary>
    Private Sub DataGridInvoices_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        ' For header cells RowIndex is -1, and AndAlso stops there before filteredInvoices is
        ' touched.
        If e.RowIndex >= 0 AndAlso e.RowIndex < filteredInvoices.Count Then
            Dim currentInvoice As InvoiceDetailModel = filteredInvoices(e.RowIndex)

            ' Format status column with colors
            If DataGridInvoices.Columns(e.ColumnIndex).Name = "Status" AndAlso e.Value IsNot Nothing Then
                Dim statusText As String = e.Value.ToString()
                ' The comparison is case-insensitive through ToLower. Statuses not listed here
                ' keep the grid's default style.
                Select Case statusText.ToLower()
                    Case "paid", "completed"
                        e.CellStyle.ForeColor = Color.Green
                        e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Bold)
                    Case "overdue", "expired"
                        e.CellStyle.ForeColor = Color.Red
                        e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Bold)
                    Case "pending", "post-payment due"
                        e.CellStyle.ForeColor = Color.Orange
                        e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Bold)
                    Case "partially paid", "pre-payment collected"
                        e.CellStyle.ForeColor = Color.Blue
                        e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Bold)
                End Select
            End If

            ' Format Action column - show Approve button only for Pre/Post invoices with pre-payment collected and not done
            If DataGridInvoices.Columns(e.ColumnIndex).Name = "Action" Then
                ' This eligibility rule (type 2, pre-payment collected, action not done) is
                ' repeated in CellClick and in the context-menu handler. All three must stay the
                ' same. Type 2 is the value sent as "type=2" when RadioPrePost is checked.
                If currentInvoice.InvoiceType = 2 AndAlso currentInvoice.PrePaidCollected AndAlso Not currentInvoice.ActionIsDone Then
                    e.Value = "Approve"
                    e.CellStyle.BackColor = Color.FromArgb(15, 116, 220)
                    e.CellStyle.ForeColor = Color.White
                    e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Bold)
                Else
                    ' Ineligible rows still hold a button cell. Its text and background are set to
                    ' Transparent.
                    e.Value = "Not Required"
                    e.CellStyle.BackColor = Color.Transparent
                    e.CellStyle.ForeColor = Color.Transparent
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicks land here from anywhere in the grid. Only Action-column clicks on eligible rows go on
    ''' to approval; header clicks (index -1) are ignored.
    ''' </summary>
    Private Sub DataGridInvoices_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Handle action button click
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.RowIndex < filteredInvoices.Count Then
            If DataGridInvoices.Columns(e.ColumnIndex).Name = "Action" Then
                Dim selectedInvoice As InvoiceDetailModel = filteredInvoices(e.RowIndex)

                ' Only allow approve if it's a Pre/Post invoice with pre-payment collected and not already done
                If selectedInvoice.InvoiceType = 2 AndAlso selectedInvoice.PrePaidCollected AndAlso Not selectedInvoice.ActionIsDone Then
                    ApprovePostPayment(selectedInvoice.InvoiceID)
                End If
            End If
        End If
    End Sub

    Private Sub DataGridInvoices_DoubleClick(sender As Object, e As EventArgs)
        ViewSelectedInvoice()
    End Sub

    Private Sub ViewDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ViewSelectedInvoice()
    End Sub

    ''' <summary>
    ''' Uses the first selected row's bound object rather than filteredInvoices, so it works even if
    ''' the row index and list index differ.
    ''' </summary>
    Private Sub ViewSelectedInvoice()
        If DataGridInvoices.SelectedRows.Count > 0 Then
            Try
                ' The cast throws if the row is not bound to an InvoiceDetailModel. The Catch
                ' turns that into an error message.
                Dim selectedInvoice As InvoiceDetailModel = DirectCast(DataGridInvoices.SelectedRows(0).DataBoundItem, InvoiceDetailModel)
                Dim detailsForm As New FrmInvoiceDetails(selectedInvoice.InvoiceID)
                ' Opened modally. The grid is not reloaded when the dialog closes.
                detailsForm.ShowDialog(Me)
            Catch ex As Exception
                MessageBox.Show($"Error opening invoice details: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Please select an invoice to view details.", "No Selection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Context-menu route to approval. With no row selected it does nothing; with an ineligible row
    ''' it explains why instead of calling the API.
    ''' </summary>
    Private Sub ApprovePostPaymentToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If DataGridInvoices.SelectedRows.Count > 0 Then
            Dim selectedInvoice As InvoiceDetailModel = DirectCast(DataGridInvoices.SelectedRows(0).DataBoundItem, InvoiceDetailModel)

            ' Only allow approve if it's a Pre/Post invoice with pre-payment collected and not already done
            If selectedInvoice.InvoiceType = 2 AndAlso selectedInvoice.PrePaidCollected AndAlso Not selectedInvoice.ActionIsDone Then
                ApprovePostPayment(selectedInvoice.InvoiceID)
            Else
                MessageBox.Show("This invoice cannot be approved. Either it's not a Pre/Post invoice, pre-payment is not collected, or it's already approved.", "Cannot Approve", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub ResendInvoiceToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If DataGridInvoices.SelectedRows.Count > 0 Then
            MessageBox.Show("Resend invoice functionality coming soon!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub LinkExportCSV_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkExportCSV.LinkClicked
        ExportDataGridToCSV()
    End Sub

    ''' <summary>
    ''' Stops early when the grid has no rows. It writes the file only if the user confirms the save
    ''' dialog.
    ''' </summary>
    Private Sub ExportDataGridToCSV()
        ' Check if DataGridView has rows
        If DataGridInvoices.Rows.Count = 0 Then
            MessageBox.Show("No data to export.", "Export", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Show Save File Dialog
        Using saveFileDialog As New SaveFileDialog()
            saveFileDialog.Filter = "CSV File (*.csv)|*.csv"
            saveFileDialog.Title = "Save Exported Data"
            ' The suggested name includes a timestamp down to the second, so repeated exports do
            ' not collide by default.
            saveFileDialog.FileName = "Invoices_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & ".csv"

            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                Dim filePath As String = saveFileDialog.FileName
                ExportToCSV(filePath)
                MessageBox.Show($"Exported successfully to: {filePath}", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using
    End Sub

    Private Sub ExportToCSV(filePath As String)
        ' The second argument, False, overwrites an existing file instead of appending to it.
        Using writer As New System.IO.StreamWriter(filePath, False, Encoding.UTF8)
            ' Write headers
            Dim headers = DataGridInvoices.Columns.Cast(Of DataGridViewColumn)() _
            .Where(Function(col) col.Visible AndAlso col.Name <> "Action") _
            .Select(Function(col) $"""{col.HeaderText}""")
            ' Header and row filters both drop the Action column and hidden columns, so each row
            ' has the same number of fields as the header.
            writer.WriteLine(String.Join(",", headers))

            ' Write rows
            For Each row As DataGridViewRow In DataGridInvoices.Rows
                ' Skips the grid's blank new-row placeholder if one is shown.
                If Not row.IsNewRow Then
                    ' Each value is quoted and inner quotes are doubled. For example, Say "hi" is
                    ' written as "Say ""hi""". A null cell becomes "".
                    Dim cells = row.Cells.Cast(Of DataGridViewCell)() _
                    .Where(Function(c) c.OwningColumn.Visible AndAlso c.OwningColumn.Name <> "Action") _
                    .Select(Function(c) $"""{If(c.Value IsNot Nothing, c.Value.ToString().Replace("""", """"""), "")}""")
                    writer.WriteLine(String.Join(",", cells))
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Public entry point so other forms can request a reload. It is ignored if a load is already
    ''' running.
    ''' </summary>
    Public Sub RefreshData()
        LoadInvoices()
    End Sub

    Private Sub LblTotalRecords_Click(sender As Object, e As EventArgs) Handles LblTotalRecords.Click

    End Sub

    Private Sub DataGridInvoices_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridInvoices.CellContentClick

    End Sub

    ''' <summary>
    ''' Async Sub: it runs synchronously up to the first Await, then resumes on the UI thread. On
    ''' every outcome it leaves filteredInvoices bound to the grid.
    ''' </summary>
    Private Async Sub LoadInvoices()
        ' A request made while a load is still running is dropped, not queued.
        If isLoading Then Return

        Try
            ' Set before any Await, so re-entrant calls that happen before the request returns see
            ' it.
            isLoading = True
            LblTotalRecords.Text = "Loading..."
            ' Unbinding first empties the grid while the request is pending.
            DataGridInvoices.DataSource = Nothing

            Using client As New HttpClient()
                With client
                    ' Each load creates its own HttpClient, so this header is added once per
                    ' request.
                    .DefaultRequestHeaders.Add("Authorization", $"Bearer {config.APIKey}")

                    ' Build query parameters
                    Dim queryParams As New List(Of String)()
                    ' Every query is scoped to the signed-in user's account.
                    queryParams.Add($"accountid={AccountModule.CurrentUser.UserSequence}")

                    ' Add invoice type filter
                    If RadioSingle.Checked Then
                        ' Exactly one type parameter is always sent; when no specific radio is
                        ' checked it is "all".
                        queryParams.Add("type=1")
                    ElseIf RadioPrePost.Checked Then
                        queryParams.Add("type=2")
                    ElseIf RadioSchedule.Checked Then
                        queryParams.Add("type=3")
                    Else
                        queryParams.Add("type=all")
                    End If

                    ' Add date filters
                    If DateFrom.SelectedDate <> Nothing Then
                        ' Dates are sent as yyyy-MM-dd with no time part. A filter is skipped when
                        ' its picker compares equal to Nothing.
                        queryParams.Add($"fromdate={DateFrom.SelectedDate:yyyy-MM-dd}")
                    End If
                    If DateTo.SelectedDate <> Nothing Then
                        queryParams.Add($"todate={DateTo.SelectedDate:yyyy-MM-dd}")
                    End If

                    ' Add search filter
                    If Not String.IsNullOrWhiteSpace(TxtSearch.Text) Then
                        ' Escaping stops user text from breaking the query. For example, A&B is
                        ' sent as search=A%26B instead of starting a new parameter.
                        queryParams.Add($"search={Uri.EscapeDataString(TxtSearch.Text)}")
                    End If

                    ' Construct the URL with query parameters
                    Dim queryString As String = String.Join("&", queryParams)
                    ' Parameters are joined with "&" after a single "?", for example
                    ' accountid=7&type=2&search=x.
                    Dim apiUrl As String = $"{config.BaseURL}/GetInvoices.ashx?{queryString}"

                    ' Make the API call
                    Dim response As HttpResponseMessage = Await client.GetAsync(apiUrl)

                    If response.IsSuccessStatusCode Then
                        Dim jsonResponse As String = Await response.Content.ReadAsStringAsync()
                        Dim apiResponse As InvoicesApiResponseModel = JsonConvert.DeserializeObject(Of InvoicesApiResponseModel)(jsonResponse)

                        ' A successful HTTP status is not enough: the JSON success flag must be
                        ' true and data must be present.
                        If apiResponse.success AndAlso apiResponse.data IsNot Nothing Then
                            allInvoices = apiResponse.data
                            ' Copies the server list into a new list, so changes to
                            ' filteredInvoices do not affect allInvoices.
                            filteredInvoices = New List(Of InvoiceDetailModel)(allInvoices)
                            DataGridInvoices.DataSource = filteredInvoices
                            ' The count shown is the server's totalRecords, not the number of rows
                            ' bound.
                            LblTotalRecords.Text = $"Total: {apiResponse.totalRecords} records"
                        Else
                            MessageBox.Show($"Error loading invoices: {apiResponse.message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            LblTotalRecords.Text = "Error loading data"
                            ' Each failure path binds empty lists, so the handlers that index
                            ' filteredInvoices never see rows from an earlier load.
                            allInvoices = New List(Of InvoiceDetailModel)()
                            filteredInvoices = New List(Of InvoiceDetailModel)()
                            DataGridInvoices.DataSource = filteredInvoices
                        End If
                    Else
                        MessageBox.Show($"HTTP Error: {response.StatusCode}", "Network Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        LblTotalRecords.Text = "Network error"
                        allInvoices = New List(Of InvoiceDetailModel)()
                        filteredInvoices = New List(Of InvoiceDetailModel)()
                        DataGridInvoices.DataSource = filteredInvoices
                    End If
                End With
            End Using
        Catch ex As Exception
            ' Catches exceptions from the request and from deserialisation, including a null
            ' response object, and resets to an empty grid.
            MessageBox.Show($"Error loading invoices: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LblTotalRecords.Text = "Error"
            allInvoices = New List(Of InvoiceDetailModel)()
            filteredInvoices = New List(Of InvoiceDetailModel)()
            DataGridInvoices.DataSource = filteredInvoices
        Finally
            ' Cleared on every path, so a failed load does not block later reloads.
            isLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, marks the row as processing, posts the invoice id, and reports the
    ''' result. Every outcome after confirmation triggers LoadInvoices.
    ''' </summary>
    Private Async Sub ApprovePostPayment(invoiceId As Integer)
        ' Confirm action
        Dim result = MessageBox.Show($"Approve post-payment for Invoice #{invoiceId}?" & vbCrLf & vbCrLf & "This will enable the customer to make the second payment.", "Confirm Approval", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        ' Choosing No leaves the grid and server untouched.
        If result = DialogResult.Yes Then
            Try
                ' Update UI to show processing
                For Each row As DataGridViewRow In DataGridInvoices.Rows
                    ' Finds the row by its InvoiceID cell value. The loop stops at the first
                    ' match.
                    If Not row.IsNewRow AndAlso Convert.ToInt32(row.Cells("InvoiceID").Value) = invoiceId Then
                        row.Cells("Action").Value = "Processing..."
                        Exit For
                    End If
                Next

                ' Call API to approve post-payment
                Using client As New HttpClient()
                    client.DefaultRequestHeaders.Add("Authorization", $"Bearer {config.APIKey}")

                    ' The request body is JSON of the form {"invoiceId":123}, sent as
                    ' application/json.
                    Dim payload As New With {.invoiceId = invoiceId}
                    Dim jsonPayload As String = JsonConvert.SerializeObject(payload)
                    Dim content As New StringContent(jsonPayload, Encoding.UTF8, "application/json")

                    Dim response As HttpResponseMessage = Await client.PostAsync($"{config.BaseURL}UpdateAction.ashx", content)

                    If response.IsSuccessStatusCode Then
                        Dim responseContent As String = Await response.Content.ReadAsStringAsync()
                        ' Only success and message are read from the response; any other fields
                        ' are ignored.
                        Dim approveResponse = JsonConvert.DeserializeAnonymousType(responseContent, New With {.success = False, .message = ""})

                        If approveResponse.success Then
                            MessageBox.Show("Post-payment approved successfully!" & vbCrLf & vbCrLf & "The customer can now make the second payment.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Refresh the grid
                            LoadInvoices()
                        Else
                            MessageBox.Show($"Error: {approveResponse.message}", "API Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Reloading discards the "Processing..." text and shows the server's
                            ' current state.
                            LoadInvoices() ' Refresh to show original state
                        End If
                    Else
                        ' Error responses are read too, because the body may carry a message.
                        Dim errorContent As String = Await response.Content.ReadAsStringAsync()
                        Try
                            Dim errorResponse = JsonConvert.DeserializeAnonymousType(errorContent, New With {.success = False, .message = ""})
                            MessageBox.Show($"Error: {errorResponse.message}", "API Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Catch
                            ' Used when the error body is not JSON of the expected shape, so the
                            ' status code is shown instead.
                            MessageBox.Show($"HTTP Error: {response.StatusCode}", "Network Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        LoadInvoices() ' Refresh to show original state
                    End If
                End Using

            Catch ex As Exception
                MessageBox.Show($"Error approving post-payment: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Also covers network failures. The reload resets the row, unless a load is
                ' already running, in which case LoadInvoices returns at once.
                LoadInvoices() ' Refresh to show original state
            End Try
        End If
    End Sub
End Class
