' Stand-ins for the outside servers that BankPaymentModel talks to and that can't be had here:
' the SMS gateway (SmsGateway.vb) and the mail server (SmtpReceiver.vb). Not part of the library; setup.sh builds and starts it.
' Usage: StandIns.exe out=DIR sms-port=N site-id=ID password=PW balance=N smtp-port=N
Module Program

    Sub Main(args As String())
        Dim options = args.Select(Function(a) a.Split({"="c}, 2)).ToDictionary(Function(kv) kv(0), Function(kv) kv(1))
        Dim gateway As New SmsGateway(CInt(options("sms-port")), options("site-id"), options("password"),
                                      CLng(options("balance")), IO.Path.Combine(options("out"), "sms"))
        gateway.Start()
        Dim mail As New SmtpReceiver(CInt(options("smtp-port")), IO.Path.Combine(options("out"), "mail"))
        mail.Start()
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
