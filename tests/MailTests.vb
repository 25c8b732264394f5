Imports Xunit

Public Class MailTests

    ''' <summary>
    ''' Keeps only recorded mails whose envelope recipient line names exactly Address: the angle
    ''' brackets and the line break stop a longer address that merely contains it from matching.
    ''' </summary>
    Private Shared Function MailsTo(Address As String) As String()
        Return StandInRecords("mail").Where(Function(m) m.Contains("X-Envelope-To: <" & Address & ">" & vbCrLf)).ToArray()
    End Function

    <Fact>
    Public Sub SavedPaymentMailsTheCustomer()
        ' The record folder keeps mails from every earlier run, so a fresh id makes the address
        ' unique and lets Assert.Single see only this test's mail.
        Dim id = NewPaymentLogId()
        Dim address = "member" & id & "@customer.example"
        ' The address travels as CustReference, and no send call follows, so saving the payment
        ' must send the mail by itself.
        PaymentLog.SavePayment(New PaymentNotificationRequest(NotificationXml(id, "450.00", CustReference:=address)))
        Dim mail = Assert.Single(MailsTo(address))
        Assert.StartsWith("X-Envelope-From: <noreply@portal.example>", mail)
        Assert.Contains("Subject: Member Payment Notification", mail)
        Assert.Contains("Dear Ada Obi", mail)
        ' The pin is not in the notification XML, so it is read back from the stored log after
        ' saving.
        Assert.Contains("Transaction Pin: " & PaymentLog.GetPaymentLog(id).TransactionPin, mail)
        ' Only the prefix is checked, so this passes whether the mail prints 450 or 450.00.
        Assert.Contains("Amount(Naira): 450", mail)
    End Sub

    <Fact>
    Public Sub MailGoesToAGivenAddressAndCarriesTheAmount()
        Dim id = NewPaymentLogId()
        ' With an empty CustReference, the only mail expected at the given address is the explicit
        ' send below.
        PaymentLog.SavePayment(New PaymentNotificationRequest(NotificationXml(id, "460.00", CustReference:="")))
        Dim given = "other" & id & "@customer.example"
        MailUtility.SendInitialMail(PaymentLog.GetPaymentLog(id), given)
        Assert.Contains("Dear Ada Obi", Assert.Single(MailsTo(given)))

        Dim amountTo = "amount" & id & "@customer.example"
        MailUtility.SendTestAmount(amountTo, "Amount 460.00 for " & id)
        ' The text must follow the blank line that ends the headers, so it is checked as the body,
        ' not just anywhere in the mail.
        Assert.Contains(vbCrLf & vbCrLf & "Amount 460.00 for " & id, Assert.Single(MailsTo(amountTo)))
    End Sub

    <Fact>
    Public Sub PaymentsMailComesFromItsOwnSender()
        Dim address = "utility" & NewPaymentLogId() & "@customer.example"
        ' The unique address in the file name keeps receipt files from different runs apart.
        Dim receipt = IO.Path.Combine(IO.Path.GetTempPath(), "receipt-" & address & ".txt")
        IO.File.WriteAllText(receipt, "Receipt R-77 for 450.00")
        Utility.SendCustomerMail(address, "Receipt", "Your receipt", receipt)
        Dim mail = Assert.Single(MailsTo(address))
        Assert.StartsWith("X-Envelope-From: <noreply@payments.example>", mail)
        Assert.Contains("Subject: Receipt", mail)
        Assert.Contains(IO.Path.GetFileName(receipt), mail)
        ' The attachment is expected as base64 of the file's UTF-8 bytes, so the encoded text is
        ' searched for.
        Assert.Contains(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("Receipt R-77 for 450.00")), mail)
    End Sub

    <Fact>
    Public Sub EmptyAddressSendsNothing()
        Dim marker = "nothing for " & NewPaymentLogId()
        MailUtility.SendTestAmount("", marker)
        Utility.SendCustomerMail("", "Receipt", marker)
        ' An empty address gives no recipient to filter on, so every record is scanned for the
        ' unique marker.
        Assert.DoesNotContain(StandInRecords("mail"), Function(m) m.Contains(marker))
    End Sub

End Class
