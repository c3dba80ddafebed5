<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInvoices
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelFilters = New System.Windows.Forms.Panel()
        Me.LinkExportCSV = New System.Windows.Forms.LinkLabel()
        Me.DateTo = New SyvoNia.UsrControlDateTime()
        Me.DateFrom = New SyvoNia.UsrControlDateTime()
        Me.TxtSearch = New SyvoNia.UsrCrtlTextBox()
        Me.LblTotalRecords = New System.Windows.Forms.Label()
        Me.BtnClearDates = New System.Windows.Forms.Button()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.RadioSchedule = New System.Windows.Forms.RadioButton()
        Me.RadioPrePost = New System.Windows.Forms.RadioButton()
        Me.RadioSingle = New System.Windows.Forms.RadioButton()
        Me.RadioAll = New System.Windows.Forms.RadioButton()
        Me.DataGridInvoices = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApprovePostPaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResendInvoiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelFilters.SuspendLayout()
        CType(Me.DataGridInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFilters
        '
        Me.PanelFilters.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.PanelFilters.Controls.Add(Me.LinkExportCSV)
        Me.PanelFilters.Controls.Add(Me.DateTo)
        Me.PanelFilters.Controls.Add(Me.DateFrom)
        Me.PanelFilters.Controls.Add(Me.TxtSearch)
        Me.PanelFilters.Controls.Add(Me.LblTotalRecords)
        Me.PanelFilters.Controls.Add(Me.BtnClearDates)
        Me.PanelFilters.Controls.Add(Me.BtnSearch)
        Me.PanelFilters.Controls.Add(Me.RadioSchedule)
        Me.PanelFilters.Controls.Add(Me.RadioPrePost)
        Me.PanelFilters.Controls.Add(Me.RadioSingle)
        Me.PanelFilters.Controls.Add(Me.RadioAll)
        Me.PanelFilters.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFilters.Location = New System.Drawing.Point(0, 0)
        Me.PanelFilters.Name = "PanelFilters"
        Me.PanelFilters.Size = New System.Drawing.Size(854, 130)
        Me.PanelFilters.TabIndex = 0
        '
        'LinkExportCSV
        '
        Me.LinkExportCSV.AutoSize = True
        Me.LinkExportCSV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.LinkExportCSV.LinkColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.LinkExportCSV.Location = New System.Drawing.Point(644, 105)
        Me.LinkExportCSV.Name = "LinkExportCSV"
        Me.LinkExportCSV.Size = New System.Drawing.Size(76, 13)
        Me.LinkExportCSV.TabIndex = 11
        Me.LinkExportCSV.TabStop = True
        Me.LinkExportCSV.Text = "Export As CSV"
        '
        'DateTo
        '
        Me.DateTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DateTo.Location = New System.Drawing.Point(312, 55)
        Me.DateTo.Name = "DateTo"
        Me.DateTo.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateTo.PlaceHolder = "To Date"
        Me.DateTo.SelectedDate = New Date(CType(0, Long))
        Me.DateTo.Size = New System.Drawing.Size(250, 30)
        Me.DateTo.TabIndex = 6
        '
        'DateFrom
        '
        Me.DateFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DateFrom.Location = New System.Drawing.Point(16, 55)
        Me.DateFrom.Name = "DateFrom"
        Me.DateFrom.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateFrom.PlaceHolder = "From Date"
        Me.DateFrom.SelectedDate = New Date(CType(0, Long))
        Me.DateFrom.Size = New System.Drawing.Size(272, 30)
        Me.DateFrom.TabIndex = 5
        '
        'TxtSearch
        '
        Me.TxtSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtSearch.IsPassword = False
        Me.TxtSearch.Location = New System.Drawing.Point(16, 91)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtSearch.PlaceHolder = "Search by customer name, email, phone, or description..."
        Me.TxtSearch.Size = New System.Drawing.Size(436, 34)
        Me.TxtSearch.TabIndex = 10
        '
        'LblTotalRecords
        '
        Me.LblTotalRecords.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRecords.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblTotalRecords.Location = New System.Drawing.Point(726, 101)
        Me.LblTotalRecords.Name = "LblTotalRecords"
        Me.LblTotalRecords.Size = New System.Drawing.Size(119, 20)
        Me.LblTotalRecords.TabIndex = 9
        Me.LblTotalRecords.Text = "Total: 0 records"
        Me.LblTotalRecords.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnClearDates
        '
        Me.BtnClearDates.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BtnClearDates.FlatAppearance.BorderSize = 0
        Me.BtnClearDates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClearDates.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearDates.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.BtnClearDates.Location = New System.Drawing.Point(550, 95)
        Me.BtnClearDates.Name = "BtnClearDates"
        Me.BtnClearDates.Size = New System.Drawing.Size(80, 30)
        Me.BtnClearDates.TabIndex = 8
        Me.BtnClearDates.Text = "Clear"
        Me.BtnClearDates.UseVisualStyleBackColor = False
        '
        'BtnSearch
        '
        Me.BtnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnSearch.FlatAppearance.BorderSize = 0
        Me.BtnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearch.ForeColor = System.Drawing.Color.White
        Me.BtnSearch.Location = New System.Drawing.Point(465, 95)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(80, 30)
        Me.BtnSearch.TabIndex = 7
        Me.BtnSearch.Text = "Search"
        Me.BtnSearch.UseVisualStyleBackColor = False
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
        Me.RadioSchedule.Location = New System.Drawing.Point(353, 12)
        Me.RadioSchedule.Name = "RadioSchedule"
        Me.RadioSchedule.Size = New System.Drawing.Size(100, 30)
        Me.RadioSchedule.TabIndex = 4
        Me.RadioSchedule.Text = "Schedule"
        Me.RadioSchedule.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioSchedule.UseVisualStyleBackColor = False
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
        Me.RadioPrePost.Location = New System.Drawing.Point(247, 12)
        Me.RadioPrePost.Name = "RadioPrePost"
        Me.RadioPrePost.Size = New System.Drawing.Size(100, 30)
        Me.RadioPrePost.TabIndex = 3
        Me.RadioPrePost.Text = "Pre/Post"
        Me.RadioPrePost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioPrePost.UseVisualStyleBackColor = False
        '
        'RadioSingle
        '
        Me.RadioSingle.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioSingle.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.RadioSingle.FlatAppearance.BorderSize = 0
        Me.RadioSingle.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.RadioSingle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioSingle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSingle.ForeColor = System.Drawing.Color.White
        Me.RadioSingle.Location = New System.Drawing.Point(141, 12)
        Me.RadioSingle.Name = "RadioSingle"
        Me.RadioSingle.Size = New System.Drawing.Size(100, 30)
        Me.RadioSingle.TabIndex = 2
        Me.RadioSingle.Text = "Single"
        Me.RadioSingle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioSingle.UseVisualStyleBackColor = False
        '
        'RadioAll
        '
        Me.RadioAll.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.RadioAll.Checked = True
        Me.RadioAll.FlatAppearance.BorderSize = 0
        Me.RadioAll.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.RadioAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioAll.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioAll.ForeColor = System.Drawing.Color.White
        Me.RadioAll.Location = New System.Drawing.Point(35, 12)
        Me.RadioAll.Name = "RadioAll"
        Me.RadioAll.Size = New System.Drawing.Size(100, 30)
        Me.RadioAll.TabIndex = 1
        Me.RadioAll.TabStop = True
        Me.RadioAll.Text = "All Types"
        Me.RadioAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioAll.UseVisualStyleBackColor = False
        '
        'DataGridInvoices
        '
        Me.DataGridInvoices.AllowUserToAddRows = False
        Me.DataGridInvoices.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DataGridInvoices.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridInvoices.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.DataGridInvoices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridInvoices.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridInvoices.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridInvoices.ColumnHeadersHeight = 35
        Me.DataGridInvoices.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridInvoices.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridInvoices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridInvoices.EnableHeadersVisualStyles = False
        Me.DataGridInvoices.GridColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.DataGridInvoices.Location = New System.Drawing.Point(0, 130)
        Me.DataGridInvoices.MultiSelect = False
        Me.DataGridInvoices.Name = "DataGridInvoices"
        Me.DataGridInvoices.ReadOnly = True
        Me.DataGridInvoices.RowHeadersVisible = False
        Me.DataGridInvoices.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridInvoices.Size = New System.Drawing.Size(854, 367)
        Me.DataGridInvoices.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDetailsToolStripMenuItem, Me.ApprovePostPaymentToolStripMenuItem, Me.ToolStripSeparator1, Me.ResendInvoiceToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(198, 76)
        '
        'ViewDetailsToolStripMenuItem
        '
        Me.ViewDetailsToolStripMenuItem.Name = "ViewDetailsToolStripMenuItem"
        Me.ViewDetailsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ViewDetailsToolStripMenuItem.Text = "View Details"
        '
        'ApprovePostPaymentToolStripMenuItem
        '
        Me.ApprovePostPaymentToolStripMenuItem.Name = "ApprovePostPaymentToolStripMenuItem"
        Me.ApprovePostPaymentToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ApprovePostPaymentToolStripMenuItem.Text = "Approve Post-Payment"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        'ResendInvoiceToolStripMenuItem
        '
        Me.ResendInvoiceToolStripMenuItem.Name = "ResendInvoiceToolStripMenuItem"
        Me.ResendInvoiceToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ResendInvoiceToolStripMenuItem.Text = "Resend Invoice"
        '
        'FrmInvoices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(854, 497)
        Me.Controls.Add(Me.DataGridInvoices)
        Me.Controls.Add(Me.PanelFilters)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmInvoices"
        Me.Text = "Invoices"
        Me.PanelFilters.ResumeLayout(False)
        Me.PanelFilters.PerformLayout()
        CType(Me.DataGridInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelFilters As Panel
    Friend WithEvents RadioAll As RadioButton
    Friend WithEvents RadioSingle As RadioButton
    Friend WithEvents RadioPrePost As RadioButton
    Friend WithEvents RadioSchedule As RadioButton
    Friend WithEvents DateFrom As UsrControlDateTime
    Friend WithEvents DateTo As UsrControlDateTime
    Friend WithEvents BtnSearch As Button
    Friend WithEvents BtnClearDates As Button
    Friend WithEvents LblTotalRecords As Label
    Friend WithEvents TxtSearch As UsrCrtlTextBox
    Friend WithEvents LinkExportCSV As LinkLabel
    Friend WithEvents DataGridInvoices As DataGridView
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ViewDetailsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ApprovePostPaymentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ResendInvoiceToolStripMenuItem As ToolStripMenuItem
End Class
