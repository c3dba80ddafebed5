Public Class FrmPaymentRequests
End Class
