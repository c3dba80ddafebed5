Public Class FrmSingleInvoice
End Class
