<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContactPicker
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
        Me.PanelSearch = New System.Windows.Forms.Panel()
        Me.BtnClearSearch = New System.Windows.Forms.Button()
        Me.TxtSearch = New SyvoNia.UsrCrtlTextBox()
        Me.PanelContent = New System.Windows.Forms.Panel()
        Me.ListContacts = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanelFooter = New System.Windows.Forms.Panel()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.PanelHeader.SuspendLayout()
        Me.PanelSearch.SuspendLayout()
        Me.PanelContent.SuspendLayout()
        Me.PanelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.PanelHeader.Controls.Add(Me.LblTitle)
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Padding = New System.Windows.Forms.Padding(15, 10, 15, 10)
        Me.PanelHeader.Size = New System.Drawing.Size(700, 45)
        Me.PanelHeader.TabIndex = 0
        '
        'LblTitle
        '
        Me.LblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Location = New System.Drawing.Point(15, 10)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(670, 25)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Select Contact"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelSearch
        '
        Me.PanelSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.PanelSearch.Controls.Add(Me.BtnClearSearch)
        Me.PanelSearch.Controls.Add(Me.TxtSearch)
        Me.PanelSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSearch.Location = New System.Drawing.Point(0, 45)
        Me.PanelSearch.Name = "PanelSearch"
        Me.PanelSearch.Padding = New System.Windows.Forms.Padding(15, 10, 15, 10)
        Me.PanelSearch.Size = New System.Drawing.Size(700, 50)
        Me.PanelSearch.TabIndex = 1
        '
        'BtnClearSearch
        '
        Me.BtnClearSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnClearSearch.FlatAppearance.BorderSize = 0
        Me.BtnClearSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClearSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearSearch.ForeColor = System.Drawing.Color.White
        Me.BtnClearSearch.Location = New System.Drawing.Point(610, 13)
        Me.BtnClearSearch.Name = "BtnClearSearch"
        Me.BtnClearSearch.Size = New System.Drawing.Size(60, 24)
        Me.BtnClearSearch.TabIndex = 2
        Me.BtnClearSearch.Text = "Clear"
        Me.BtnClearSearch.UseVisualStyleBackColor = False
        '
        'TxtSearch
        '
        Me.TxtSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtSearch.IsPassword = False
        Me.TxtSearch.Location = New System.Drawing.Point(19, 13)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtSearch.PlaceHolder = "Type to search contacts by name, mobile, email or address..."
        Me.TxtSearch.Size = New System.Drawing.Size(581, 24)
        Me.TxtSearch.TabIndex = 1
        '
        'PanelContent
        '
        Me.PanelContent.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.PanelContent.Controls.Add(Me.ListContacts)
        Me.PanelContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContent.Location = New System.Drawing.Point(0, 95)
        Me.PanelContent.Name = "PanelContent"
        Me.PanelContent.Padding = New System.Windows.Forms.Padding(15, 10, 15, 10)
        Me.PanelContent.Size = New System.Drawing.Size(700, 305)
        Me.PanelContent.TabIndex = 2
        '
        'ListContacts
        '
        Me.ListContacts.BackColor = System.Drawing.Color.White
        Me.ListContacts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListContacts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListContacts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListContacts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.ListContacts.FullRowSelect = True
        Me.ListContacts.GridLines = True
        Me.ListContacts.HideSelection = False
        Me.ListContacts.Location = New System.Drawing.Point(15, 10)
        Me.ListContacts.MultiSelect = False
        Me.ListContacts.Name = "ListContacts"
        Me.ListContacts.Size = New System.Drawing.Size(670, 285)
        Me.ListContacts.TabIndex = 0
        Me.ListContacts.UseCompatibleStateImageBehavior = False
        Me.ListContacts.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Mobile"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Email"
        Me.ColumnHeader3.Width = 200
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Address"
        Me.ColumnHeader4.Width = 150
        '
        'PanelFooter
        '
        Me.PanelFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.PanelFooter.Controls.Add(Me.LblStatus)
        Me.PanelFooter.Controls.Add(Me.BtnCancel)
        Me.PanelFooter.Controls.Add(Me.BtnSelect)
        Me.PanelFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelFooter.Location = New System.Drawing.Point(0, 400)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Padding = New System.Windows.Forms.Padding(15, 10, 15, 10)
        Me.PanelFooter.Size = New System.Drawing.Size(700, 50)
        Me.PanelFooter.TabIndex = 3
        '
        'LblStatus
        '
        Me.LblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.LblStatus.Location = New System.Drawing.Point(15, 10)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(300, 15)
        Me.LblStatus.TabIndex = 2
        Me.LblStatus.Text = "Found 0 contact(s)"
        Me.LblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.FlatAppearance.BorderSize = 0
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.Location = New System.Drawing.Point(520, 12)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(80, 30)
        Me.BtnCancel.TabIndex = 1
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnSelect
        '
        Me.BtnSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnSelect.Enabled = False
        Me.BtnSelect.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnSelect.FlatAppearance.BorderSize = 0
        Me.BtnSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSelect.ForeColor = System.Drawing.Color.White
        Me.BtnSelect.Location = New System.Drawing.Point(610, 12)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(80, 30)
        Me.BtnSelect.TabIndex = 0
        Me.BtnSelect.Text = "Select"
        Me.BtnSelect.UseVisualStyleBackColor = False
        '
        'FrmContactPicker
        '
        Me.AcceptButton = Me.BtnSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.Controls.Add(Me.PanelContent)
        Me.Controls.Add(Me.PanelFooter)
        Me.Controls.Add(Me.PanelSearch)
        Me.Controls.Add(Me.PanelHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmContactPicker"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Contact - Selmevel Express"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelSearch.ResumeLayout(False)
        Me.PanelContent.ResumeLayout(False)
        Me.PanelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelHeader As Panel
    Friend WithEvents LblTitle As Label
    Friend WithEvents PanelSearch As Panel
    Friend WithEvents TxtSearch As UsrCrtlTextBox
    Friend WithEvents BtnClearSearch As Button
    Friend WithEvents PanelContent As Panel
    Friend WithEvents ListContacts As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents PanelFooter As Panel
    Friend WithEvents BtnSelect As Button
    Friend WithEvents BtnCancel As Button
    Friend WithEvents LblStatus As Label
End Class
