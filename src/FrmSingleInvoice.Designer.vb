Partial Class FrmSingleInvoice
    Inherits System.Windows.Forms.Form
End Class
