''' <summary>
''' Holds a contact's name, mobile, email and address as freely settable, unvalidated strings.
''' </summary>
Public Class Contact
    Public Property Name As String
    Public Property Mobile As String
    Public Property Email As String
    Public Property Address As String

End Class
