''' <summary>
''' Holds the details of one payment transaction as plain settable properties with no behaviour of
''' its own; amount, status and date are nullable, so an unset value stays distinct from zero or the
''' default date.
''' </summary>
Public Class TransactionResponse
    Public Property Amount As Nullable(Of Decimal)
    Public Property PaymentReference As String
    Public Property PaymentStatus As Nullable(Of Integer)
    Public Property PaymentStatusDescription As String
    Public Property Location As String
    Public Property PaymentDate As Nullable(Of DateTime)
    Public Property CustomerName As String
    Public Property ReceiptNo As String
    Public Property BankCode As String
    Public Property CustReference As String
    Public Property CustomerPhoneNumber As String
    Public Property CustomerAddress As String
    Public Property PaymentCurrency As String
    Public Property TransactionPin As String

End Class
