' A flat record of payment, customer, item and bank fields with no behaviour: each member is an
' auto-implemented property holding only what a caller assigns, and Partial lets other
' declarations of the class add members.
Imports System

Partial Public Class GetPaymentByPaymentReference_Result
    ''' <summary>
    ''' Sn is a non-nullable Long, so an unset row reads 0 rather than Nothing.
    ''' </summary>
    Public Property Sn As Long
    Public Property PaymentLogId As String
    ''' <summary>
    ''' A nullable Decimal keeps a missing amount (Nothing) apart from a real 0, so check HasValue
    ''' before arithmetic.
    ''' </summary>
    Public Property Amount As Nullable(Of Decimal)
    Public Property PaymentMethod As String
    Public Property PaymentReference As String
    ''' <summary>
    ''' The status is a bare integer code, and its meanings are not defined here.
    ''' </summary>
    Public Property PaymentStatus As Nullable(Of Integer)
    Public Property OriginalPaymentReference As String
    Public Property OriginalPaymentLogId As String
    Public Property ChannelName As String
    Public Property Location As String
    ''' <summary>
    ''' Either date can be Nothing independently of the other.
    ''' </summary>
    Public Property PaymentDate As Nullable(Of Date)
    Public Property SettlementDate As Nullable(Of Date)
    Public Property InstitutionId As String
    Public Property InstitutionName As String
    Public Property BranchName As String
    Public Property BankName As String
    Public Property CustomerName As String
    Public Property OtherCustomerInfo As String
    Public Property ReceiptNo As String
    Public Property Teller As String
    Public Property CollectionsAccount As String
    Public Property BankCode As String
    Public Property DepositorName As String
    Public Property DepositorSlipNumber As String
    Public Property CustReference As String
    Public Property CustomerPhoneNumber As String
    Public Property CustomerAddress As String
    Public Property PaymentCurrency As String
    Public Property ItemName As String
    Public Property Categorycode As String
    Public Property CategoryName As String
    ''' <summary>
    ''' If either ItemQuantity or ItemAmount is Nothing, multiplying them yields Nothing rather than
    ''' 0.
    ''' </summary>
    Public Property ItemQuantity As Nullable(Of Long)
    Public Property ItemCode As String
    Public Property ItemAmount As Nullable(Of Decimal)
    Public Property LeadBankCode As String
    Public Property LeadBankName As String
    Public Property ThirdPartyCode As String
    Public Property ServiceUsername As String
    Public Property FeeName As String
    Public Property ServicePassword As String
    Public Property FTPUsername As String
    Public Property FTPPassword As String
    Public Property TransactionPin As String

End Class
