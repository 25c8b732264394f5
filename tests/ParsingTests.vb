Imports Xunit

Public Class ParsingTests

    <Fact>
    Public Sub NotificationFillsTheRecord()
        ' Amount 1,250.50 carries a thousands separator and must still parse to 1250.5.
        Dim r As New PaymentNotificationRequest(NotificationXml("5001", "1,250.50"))
        Assert.Equal("5001", r.PaymentLogId)
        Assert.Equal(1250.5D, r.Amount)
        Assert.Equal("svcuser", r.ServiceUsername)
        Assert.Equal("svcpass", r.ServicePassword)
        Assert.Equal("ftpuser", r.FTPUsername)
        Assert.Equal("Ada Obi", r.CustomerName)
        Assert.Equal("ada@customer.example", r.CustReference)
        Assert.Equal("08031234567", r.CustomerPhoneNumber)
        Assert.Equal("DS-9", r.DepositSlipNumber)
        Assert.False(r.IsReversal)
        ' PaymentDate stays as the bank's text and is not converted.
        Assert.Equal("12/14/2026 09:30:00", r.PaymentDate)
        Assert.Equal("Membership", r.ItemName)
        Assert.Equal(1500D, r.ItemAmount)
        Assert.Equal("CAT1", r.CategoryCode)
        Assert.Equal("Teller One", r.Teller)
    End Sub

    <Fact>
    Public Sub AmountsReadTheSameUnderACommaCulture()
        Dim before = Threading.Thread.CurrentThread.CurrentCulture
        ' Under de-DE the comma is the decimal separator, so this shows both amounts are parsed
        ' independently of the thread culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim r As New PaymentNotificationRequest(NotificationXml("5005", "15000.50"))
            Assert.Equal(15000.5D, r.Amount)
            Assert.Equal(1500D, r.ItemAmount)
        Finally
            ' Restoring the culture in Finally keeps later tests on this thread unaffected even if
            ' an assertion fails.
            Threading.Thread.CurrentThread.CurrentCulture = before
        End Try
    End Sub

    <Fact>
    Public Sub MissingPaymentItemThrows()
        Dim xml = XElement.Parse(NotificationXml("5002", "10"))
        ' Removes the only PaymentItem; the constructor is pinned to throw NullReferenceException
        ' rather than leave item fields empty.
        xml.Element("Payments").Element("Payment").Element("PaymentItems").Element("PaymentItem").Remove()
        Assert.Throws(Of NullReferenceException)(Function() New PaymentNotificationRequest(xml.ToString()))
    End Sub

    <Fact>
    Public Sub RootInANamespaceLeavesTheDefaults()
        ' A default namespace puts every element in urn:bank, so unqualified lookups find nothing
        ' and the properties keep their defaults, Nothing and 0.
        Dim xml = NotificationXml("5003", "10").Replace("<PaymentNotificationRequest>", "<PaymentNotificationRequest xmlns=""urn:bank"">")
        Dim r As New PaymentNotificationRequest(xml)
        Assert.Null(r.PaymentLogId)
        Assert.Equal(0D, r.Amount)
    End Sub

    <Fact>
    Public Sub ResponseXmlCarriesIdAndStatus()
        ' A response with nothing set writes 100 for both PaymentLogId and Status.
        Dim defaults = XDocument.Parse(New PaymentNotificationResponse().GenerateXML())
        Assert.Equal("100", defaults.Root.Element("Payments").Element("Payment").Element("PaymentLogId").Value)
        Assert.Equal("100", defaults.Root.Element("Payments").Element("Payment").Element("Status").Value)

        Dim response As New PaymentNotificationResponse With {.PaymentLogId = "5004", .Status = 0}
        Dim payment = XDocument.Parse(response.GenerateXML()).Root.Element("Payments").Element("Payment")
        Assert.Equal("PaymentNotificationResponse", XDocument.Parse(response.GenerateXML()).Root.Name.LocalName)
        Assert.Equal("5004", payment.Element("PaymentLogId").Value)
        Assert.Equal("0", payment.Element("Status").Value)
    End Sub

    <Fact>
    Public Sub BankDateTextIsRead()
        ' The text is month/day/year followed by a time, so 12/14/2026 09:30:05 is 14 December at
        ' 09:30:05.
        Assert.Equal(New DateTime(2026, 12, 14, 9, 30, 5), PaymentLog.formatDate("12/14/2026 09:30:05"))
        ' Without the time part the parse is pinned to throw IndexOutOfRangeException.
        Assert.Throws(Of IndexOutOfRangeException)(Function() PaymentLog.formatDate("12/14/2026"))
    End Sub

End Class
