' The caller's part, as the notification web service plays it: reads the notification XML file
' named on the command line, records it and prints the response XML.
' Usage: mono Example.exe notification.xml
Imports BankPaymentModel

Module Program

    Sub Main(args As String())
        Dim request As New PaymentNotificationRequest(IO.File.ReadAllText(args(0)))
        Dim response = PaymentLog.SavePayment(request)
        Console.WriteLine(response.GenerateXML())
    End Sub

End Module
