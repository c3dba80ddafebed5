' Plain data holders for invoice details, with no methods or validation, so every value is stored
' exactly as assigned. InvoiceDetailsApiResponse wraps one InvoiceDetailsModel in data, next to a
' success flag and a message. The invoice carries its line items and three payment-rule
' properties: a single rule, a pre/post rule and a list of scheduled rules. Each child class
' repeats InvoiceID to point back to its invoice.
Imports System.Collections.Generic

Public Class InvoiceDetailsModel
    Public Property InvoiceID As Integer
    Public Property AccountID As Integer
    Public Property InvoiceType As Integer
    Public Property InvoiceTypeText As String
    Public Property Name As String
    Public Property Phone As String
    Public Property Email As String
    Public Property Description As String
    Public Property InvoiceDate As DateTime
    Public Property Amount As Decimal
    Public Property Tax As Integer
    Public Property Discount As Integer
    Public Property CollectAmount As Decimal
    Public Property PaymentDetails As String
    ''' <summary>
    ''' Reference-typed properties such as this list and the rule properties below start as Nothing
    ''' until a caller assigns them.
    ''' </summary>
    Public Property Items As List(Of InvoiceItemDetailsModel)
    ''' <summary>
    ''' Nothing here ties the three rule properties together, so any mix of them can be filled.
    ''' </summary>
    Public Property SinglePaymentRule As SinglePaymentRuleModel
    Public Property PrePostPaymentRule As PrePostPaymentRuleModel
    Public Property SchedulePaymentRules As List(Of SchedulePaymentRuleModel)
End Class

Public Class InvoiceItemDetailsModel
    Public Property ItemID As Integer
    Public Property InvoiceID As Integer
    Public Property Description As String
    Public Property UnitPrice As Decimal
    Public Property Quantity As Integer
    ''' <summary>
    ''' Total is not derived from UnitPrice and Quantity here: for UnitPrice 2.50 and Quantity 4 it
    ''' holds 10.00 only if the caller sets it so.
    ''' </summary>
    Public Property Total As Decimal
End Class

Public Class SinglePaymentRuleModel
    Public Property RuleID As Integer
    Public Property InvoiceID As Integer
    Public Property DueDate As DateTime
    Public Property ExpiryDate As DateTime
    Public Property Amount As Decimal
    Public Property FirstSend As Boolean
    ''' <summary>
    ''' Nullable dates can hold no value, while the non-nullable DueDate and ExpiryDate always hold
    ''' a date.
    ''' </summary>
    Public Property LastSendDate As DateTime?
    Public Property Collected As Boolean
    Public Property CollectionDate As DateTime?
    Public Property Status As String
End Class

Public Class PrePostPaymentRuleModel
    Public Property RuleID As Integer
    Public Property InvoiceID As Integer
    Public Property DueDate As DateTime
    Public Property PrePaidAmount As Decimal
    Public Property PrePaidAmountFirstSend As Boolean
    Public Property PrePaidAmountLastSendDate As DateTime?
    Public Property PrePaidAmountCollected As Boolean
    Public Property PrePaidAmountCollectionDate As DateTime?
    Public Property ActionIsDone As Boolean
    Public Property PostPaidAmount As Decimal
    Public Property PostPaidAmountFirstSend As Boolean
    Public Property PostPaidAmountLastSendDate As String
    Public Property PostPaidAmountCollected As Boolean
    Public Property PostPaidAmountCollectionDate As DateTime?
    Public Property Status As String
End Class

Public Class SchedulePaymentRuleModel
    Public Property RuleID As Integer
    Public Property InvoiceID As Integer
    Public Property PaymentDate As DateTime
    Public Property Amount As Decimal
    Public Property FirstSend As Boolean
    Public Property LastSentDate As DateTime?
    Public Property IsCollected As Boolean
    Public Property CollectionDate As DateTime?
    Public Property Status As String
End Class

Public Class InvoiceDetailsApiResponse
    Public Property success As Boolean
    Public Property message As String
    Public Property data As InvoiceDetailsModel
End Class
