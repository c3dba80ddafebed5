<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInvoiceDetails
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.LblInvoiceNo = New System.Windows.Forms.Label()
        Me.LblType = New System.Windows.Forms.Label()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.LblCustomer = New System.Windows.Forms.Label()
        Me.LblPhone = New System.Windows.Forms.Label()
        Me.LblEmail = New System.Windows.Forms.Label()
        Me.LblDescription = New System.Windows.Forms.Label()
        Me.LblAmount = New System.Windows.Forms.Label()
        Me.LblTax = New System.Windows.Forms.Label()
        Me.LblDiscount = New System.Windows.Forms.Label()
        Me.LblCollectAmount = New System.Windows.Forms.Label()
        Me.LblItemsTitle = New System.Windows.Forms.Label()
        Me.LblRuleTitle = New System.Windows.Forms.Label()
        Me.LblRule = New System.Windows.Forms.Label()
        Me.GridItems = New System.Windows.Forms.DataGridView()
        Me.ColItemDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GridRule = New System.Windows.Forms.DataGridView()
        Me.ColPaymentDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRuleAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCollected = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.PnlHeader.SuspendLayout()
        CType(Me.GridItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlHeader
        '
        Me.PnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.PnlHeader.Controls.Add(Me.LblInvoiceNo)
        Me.PnlHeader.Controls.Add(Me.LblType)
        Me.PnlHeader.Controls.Add(Me.LblDate)
        Me.PnlHeader.Controls.Add(Me.LblCustomer)
        Me.PnlHeader.Controls.Add(Me.LblPhone)
        Me.PnlHeader.Controls.Add(Me.LblEmail)
        Me.PnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(640, 92)
        Me.PnlHeader.TabIndex = 0
        '
        'LblInvoiceNo
        '
        Me.LblInvoiceNo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvoiceNo.ForeColor = System.Drawing.Color.White
        Me.LblInvoiceNo.Location = New System.Drawing.Point(20, 12)
        Me.LblInvoiceNo.Name = "LblInvoiceNo"
        Me.LblInvoiceNo.Size = New System.Drawing.Size(290, 25)
        Me.LblInvoiceNo.TabIndex = 1
        Me.LblInvoiceNo.Text = "Invoice #"
        '
        'LblType
        '
        Me.LblType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblType.Location = New System.Drawing.Point(20, 42)
        Me.LblType.Name = "LblType"
        Me.LblType.Size = New System.Drawing.Size(290, 20)
        Me.LblType.TabIndex = 2
        Me.LblType.Text = "Type:"
        '
        'LblDate
        '
        Me.LblDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblDate.Location = New System.Drawing.Point(20, 64)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(290, 20)
        Me.LblDate.TabIndex = 3
        Me.LblDate.Text = "Date:"
        '
        'LblCustomer
        '
        Me.LblCustomer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustomer.ForeColor = System.Drawing.Color.White
        Me.LblCustomer.Location = New System.Drawing.Point(330, 12)
        Me.LblCustomer.Name = "LblCustomer"
        Me.LblCustomer.Size = New System.Drawing.Size(290, 25)
        Me.LblCustomer.TabIndex = 4
        Me.LblCustomer.Text = "Customer"
        '
        'LblPhone
        '
        Me.LblPhone.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPhone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblPhone.Location = New System.Drawing.Point(330, 42)
        Me.LblPhone.Name = "LblPhone"
        Me.LblPhone.Size = New System.Drawing.Size(290, 20)
        Me.LblPhone.TabIndex = 5
        Me.LblPhone.Text = "Phone:"
        '
        'LblEmail
        '
        Me.LblEmail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblEmail.Location = New System.Drawing.Point(330, 64)
        Me.LblEmail.Name = "LblEmail"
        Me.LblEmail.Size = New System.Drawing.Size(290, 20)
        Me.LblEmail.TabIndex = 6
        Me.LblEmail.Text = "Email:"
        '
        'LblDescription
        '
        Me.LblDescription.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescription.ForeColor = System.Drawing.Color.White
        Me.LblDescription.Location = New System.Drawing.Point(20, 104)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(600, 20)
        Me.LblDescription.TabIndex = 7
        Me.LblDescription.Text = "Description"
        '
        'LblAmount
        '
        Me.LblAmount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAmount.ForeColor = System.Drawing.Color.White
        Me.LblAmount.Location = New System.Drawing.Point(20, 132)
        Me.LblAmount.Name = "LblAmount"
        Me.LblAmount.Size = New System.Drawing.Size(160, 20)
        Me.LblAmount.TabIndex = 8
        Me.LblAmount.Text = "Amount:"
        '
        'LblTax
        '
        Me.LblTax.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTax.ForeColor = System.Drawing.Color.White
        Me.LblTax.Location = New System.Drawing.Point(190, 132)
        Me.LblTax.Name = "LblTax"
        Me.LblTax.Size = New System.Drawing.Size(100, 20)
        Me.LblTax.TabIndex = 9
        Me.LblTax.Text = "Tax:"
        '
        'LblDiscount
        '
        Me.LblDiscount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiscount.ForeColor = System.Drawing.Color.White
        Me.LblDiscount.Location = New System.Drawing.Point(300, 132)
        Me.LblDiscount.Name = "LblDiscount"
        Me.LblDiscount.Size = New System.Drawing.Size(110, 20)
        Me.LblDiscount.TabIndex = 10
        Me.LblDiscount.Text = "Discount:"
        '
        'LblCollectAmount
        '
        Me.LblCollectAmount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCollectAmount.ForeColor = System.Drawing.Color.White
        Me.LblCollectAmount.Location = New System.Drawing.Point(420, 132)
        Me.LblCollectAmount.Name = "LblCollectAmount"
        Me.LblCollectAmount.Size = New System.Drawing.Size(200, 20)
        Me.LblCollectAmount.TabIndex = 11
        Me.LblCollectAmount.Text = "To collect:"
        '
        'LblItemsTitle
        '
        Me.LblItemsTitle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblItemsTitle.ForeColor = System.Drawing.Color.White
        Me.LblItemsTitle.Location = New System.Drawing.Point(20, 166)
        Me.LblItemsTitle.Name = "LblItemsTitle"
        Me.LblItemsTitle.Size = New System.Drawing.Size(600, 20)
        Me.LblItemsTitle.TabIndex = 12
        Me.LblItemsTitle.Text = "Items"
        '
        'LblRuleTitle
        '
        Me.LblRuleTitle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRuleTitle.ForeColor = System.Drawing.Color.White
        Me.LblRuleTitle.Location = New System.Drawing.Point(20, 326)
        Me.LblRuleTitle.Name = "LblRuleTitle"
        Me.LblRuleTitle.Size = New System.Drawing.Size(600, 20)
        Me.LblRuleTitle.TabIndex = 13
        Me.LblRuleTitle.Text = "Payment Rule"
        '
        'LblRule
        '
        Me.LblRule.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRule.ForeColor = System.Drawing.Color.White
        Me.LblRule.Location = New System.Drawing.Point(20, 352)
        Me.LblRule.Name = "LblRule"
        Me.LblRule.Size = New System.Drawing.Size(600, 140)
        Me.LblRule.TabIndex = 14
        Me.LblRule.Text = ""
        '
        'GridItems
        '
        Me.GridItems.AllowUserToAddRows = False
        Me.GridItems.AllowUserToDeleteRows = False
        Me.GridItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridItems.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.GridItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridItems.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.GridItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridItems.ColumnHeadersHeight = 30
        Me.GridItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColItemDescription, Me.ColUnitPrice, Me.ColQuantity, Me.ColTotal})
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        Me.GridItems.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridItems.EnableHeadersVisualStyles = False
        Me.GridItems.GridColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.GridItems.Location = New System.Drawing.Point(20, 190)
        Me.GridItems.MultiSelect = False
        Me.GridItems.Name = "GridItems"
        Me.GridItems.ReadOnly = True
        Me.GridItems.RowHeadersVisible = False
        Me.GridItems.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridItems.Size = New System.Drawing.Size(600, 120)
        Me.GridItems.TabIndex = 15
        '
        'ColItemDescription
        '
        Me.ColItemDescription.FillWeight = 250.0!
        Me.ColItemDescription.HeaderText = "Description"
        Me.ColItemDescription.Name = "ColItemDescription"
        Me.ColItemDescription.ReadOnly = True
        '
        'ColUnitPrice
        '
        Me.ColUnitPrice.FillWeight = 120.0!
        Me.ColUnitPrice.HeaderText = "Unit Price"
        Me.ColUnitPrice.Name = "ColUnitPrice"
        Me.ColUnitPrice.ReadOnly = True
        '
        'ColQuantity
        '
        Me.ColQuantity.FillWeight = 80.0!
        Me.ColQuantity.HeaderText = "Quantity"
        Me.ColQuantity.Name = "ColQuantity"
        Me.ColQuantity.ReadOnly = True
        '
        'ColTotal
        '
        Me.ColTotal.FillWeight = 120.0!
        Me.ColTotal.HeaderText = "Total"
        Me.ColTotal.Name = "ColTotal"
        Me.ColTotal.ReadOnly = True
        '
        'GridRule
        '
        Me.GridRule.AllowUserToAddRows = False
        Me.GridRule.AllowUserToDeleteRows = False
        Me.GridRule.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridRule.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.GridRule.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridRule.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        Me.GridRule.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridRule.ColumnHeadersHeight = 30
        Me.GridRule.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColPaymentDate, Me.ColRuleAmount, Me.ColCollected, Me.ColStatus})
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.GridRule.DefaultCellStyle = DataGridViewCellStyle4
        Me.GridRule.EnableHeadersVisualStyles = False
        Me.GridRule.GridColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.GridRule.Location = New System.Drawing.Point(20, 352)
        Me.GridRule.MultiSelect = False
        Me.GridRule.Name = "GridRule"
        Me.GridRule.ReadOnly = True
        Me.GridRule.RowHeadersVisible = False
        Me.GridRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridRule.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridRule.Size = New System.Drawing.Size(600, 140)
        Me.GridRule.TabIndex = 16
        Me.GridRule.Visible = False
        '
        'ColPaymentDate
        '
        Me.ColPaymentDate.FillWeight = 100.0!
        Me.ColPaymentDate.HeaderText = "Date"
        Me.ColPaymentDate.Name = "ColPaymentDate"
        Me.ColPaymentDate.ReadOnly = True
        '
        'ColRuleAmount
        '
        Me.ColRuleAmount.FillWeight = 120.0!
        Me.ColRuleAmount.HeaderText = "Amount"
        Me.ColRuleAmount.Name = "ColRuleAmount"
        Me.ColRuleAmount.ReadOnly = True
        '
        'ColCollected
        '
        Me.ColCollected.FillWeight = 200.0!
        Me.ColCollected.HeaderText = "Collected"
        Me.ColCollected.Name = "ColCollected"
        Me.ColCollected.ReadOnly = True
        '
        'ColStatus
        '
        Me.ColStatus.FillWeight = 120.0!
        Me.ColStatus.HeaderText = "Status"
        Me.ColStatus.Name = "ColStatus"
        Me.ColStatus.ReadOnly = True
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnClose.FlatAppearance.BorderSize = 0
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Location = New System.Drawing.Point(540, 508)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(80, 35)
        Me.BtnClose.TabIndex = 17
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'FrmInvoiceDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(640, 560)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.GridRule)
        Me.Controls.Add(Me.GridItems)
        Me.Controls.Add(Me.LblRule)
        Me.Controls.Add(Me.LblRuleTitle)
        Me.Controls.Add(Me.LblItemsTitle)
        Me.Controls.Add(Me.LblCollectAmount)
        Me.Controls.Add(Me.LblDiscount)
        Me.Controls.Add(Me.LblTax)
        Me.Controls.Add(Me.LblAmount)
        Me.Controls.Add(Me.LblDescription)
        Me.Controls.Add(Me.PnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInvoiceDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Invoice Details"
        Me.PnlHeader.ResumeLayout(False)
        CType(Me.GridItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlHeader As Panel
    Friend WithEvents LblInvoiceNo As Label
    Friend WithEvents LblType As Label
    Friend WithEvents LblDate As Label
    Friend WithEvents LblCustomer As Label
    Friend WithEvents LblPhone As Label
    Friend WithEvents LblEmail As Label
    Friend WithEvents LblDescription As Label
    Friend WithEvents LblAmount As Label
    Friend WithEvents LblTax As Label
    Friend WithEvents LblDiscount As Label
    Friend WithEvents LblCollectAmount As Label
    Friend WithEvents LblItemsTitle As Label
    Friend WithEvents LblRuleTitle As Label
    Friend WithEvents LblRule As Label
    Friend WithEvents GridItems As DataGridView
    Friend WithEvents ColItemDescription As DataGridViewTextBoxColumn
    Friend WithEvents ColUnitPrice As DataGridViewTextBoxColumn
    Friend WithEvents ColQuantity As DataGridViewTextBoxColumn
    Friend WithEvents ColTotal As DataGridViewTextBoxColumn
    Friend WithEvents GridRule As DataGridView
    Friend WithEvents ColPaymentDate As DataGridViewTextBoxColumn
    Friend WithEvents ColRuleAmount As DataGridViewTextBoxColumn
    Friend WithEvents ColCollected As DataGridViewTextBoxColumn
    Friend WithEvents ColStatus As DataGridViewTextBoxColumn
    Friend WithEvents BtnClose As Button
End Class
