<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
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
        Me.TxtUserName = New SyvoNia.UsrCrtlTextBox()
        Me.TxtPassword = New SyvoNia.UsrCrtlTextBox()
        Me.BtnSignIn = New System.Windows.Forms.Button()
        Me.LblMessage = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.LblTitle.Location = New System.Drawing.Point(40, 25)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(280, 30)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Sign In"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUserName
        '
        Me.TxtUserName.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtUserName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtUserName.IsPassword = False
        Me.TxtUserName.Location = New System.Drawing.Point(40, 75)
        Me.TxtUserName.Name = "TxtUserName"
        Me.TxtUserName.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtUserName.PlaceHolder = "User name"
        Me.TxtUserName.Size = New System.Drawing.Size(280, 30)
        Me.TxtUserName.TabIndex = 1
        '
        'TxtPassword
        '
        Me.TxtPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TxtPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.TxtPassword.IsPassword = True
        Me.TxtPassword.Location = New System.Drawing.Point(40, 120)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TxtPassword.PlaceHolder = "Password"
        Me.TxtPassword.Size = New System.Drawing.Size(280, 30)
        Me.TxtPassword.TabIndex = 2
        '
        'BtnSignIn
        '
        Me.BtnSignIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnSignIn.FlatAppearance.BorderSize = 0
        Me.BtnSignIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSignIn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSignIn.ForeColor = System.Drawing.Color.White
        Me.BtnSignIn.Location = New System.Drawing.Point(40, 170)
        Me.BtnSignIn.Name = "BtnSignIn"
        Me.BtnSignIn.Size = New System.Drawing.Size(280, 35)
        Me.BtnSignIn.TabIndex = 3
        Me.BtnSignIn.Text = "SIGN IN"
        Me.BtnSignIn.UseVisualStyleBackColor = False
        '
        'LblMessage
        '
        Me.LblMessage.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.LblMessage.Location = New System.Drawing.Point(40, 215)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(280, 40)
        Me.LblMessage.TabIndex = 4
        Me.LblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FrmLogin
        '
        Me.AcceptButton = Me.BtnSignIn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(360, 270)
        Me.Controls.Add(Me.LblMessage)
        Me.Controls.Add(Me.BtnSignIn)
        Me.Controls.Add(Me.TxtPassword)
        Me.Controls.Add(Me.TxtUserName)
        Me.Controls.Add(Me.LblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sign In"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblTitle As Label
    Friend WithEvents TxtUserName As UsrCrtlTextBox
    Friend WithEvents TxtPassword As UsrCrtlTextBox
    Friend WithEvents BtnSignIn As Button
    Friend WithEvents LblMessage As Label
End Class
