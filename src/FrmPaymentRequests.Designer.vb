Partial Class FrmPaymentRequests
    Inherits System.Windows.Forms.Form
End Class
