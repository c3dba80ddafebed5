<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHome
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHome))
        Me.PanelWelcome = New System.Windows.Forms.Panel()
        Me.LblWelcomeMessage = New System.Windows.Forms.Label()
        Me.LblWelcomeTitle = New System.Windows.Forms.Label()
        Me.PictureBoxProfile = New System.Windows.Forms.PictureBox()
        Me.PanelStatistics = New System.Windows.Forms.Panel()
        Me.LblStatisticsTitle = New System.Windows.Forms.Label()
        Me.PanelTotalInvoices = New System.Windows.Forms.Panel()
        Me.LblTotalInvoicesValue = New System.Windows.Forms.Label()
        Me.LblTotalInvoicesTitle = New System.Windows.Forms.Label()
        Me.PictureBoxInvoices = New System.Windows.Forms.PictureBox()
        Me.PanelPendingPayments = New System.Windows.Forms.Panel()
        Me.LblPendingPaymentsValue = New System.Windows.Forms.Label()
        Me.LblPendingPaymentsTitle = New System.Windows.Forms.Label()
        Me.PictureBoxPending = New System.Windows.Forms.PictureBox()
        Me.PanelCollectedAmount = New System.Windows.Forms.Panel()
        Me.LblCollectedAmountValue = New System.Windows.Forms.Label()
        Me.LblCollectedAmountTitle = New System.Windows.Forms.Label()
        Me.PictureBoxCollected = New System.Windows.Forms.PictureBox()
        Me.PanelOverdueInvoices = New System.Windows.Forms.Panel()
        Me.LblOverdueInvoicesValue = New System.Windows.Forms.Label()
        Me.LblOverdueInvoicesTitle = New System.Windows.Forms.Label()
        Me.PictureBoxOverdue = New System.Windows.Forms.PictureBox()
        Me.PanelQuickActions = New System.Windows.Forms.Panel()
        Me.LblQuickActionsTitle = New System.Windows.Forms.Label()
        Me.BtnCreateInvoice = New System.Windows.Forms.Button()
        Me.BtnPaymentRequest = New System.Windows.Forms.Button()
        Me.BtnViewContacts = New System.Windows.Forms.Button()
        Me.BtnViewReports = New System.Windows.Forms.Button()
        Me.PanelRecentActivity = New System.Windows.Forms.Panel()
        Me.FlowRecentActivity = New System.Windows.Forms.FlowLayoutPanel()
        Me.LblRecentActivityTitle = New System.Windows.Forms.Label()
        Me.PanelWelcome.SuspendLayout()
        CType(Me.PictureBoxProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStatistics.SuspendLayout()
        Me.PanelTotalInvoices.SuspendLayout()
        CType(Me.PictureBoxInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPendingPayments.SuspendLayout()
        CType(Me.PictureBoxPending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCollectedAmount.SuspendLayout()
        CType(Me.PictureBoxCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOverdueInvoices.SuspendLayout()
        CType(Me.PictureBoxOverdue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelQuickActions.SuspendLayout()
        Me.PanelRecentActivity.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelWelcome
        '
        Me.PanelWelcome.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.PanelWelcome.Controls.Add(Me.LblWelcomeMessage)
        Me.PanelWelcome.Controls.Add(Me.LblWelcomeTitle)
        Me.PanelWelcome.Controls.Add(Me.PictureBoxProfile)
        Me.PanelWelcome.Location = New System.Drawing.Point(15, 15)
        Me.PanelWelcome.Name = "PanelWelcome"
        Me.PanelWelcome.Size = New System.Drawing.Size(824, 70)
        Me.PanelWelcome.TabIndex = 0
        '
        'LblWelcomeMessage
        '
        Me.LblWelcomeMessage.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWelcomeMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblWelcomeMessage.Location = New System.Drawing.Point(70, 35)
        Me.LblWelcomeMessage.Name = "LblWelcomeMessage"
        Me.LblWelcomeMessage.Size = New System.Drawing.Size(500, 25)
        Me.LblWelcomeMessage.TabIndex = 2
        Me.LblWelcomeMessage.Text = "Here's what's happening with your invoices and payments today"
        Me.LblWelcomeMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblWelcomeTitle
        '
        Me.LblWelcomeTitle.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWelcomeTitle.ForeColor = System.Drawing.Color.White
        Me.LblWelcomeTitle.Location = New System.Drawing.Point(70, 10)
        Me.LblWelcomeTitle.Name = "LblWelcomeTitle"
        Me.LblWelcomeTitle.Size = New System.Drawing.Size(400, 25)
        Me.LblWelcomeTitle.TabIndex = 1
        Me.LblWelcomeTitle.Text = "Welcome back, Admin!"
        Me.LblWelcomeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBoxProfile
        '
        Me.PictureBoxProfile.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxProfile.Image = CType(resources.GetObject("PictureBoxProfile.Image"), System.Drawing.Image)
        Me.PictureBoxProfile.Location = New System.Drawing.Point(15, 15)
        Me.PictureBoxProfile.Name = "PictureBoxProfile"
        Me.PictureBoxProfile.Size = New System.Drawing.Size(40, 40)
        Me.PictureBoxProfile.TabIndex = 0
        Me.PictureBoxProfile.TabStop = False
        '
        'PanelStatistics
        '
        Me.PanelStatistics.BackColor = System.Drawing.Color.Transparent
        Me.PanelStatistics.Controls.Add(Me.LblStatisticsTitle)
        Me.PanelStatistics.Controls.Add(Me.PanelTotalInvoices)
        Me.PanelStatistics.Controls.Add(Me.PanelPendingPayments)
        Me.PanelStatistics.Controls.Add(Me.PanelCollectedAmount)
        Me.PanelStatistics.Controls.Add(Me.PanelOverdueInvoices)
        Me.PanelStatistics.Location = New System.Drawing.Point(15, 95)
        Me.PanelStatistics.Name = "PanelStatistics"
        Me.PanelStatistics.Size = New System.Drawing.Size(824, 120)
        Me.PanelStatistics.TabIndex = 1
        '
        'LblStatisticsTitle
        '
        Me.LblStatisticsTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatisticsTitle.ForeColor = System.Drawing.Color.White
        Me.LblStatisticsTitle.Location = New System.Drawing.Point(0, 0)
        Me.LblStatisticsTitle.Name = "LblStatisticsTitle"
        Me.LblStatisticsTitle.Size = New System.Drawing.Size(200, 25)
        Me.LblStatisticsTitle.TabIndex = 0
        Me.LblStatisticsTitle.Text = "Statistics Overview"
        Me.LblStatisticsTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelTotalInvoices
        '
        Me.PanelTotalInvoices.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.PanelTotalInvoices.Controls.Add(Me.LblTotalInvoicesValue)
        Me.PanelTotalInvoices.Controls.Add(Me.LblTotalInvoicesTitle)
        Me.PanelTotalInvoices.Controls.Add(Me.PictureBoxInvoices)
        Me.PanelTotalInvoices.Location = New System.Drawing.Point(0, 30)
        Me.PanelTotalInvoices.Name = "PanelTotalInvoices"
        Me.PanelTotalInvoices.Size = New System.Drawing.Size(200, 80)
        Me.PanelTotalInvoices.TabIndex = 1
        '
        'LblTotalInvoicesValue
        '
        Me.LblTotalInvoicesValue.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalInvoicesValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.LblTotalInvoicesValue.Location = New System.Drawing.Point(55, 30)
        Me.LblTotalInvoicesValue.Name = "LblTotalInvoicesValue"
        Me.LblTotalInvoicesValue.Size = New System.Drawing.Size(135, 35)
        Me.LblTotalInvoicesValue.TabIndex = 2
        Me.LblTotalInvoicesValue.Text = "0"
        Me.LblTotalInvoicesValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTotalInvoicesTitle
        '
        Me.LblTotalInvoicesTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalInvoicesTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblTotalInvoicesTitle.Location = New System.Drawing.Point(55, 10)
        Me.LblTotalInvoicesTitle.Name = "LblTotalInvoicesTitle"
        Me.LblTotalInvoicesTitle.Size = New System.Drawing.Size(135, 20)
        Me.LblTotalInvoicesTitle.TabIndex = 1
        Me.LblTotalInvoicesTitle.Text = "Total Sent"
        Me.LblTotalInvoicesTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBoxInvoices
        '
        Me.PictureBoxInvoices.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxInvoices.Image = CType(resources.GetObject("PictureBoxInvoices.Image"), System.Drawing.Image)
        Me.PictureBoxInvoices.Location = New System.Drawing.Point(15, 20)
        Me.PictureBoxInvoices.Name = "PictureBoxInvoices"
        Me.PictureBoxInvoices.Size = New System.Drawing.Size(35, 35)
        Me.PictureBoxInvoices.TabIndex = 0
        Me.PictureBoxInvoices.TabStop = False
        '
        'PanelPendingPayments
        '
        Me.PanelPendingPayments.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.PanelPendingPayments.Controls.Add(Me.LblPendingPaymentsValue)
        Me.PanelPendingPayments.Controls.Add(Me.LblPendingPaymentsTitle)
        Me.PanelPendingPayments.Controls.Add(Me.PictureBoxPending)
        Me.PanelPendingPayments.Location = New System.Drawing.Point(208, 31)
        Me.PanelPendingPayments.Name = "PanelPendingPayments"
        Me.PanelPendingPayments.Size = New System.Drawing.Size(200, 80)
        Me.PanelPendingPayments.TabIndex = 2
        '
        'LblPendingPaymentsValue
        '
        Me.LblPendingPaymentsValue.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LblPendingPaymentsValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.LblPendingPaymentsValue.Location = New System.Drawing.Point(55, 30)
        Me.LblPendingPaymentsValue.Name = "LblPendingPaymentsValue"
        Me.LblPendingPaymentsValue.Size = New System.Drawing.Size(116, 24)
        Me.LblPendingPaymentsValue.TabIndex = 2
        Me.LblPendingPaymentsValue.Text = "0"
        Me.LblPendingPaymentsValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPendingPaymentsTitle
        '
        Me.LblPendingPaymentsTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblPendingPaymentsTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblPendingPaymentsTitle.Location = New System.Drawing.Point(55, 10)
        Me.LblPendingPaymentsTitle.Name = "LblPendingPaymentsTitle"
        Me.LblPendingPaymentsTitle.Size = New System.Drawing.Size(136, 25)
        Me.LblPendingPaymentsTitle.TabIndex = 1
        Me.LblPendingPaymentsTitle.Text = "Pending Payments"
        Me.LblPendingPaymentsTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBoxPending
        '
        Me.PictureBoxPending.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxPending.Image = CType(resources.GetObject("PictureBoxPending.Image"), System.Drawing.Image)
        Me.PictureBoxPending.Location = New System.Drawing.Point(15, 20)
        Me.PictureBoxPending.Name = "PictureBoxPending"
        Me.PictureBoxPending.Size = New System.Drawing.Size(35, 35)
        Me.PictureBoxPending.TabIndex = 0
        Me.PictureBoxPending.TabStop = False
        '
        'PanelCollectedAmount
        '
        Me.PanelCollectedAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.PanelCollectedAmount.Controls.Add(Me.LblCollectedAmountValue)
        Me.PanelCollectedAmount.Controls.Add(Me.LblCollectedAmountTitle)
        Me.PanelCollectedAmount.Controls.Add(Me.PictureBoxCollected)
        Me.PanelCollectedAmount.Location = New System.Drawing.Point(416, 30)
        Me.PanelCollectedAmount.Name = "PanelCollectedAmount"
        Me.PanelCollectedAmount.Size = New System.Drawing.Size(200, 80)
        Me.PanelCollectedAmount.TabIndex = 3
        '
        'LblCollectedAmountValue
        '
        Me.LblCollectedAmountValue.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCollectedAmountValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.LblCollectedAmountValue.Location = New System.Drawing.Point(55, 30)
        Me.LblCollectedAmountValue.Name = "LblCollectedAmountValue"
        Me.LblCollectedAmountValue.Size = New System.Drawing.Size(135, 35)
        Me.LblCollectedAmountValue.TabIndex = 2
        Me.LblCollectedAmountValue.Text = "0"
        Me.LblCollectedAmountValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCollectedAmountTitle
        '
        Me.LblCollectedAmountTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCollectedAmountTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblCollectedAmountTitle.Location = New System.Drawing.Point(55, 10)
        Me.LblCollectedAmountTitle.Name = "LblCollectedAmountTitle"
        Me.LblCollectedAmountTitle.Size = New System.Drawing.Size(135, 20)
        Me.LblCollectedAmountTitle.TabIndex = 1
        Me.LblCollectedAmountTitle.Text = "Total Collected"
        Me.LblCollectedAmountTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBoxCollected
        '
        Me.PictureBoxCollected.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxCollected.Image = CType(resources.GetObject("PictureBoxCollected.Image"), System.Drawing.Image)
        Me.PictureBoxCollected.Location = New System.Drawing.Point(15, 20)
        Me.PictureBoxCollected.Name = "PictureBoxCollected"
        Me.PictureBoxCollected.Size = New System.Drawing.Size(35, 35)
        Me.PictureBoxCollected.TabIndex = 0
        Me.PictureBoxCollected.TabStop = False
        '
        'PanelOverdueInvoices
        '
        Me.PanelOverdueInvoices.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.PanelOverdueInvoices.Controls.Add(Me.LblOverdueInvoicesValue)
        Me.PanelOverdueInvoices.Controls.Add(Me.LblOverdueInvoicesTitle)
        Me.PanelOverdueInvoices.Controls.Add(Me.PictureBoxOverdue)
        Me.PanelOverdueInvoices.Location = New System.Drawing.Point(624, 30)
        Me.PanelOverdueInvoices.Name = "PanelOverdueInvoices"
        Me.PanelOverdueInvoices.Size = New System.Drawing.Size(200, 80)
        Me.PanelOverdueInvoices.TabIndex = 4
        '
        'LblOverdueInvoicesValue
        '
        Me.LblOverdueInvoicesValue.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOverdueInvoicesValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.LblOverdueInvoicesValue.Location = New System.Drawing.Point(55, 30)
        Me.LblOverdueInvoicesValue.Name = "LblOverdueInvoicesValue"
        Me.LblOverdueInvoicesValue.Size = New System.Drawing.Size(135, 35)
        Me.LblOverdueInvoicesValue.TabIndex = 2
        Me.LblOverdueInvoicesValue.Text = "0"
        Me.LblOverdueInvoicesValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOverdueInvoicesTitle
        '
        Me.LblOverdueInvoicesTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOverdueInvoicesTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblOverdueInvoicesTitle.Location = New System.Drawing.Point(55, 10)
        Me.LblOverdueInvoicesTitle.Name = "LblOverdueInvoicesTitle"
        Me.LblOverdueInvoicesTitle.Size = New System.Drawing.Size(135, 20)
        Me.LblOverdueInvoicesTitle.TabIndex = 1
        Me.LblOverdueInvoicesTitle.Text = "Overdue Invoices"
        Me.LblOverdueInvoicesTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBoxOverdue
        '
        Me.PictureBoxOverdue.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxOverdue.Image = CType(resources.GetObject("PictureBoxOverdue.Image"), System.Drawing.Image)
        Me.PictureBoxOverdue.Location = New System.Drawing.Point(15, 20)
        Me.PictureBoxOverdue.Name = "PictureBoxOverdue"
        Me.PictureBoxOverdue.Size = New System.Drawing.Size(35, 35)
        Me.PictureBoxOverdue.TabIndex = 0
        Me.PictureBoxOverdue.TabStop = False
        '
        'PanelQuickActions
        '
        Me.PanelQuickActions.BackColor = System.Drawing.Color.Transparent
        Me.PanelQuickActions.Controls.Add(Me.LblQuickActionsTitle)
        Me.PanelQuickActions.Controls.Add(Me.BtnCreateInvoice)
        Me.PanelQuickActions.Controls.Add(Me.BtnPaymentRequest)
        Me.PanelQuickActions.Controls.Add(Me.BtnViewContacts)
        Me.PanelQuickActions.Controls.Add(Me.BtnViewReports)
        Me.PanelQuickActions.Location = New System.Drawing.Point(15, 225)
        Me.PanelQuickActions.Name = "PanelQuickActions"
        Me.PanelQuickActions.Size = New System.Drawing.Size(404, 260)
        Me.PanelQuickActions.TabIndex = 2
        '
        'LblQuickActionsTitle
        '
        Me.LblQuickActionsTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQuickActionsTitle.ForeColor = System.Drawing.Color.White
        Me.LblQuickActionsTitle.Location = New System.Drawing.Point(0, 0)
        Me.LblQuickActionsTitle.Name = "LblQuickActionsTitle"
        Me.LblQuickActionsTitle.Size = New System.Drawing.Size(200, 25)
        Me.LblQuickActionsTitle.TabIndex = 0
        Me.LblQuickActionsTitle.Text = "Quick Actions"
        Me.LblQuickActionsTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCreateInvoice
        '
        Me.BtnCreateInvoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnCreateInvoice.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnCreateInvoice.FlatAppearance.BorderSize = 0
        Me.BtnCreateInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCreateInvoice.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCreateInvoice.ForeColor = System.Drawing.Color.White
        Me.BtnCreateInvoice.Location = New System.Drawing.Point(0, 35)
        Me.BtnCreateInvoice.Name = "BtnCreateInvoice"
        Me.BtnCreateInvoice.Size = New System.Drawing.Size(195, 105)
        Me.BtnCreateInvoice.TabIndex = 1
        Me.BtnCreateInvoice.Text = "📄" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Create New" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Invoice"
        Me.BtnCreateInvoice.UseVisualStyleBackColor = False
        '
        'BtnPaymentRequest
        '
        Me.BtnPaymentRequest.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnPaymentRequest.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnPaymentRequest.FlatAppearance.BorderSize = 0
        Me.BtnPaymentRequest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPaymentRequest.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPaymentRequest.ForeColor = System.Drawing.Color.White
        Me.BtnPaymentRequest.Location = New System.Drawing.Point(209, 35)
        Me.BtnPaymentRequest.Name = "BtnPaymentRequest"
        Me.BtnPaymentRequest.Size = New System.Drawing.Size(195, 105)
        Me.BtnPaymentRequest.TabIndex = 2
        Me.BtnPaymentRequest.Text = "💳" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send Payment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Request"
        Me.BtnPaymentRequest.UseVisualStyleBackColor = False
        '
        'BtnViewContacts
        '
        Me.BtnViewContacts.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnViewContacts.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnViewContacts.FlatAppearance.BorderSize = 0
        Me.BtnViewContacts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnViewContacts.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnViewContacts.ForeColor = System.Drawing.Color.White
        Me.BtnViewContacts.Location = New System.Drawing.Point(0, 150)
        Me.BtnViewContacts.Name = "BtnViewContacts"
        Me.BtnViewContacts.Size = New System.Drawing.Size(195, 105)
        Me.BtnViewContacts.TabIndex = 3
        Me.BtnViewContacts.Text = "👥" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Manage" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contacts"
        Me.BtnViewContacts.UseVisualStyleBackColor = False
        '
        'BtnViewReports
        '
        Me.BtnViewReports.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnViewReports.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnViewReports.FlatAppearance.BorderSize = 0
        Me.BtnViewReports.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnViewReports.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnViewReports.ForeColor = System.Drawing.Color.White
        Me.BtnViewReports.Location = New System.Drawing.Point(209, 150)
        Me.BtnViewReports.Name = "BtnViewReports"
        Me.BtnViewReports.Size = New System.Drawing.Size(195, 105)
        Me.BtnViewReports.TabIndex = 4
        Me.BtnViewReports.Text = "📊" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "View" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reports"
        Me.BtnViewReports.UseVisualStyleBackColor = False
        '
        'PanelRecentActivity
        '
        Me.PanelRecentActivity.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.PanelRecentActivity.Controls.Add(Me.FlowRecentActivity)
        Me.PanelRecentActivity.Controls.Add(Me.LblRecentActivityTitle)
        Me.PanelRecentActivity.Location = New System.Drawing.Point(435, 225)
        Me.PanelRecentActivity.Name = "PanelRecentActivity"
        Me.PanelRecentActivity.Size = New System.Drawing.Size(404, 260)
        Me.PanelRecentActivity.TabIndex = 3
        '
        'FlowRecentActivity
        '
        Me.FlowRecentActivity.AutoScroll = True
        Me.FlowRecentActivity.Location = New System.Drawing.Point(7, 41)
        Me.FlowRecentActivity.Name = "FlowRecentActivity"
        Me.FlowRecentActivity.Size = New System.Drawing.Size(391, 209)
        Me.FlowRecentActivity.TabIndex = 1
        '
        'LblRecentActivityTitle
        '
        Me.LblRecentActivityTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRecentActivityTitle.ForeColor = System.Drawing.Color.White
        Me.LblRecentActivityTitle.Location = New System.Drawing.Point(15, 10)
        Me.LblRecentActivityTitle.Name = "LblRecentActivityTitle"
        Me.LblRecentActivityTitle.Size = New System.Drawing.Size(200, 25)
        Me.LblRecentActivityTitle.TabIndex = 0
        Me.LblRecentActivityTitle.Text = "Recent Activity"
        Me.LblRecentActivityTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmHome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(854, 497)
        Me.Controls.Add(Me.PanelRecentActivity)
        Me.Controls.Add(Me.PanelQuickActions)
        Me.Controls.Add(Me.PanelStatistics)
        Me.Controls.Add(Me.PanelWelcome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmHome"
        Me.Text = "Dashboard - Selmevel Express"
        Me.PanelWelcome.ResumeLayout(False)
        CType(Me.PictureBoxProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStatistics.ResumeLayout(False)
        Me.PanelTotalInvoices.ResumeLayout(False)
        CType(Me.PictureBoxInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPendingPayments.ResumeLayout(False)
        CType(Me.PictureBoxPending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCollectedAmount.ResumeLayout(False)
        CType(Me.PictureBoxCollected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOverdueInvoices.ResumeLayout(False)
        CType(Me.PictureBoxOverdue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelQuickActions.ResumeLayout(False)
        Me.PanelRecentActivity.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelWelcome As Panel
    Friend WithEvents LblWelcomeMessage As Label
    Friend WithEvents LblWelcomeTitle As Label
    Friend WithEvents PictureBoxProfile As PictureBox
    Friend WithEvents PanelStatistics As Panel
    Friend WithEvents LblStatisticsTitle As Label
    Friend WithEvents PanelTotalInvoices As Panel
    Friend WithEvents LblTotalInvoicesValue As Label
    Friend WithEvents LblTotalInvoicesTitle As Label
    Friend WithEvents PictureBoxInvoices As PictureBox
    Friend WithEvents PanelCollectedAmount As Panel
    Friend WithEvents LblCollectedAmountValue As Label
    Friend WithEvents LblCollectedAmountTitle As Label
    Friend WithEvents PictureBoxCollected As PictureBox
    Friend WithEvents PanelOverdueInvoices As Panel
    Friend WithEvents LblOverdueInvoicesValue As Label
    Friend WithEvents LblOverdueInvoicesTitle As Label
    Friend WithEvents PictureBoxOverdue As PictureBox
    Friend WithEvents PanelQuickActions As Panel
    Friend WithEvents LblQuickActionsTitle As Label
    Friend WithEvents BtnCreateInvoice As Button
    Friend WithEvents BtnPaymentRequest As Button
    Friend WithEvents BtnViewContacts As Button
    Friend WithEvents BtnViewReports As Button
    Friend WithEvents PanelRecentActivity As Panel
    Friend WithEvents LblRecentActivityTitle As Label
    Friend WithEvents PanelPendingPayments As Panel
    Friend WithEvents LblPendingPaymentsValue As Label
    Friend WithEvents LblPendingPaymentsTitle As Label
    Friend WithEvents PictureBoxPending As PictureBox
    Friend WithEvents FlowRecentActivity As FlowLayoutPanel
End Class
