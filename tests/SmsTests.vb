Imports Xunit

Public Class SmsTests

    <Fact>
    Public Sub SavedPaymentTextsThePinToTheCustomer()
        Dim id = NewPaymentLogId()
        ' 080 plus the last 8 digits of the id gives an 11-digit number that differs between runs.
        Dim phone = "080" & id.Substring(id.Length - 8)
        PaymentLog.SavePayment(New PaymentNotificationRequest(NotificationXml(id, "300.00", Phone:=phone)))
        Dim text = String.Format("DEAR Ada Obi, your payment was successful with the following transaction pin {0}. Thank you!", PaymentLog.GetPaymentLog(id).TransactionPin)
        ' Single requires exactly one record whose first line is To: followed by the phone.
        Dim record = StandInRecords("sms").Single(Function(r) r.StartsWith("To: " & phone & vbCrLf))
        Assert.Contains(vbCrLf & text & vbCrLf, record)
        Assert.Contains("CallBack: MemberPortal", record)
        ' The sent text must also be logged in SMSMessage as SENT with a positive balance.
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM SMSMessage WHERE Telephone = {0} AND Message = {1} AND Status = 'SENT' AND SMSBalance > 0", phone, text))
    End Sub

    <Fact>
    Public Sub NotificationGoesToTheGivenPhone()
        Dim id = NewPaymentLogId()
        PaymentLog.SavePayment(New PaymentNotificationRequest(NotificationXml(id, "310.00", Phone:="0801" & id.Substring(id.Length - 7))))
        ' The 0709 prefix differs from the saved phone's 0801, so the record proves the given
        ' number was used.
        Dim given = "0709" & id.Substring(id.Length - 7)
        PaymentLog.SendNotification(id, "", given)
        Assert.Single(StandInRecords("sms"), Function(r) r.StartsWith("To: " & given & vbCrLf))
    End Sub

    <Fact>
    Public Sub RefusedPhoneIsStoredAsNotSent()
        Dim id = NewPaymentLogId()
        Dim phone = "phone-" & id
        ' A phone with letters is refused; the row stores an Invalid destination message in place
        ' of the text and the status NOT SENT.
        PaymentLog.SavePayment(New PaymentNotificationRequest(NotificationXml(id, "320.00", Phone:=phone)))
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM SMSMessage WHERE Telephone = {0} AND Message = {1} AND Status = 'NOT SENT'", phone, "Invalid destination: " & phone))
    End Sub

End Class
