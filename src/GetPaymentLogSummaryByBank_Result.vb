''' <summary>
''' Row shape of the GetPaymentLogSummaryByBank result: one row per bank, filled from the result
''' columns of the same names.
''' </summary>
Partial Public Class GetPaymentLogSummaryByBank_Result
    Public Property BankName As String
    Public Property PaymentCount As Nullable(Of Long)
    Public Property TotalAmount As Nullable(Of Decimal)
End Class
