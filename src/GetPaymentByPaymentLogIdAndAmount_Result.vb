''' <summary>
''' Holds one row of payment data as a flat set of read-write auto-properties with no logic, putting
''' payment, institution, customer, item and service-account details side by side in one object.
''' </summary>
Public Class GetPaymentByPaymentLogIdAndAmount_Result
    ''' <summary>
    ''' Not nullable, so an unset value reads as 0 rather than Nothing.
    ''' </summary>
    Public Property Sn As Long
    Public Property PaymentLogId As String
    ''' <summary>
    ''' Nullable, so a missing amount stays Nothing, apart from zero; check HasValue before reading
    ''' Value.
    ''' </summary>
    Public Property Amount As Decimal?
    Public Property PaymentMethod As String
    Public Property PaymentReference As String
    Public Property PaymentStatus As Integer?
    Public Property OriginalPaymentReference As String
    Public Property OriginalPaymentLogId As String
    Public Property ChannelName As String
    Public Property Location As String
    ''' <summary>
    ''' Both dates are nullable independently, so a row may have either, both or neither.
    ''' </summary>
    Public Property PaymentDate As DateTime?
    Public Property SettlementDate As DateTime?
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
    Public Property ItemQuantity As Long?
    Public Property ItemCode As String
    ''' <summary>
    ''' Nothing here ties ItemAmount to Amount or ItemQuantity; any agreement must come from whoever
    ''' fills the row.
    ''' </summary>
    Public Property ItemAmount As Decimal?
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
