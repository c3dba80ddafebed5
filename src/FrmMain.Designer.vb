<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Panel1 = New Panel()
        BtnInvoices = New Button()
        BtnContacts = New Button()
        BtnPaymentRequestReport = New Button()
        BtnInvoiceReport = New Button()
        BtnPaymentRequest = New Button()
        BtnSingleInvoice = New Button()
        BtnDashBoard = New Button()
        Panel2 = New Panel()
        PictureBoxLogo = New PictureBox()
        LblTitle = New Label()
        Button8 = New Button()
        PnlForms = New Panel()
        ToolTip1 = New ToolTip(components)
        Button1 = New Button()
        Panel1.SuspendLayout()
        Panel2.SuspendLayout()
        CType(PictureBoxLogo, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        Panel1.Controls.Add(BtnInvoices)
        Panel1.Controls.Add(BtnContacts)
        Panel1.Controls.Add(BtnPaymentRequestReport)
        Panel1.Controls.Add(BtnInvoiceReport)
        Panel1.Controls.Add(BtnPaymentRequest)
        Panel1.Controls.Add(BtnSingleInvoice)
        Panel1.Controls.Add(BtnDashBoard)
        Panel1.Controls.Add(Panel2)
        Panel1.Location = New Point(2, 2)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(214, 573)
        Panel1.TabIndex = 0
        ' 
        ' BtnInvoices
        ' 
        BtnInvoices.Dock = DockStyle.Top
        BtnInvoices.FlatAppearance.BorderColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        BtnInvoices.FlatAppearance.BorderSize = 0
        BtnInvoices.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnInvoices.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnInvoices.FlatStyle = FlatStyle.Flat
        BtnInvoices.ForeColor = Color.FromArgb(CByte(15), CByte(116), CByte(220))
        BtnInvoices.Image = CType(resources.GetObject("BtnInvoices.Image"), Image)
        BtnInvoices.Location = New Point(0, 448)
        BtnInvoices.Name = "BtnInvoices"
        BtnInvoices.Size = New Size(214, 50)
        BtnInvoices.TabIndex = 8
        BtnInvoices.Text = "SIGN OUT"
        BtnInvoices.TextImageRelation = TextImageRelation.ImageAboveText
        ToolTip1.SetToolTip(BtnInvoices, "Sign out from system")
        BtnInvoices.UseVisualStyleBackColor = True
        ' 
        ' BtnContacts
        ' 
        BtnContacts.Dock = DockStyle.Top
        BtnContacts.FlatAppearance.BorderColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        BtnContacts.FlatAppearance.BorderSize = 0
        BtnContacts.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnContacts.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnContacts.FlatStyle = FlatStyle.Flat
        BtnContacts.ForeColor = Color.FromArgb(CByte(15), CByte(116), CByte(220))
        BtnContacts.Image = CType(resources.GetObject("BtnContacts.Image"), Image)
        BtnContacts.Location = New Point(0, 398)
        BtnContacts.Name = "BtnContacts"
        BtnContacts.Size = New Size(214, 50)
        BtnContacts.TabIndex = 7
        BtnContacts.Text = "CONTACTS"
        BtnContacts.TextImageRelation = TextImageRelation.ImageAboveText
        ToolTip1.SetToolTip(BtnContacts, "Manage your address book")
        BtnContacts.UseVisualStyleBackColor = True
        ' 
        ' BtnPaymentRequestReport
        ' 
        BtnPaymentRequestReport.Dock = DockStyle.Top
        BtnPaymentRequestReport.FlatAppearance.BorderColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        BtnPaymentRequestReport.FlatAppearance.BorderSize = 0
        BtnPaymentRequestReport.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnPaymentRequestReport.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnPaymentRequestReport.FlatStyle = FlatStyle.Flat
        BtnPaymentRequestReport.ForeColor = Color.FromArgb(CByte(15), CByte(116), CByte(220))
        BtnPaymentRequestReport.Image = CType(resources.GetObject("BtnPaymentRequestReport.Image"), Image)
        BtnPaymentRequestReport.Location = New Point(0, 348)
        BtnPaymentRequestReport.Name = "BtnPaymentRequestReport"
        BtnPaymentRequestReport.Size = New Size(214, 50)
        BtnPaymentRequestReport.TabIndex = 6
        BtnPaymentRequestReport.Text = "PAYMENT REQUEST"
        BtnPaymentRequestReport.TextImageRelation = TextImageRelation.ImageAboveText
        ToolTip1.SetToolTip(BtnPaymentRequestReport, "View your payment requests")
        BtnPaymentRequestReport.UseVisualStyleBackColor = True
        ' 
        ' BtnInvoiceReport
        ' 
        BtnInvoiceReport.Dock = DockStyle.Top
        BtnInvoiceReport.FlatAppearance.BorderColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        BtnInvoiceReport.FlatAppearance.BorderSize = 0
        BtnInvoiceReport.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnInvoiceReport.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnInvoiceReport.FlatStyle = FlatStyle.Flat
        BtnInvoiceReport.ForeColor = Color.FromArgb(CByte(15), CByte(116), CByte(220))
        BtnInvoiceReport.Image = CType(resources.GetObject("BtnInvoiceReport.Image"), Image)
        BtnInvoiceReport.Location = New Point(0, 298)
        BtnInvoiceReport.Name = "BtnInvoiceReport"
        BtnInvoiceReport.Size = New Size(214, 50)
        BtnInvoiceReport.TabIndex = 5
        BtnInvoiceReport.Text = "INVOICES"
        BtnInvoiceReport.TextImageRelation = TextImageRelation.ImageAboveText
        ToolTip1.SetToolTip(BtnInvoiceReport, "View your invoices sent and manage them")
        BtnInvoiceReport.UseVisualStyleBackColor = True
        ' 
        ' BtnPaymentRequest
        ' 
        BtnPaymentRequest.Dock = DockStyle.Top
        BtnPaymentRequest.FlatAppearance.BorderColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        BtnPaymentRequest.FlatAppearance.BorderSize = 0
        BtnPaymentRequest.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnPaymentRequest.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnPaymentRequest.FlatStyle = FlatStyle.Flat
        BtnPaymentRequest.ForeColor = Color.FromArgb(CByte(15), CByte(116), CByte(220))
        BtnPaymentRequest.Image = CType(resources.GetObject("BtnPaymentRequest.Image"), Image)
        BtnPaymentRequest.Location = New Point(0, 248)
        BtnPaymentRequest.Name = "BtnPaymentRequest"
        BtnPaymentRequest.Size = New Size(214, 50)
        BtnPaymentRequest.TabIndex = 4
        BtnPaymentRequest.Text = "NEW PAYMENT REQUEST"
        BtnPaymentRequest.TextImageRelation = TextImageRelation.ImageAboveText
        ToolTip1.SetToolTip(BtnPaymentRequest, "Create a payment request")
        BtnPaymentRequest.UseVisualStyleBackColor = True
        ' 
        ' BtnSingleInvoice
        ' 
        BtnSingleInvoice.Dock = DockStyle.Top
        BtnSingleInvoice.FlatAppearance.BorderColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        BtnSingleInvoice.FlatAppearance.BorderSize = 0
        BtnSingleInvoice.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnSingleInvoice.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnSingleInvoice.FlatStyle = FlatStyle.Flat
        BtnSingleInvoice.ForeColor = Color.FromArgb(CByte(15), CByte(116), CByte(220))
        BtnSingleInvoice.Image = CType(resources.GetObject("BtnSingleInvoice.Image"), Image)
        BtnSingleInvoice.Location = New Point(0, 198)
        BtnSingleInvoice.Name = "BtnSingleInvoice"
        BtnSingleInvoice.Size = New Size(214, 50)
        BtnSingleInvoice.TabIndex = 3
        BtnSingleInvoice.Text = "NEW INVOICE"
        BtnSingleInvoice.TextImageRelation = TextImageRelation.ImageAboveText
        ToolTip1.SetToolTip(BtnSingleInvoice, "Create a new invoice with different types")
        BtnSingleInvoice.UseVisualStyleBackColor = True
        ' 
        ' BtnDashBoard
        ' 
        BtnDashBoard.Dock = DockStyle.Top
        BtnDashBoard.FlatAppearance.BorderColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        BtnDashBoard.FlatAppearance.BorderSize = 0
        BtnDashBoard.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnDashBoard.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnDashBoard.FlatStyle = FlatStyle.Flat
        BtnDashBoard.ForeColor = Color.FromArgb(CByte(15), CByte(116), CByte(220))
        BtnDashBoard.Image = CType(resources.GetObject("BtnDashBoard.Image"), Image)
        BtnDashBoard.Location = New Point(0, 148)
        BtnDashBoard.Name = "BtnDashBoard"
        BtnDashBoard.Size = New Size(214, 50)
        BtnDashBoard.TabIndex = 2
        BtnDashBoard.Text = "DASHBOARD"
        BtnDashBoard.TextImageRelation = TextImageRelation.ImageAboveText
        ToolTip1.SetToolTip(BtnDashBoard, "Navigate to dashboard ")
        BtnDashBoard.UseVisualStyleBackColor = True
        ' 
        ' Panel2
        ' 
        Panel2.Controls.Add(PictureBoxLogo)
        Panel2.Dock = DockStyle.Top
        Panel2.Location = New Point(0, 0)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(214, 148)
        Panel2.TabIndex = 1
        ' 
        ' PictureBoxLogo
        ' 
        PictureBoxLogo.Image = CType(resources.GetObject("PictureBoxLogo.Image"), Image)
        PictureBoxLogo.Location = New Point(39, 16)
        PictureBoxLogo.Name = "PictureBoxLogo"
        PictureBoxLogo.Size = New Size(139, 122)
        PictureBoxLogo.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBoxLogo.TabIndex = 0
        PictureBoxLogo.TabStop = False
        ' 
        ' LblTitle
        ' 
        LblTitle.AutoSize = True
        LblTitle.Font = New Font("Arial Narrow", 14.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LblTitle.ForeColor = Color.FromArgb(CByte(15), CByte(116), CByte(220))
        LblTitle.Location = New Point(222, 18)
        LblTitle.Name = "LblTitle"
        LblTitle.Size = New Size(88, 23)
        LblTitle.TabIndex = 4
        LblTitle.Text = "Dashboard"
        ' 
        ' Button8
        ' 
        Button8.FlatAppearance.BorderSize = 0
        Button8.FlatStyle = FlatStyle.Flat
        Button8.Font = New Font("Marlett", 8.25F)
        Button8.ForeColor = Color.FromArgb(CByte(150), CByte(156), CByte(172))
        Button8.Location = New Point(1055, 6)
        Button8.Name = "Button8"
        Button8.Size = New Size(22, 23)
        Button8.TabIndex = 11
        Button8.Text = "r"
        Button8.UseVisualStyleBackColor = True
        ' 
        ' PnlForms
        ' 
        PnlForms.Location = New Point(222, 60)
        PnlForms.Name = "PnlForms"
        PnlForms.Size = New Size(854, 497)
        PnlForms.TabIndex = 12
        ' 
        ' ToolTip1
        ' 
        ToolTip1.IsBalloon = True
        ' 
        ' Button1
        ' 
        Button1.FlatAppearance.BorderSize = 0
        Button1.FlatStyle = FlatStyle.Flat
        Button1.Font = New Font("Marlett", 8.25F)
        Button1.ForeColor = Color.FromArgb(CByte(150), CByte(156), CByte(172))
        Button1.Location = New Point(1034, 4)
        Button1.Name = "Button1"
        Button1.Size = New Size(22, 23)
        Button1.TabIndex = 13
        Button1.Text = "0"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' FrmMain
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        ClientSize = New Size(1085, 577)
        Controls.Add(Button1)
        Controls.Add(PnlForms)
        Controls.Add(Button8)
        Controls.Add(LblTitle)
        Controls.Add(Panel1)
        DoubleBuffered = True
        FormBorderStyle = FormBorderStyle.None
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "FrmMain"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Form1"
        Panel1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        CType(PictureBoxLogo, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBoxLogo As PictureBox
    Friend WithEvents BtnDashBoard As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents LblTitle As Label
    Friend WithEvents Button8 As Button
    Friend WithEvents PnlForms As Panel
    Friend WithEvents BtnPaymentRequestReport As Button
    Friend WithEvents BtnInvoiceReport As Button
    Friend WithEvents BtnPaymentRequest As Button
    Friend WithEvents BtnSingleInvoice As Button
    Friend WithEvents BtnInvoices As Button
    Friend WithEvents BtnContacts As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Button1 As Button
End Class
