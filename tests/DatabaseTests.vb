Imports Xunit

''' <summary>
''' Each test builds its rows around an id from NewPaymentLogId and counts only rows carrying that
''' id, so the checks hold even with other rows already in the same tables.
''' </summary>
Public Class DatabaseTests

    ''' <summary>
    ''' Wraps the raw notification XML in a PaymentNotificationRequest and returns what
    ''' PaymentLog.SavePayment answers, so each test checks the reply and then, separately, what
    ''' reached the tables.
    ''' </summary>
    Private Shared Function Save(Xml As String) As PaymentNotificationResponse
        Return PaymentLog.SavePayment(New PaymentNotificationRequest(Xml))
    End Function

    <Fact>
    Public Sub NewPaymentIsStoredOnceWithAPin()
        Dim id = NewPaymentLogId()
        Dim first = Save(NotificationXml(id, "2500.00", CustomerName:="Adaeze Núñez-Ọbị"))
        Assert.Equal(id, first.PaymentLogId)
        Assert.Equal("0", first.Status)
        Dim stored = PaymentLog.GetPaymentLog(id)
        Assert.Equal(2500D, stored.Amount.Value)
        Assert.Equal("svcpass", stored.ServicePassword)
        Assert.Equal("Adaeze Núñez-Ọbị", stored.CustomerName)
        Assert.Equal(New DateTime(2026, 12, 14, 9, 30, 0), stored.PaymentDate.Value)
        Assert.Matches("^[0-9]{10}$", stored.TransactionPin)

        ' The repeat omits the customer name and still gets status "0" with the same id, yet only
        ' one row may exist, so a repeated notification is acknowledged rather than refused or
        ' stored twice.
        Dim again = Save(NotificationXml(id, "2500.00"))
        Assert.Equal(id, again.PaymentLogId)
        Assert.Equal("0", again.Status)
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM PaymentLog WHERE PaymentLogId = {0}", id))
    End Sub

    <Fact>
    Public Sub ReversalZeroesTheOriginalAndIsLogged()
        Dim original = NewPaymentLogId()
        Save(NotificationXml(original, "700.00"))
        Dim reversal = NewPaymentLogId()
        Dim answer = Save(NotificationXml(reversal, "-700.00", True, original))
        Assert.Equal(reversal, answer.PaymentLogId)
        Assert.Equal("0", answer.Status)
        Assert.Equal(0D, PaymentLog.GetPaymentLog(original).Amount.Value)
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM ReversalLog WHERE PaymentLogId = {0} AND OriginalPaymentLogId = {1} AND OriginalAmount = 700", reversal, original))
    End Sub

    <Fact>
    Public Sub NothingToReverseOrNegativeAmountStoresNothing()
        Dim missing = Save(NotificationXml(NewPaymentLogId(), "-50.00", True, NewPaymentLogId()))
        Assert.Equal("100", missing.Status)
        Assert.Equal("100", missing.PaymentLogId)

        Dim id = NewPaymentLogId()
        Dim negative = Save(NotificationXml(id, "-50.00"))
        Assert.Equal("100", negative.Status)
        Assert.Equal(0L, CountRows("SELECT COUNT(*) FROM PaymentLog WHERE PaymentLogId = {0}", id))
    End Sub

    <Fact>
    Public Sub PaymentsAreLookedUp()
        Dim id = NewPaymentLogId()
        Dim name = "Lookup Customer " & id
        Save(NotificationXml(id, "125.00", CustomerName:=name, PaymentDate:="03/02/2031 08:00:00"))
        Dim other = NewPaymentLogId()
        Save(NotificationXml(other, "90.00", PaymentDate:="03/04/2031 08:00:00"))

        Assert.Contains(Of PaymentLog)(PaymentLog.GetAllPayment(), Function(p) p.PaymentLogId = id)
        ' Both bounds are the same midnight, yet the 08:00 payment is found, so this lookup treats
        ' the end date as covering that whole day.
        Dim onDay = PaymentLog.GetAllPayment(New DateTime(2031, 3, 2), New DateTime(2031, 3, 2))
        Assert.Contains(Of PaymentLog)(onDay, Function(p) p.PaymentLogId = id)
        Assert.DoesNotContain(Of PaymentLog)(onDay, Function(p) p.PaymentLogId = other)
        ' The procedure-based lookup over a two-day range must likewise keep the payment two days
        ' later out.
        Dim byProcedure = PaymentLog.GetAllPayment2(New DateTime(2031, 3, 2), New DateTime(2031, 3, 3))
        Assert.Contains(Of PaymentLog)(byProcedure, Function(p) p.PaymentLogId = id)
        Assert.DoesNotContain(Of PaymentLog)(byProcedure, Function(p) p.PaymentLogId = other)
        Assert.Equal(id, PaymentLog.GetPaymentByPaymentRef("REF-" & id).Single().PaymentLogId)
        ' The search text is only the end of the stored name, so this lookup matches part of a
        ' name, and the id in it makes exactly one row match.
        Assert.Equal(id, PaymentLog.GetAllPayment("Customer " & id).Single().PaymentLogId)
        Assert.Equal(name, PaymentLog.GetPaymentLog(id).CustomerName)
        ' PaymentExist matches the amount as well as the id: 125 is found, 126 is not.
        Assert.True(PaymentLog.PaymentExist(id, 125D))
        Assert.False(PaymentLog.PaymentExist(id, 126D))
    End Sub

    <Fact>
    Public Sub PaymentsAreSummedByBank()
        Dim bank = "Summary Bank " & NewPaymentLogId()
        Save(NotificationXml(NewPaymentLogId(), "100.50", BankName:=bank))
        Save(NotificationXml(NewPaymentLogId(), "200.25", BankName:=bank))
        Dim row = PaymentLog.GetBankPaymentLogSummary().Single(Function(r) r.BankName = bank)
        Assert.Equal(2L, row.PaymentCount.Value)
        Assert.Equal(300.75D, row.TotalAmount.Value)
    End Sub

    <Fact>
    Public Sub NotificationLogAndSmsRowsAreStored()
        Dim id = NewPaymentLogId()
        Utility.CreateNotificationLog("mail sent for " & id, 1, id)
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM NotificationLog WHERE PaymentLogId = {0} AND NotificationType = 1 AND LogMsg = {1}", id, "mail sent for " & id))

        Assert.Equal(1, SMSMessage.Add("0809" & id, "text " & id, "SENT", 41, New DateTime(2026, 12, 14)))
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM SMSMessage WHERE Telephone = {0} AND Message = {1} AND Status = 'SENT' AND SMSBalance = 41", "0809" & id, "text " & id))
    End Sub

End Class
