Partial Class FrmContacts
    Inherits System.Windows.Forms.Form
End Class
