' Plain data holders with no behavior: an invoice record with contact, amount, status and date
' fields, plus a list of scheduled payment items, each with its own amount, date and collection
' state.
Imports System.Collections.Generic

Public Class InvoiceDetailModel
    Public Property InvoiceID As Integer
    Public Property AccountID As Integer

    Public Property InvoiceType As Integer

    Public Property Name As String
    Public Property Phone As String
    Public Property Email As String
    Public Property Description As String

    Public Property InvoiceDate As Date
    Public Property Amount As Decimal
    ''' <summary>
    ''' Tax and Discount are Integer while the money fields are Decimal, so fractional values cannot
    ''' be held here.
    ''' </summary>
    Public Property Tax As Integer
    Public Property Discount As Integer
    Public Property CollectAmount As Decimal
    Public Property PaymentDetails As String
    Public Property Status As String
    Public Property InvoiceTypeText As String

    ''' <summary>
    ''' Nullable, so an unset amount stays Nothing rather than zero.
    ''' </summary>
    Public Property PrePaidAmount As Decimal?
    Public Property PostPaidAmount As Decimal?

    Public Property PrePaidCollected As Boolean
    Public Property PostPaidCollected As Boolean

    Public Property ActionIsDone As Boolean
    Public Property DueDate As Date?
    Public Property ExpiryDate As Date?

    Public Property IsCollected As Boolean


    ''' <summary>
    ''' With no initializer, this list is Nothing until a caller assigns one.
    ''' </summary>
    Public Property ScheduleItems As List(Of SchedulePaymentItemModel)
End Class

Public Class SchedulePaymentItemModel
    Public Property RuleID As Integer
    Public Property PaymentDate As Date
    Public Property Amount As Decimal
    Public Property IsCollected As Boolean
    Public Property CollectionDate As Date?

End Class
