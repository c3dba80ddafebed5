Partial Class FrmInvoiceDetails
    Inherits System.Windows.Forms.Form
End Class
