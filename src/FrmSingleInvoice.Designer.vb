<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSingleInvoice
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
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblSubtitle = New System.Windows.Forms.Label()
        Me.LblCustomer = New System.Windows.Forms.Label()
        Me.TxtName = New SyvoNia.UsrCrtlTextBox()
        Me.TxtPhone = New SyvoNia.UsrCrtlTextBox()
        Me.TxtEmail = New SyvoNia.UsrCrtlTextBox()
        Me.BtnPickContact = New System.Windows.Forms.Button()
        Me.LblInvoice = New System.Windows.Forms.Label()
        Me.TxtDescription = New SyvoNia.UsrCrtlTextBox()
        Me.TxtAmount = New SyvoNia.UsrCrtlTextBox()
        Me.TxtTax = New SyvoNia.UsrCrtlTextBox()
        Me.TxtDiscount = New SyvoNia.UsrCrtlTextBox()
        Me.LblCollectAmount = New System.Windows.Forms.Label()
        Me.LblType = New System.Windows.Forms.Label()
        Me.RadioSingle = New System.Windows.Forms.RadioButton()
        Me.RadioPrePost = New System.Windows.Forms.RadioButton()
        Me.RadioSchedule = New System.Windows.Forms.RadioButton()
        Me.DateDue = New SyvoNia.UsrControlDateTime()
        Me.DateExpiry = New SyvoNia.UsrControlDateTime()
        Me.BtnPrePost = New System.Windows.Forms.Button()
        Me.BtnSchedule = New System.Windows.Forms.Button()
        Me.LblRule = New System.Windows.Forms.Label()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.BtnSend = New System.Windows.Forms.Button()
        Me.PanelHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.PanelHeader.Controls.Add(Me.LblSubtitle)
        Me.PanelHeader.Controls.Add(Me.LblTitle)
        Me.PanelHeader.Location = New System.Drawing.Point(15, 15)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(824, 60)
        Me.PanelHeader.TabIndex = 0
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Location = New System.Drawing.Point(15, 8)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(400, 25)
        Me.LblTitle.TabIndex = 1
        Me.LblTitle.Text = "New Invoice"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSubtitle
        '
        Me.LblSubtitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSubtitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblSubtitle.Location = New System.Drawing.Point(15, 33)
        Me.LblSubtitle.Name = "LblSubtitle"
        Me.LblSubtitle.Size = New System.Drawing.Size(600, 20)
        Me.LblSubtitle.TabIndex = 2
        Me.LblSubtitle.Text = "Bill a customer once, in two parts (Pre/Post) or on a schedule"
        Me.LblSubtitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCustomer
        '
        Me.LblCustomer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblCustomer.Location = New System.Drawing.Point(15, 90)
        Me.LblCustomer.Name = "LblCustomer"
        Me.LblCustomer.Size = New System.Drawing.Size(200, 20)
        Me.LblCustomer.TabIndex = 3
        Me.LblCustomer.Text = "Customer"
        Me.LblCustomer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtName
        '
        Me.TxtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtName.IsPassword = False
        Me.TxtName.Location = New System.Drawing.Point(15, 112)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtName.PlaceHolder = "Customer Name"
        Me.TxtName.Size = New System.Drawing.Size(260, 30)
        Me.TxtName.TabIndex = 4
        '
        'TxtPhone
        '
        Me.TxtPhone.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtPhone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtPhone.IsPassword = False
        Me.TxtPhone.Location = New System.Drawing.Point(290, 112)
        Me.TxtPhone.Name = "TxtPhone"
        Me.TxtPhone.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtPhone.PlaceHolder = "Phone"
        Me.TxtPhone.Size = New System.Drawing.Size(200, 30)
        Me.TxtPhone.TabIndex = 5
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtEmail.IsPassword = False
        Me.TxtEmail.Location = New System.Drawing.Point(505, 112)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtEmail.PlaceHolder = "Email"
        Me.TxtEmail.Size = New System.Drawing.Size(200, 30)
        Me.TxtEmail.TabIndex = 6
        '
        'BtnPickContact
        '
        Me.BtnPickContact.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnPickContact.FlatAppearance.BorderSize = 0
        Me.BtnPickContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPickContact.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPickContact.ForeColor = System.Drawing.Color.White
        Me.BtnPickContact.Location = New System.Drawing.Point(720, 112)
        Me.BtnPickContact.Name = "BtnPickContact"
        Me.BtnPickContact.Size = New System.Drawing.Size(119, 30)
        Me.BtnPickContact.TabIndex = 7
        Me.BtnPickContact.Text = "Address Book"
        Me.BtnPickContact.UseVisualStyleBackColor = False
        '
        'LblInvoice
        '
        Me.LblInvoice.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvoice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblInvoice.Location = New System.Drawing.Point(15, 155)
        Me.LblInvoice.Name = "LblInvoice"
        Me.LblInvoice.Size = New System.Drawing.Size(200, 20)
        Me.LblInvoice.TabIndex = 8
        Me.LblInvoice.Text = "Invoice"
        Me.LblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDescription
        '
        Me.TxtDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtDescription.IsPassword = False
        Me.TxtDescription.Location = New System.Drawing.Point(15, 177)
        Me.TxtDescription.Name = "TxtDescription"
        Me.TxtDescription.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtDescription.PlaceHolder = "Description"
        Me.TxtDescription.Size = New System.Drawing.Size(824, 30)
        Me.TxtDescription.TabIndex = 9
        '
        'TxtAmount
        '
        Me.TxtAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtAmount.IsPassword = False
        Me.TxtAmount.Location = New System.Drawing.Point(15, 222)
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtAmount.PlaceHolder = "Amount"
        Me.TxtAmount.Size = New System.Drawing.Size(200, 30)
        Me.TxtAmount.TabIndex = 10
        '
        'TxtTax
        '
        Me.TxtTax.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtTax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtTax.IsPassword = False
        Me.TxtTax.Location = New System.Drawing.Point(230, 222)
        Me.TxtTax.Name = "TxtTax"
        Me.TxtTax.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtTax.PlaceHolder = "Tax %"
        Me.TxtTax.Size = New System.Drawing.Size(120, 30)
        Me.TxtTax.TabIndex = 11
        '
        'TxtDiscount
        '
        Me.TxtDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtDiscount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtDiscount.IsPassword = False
        Me.TxtDiscount.Location = New System.Drawing.Point(365, 222)
        Me.TxtDiscount.Name = "TxtDiscount"
        Me.TxtDiscount.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtDiscount.PlaceHolder = "Discount %"
        Me.TxtDiscount.Size = New System.Drawing.Size(120, 30)
        Me.TxtDiscount.TabIndex = 12
        '
        'LblCollectAmount
        '
        Me.LblCollectAmount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCollectAmount.ForeColor = System.Drawing.Color.White
        Me.LblCollectAmount.Location = New System.Drawing.Point(500, 222)
        Me.LblCollectAmount.Name = "LblCollectAmount"
        Me.LblCollectAmount.Size = New System.Drawing.Size(339, 30)
        Me.LblCollectAmount.TabIndex = 13
        Me.LblCollectAmount.Text = "Amount to collect: QAR 0.00"
        Me.LblCollectAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblType
        '
        Me.LblType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblType.Location = New System.Drawing.Point(15, 267)
        Me.LblType.Name = "LblType"
        Me.LblType.Size = New System.Drawing.Size(200, 20)
        Me.LblType.TabIndex = 14
        Me.LblType.Text = "Payment Type"
        Me.LblType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioSingle
        '
        Me.RadioSingle.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioSingle.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.RadioSingle.Checked = True
        Me.RadioSingle.FlatAppearance.BorderSize = 0
        Me.RadioSingle.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.RadioSingle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioSingle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSingle.ForeColor = System.Drawing.Color.White
        Me.RadioSingle.Location = New System.Drawing.Point(15, 289)
        Me.RadioSingle.Name = "RadioSingle"
        Me.RadioSingle.Size = New System.Drawing.Size(100, 30)
        Me.RadioSingle.TabIndex = 15
        Me.RadioSingle.TabStop = True
        Me.RadioSingle.Text = "Single"
        Me.RadioSingle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioSingle.UseVisualStyleBackColor = False
        '
        'RadioPrePost
        '
        Me.RadioPrePost.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioPrePost.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.RadioPrePost.FlatAppearance.BorderSize = 0
        Me.RadioPrePost.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.RadioPrePost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioPrePost.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioPrePost.ForeColor = System.Drawing.Color.White
        Me.RadioPrePost.Location = New System.Drawing.Point(121, 289)
        Me.RadioPrePost.Name = "RadioPrePost"
        Me.RadioPrePost.Size = New System.Drawing.Size(100, 30)
        Me.RadioPrePost.TabIndex = 16
        Me.RadioPrePost.Text = "Pre/Post"
        Me.RadioPrePost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioPrePost.UseVisualStyleBackColor = False
        '
        'RadioSchedule
        '
        Me.RadioSchedule.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioSchedule.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.RadioSchedule.FlatAppearance.BorderSize = 0
        Me.RadioSchedule.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.RadioSchedule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioSchedule.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSchedule.ForeColor = System.Drawing.Color.White
        Me.RadioSchedule.Location = New System.Drawing.Point(227, 289)
        Me.RadioSchedule.Name = "RadioSchedule"
        Me.RadioSchedule.Size = New System.Drawing.Size(100, 30)
        Me.RadioSchedule.TabIndex = 17
        Me.RadioSchedule.Text = "Schedule"
        Me.RadioSchedule.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioSchedule.UseVisualStyleBackColor = False
        '
        'DateDue
        '
        Me.DateDue.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DateDue.Location = New System.Drawing.Point(15, 334)
        Me.DateDue.Name = "DateDue"
        Me.DateDue.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateDue.PlaceHolder = "Due Date"
        Me.DateDue.SelectedDate = New Date(CType(0, Long))
        Me.DateDue.Size = New System.Drawing.Size(250, 30)
        Me.DateDue.TabIndex = 18
        '
        'DateExpiry
        '
        Me.DateExpiry.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DateExpiry.Location = New System.Drawing.Point(280, 334)
        Me.DateExpiry.Name = "DateExpiry"
        Me.DateExpiry.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateExpiry.PlaceHolder = "Expiry Date"
        Me.DateExpiry.SelectedDate = New Date(CType(0, Long))
        Me.DateExpiry.Size = New System.Drawing.Size(250, 30)
        Me.DateExpiry.TabIndex = 19
        '
        'BtnPrePost
        '
        Me.BtnPrePost.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnPrePost.FlatAppearance.BorderSize = 0
        Me.BtnPrePost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrePost.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrePost.ForeColor = System.Drawing.Color.White
        Me.BtnPrePost.Location = New System.Drawing.Point(280, 334)
        Me.BtnPrePost.Name = "BtnPrePost"
        Me.BtnPrePost.Size = New System.Drawing.Size(160, 30)
        Me.BtnPrePost.TabIndex = 20
        Me.BtnPrePost.Text = "Split Pre/Post..."
        Me.BtnPrePost.UseVisualStyleBackColor = False
        Me.BtnPrePost.Visible = False
        '
        'BtnSchedule
        '
        Me.BtnSchedule.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnSchedule.FlatAppearance.BorderSize = 0
        Me.BtnSchedule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSchedule.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSchedule.ForeColor = System.Drawing.Color.White
        Me.BtnSchedule.Location = New System.Drawing.Point(15, 334)
        Me.BtnSchedule.Name = "BtnSchedule"
        Me.BtnSchedule.Size = New System.Drawing.Size(160, 30)
        Me.BtnSchedule.TabIndex = 21
        Me.BtnSchedule.Text = "Set Schedule..."
        Me.BtnSchedule.UseVisualStyleBackColor = False
        Me.BtnSchedule.Visible = False
        '
        'LblRule
        '
        Me.LblRule.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRule.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblRule.Location = New System.Drawing.Point(15, 374)
        Me.LblRule.Name = "LblRule"
        Me.LblRule.Size = New System.Drawing.Size(824, 20)
        Me.LblRule.TabIndex = 22
        Me.LblRule.Text = ""
        Me.LblRule.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BtnClear.FlatAppearance.BorderSize = 0
        Me.BtnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.BtnClear.Location = New System.Drawing.Point(633, 440)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(100, 35)
        Me.BtnClear.TabIndex = 23
        Me.BtnClear.Text = "Clear"
        Me.BtnClear.UseVisualStyleBackColor = False
        '
        'BtnSend
        '
        Me.BtnSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnSend.FlatAppearance.BorderSize = 0
        Me.BtnSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSend.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSend.ForeColor = System.Drawing.Color.White
        Me.BtnSend.Location = New System.Drawing.Point(739, 440)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(100, 35)
        Me.BtnSend.TabIndex = 24
        Me.BtnSend.Text = "Send Invoice"
        Me.BtnSend.UseVisualStyleBackColor = False
        '
        'FrmSingleInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(854, 497)
        Me.Controls.Add(Me.BtnSend)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.LblRule)
        Me.Controls.Add(Me.BtnSchedule)
        Me.Controls.Add(Me.BtnPrePost)
        Me.Controls.Add(Me.DateExpiry)
        Me.Controls.Add(Me.DateDue)
        Me.Controls.Add(Me.RadioSchedule)
        Me.Controls.Add(Me.RadioPrePost)
        Me.Controls.Add(Me.RadioSingle)
        Me.Controls.Add(Me.LblType)
        Me.Controls.Add(Me.LblCollectAmount)
        Me.Controls.Add(Me.TxtDiscount)
        Me.Controls.Add(Me.TxtTax)
        Me.Controls.Add(Me.TxtAmount)
        Me.Controls.Add(Me.TxtDescription)
        Me.Controls.Add(Me.LblInvoice)
        Me.Controls.Add(Me.BtnPickContact)
        Me.Controls.Add(Me.TxtEmail)
        Me.Controls.Add(Me.TxtPhone)
        Me.Controls.Add(Me.TxtName)
        Me.Controls.Add(Me.LblCustomer)
        Me.Controls.Add(Me.PanelHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmSingleInvoice"
        Me.Text = "New Invoice"
        Me.PanelHeader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelHeader As Panel
    Friend WithEvents LblTitle As Label
    Friend WithEvents LblSubtitle As Label
    Friend WithEvents LblCustomer As Label
    Friend WithEvents TxtName As UsrCrtlTextBox
    Friend WithEvents TxtPhone As UsrCrtlTextBox
    Friend WithEvents TxtEmail As UsrCrtlTextBox
    Friend WithEvents BtnPickContact As Button
    Friend WithEvents LblInvoice As Label
    Friend WithEvents TxtDescription As UsrCrtlTextBox
    Friend WithEvents TxtAmount As UsrCrtlTextBox
    Friend WithEvents TxtTax As UsrCrtlTextBox
    Friend WithEvents TxtDiscount As UsrCrtlTextBox
    Friend WithEvents LblCollectAmount As Label
    Friend WithEvents LblType As Label
    Friend WithEvents RadioSingle As RadioButton
    Friend WithEvents RadioPrePost As RadioButton
    Friend WithEvents RadioSchedule As RadioButton
    Friend WithEvents DateDue As UsrControlDateTime
    Friend WithEvents DateExpiry As UsrControlDateTime
    Friend WithEvents BtnPrePost As Button
    Friend WithEvents BtnSchedule As Button
    Friend WithEvents LblRule As Label
    Friend WithEvents BtnClear As Button
    Friend WithEvents BtnSend As Button
End Class
