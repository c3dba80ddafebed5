<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContacts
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
        Me.PanelFields = New System.Windows.Forms.Panel()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.TxtAddress = New SyvoNia.UsrCrtlTextBox()
        Me.TxtEmail = New SyvoNia.UsrCrtlTextBox()
        Me.TxtMobile = New SyvoNia.UsrCrtlTextBox()
        Me.TxtName = New SyvoNia.UsrCrtlTextBox()
        Me.ListContacts = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanelFields.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFields
        '
        Me.PanelFields.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.PanelFields.Controls.Add(Me.LblTotal)
        Me.PanelFields.Controls.Add(Me.BtnClear)
        Me.PanelFields.Controls.Add(Me.BtnDelete)
        Me.PanelFields.Controls.Add(Me.BtnUpdate)
        Me.PanelFields.Controls.Add(Me.BtnAdd)
        Me.PanelFields.Controls.Add(Me.TxtAddress)
        Me.PanelFields.Controls.Add(Me.TxtEmail)
        Me.PanelFields.Controls.Add(Me.TxtMobile)
        Me.PanelFields.Controls.Add(Me.TxtName)
        Me.PanelFields.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFields.Location = New System.Drawing.Point(0, 0)
        Me.PanelFields.Name = "PanelFields"
        Me.PanelFields.Size = New System.Drawing.Size(854, 135)
        Me.PanelFields.TabIndex = 0
        '
        'LblTotal
        '
        Me.LblTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.LblTotal.Location = New System.Drawing.Point(706, 100)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(130, 20)
        Me.LblTotal.TabIndex = 9
        Me.LblTotal.Text = "Total: 0 contacts"
        Me.LblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.BtnClear.FlatAppearance.BorderSize = 0
        Me.BtnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.BtnClear.Location = New System.Drawing.Point(274, 95)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(80, 30)
        Me.BtnClear.TabIndex = 8
        Me.BtnClear.Text = "Clear"
        Me.BtnClear.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnDelete.FlatAppearance.BorderSize = 0
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelete.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.Location = New System.Drawing.Point(188, 95)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(80, 30)
        Me.BtnDelete.TabIndex = 7
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnUpdate.FlatAppearance.BorderSize = 0
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnUpdate.Location = New System.Drawing.Point(102, 95)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(80, 30)
        Me.BtnUpdate.TabIndex = 6
        Me.BtnUpdate.Text = "Update"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'BtnAdd
        '
        Me.BtnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnAdd.FlatAppearance.BorderSize = 0
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.Color.White
        Me.BtnAdd.Location = New System.Drawing.Point(16, 95)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(80, 30)
        Me.BtnAdd.TabIndex = 5
        Me.BtnAdd.Text = "Add"
        Me.BtnAdd.UseVisualStyleBackColor = False
        '
        'TxtAddress
        '
        Me.TxtAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtAddress.IsPassword = False
        Me.TxtAddress.Location = New System.Drawing.Point(436, 55)
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtAddress.PlaceHolder = "Address"
        Me.TxtAddress.Size = New System.Drawing.Size(400, 30)
        Me.TxtAddress.TabIndex = 4
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtEmail.IsPassword = False
        Me.TxtEmail.Location = New System.Drawing.Point(16, 55)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtEmail.PlaceHolder = "Email"
        Me.TxtEmail.Size = New System.Drawing.Size(400, 30)
        Me.TxtEmail.TabIndex = 3
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtMobile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtMobile.IsPassword = False
        Me.TxtMobile.Location = New System.Drawing.Point(436, 15)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtMobile.PlaceHolder = "Mobile (required)"
        Me.TxtMobile.Size = New System.Drawing.Size(400, 30)
        Me.TxtMobile.TabIndex = 2
        '
        'TxtName
        '
        Me.TxtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtName.IsPassword = False
        Me.TxtName.Location = New System.Drawing.Point(16, 15)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtName.PlaceHolder = "Name (required)"
        Me.TxtName.Size = New System.Drawing.Size(400, 30)
        Me.TxtName.TabIndex = 1
        '
        'ListContacts
        '
        Me.ListContacts.BackColor = System.Drawing.Color.White
        Me.ListContacts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListContacts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListContacts.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListContacts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.ListContacts.FullRowSelect = True
        Me.ListContacts.GridLines = True
        Me.ListContacts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListContacts.HideSelection = False
        Me.ListContacts.Location = New System.Drawing.Point(0, 135)
        Me.ListContacts.MultiSelect = False
        Me.ListContacts.Name = "ListContacts"
        Me.ListContacts.Size = New System.Drawing.Size(854, 362)
        Me.ListContacts.TabIndex = 1
        Me.ListContacts.UseCompatibleStateImageBehavior = False
        Me.ListContacts.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Mobile"
        Me.ColumnHeader2.Width = 140
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Email"
        Me.ColumnHeader3.Width = 220
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Address"
        Me.ColumnHeader4.Width = 270
        '
        'FrmContacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(854, 497)
        Me.Controls.Add(Me.ListContacts)
        Me.Controls.Add(Me.PanelFields)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmContacts"
        Me.Text = "Contacts"
        Me.PanelFields.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelFields As Panel
    Friend WithEvents TxtName As UsrCrtlTextBox
    Friend WithEvents TxtMobile As UsrCrtlTextBox
    Friend WithEvents TxtEmail As UsrCrtlTextBox
    Friend WithEvents TxtAddress As UsrCrtlTextBox
    Friend WithEvents BtnAdd As Button
    Friend WithEvents BtnUpdate As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnClear As Button
    Friend WithEvents LblTotal As Label
    Friend WithEvents ListContacts As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
End Class
