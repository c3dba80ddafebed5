''' <summary>
''' A dialog where the user splits an invoice amount into dated payments, edited in a grid bound to
''' a two-column DataTable. The caller sets the target amount and any prior schedule before showing
''' the form. Load builds the table, wires the handlers, fills rows from the prior schedule and
''' computes the running total. Each cell change recomputes the sum and enables OK only when it is
''' within 0.01 of the target, and OK runs a fuller check before closing with DialogResult.OK, after
''' which the caller reads the rows through GetSchedule. One hidden DateTimePicker is placed over
''' whichever date cell is clicked, and its Tag carries the cell it writes to.
''' </summary>
Public Class FrmSchedulePayment
    ''' <summary>
    ''' Target the schedule must match; it is compared in ValidateScheduleTotal and ValidateForm and
    ''' stays 0 if SetTotalAmount is never called.
    ''' </summary>
    Private totalAmount As Decimal
    ''' <summary>
    ''' Created in InitializeDataGrid during Load, so GetSchedule needs the form to have loaded
    ''' first.
    ''' </summary>
    Private scheduleTable As DataTable
    ''' <summary>
    ''' Only read when Load fills the grid; edits go into scheduleTable, not back into this list.
    ''' </summary>
    Private currentSchedule As List(Of SchedulePaymentRuleModel)

    ' Date time picker UI control
    Private datePicker As DateTimePicker

    ''' <summary>
    ''' Call before the form loads: the OK button state is decided during Load against this value
    ''' and is not recomputed here.
    ''' </summary>
    Public Sub SetTotalAmount(amount As Decimal)
        totalAmount = amount
        LblTotalAmount.Text = amount.ToString("QAR #,##0.00")
    End Sub

    Public Sub SetCurrentSchedule(schedule As List(Of SchedulePaymentRuleModel))
        ' Nothing becomes an empty list so LoadCurrentSchedule can iterate without a null check.
        currentSchedule = If(schedule, New List(Of SchedulePaymentRuleModel)())
    End Sub

    Public Function GetSchedule() As List(Of SchedulePaymentRuleModel)
        Dim schedule As New List(Of SchedulePaymentRuleModel)()
        ' Rows missing a date or an amount are skipped, and RuleID is renumbered by output
        ' position, e.g. rows (date, 100), (blank, blank), (date, 50) give RuleIDs 1 and 2.
        For Each row As DataRow In scheduleTable.Rows
            If Not IsDBNull(row("PaymentDate")) AndAlso Not IsDBNull(row("Amount")) Then
                Dim newItem As New SchedulePaymentRuleModel()
                newItem.RuleID = schedule.Count + 1
                newItem.PaymentDate = Convert.ToDateTime(row("PaymentDate"))
                newItem.Amount = Convert.ToDecimal(row("Amount"))
                schedule.Add(newItem)
            End If
        Next
        Return schedule
    End Function


    Private Sub FrmSchedulePayment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Order matters: the table and picker must exist before rows are loaded, and the total is
        ' computed last so the label and OK button reflect the loaded rows.
        InitializeDataGrid()
        SetupEventHandlers()
        LoadCurrentSchedule()
        CalculateScheduleTotal()
    End Sub

    Private Sub InitializeDataGrid()
        scheduleTable = New DataTable()
        ' Typed columns make the bound cells hold Date and Decimal values, which the Convert calls
        ' elsewhere rely on.
        scheduleTable.Columns.Add("PaymentDate", GetType(Date))
        scheduleTable.Columns.Add("Amount", GetType(Decimal))

        DataGridSchedule.DataSource = scheduleTable
        ' Binding first lets the grid generate its own columns; FormatDataGridView clears them and
        ' adds its own, which reattach to the table through DataPropertyName.
        FormatDataGridView()
        SetupDateTimePicker()
    End Sub

    Private Sub FormatDataGridView()
        With DataGridSchedule
            .AutoGenerateColumns = False
            ' Adding rows leaves a trailing new row, which the IsNewRow checks in
            ' CalculateScheduleTotal and ValidateForm skip.
            .AllowUserToAddRows = True
            .AllowUserToDeleteRows = True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = False
            .RowHeadersVisible = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            ' Clear existing columns
            .Columns.Clear()

            ' Payment Date column with date format
            Dim dateColumn As New DataGridViewTextBoxColumn()
            dateColumn.HeaderText = "Payment Date"
            ' ValidateForm looks cells up by this name, while CellClick relies on this being
            ' column index 0.
            dateColumn.Name = "PaymentDate"
            dateColumn.DataPropertyName = "PaymentDate"
            dateColumn.DefaultCellStyle.Format = "MM/dd/yyyy"
            dateColumn.FillWeight = 50
            .Columns.Add(dateColumn)

            ' Amount column with currency format
            Dim amountColumn As New DataGridViewTextBoxColumn()
            amountColumn.HeaderText = "Amount"
            amountColumn.DataPropertyName = "Amount"
            ' The literal "QAR" prefix means an unedited cell's formatted value starts with it,
            ' which CellValidating strips before parsing.
            amountColumn.DefaultCellStyle.Format = "QAR #,##0.00"
            amountColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Looked up by this name in the totals, and by index 1 in CellValidating.
            amountColumn.Name = "Amount"
            amountColumn.FillWeight = 50
            .Columns.Add(amountColumn)

        End With
    End Sub

    Private Sub SetupDateTimePicker()
        datePicker = New DateTimePicker()
        datePicker.Format = DateTimePickerFormat.Short
        datePicker.Visible = False
        ' As a child of the grid, the picker can take GetCellDisplayRectangle coordinates, which
        ' are grid-relative, directly as its Location.
        DataGridSchedule.Controls.Add(datePicker)

        ' Handle date picker events
        AddHandler datePicker.ValueChanged, AddressOf DateTimePicker_ValueChanged
        AddHandler datePicker.Leave, AddressOf DateTimePicker_Leave
        AddHandler datePicker.KeyPress, AddressOf DateTimePicker_KeyPress
    End Sub

    Private Sub SetupEventHandlers()
        ' DataGridView events
        AddHandler DataGridSchedule.CellClick, AddressOf DataGridSchedule_CellClick
        AddHandler DataGridSchedule.CellValueChanged, AddressOf DataGridSchedule_CellValueChanged
        AddHandler DataGridSchedule.CellEndEdit, AddressOf DataGridSchedule_CellEndEdit
        AddHandler DataGridSchedule.Scroll, AddressOf DataGridSchedule_Scroll
        AddHandler DataGridSchedule.CellValidating, AddressOf DataGridSchedule_CellValidating

        ' Button events
        AddHandler BtnOK.Click, AddressOf BtnOK_Click
        AddHandler BtnCancel.Click, AddressOf BtnCancel_Click
    End Sub

    Private Sub LoadCurrentSchedule()
        ' Add existing schedule items to grid
        For Each item In currentSchedule
            Dim row As DataRow = scheduleTable.NewRow()
            row("PaymentDate") = item.PaymentDate
            row("Amount") = item.Amount
            scheduleTable.Rows.Add(row)
        Next

        ' Add some empty rows for new entries
        If scheduleTable.Rows.Count = 0 Then
            For i = 1 To 3
                scheduleTable.Rows.Add(scheduleTable.NewRow())
            Next
        End If
    End Sub

    Private Sub DataGridSchedule_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' RowIndex >= 0 excludes header clicks; only the date column gets the picker.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = 0 Then
            ' Date column clicked - show date picker in place
            ShowDateTimePicker(e.RowIndex, e.ColumnIndex)
        End If
    End Sub

    Private Sub ShowDateTimePicker(rowIndex As Integer, columnIndex As Integer)
        ' Passing True clips the rectangle to the visible part of the cell.
        Dim rect As Rectangle = DataGridSchedule.GetCellDisplayRectangle(columnIndex, rowIndex, True)
        datePicker.Size = rect.Size
        datePicker.Location = rect.Location

        ' Detach from the previous cell so presetting the value does not overwrite it
        datePicker.Tag = Nothing

        ' Set current value if exists
        Dim currentValue = DataGridSchedule.Rows(rowIndex).Cells(columnIndex).Value
        If currentValue IsNot Nothing AndAlso Not IsDBNull(currentValue) Then
            datePicker.Value = Convert.ToDateTime(currentValue)
        Else
            ' Default to 30 days from today
            datePicker.Value = Date.Today.AddDays(30)
        End If

        datePicker.Visible = True
        datePicker.Focus()

        ' Store position for later update
        datePicker.Tag = New Point(columnIndex, rowIndex)
    End Sub

    Private Sub DateTimePicker_ValueChanged(sender As Object, e As EventArgs)
        If datePicker.Tag IsNot Nothing Then
            Dim pos As Point = CType(datePicker.Tag, Point)
            ' Writing through the grid cell updates the bound DataRow and raises CellValueChanged,
            ' which recalculates the total.
            DataGridSchedule.Rows(pos.Y).Cells(pos.X).Value = datePicker.Value
        End If
    End Sub

    Private Sub DateTimePicker_Leave(sender As Object, e As EventArgs)
        datePicker.Visible = False
        DataGridSchedule.Focus()
    End Sub

    Private Sub DateTimePicker_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter or Tab only hide the picker; each change was already written to the cell, so
        ' nothing else needs saving.
        If e.KeyChar = Convert.ToChar(Keys.Return) Or e.KeyChar = Convert.ToChar(Keys.Tab) Then
            datePicker.Visible = False
            DataGridSchedule.Focus()
        End If
    End Sub

    Private Sub DataGridSchedule_Scroll(sender As Object, e As ScrollEventArgs)
        ' Hide date picker when scrolling
        datePicker.Visible = False
    End Sub

    Private Sub DataGridSchedule_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs)
        ' Index 1 is the Amount column.
        If e.ColumnIndex = 1 Then ' Validate amount column
            Dim value As Decimal
            ' A blank cell is accepted. value then stays 0, so the negative check passes. A cell
            ' left unedited shows its amount in the column's "QAR" format, so the prefix is dropped.
            If Not String.IsNullOrWhiteSpace(e.FormattedValue.ToString()) AndAlso Not Decimal.TryParse(e.FormattedValue.ToString().Replace("QAR", ""), value) Then
                ' Cancelling keeps the cell in edit mode until a valid amount is entered; e.g.
                ' "QAR 1,250.00" becomes " 1,250.00", which Decimal.TryParse accepts.
                MessageBox.Show("Please enter a valid amount.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            ElseIf value < 0 Then
                MessageBox.Show("Amount cannot be negative.", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub DataGridSchedule_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
        ' Negative indexes are header changes and do not affect the total.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            CalculateScheduleTotal()
        End If
    End Sub

    Private Sub DataGridSchedule_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        ' Recalculates once an edit is committed as well as on each value change.
        CalculateScheduleTotal()
    End Sub

    Private Sub CalculateScheduleTotal()
        Try
            Dim total As Decimal = 0

            ' Reads grid cells rather than the table; a DBNull cell turns into an empty string,
            ' fails TryParse and adds 0, e.g. 600, blank, 400 total 1000.
            For Each row As DataGridViewRow In DataGridSchedule.Rows
                If Not row.IsNewRow AndAlso row.Cells("Amount").Value IsNot Nothing Then
                    Dim value As Decimal = 0
                    If Decimal.TryParse(row.Cells("Amount").Value.ToString(), value) Then
                        total += value
                    End If
                End If
            Next

            LblScheduleTotal.Text = total.ToString("QAR #,##0.00")
            ValidateScheduleTotal(total)
        Catch ex As Exception
            ' Any exception is shown instead of escaping from the event handler that called this.
            MessageBox.Show("Error calculating schedule total: " & ex.Message)
        End Try
    End Sub

    Private Sub ValidateScheduleTotal(scheduleTotal As Decimal)
        ' A difference under 0.01 counts as a match: target 1000 against 999.995 matches, against
        ' 999.99 it does not.
        Dim difference As Decimal = Math.Abs(totalAmount - scheduleTotal)
        If difference < 0.01D Then
            LblValidation.Text = "✓ Schedule total matches invoice total"
            LblValidation.ForeColor = Color.Green
            ' OK is enabled only here, so BtnOK_Click runs only while the live total matches;
            ' ValidateForm still checks again.
            BtnOK.Enabled = True
        Else
            LblValidation.Text = $"⚠ Schedule total ({scheduleTotal:QAR #,##0.00}) must equal invoice total ({totalAmount:QAR #,##0.00})"
            LblValidation.ForeColor = Color.Red
            BtnOK.Enabled = False
        End If
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs)
        If ValidateForm() Then
            ' The caller sees OK and can then read the rows with GetSchedule.
            DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stops at the first problem with a message: incomplete rows and past dates per row, then at
    ''' least one positive payment, then the total, then duplicate dates.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ' Check if we have any payments
        Dim paymentCount As Integer = 0
        Dim totalScheduleAmount As Decimal = 0

        ' Count and validate all rows
        For Each row As DataGridViewRow In DataGridSchedule.Rows
            If Not row.IsNewRow Then
                Dim hasDate = row.Cells("PaymentDate").Value IsNot Nothing AndAlso Not IsDBNull(row.Cells("PaymentDate").Value)
                Dim hasAmount = row.Cells("Amount").Value IsNot Nothing AndAlso Not IsDBNull(row.Cells("Amount").Value)

                If hasDate AndAlso hasAmount Then
                    Dim amount As Decimal = 0
                    ' A zero amount passes validation but is neither counted nor date-checked, so
                    ' a zero row with a past date is accepted.
                    If Decimal.TryParse(row.Cells("Amount").Value.ToString(), amount) AndAlso amount > 0 Then
                        paymentCount += 1
                        totalScheduleAmount += amount

                        Dim paymentDate As Date = Convert.ToDateTime(row.Cells("PaymentDate").Value)
                        ' Today's date equals Date.Today at midnight and passes; only earlier days
                        ' fail.
                        If paymentDate < Date.Today Then
                            MessageBox.Show($"Payment date in row {row.Index + 1} cannot be in the past.", "Invalid Date", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If
                    End If
                ElseIf hasDate Or hasAmount Then
                    ' If only one field is filled, show warning
                    MessageBox.Show($"Row {row.Index + 1} is incomplete. Please enter both date and amount, or leave both empty.", "Incomplete Row", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
            End If
        Next

        ' Check if we have any payments after validation
        If paymentCount = 0 Then
            MessageBox.Show("Please add at least one payment to the schedule.", "No Payments", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        ' Validate total amount matches
        Dim difference As Decimal = Math.Abs(totalAmount - totalScheduleAmount)
        ' Same 0.01 tolerance as ValidateScheduleTotal, but only positive amounts from complete
        ' rows are summed here.
        If difference >= 0.01D Then
            MessageBox.Show($"The total of scheduled payments ({totalScheduleAmount:QAR #,##0.00}) must equal the invoice total ({totalAmount:QAR #,##0.00}).", "Total Mismatch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        ' Additional validation: Check for duplicate dates
        Dim dateList As New List(Of Date)
        For Each row As DataGridViewRow In DataGridSchedule.Rows
            If Not row.IsNewRow Then
                Dim dateValue = row.Cells("PaymentDate").Value
                If dateValue IsNot Nothing AndAlso Not IsDBNull(dateValue) Then
                    Dim paymentDate As Date
                    If Date.TryParse(dateValue.ToString(), paymentDate) Then
                        If dateList.Contains(paymentDate.Date) Then
                            MessageBox.Show($"Duplicate payment date found: {paymentDate:MM/dd/yyyy}. Each payment must have a unique date.", "Duplicate Date", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If
                        dateList.Add(paymentDate.Date)
                    End If
                End If
            End If
        Next

        Return True
    End Function

    Private Sub AddQuickTemplates()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        ' Escape while the picker is shown only hides it, and returning True keeps the key from
        ' going further; otherwise the base class handles it.
        If keyData = Keys.Escape Then
            If datePicker.Visible Then
                datePicker.Visible = False
                DataGridSchedule.Focus()
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub LblValidation_Click(sender As Object, e As EventArgs) Handles LblValidation.Click

    End Sub
End Class
