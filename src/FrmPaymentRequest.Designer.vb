<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPaymentRequest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblSubtitle = New System.Windows.Forms.Label()
        Me.LblCustomer = New System.Windows.Forms.Label()
        Me.TxtName = New SyvoNia.UsrCrtlTextBox()
        Me.BtnPickContact = New System.Windows.Forms.Button()
        Me.TxtPhone = New SyvoNia.UsrCrtlTextBox()
        Me.TxtEmail = New SyvoNia.UsrCrtlTextBox()
        Me.LblRequest = New System.Windows.Forms.Label()
        Me.TxtAmount = New SyvoNia.UsrCrtlTextBox()
        Me.DateExpiry = New SyvoNia.UsrControlDateTime()
        Me.TxtDescription = New SyvoNia.UsrCrtlTextBox()
        Me.BtnSend = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Location = New System.Drawing.Point(30, 20)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(400, 30)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "New Payment Request"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSubtitle
        '
        Me.LblSubtitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSubtitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblSubtitle.Location = New System.Drawing.Point(30, 52)
        Me.LblSubtitle.Name = "LblSubtitle"
        Me.LblSubtitle.Size = New System.Drawing.Size(600, 20)
        Me.LblSubtitle.TabIndex = 1
        Me.LblSubtitle.Text = "Ask a customer to pay an amount before the expiry date."
        '
        'LblCustomer
        '
        Me.LblCustomer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustomer.ForeColor = System.Drawing.Color.White
        Me.LblCustomer.Location = New System.Drawing.Point(30, 95)
        Me.LblCustomer.Name = "LblCustomer"
        Me.LblCustomer.Size = New System.Drawing.Size(380, 20)
        Me.LblCustomer.TabIndex = 2
        Me.LblCustomer.Text = "Customer"
        '
        'TxtName
        '
        Me.TxtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtName.IsPassword = False
        Me.TxtName.Location = New System.Drawing.Point(30, 120)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtName.PlaceHolder = "Customer Name"
        Me.TxtName.Size = New System.Drawing.Size(290, 30)
        Me.TxtName.TabIndex = 3
        '
        'BtnPickContact
        '
        Me.BtnPickContact.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BtnPickContact.FlatAppearance.BorderSize = 0
        Me.BtnPickContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPickContact.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPickContact.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.BtnPickContact.Location = New System.Drawing.Point(330, 120)
        Me.BtnPickContact.Name = "BtnPickContact"
        Me.BtnPickContact.Size = New System.Drawing.Size(80, 30)
        Me.BtnPickContact.TabIndex = 4
        Me.BtnPickContact.Text = "Contacts"
        Me.BtnPickContact.UseVisualStyleBackColor = False
        '
        'TxtPhone
        '
        Me.TxtPhone.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtPhone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtPhone.IsPassword = False
        Me.TxtPhone.Location = New System.Drawing.Point(30, 165)
        Me.TxtPhone.Name = "TxtPhone"
        Me.TxtPhone.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtPhone.PlaceHolder = "Phone"
        Me.TxtPhone.Size = New System.Drawing.Size(380, 30)
        Me.TxtPhone.TabIndex = 5
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtEmail.IsPassword = False
        Me.TxtEmail.Location = New System.Drawing.Point(30, 210)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtEmail.PlaceHolder = "Email"
        Me.TxtEmail.Size = New System.Drawing.Size(380, 30)
        Me.TxtEmail.TabIndex = 6
        '
        'LblRequest
        '
        Me.LblRequest.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRequest.ForeColor = System.Drawing.Color.White
        Me.LblRequest.Location = New System.Drawing.Point(445, 95)
        Me.LblRequest.Name = "LblRequest"
        Me.LblRequest.Size = New System.Drawing.Size(380, 20)
        Me.LblRequest.TabIndex = 7
        Me.LblRequest.Text = "Request"
        '
        'TxtAmount
        '
        Me.TxtAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtAmount.IsPassword = False
        Me.TxtAmount.Location = New System.Drawing.Point(445, 120)
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtAmount.PlaceHolder = "Amount (QAR)"
        Me.TxtAmount.Size = New System.Drawing.Size(380, 30)
        Me.TxtAmount.TabIndex = 8
        '
        'DateExpiry
        '
        Me.DateExpiry.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DateExpiry.Location = New System.Drawing.Point(445, 165)
        Me.DateExpiry.Name = "DateExpiry"
        Me.DateExpiry.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateExpiry.PlaceHolder = "Expiry Date"
        Me.DateExpiry.SelectedDate = New Date(CType(0, Long))
        Me.DateExpiry.Size = New System.Drawing.Size(380, 30)
        Me.DateExpiry.TabIndex = 9
        '
        'TxtDescription
        '
        Me.TxtDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtDescription.IsPassword = False
        Me.TxtDescription.Location = New System.Drawing.Point(445, 210)
        Me.TxtDescription.Name = "TxtDescription"
        Me.TxtDescription.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtDescription.PlaceHolder = "Description"
        Me.TxtDescription.Size = New System.Drawing.Size(380, 30)
        Me.TxtDescription.TabIndex = 10
        '
        'BtnSend
        '
        Me.BtnSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnSend.FlatAppearance.BorderSize = 0
        Me.BtnSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSend.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSend.ForeColor = System.Drawing.Color.White
        Me.BtnSend.Location = New System.Drawing.Point(30, 280)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(150, 35)
        Me.BtnSend.TabIndex = 11
        Me.BtnSend.Text = "Send Request"
        Me.BtnSend.UseVisualStyleBackColor = False
        '
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BtnClear.FlatAppearance.BorderSize = 0
        Me.BtnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClear.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.BtnClear.Location = New System.Drawing.Point(190, 280)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(100, 35)
        Me.BtnClear.TabIndex = 12
        Me.BtnClear.Text = "Clear"
        Me.BtnClear.UseVisualStyleBackColor = False
        '
        'FrmPaymentRequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(854, 497)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnSend)
        Me.Controls.Add(Me.TxtDescription)
        Me.Controls.Add(Me.DateExpiry)
        Me.Controls.Add(Me.TxtAmount)
        Me.Controls.Add(Me.LblRequest)
        Me.Controls.Add(Me.TxtEmail)
        Me.Controls.Add(Me.TxtPhone)
        Me.Controls.Add(Me.BtnPickContact)
        Me.Controls.Add(Me.TxtName)
        Me.Controls.Add(Me.LblCustomer)
        Me.Controls.Add(Me.LblSubtitle)
        Me.Controls.Add(Me.LblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmPaymentRequest"
        Me.Text = "Payment Request"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblTitle As Label
    Friend WithEvents LblSubtitle As Label
    Friend WithEvents LblCustomer As Label
    Friend WithEvents TxtName As UsrCrtlTextBox
    Friend WithEvents BtnPickContact As Button
    Friend WithEvents TxtPhone As UsrCrtlTextBox
    Friend WithEvents TxtEmail As UsrCrtlTextBox
    Friend WithEvents LblRequest As Label
    Friend WithEvents TxtAmount As UsrCrtlTextBox
    Friend WithEvents DateExpiry As UsrControlDateTime
    Friend WithEvents TxtDescription As UsrCrtlTextBox
    Friend WithEvents BtnSend As Button
    Friend WithEvents BtnClear As Button
End Class
