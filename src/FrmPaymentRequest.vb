Public Class FrmPaymentRequest
End Class
