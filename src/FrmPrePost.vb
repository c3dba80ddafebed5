''' <summary>
''' A dialog that splits a known total into a pre-payment and a post-payment amount and returns them
''' to the caller as a PrePostPaymentRuleModel. The caller should set the total with SetTotalAmount,
''' can seed both boxes with SetCurrentConfig, and reads the result through GetConfig after
''' DialogResult.OK. While the user types, ValidateAmounts compares the two amounts with the total
''' and enables OK only when they match within 0.01. Each box auto-fills the other when that other
''' box is empty or "0.00".
''' </summary>
Public Class FrmPrePost
    ''' <summary>
    ''' The target sum for both amounts. ValidateAmounts reads it as soon as the form loads, so set
    ''' it before showing the dialog.
    ''' </summary>
    Private totalAmount As Decimal
    Private currentConfig As PrePostPaymentRuleModel

    Public Sub SetTotalAmount(amount As Decimal)
        totalAmount = amount
        ' For example, 12345.6 displays as "QAR 12,345.60", where "QAR" is copied as literal text.
        LblTotalAmount.Text = amount.ToString("QAR #,##0.00")
    End Sub

    Public Sub SetCurrentConfig(config As PrePostPaymentRuleModel)
        ' The config must not be null. If this is called before Load, the TextChanged handlers are
        ' not attached yet, so validation first runs from Load.
        currentConfig = config

        ' Load existing config into textboxes
        TxtPrePayment.Text = config.PrePaidAmount.ToString("F2")
        TxtPostPayment.Text = config.PostPaidAmount.ToString("F2")
    End Sub

    Public Function GetConfig() As PrePostPaymentRuleModel
        Dim config As New PrePostPaymentRuleModel

        ' A failed parse leaves the amount at zero, so a blank or bad box comes back as 0.
        Decimal.TryParse(TxtPrePayment.Text, config.PrePaidAmount)
        Decimal.TryParse(TxtPostPayment.Text, config.PostPaidAmount)

        Return config
    End Function

    Private Sub FrmPrePost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Handlers are attached here rather than at construction, so text seeded earlier does not
        ' trigger validation. ValidateAmounts then sets the first label and OK state.
        SetupEventHandlers()
        ValidateAmounts()
        TxtPrePayment.Focus()
        TxtPrePayment.SelectAll()
    End Sub

    Private Sub SetupEventHandlers()
        AddHandler TxtPrePayment.TextChanged, AddressOf TextBox_TextChanged
        AddHandler TxtPostPayment.TextChanged, AddressOf TextBox_TextChanged
        AddHandler TxtPrePayment.KeyPress, AddressOf TextBox_KeyPress
        AddHandler TxtPostPayment.KeyPress, AddressOf TextBox_KeyPress
        AddHandler TxtPrePayment.Leave, AddressOf TextBox_Leave
        AddHandler TxtPostPayment.Leave, AddressOf TextBox_Leave
        AddHandler BtnOK.Click, AddressOf BtnOK_Click
        AddHandler BtnCancel.Click, AddressOf BtnCancel_Click
    End Sub

    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Allow only numbers, decimal point, and control keys
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If

        ' Only allow one decimal point; a point in the selection is typed over
        If e.KeyChar = "."c Then
            Dim box = CType(sender, TextBox)
            ' For example, with text "12.5" and ".5" selected, a typed point replaces the
            ' selection and is allowed. With nothing selected it is blocked.
            If box.Text.IndexOf("."c) > -1 AndAlso box.SelectedText.IndexOf("."c) = -1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TextBox_Leave(sender As Object, e As EventArgs)
        Dim box = CType(sender, TextBox)

        ' Format to 2 decimal places when leaving the field
        If String.IsNullOrWhiteSpace(box.Text) Then
            ' A blank box becomes "0.00", which the auto-fill handlers treat as empty.
            box.Text = "0.00"
        Else
            Dim Value As Decimal
            If Decimal.TryParse(box.Text, Value) Then
                box.Text = Value.ToString("F2")
            Else
                box.Text = "0.00"
            End If
        End If

        ValidateAmounts()
    End Sub

    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs)
        ValidateAmounts()
    End Sub

    Private Sub ValidateAmounts()
        Dim prePay As Decimal = 0
        Dim postPay As Decimal = 0

        Decimal.TryParse(TxtPrePayment.Text, prePay)
        Decimal.TryParse(TxtPostPayment.Text, postPay)

        Dim sum As Decimal = prePay + postPay
        Dim difference As Decimal = Math.Abs(totalAmount - sum)

        ' Allow small rounding differences (0.01)
        If difference < 0.01D Then
            LblValidation.Text = "✓ Amounts are valid"
            LblValidation.ForeColor = Color.Green
            BtnOK.Enabled = True
        Else
            LblValidation.Text = $"⚠ Total must equal {totalAmount:QAR #,##0.00}. Current total: {sum:QAR #,##0.00}"
            LblValidation.ForeColor = Color.Red
            BtnOK.Enabled = False
        End If
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs)
        If ValidateForm() Then
            ' ValidateForm repeats the checks because OK can stay enabled for negative amounts or
            ' two zeros that balance a zero total.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function ValidateForm() As Boolean
        Dim prePay As Decimal = 0
        Dim postPay As Decimal = 0

        ' Check if values are valid numbers
        If Not Decimal.TryParse(TxtPrePayment.Text, prePay) Then
            MessageBox.Show("Please enter a valid pre-payment amount.", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtPrePayment.Focus()
            Return False
        End If

        If Not Decimal.TryParse(TxtPostPayment.Text, postPay) Then
            MessageBox.Show("Please enter a valid post-payment amount.", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtPostPayment.Focus()
            Return False
        End If

        ' Check for negative values
        If prePay < 0 Then
            MessageBox.Show("Pre-payment amount cannot be negative.", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtPrePayment.Focus()
            Return False
        End If

        If postPay < 0 Then
            MessageBox.Show("Post-payment amount cannot be negative.", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtPostPayment.Focus()
            Return False
        End If

        ' Check if sum equals total amount
        Dim sum As Decimal = prePay + postPay
        Dim difference As Decimal = Math.Abs(totalAmount - sum)

        If difference >= 0.01D Then
            MessageBox.Show($"The sum of pre and post payments ({sum:QAR #,##0.00}) must equal the total amount ({totalAmount:QAR #,##0.00}).",
                          "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtPrePayment.Focus()
            Return False
        End If

        ' At least one amount should be greater than 0
        If prePay = 0 AndAlso postPay = 0 Then
            MessageBox.Show("At least one payment amount must be greater than zero.", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtPrePayment.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' This runs on the same Leave event as TextBox_Leave. For example, with a total of 1000 and a
    ''' pre-payment of 400, an empty post box becomes 600.00.
    ''' </summary>
    Private Sub TxtPrePayment_Leave(sender As Object, e As EventArgs) Handles TxtPrePayment.Leave
        ' Auto-calculate post payment if only pre payment is entered
        If String.IsNullOrWhiteSpace(TxtPostPayment.Text) OrElse TxtPostPayment.Text = "0.00" Then
            Dim prePay As Decimal = 0
            If Decimal.TryParse(TxtPrePayment.Text, prePay) Then
                Dim remaining As Decimal = totalAmount - prePay
                ' If the pre-payment exceeds the total, the post box is left unchanged and
                ' validation keeps OK disabled.
                If remaining >= 0 Then
                    TxtPostPayment.Text = remaining.ToString("F2")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors TxtPrePayment_Leave, filling the pre box from the total minus the post amount.
    ''' </summary>
    Private Sub TxtPostPayment_Leave(sender As Object, e As EventArgs) Handles TxtPostPayment.Leave
        ' Auto-calculate pre payment if only post payment is entered
        If String.IsNullOrWhiteSpace(TxtPrePayment.Text) OrElse TxtPrePayment.Text = "0.00" Then
            Dim postPay As Decimal = 0
            If Decimal.TryParse(TxtPostPayment.Text, postPay) Then
                Dim remaining As Decimal = totalAmount - postPay
                If remaining >= 0 Then
                    TxtPrePayment.Text = remaining.ToString("F2")
                End If
            End If
        End If
    End Sub
End Class
