' Converts a payment-notification XML message into one flat object whose properties hold the
' message's service and FTP connection settings, plus the fields of its first payment and that
' payment's first item. Callers either use the empty constructor and set properties themselves, or
' pass the raw XML text to the second constructor, which parses it and copies each value in one
' pass. Text values are stored exactly as read, dates included. Only the two money amounts and the
' reversal flag are converted to other types.
Imports System.IO
Imports System.Xml
Imports System.Globalization

''' <summary>
''' One instance describes a single payment and a single item, so any further Payment or PaymentItem
''' elements in the message are not represented.
''' </summary>
Public Class PaymentNotificationRequest

    Public Property RouteId As String
    Public Property ServiceUrl As String
    Public Property ServiceUsername As String
    Public Property ServicePassword As String
    Public Property FtpUrl As String
    Public Property FTPUsername As String
    Public Property FTPPassword As String
    Public Property ProductGroupCode As String
    Public Property PaymentLogId As String
    Public Property CustReference As String
    Public Property AlternateCustReference As String
    ''' <summary>
    ''' Parsed with the en-GB culture, so "1,250.50" becomes 1250.50 whatever the server's regional
    ''' settings are.
    ''' </summary>
    Public Property Amount As Decimal
    Public Property PaymentStatus As String
    Public Property PaymentMethod As String
    Public Property PaymentReference As String
    Public Property TerminalId As String
    Public Property ChannelName As String
    Public Property Location As String
    ''' <summary>
    ''' Filled from the element text by Visual Basic's implicit string-to-Boolean conversion.
    ''' </summary>
    Public Property IsReversal As Boolean
    ''' <summary>
    ''' Kept as the raw element text with no date parsing, so its format is whatever the sender
    ''' supplied. SettlementDate below is handled the same way.
    ''' </summary>
    Public Property PaymentDate As String
    Public Property SettlementDate As String
    Public Property InstitutionId As String
    Public Property InstitutionName As String
    Public Property BranchName As String
    Public Property FeeName As String
    Public Property CustomerName As String
    Public Property OtherCustomerInfo As String
    Public Property ReceiptNo As String
    Public Property CollectionsAccount As String
    Public Property ThirdPartyCode As String
    Public Property BankCode As String
    Public Property BankName As String
    Public Property CustomerAddress As String
    Public Property CustomerPhoneNumber As String
    Public Property DepositorName As String
    Public Property DepositSlipNumber As String
    Public Property PaymentCurrency As String
    Public Property OriginalPaymentLogId As String
    Public Property OriginalPaymentReference As String
    Public Property Teller As String
    Public Property ItemName As String
    Public Property ItemCode As String
    Public Property ItemAmount As Decimal
    Public Property LeadBankCode As String
    Public Property LeadBankCbnCode As String
    Public Property LeadBankName As String
    Public Property CategoryCode As String
    Public Property CategoryName As String
    Public Property ItemQuantity As Integer

    ''' <summary>
    ''' Leaves every property at its default (Nothing, 0 or False) for callers that build the
    ''' request in code.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Throws rather than returning a partial object when the text is not well-formed XML or a
    ''' required child element is absent.
    ''' </summary>
    Public Sub New(ByVal XMLStr As String)

        ' The text is turned into UTF-8 bytes, which the parser reads when the message declares no
        ' other encoding.
        Dim stream As New MemoryStream(System.Text.Encoding.UTF8.GetBytes(XMLStr))

        Dim ExportDataXML As XDocument

        ' The reader wraps the byte stream. Neither the reader nor the stream is disposed here,
        ' which leaves both to the garbage collector.
        Dim streamReader As XmlTextReader = New XmlTextReader(stream)
        ' With DTD processing prohibited, any DOCTYPE in the message makes the load throw an
        ' XmlException, so no entity declarations are expanded.
        streamReader.DtdProcessing = DtdProcessing.Prohibit
        ' The whole message is loaded into memory before any field is read.
        ExportDataXML = XDocument.Load(streamReader)

        ' Element matches names with no namespace only, so a root carrying a default xmlns fails
        ' this test. The same happens when Payments or Payment is missing. In either case the
        ' constructor returns silently with every property left at its default.
        If (Not ExportDataXML.Element("PaymentNotificationRequest") Is Nothing) AndAlso (Not ExportDataXML.Element("PaymentNotificationRequest").Element("Payments") Is Nothing) AndAlso
         (Not ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment") Is Nothing) Then

            ' Element returns the first matching child, so this reads the first Payment's Amount.
            ' Under en-GB, "1,234.56" gives 1234.56, while "1234,56" treats the comma as a group
            ' separator and gives 123456. Empty text throws FormatException.
            Amount = Convert.ToDecimal(ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("Amount").Value, New CultureInfo("en-GB"))
            ' The guard checked only the root, Payments and Payment, so a missing ServiceUrl or
            ' any other absent child makes .Value run on Nothing. That throws
            ' NullReferenceException and ends construction.
            ServiceUrl = ExportDataXML.Element("PaymentNotificationRequest").Element("ServiceUrl").Value
            ServiceUsername = ExportDataXML.Element("PaymentNotificationRequest").Element("ServiceUsername").Value
            ServicePassword = ExportDataXML.Element("PaymentNotificationRequest").Element("ServicePassword").Value
            FtpUrl = ExportDataXML.Element("PaymentNotificationRequest").Element("FtpUrl").Value
            ' The XML names here are FtpUsername and FtpPassword. The lookup is case-sensitive, so
            ' the element spelling must match exactly even though the property casing differs.
            FTPUsername = ExportDataXML.Element("PaymentNotificationRequest").Element("FtpUsername").Value
            FTPPassword = ExportDataXML.Element("PaymentNotificationRequest").Element("FtpPassword").Value
            ProductGroupCode = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("ProductGroupCode").Value
            PaymentLogId = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentLogId").Value
            CustReference = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("CustReference").Value
            AlternateCustReference = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("AlternateCustReference").Value
            ' Reads the same element with the same culture as the first Amount assignment, so the
            ' result is identical.
            Amount = Convert.ToDecimal(ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("Amount").Value, New CultureInfo("en-GB"))
            PaymentStatus = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentStatus").Value
            PaymentMethod = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentMethod").Value
            PaymentReference = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentReference").Value
            TerminalId = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("TerminalId").Value
            ChannelName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("ChannelName").Value
            Location = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("Location").Value
            ' Text "true" or "false" in any letter case converts directly, and numeric text
            ' converts with nonzero giving True. Any other text, including an empty element,
            ' throws InvalidCastException.
            IsReversal = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("IsReversal").Value
            PaymentDate = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentDate").Value
            SettlementDate = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("SettlementDate").Value
            InstitutionId = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("InstitutionId").Value
            InstitutionName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("InstitutionName").Value
            BranchName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("BranchName").Value
            ' An empty element yields an empty string rather than Nothing. Only a missing element
            ' causes a failure.
            BankName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("BankName").Value
            FeeName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("FeeName").Value
            CustomerName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("CustomerName").Value
            OtherCustomerInfo = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("OtherCustomerInfo").Value
            ReceiptNo = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("ReceiptNo").Value
            CollectionsAccount = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("CollectionsAccount").Value
            ThirdPartyCode = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("ThirdPartyCode").Value
            ' Reads from the first PaymentItem under PaymentItems. If either level is absent, a
            ' NullReferenceException is thrown here, after the payment-level fields above have
            ' already been assigned.
            ItemName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentItems").Element("PaymentItem").Element("ItemName").Value
            ItemCode = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentItems").Element("PaymentItem").Element("ItemCode").Value
            ' Read with the same fixed en-GB culture as the Amount above.
            ItemAmount = Convert.ToDecimal(ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentItems").Element("PaymentItem").Element("ItemAmount").Value, New CultureInfo("en-GB"))
            ' The lead-bank and category values all come from the same first PaymentItem. BankCode
            ' and the fields after it go back to reading from the Payment element.
            LeadBankCode = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentItems").Element("PaymentItem").Element("LeadBankCode").Value
            LeadBankCbnCode = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentItems").Element("PaymentItem").Element("LeadBankCbnCode").Value
            LeadBankName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentItems").Element("PaymentItem").Element("LeadBankName").Value
            CategoryCode = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentItems").Element("PaymentItem").Element("CategoryCode").Value
            CategoryName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentItems").Element("PaymentItem").Element("CategoryName").Value
            ' This is the payment-level bank code, which is distinct from the item-level
            ' LeadBankCode read earlier.
            BankCode = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("BankCode").Value
            CustomerAddress = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("CustomerAddress").Value
            CustomerPhoneNumber = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("CustomerPhoneNumber").Value
            DepositorName = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("DepositorName").Value
            DepositSlipNumber = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("DepositSlipNumber").Value
            PaymentCurrency = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("PaymentCurrency").Value
            ' The two Original fields are copied as plain text with no check against IsReversal,
            ' so they may be empty for ordinary payments.
            OriginalPaymentLogId = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("OriginalPaymentLogId").Value
            OriginalPaymentReference = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("OriginalPaymentReference").Value
            ' Teller is the last value read. If every element up to here was present, all
            ' properties the constructor reads are now filled.
            Teller = ExportDataXML.Element("PaymentNotificationRequest").Element("Payments").Element("Payment").Element("Teller").Value


        End If



    End Sub

End Class
