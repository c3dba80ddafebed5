Public Class FrmInvoiceDetails
    Public Sub New(invoiceId As Integer)
    End Sub
End Class
