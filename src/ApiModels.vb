Imports System.Collections.Generic

''' <summary>
''' UserSequence is the account number that FrmPaymentRequests sends as accountid and that
''' FrmSingleInvoice and FrmPaymentRequest post as AccountID.
''' </summary>
Public Class UserModel
    Public Property UserSequence As Integer
    Public Property Name As String
End Class

''' <summary>
''' FrmLogin counts a sign-in only when success is True and data is not Nothing; that data then
''' becomes AccountModule.CurrentUser.
''' </summary>
Public Class LoginApiResponse
    Public Property success As Boolean
    Public Property message As String
    Public Property data As UserModel
End Class

Public Class TransactionApiResponse
    Public Property success As Boolean
    Public Property message As String
    Public Property data As List(Of TransactionItem)
End Class

Public Class TransactionItem
    ''' <summary>
    ''' "Invoice" or "PaymentRequest".
    ''' </summary>
    Public Property TransactionType As String
    Public Property ReferenceID As Integer
    Public Property CustomerName As String
    Public Property Description As String
    Public Property Amount As Decimal
    Public Property TransactionDate As DateTime
    Public Property TimeDisplay As String
End Class

Public Class StatisticsApiResponse
    Public Property success As Boolean
    Public Property message As String
    Public Property data As StatisticsModel
End Class

Public Class StatisticsModel
    Public Property TotalSent As Integer
    Public Property TotalPending As Integer
    Public Property TotalCollected As Decimal
    Public Property TotalNeedAction As Integer
End Class

Public Class InvoicesApiResponseModel
    Public Property success As Boolean
    Public Property message As String
    Public Property totalRecords As Integer
    Public Property data As List(Of InvoiceDetailModel)
End Class

''' <summary>
''' FrmPaymentRequest posts this as the CreatePaymentRequest.ashx body and leaves ID, IsCollected
''' and Status unset. FrmPaymentRequests binds a list of it to its grid, whose DataPropertyName
''' strings must match these property names.
''' </summary>
Public Class PaymentRequestModel
    Public Property ID As Integer
    Public Property AccountID As Integer
    Public Property Name As String
    Public Property Phone As String
    Public Property Email As String
    Public Property Description As String
    Public Property Amount As Decimal
    Public Property RequestDate As DateTime
    Public Property ExpiryDate As DateTime
    Public Property IsCollected As Boolean
    ''' <summary>
    ''' FrmPaymentRequests colours this word after lowercasing it: paid and completed are green,
    ''' overdue and expired red, pending orange.
    ''' </summary>
    Public Property Status As String
End Class

''' <summary>
''' FrmPaymentRequests fills its grid from data only when success is True and data is not Nothing.
''' </summary>
Public Class PaymentRequestsApiResponse
    Public Property success As Boolean
    Public Property message As String
    Public Property data As List(Of PaymentRequestModel)
End Class
