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
        PanelSidebar = New Panel()
        BtnSignOut = New Button()
        BtnContacts = New Button()
        BtnPaymentRequestReport = New Button()
        BtnInvoiceReport = New Button()
        BtnPaymentRequest = New Button()
        BtnSingleInvoice = New Button()
        BtnDashBoard = New Button()
        Panel2 = New Panel()
        PictureBoxLogo = New PictureBox()
        LblTitle = New Label()
        BtnExit = New Button()
        PnlForms = New Panel()
        ToolTip1 = New ToolTip(components)
        BtnMinimize = New Button()
        PanelSidebar.SuspendLayout()
        Panel2.SuspendLayout()
        CType(PictureBoxLogo, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' PanelSidebar
        ' 
        PanelSidebar.BackColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        PanelSidebar.Controls.Add(BtnSignOut)
        PanelSidebar.Controls.Add(BtnContacts)
        PanelSidebar.Controls.Add(BtnPaymentRequestReport)
        PanelSidebar.Controls.Add(BtnInvoiceReport)
        PanelSidebar.Controls.Add(BtnPaymentRequest)
        PanelSidebar.Controls.Add(BtnSingleInvoice)
        PanelSidebar.Controls.Add(BtnDashBoard)
        PanelSidebar.Controls.Add(Panel2)
        PanelSidebar.Location = New Point(2, 2)
        PanelSidebar.Name = "PanelSidebar"
        PanelSidebar.Size = New Size(214, 573)
        PanelSidebar.TabIndex = 0
        ' 
        ' BtnSignOut
        ' 
        BtnSignOut.Dock = DockStyle.Top
        BtnSignOut.FlatAppearance.BorderColor = Color.FromArgb(CByte(24), CByte(30), CByte(54))
        BtnSignOut.FlatAppearance.BorderSize = 0
        BtnSignOut.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnSignOut.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        BtnSignOut.FlatStyle = FlatStyle.Flat
        BtnSignOut.ForeColor = Color.FromArgb(CByte(15), CByte(116), CByte(220))
        BtnSignOut.Image = CType(resources.GetObject("BtnSignOut.Image"), Image)
        BtnSignOut.Location = New Point(0, 448)
        BtnSignOut.Name = "BtnSignOut"
        BtnSignOut.Size = New Size(214, 50)
        BtnSignOut.TabIndex = 8
        BtnSignOut.Text = "SIGN OUT"
        BtnSignOut.TextImageRelation = TextImageRelation.ImageAboveText
        ToolTip1.SetToolTip(BtnSignOut, "Sign out from system")
        BtnSignOut.UseVisualStyleBackColor = True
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
        ' BtnExit
        ' 
        BtnExit.FlatAppearance.BorderSize = 0
        BtnExit.FlatStyle = FlatStyle.Flat
        BtnExit.Font = New Font("Marlett", 8.25F)
        BtnExit.ForeColor = Color.FromArgb(CByte(150), CByte(156), CByte(172))
        BtnExit.Location = New Point(1055, 6)
        BtnExit.Name = "BtnExit"
        BtnExit.Size = New Size(22, 23)
        BtnExit.TabIndex = 11
        BtnExit.Text = "r"
        BtnExit.UseVisualStyleBackColor = True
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
        ' BtnMinimize
        ' 
        BtnMinimize.FlatAppearance.BorderSize = 0
        BtnMinimize.FlatStyle = FlatStyle.Flat
        BtnMinimize.Font = New Font("Marlett", 8.25F)
        BtnMinimize.ForeColor = Color.FromArgb(CByte(150), CByte(156), CByte(172))
        BtnMinimize.Location = New Point(1034, 4)
        BtnMinimize.Name = "BtnMinimize"
        BtnMinimize.Size = New Size(22, 23)
        BtnMinimize.TabIndex = 13
        BtnMinimize.Text = "0"
        BtnMinimize.UseVisualStyleBackColor = True
        ' 
        ' FrmMain
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(46), CByte(51), CByte(73))
        ClientSize = New Size(1085, 577)
        Controls.Add(BtnMinimize)
        Controls.Add(PnlForms)
        Controls.Add(BtnExit)
        Controls.Add(LblTitle)
        Controls.Add(PanelSidebar)
        DoubleBuffered = True
        FormBorderStyle = FormBorderStyle.None
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "FrmMain"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Form1"
        PanelSidebar.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        CType(PictureBoxLogo, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents PanelSidebar As Panel
    Friend WithEvents PictureBoxLogo As PictureBox
    Friend WithEvents BtnDashBoard As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents LblTitle As Label
    Friend WithEvents BtnExit As Button
    Friend WithEvents PnlForms As Panel
    Friend WithEvents BtnPaymentRequestReport As Button
    Friend WithEvents BtnInvoiceReport As Button
    Friend WithEvents BtnPaymentRequest As Button
    Friend WithEvents BtnSingleInvoice As Button
    Friend WithEvents BtnSignOut As Button
    Friend WithEvents BtnContacts As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnMinimize As Button
End Class
