Public Class FrmContacts
End Class
