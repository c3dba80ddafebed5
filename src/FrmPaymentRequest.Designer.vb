Partial Class FrmPaymentRequest
    Inherits System.Windows.Forms.Form
End Class
