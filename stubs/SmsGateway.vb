' Stand-in for the SMS gateway's SOAP service (SOAP 1.1 over HTTP on 127.0.0.1), with only the two
' operations the library calls: Login checks the site id and password and hands out a token;
' SendSMS checks the token, each destination and the balance, takes one credit per destination
' and records the message as a file in its folder and a line on its output.
Imports System.Net
Imports System.Text
Imports System.Xml.Linq

Public Class SmsGateway

    Private Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Shared ReadOnly Service As XNamespace = "http://smslive247.com/bulksms/service"

    Private ReadOnly listener As New HttpListener()
    Private ReadOnly siteId As String
    Private ReadOnly password As String
    Private ReadOnly folder As String
    Private ReadOnly tokens As New HashSet(Of String)
    Private balance As Long
    Private sent As Long

    Public Sub New(port As Integer, siteId As String, password As String, balance As Long, folder As String)
        Me.siteId = siteId
        Me.password = password
        Me.balance = balance
        Me.folder = folder
        IO.Directory.CreateDirectory(folder)
        listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
    End Sub

    Public Sub Start()
        listener.Start()
        Console.WriteLine("SMS gateway stand-in listening on {0}", listener.Prefixes.First())
        Dim worker = New Threading.Thread(Sub()
                                            While True
                                                Answer(listener.GetContext())
                                            End While
                                        End Sub)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub Answer(context As HttpListenerContext)
        Dim reply As XElement
        Dim status = 200
        Try
            Dim request = XDocument.Load(context.Request.InputStream).Root.Element(Soap + "Body").Elements().First()
            Select Case request.Name.LocalName
                Case "Login"
                    reply = Result("Login", Login(request.Element(Service + "site_id")?.Value, request.Element(Service + "Password")?.Value))
                Case "SendSMS"
                    reply = Result("SendSMS", SendSMS(request.Element(Service + "site_token")?.Value, request.Element(Service + "NewSMS")))
                Case Else
                    Throw New NotSupportedException("Operation " & request.Name.LocalName & " is not offered by this stand-in")
            End Select
        Catch ex As Exception
            status = 500
            reply = New XElement(Soap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", ex.Message))
        End Try
        Dim envelope As New XDocument(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", reply)))
        Dim bytes = Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.StatusCode = status
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Private Function Login(site As String, pw As String) As XElement()
        If site <> siteId OrElse pw <> password Then Return Info(1, "Invalid site id or password", Nothing, 0, 0)
        Dim token = Guid.NewGuid().ToString("N")
        tokens.Add(token)
        Return Info(0, Nothing, token, 0, 0)
    End Function

    Private Function SendSMS(token As String, sms As XElement) As XElement()
        If token Is Nothing OrElse Not tokens.Contains(token) Then Return Info(2, "Invalid or expired site token", Nothing, 0, 0)
        Dim destinations = sms.Element(Service + "Destination").Elements(Service + "string").Select(Function(d) d.Value).ToList()
        If destinations.Count = 0 Then Return Info(3, "No destination", Nothing, 0, 0)
        For Each destination In destinations
            If Not Text.RegularExpressions.Regex.IsMatch(destination, "^\+?[0-9]{7,15}$") Then
                Return Info(3, "Invalid destination: " & destination, Nothing, 0, destinations.Count)
            End If
        Next
        If balance < destinations.Count Then Return Info(4, "Insufficient balance", Nothing, 0, destinations.Count)
        balance -= destinations.Count
        sent += 1
        Dim message = sms.Element(Service + "Message")?.Value
        Dim file = IO.Path.Combine(folder, String.Format("{0:yyyyMMdd-HHmmss-fff}-{1}.txt", DateTime.Now, sent))
        IO.File.WriteAllText(file, String.Format("To: {0}{1}CallBack: {2}{1}DeliveryEmail: {3}{1}Type: {4}{1}{1}{5}{1}",
            String.Join(", ", destinations), vbCrLf, sms.Element(Service + "CallBack")?.Value,
            sms.Element(Service + "DeliveryEmail")?.Value, sms.Element(Service + "MessageType")?.Value, message))
        Console.WriteLine("SMS {0} to {1}: {2} (balance {3})", sent, String.Join(", ", destinations), message, balance)
        Return Info(0, Nothing, sent.ToString(), destinations.Count, 0)
    End Function

    Private Function Info(code As Integer, errorMessage As String, extra As String, success As Integer, failure As Integer) As XElement()
        Dim fields As New List(Of XElement) From {New XElement(Service + "ErrorCode", code)}
        If errorMessage IsNot Nothing Then fields.Add(New XElement(Service + "ErrorMessage", errorMessage))
        If extra IsNot Nothing Then fields.Add(New XElement(Service + "ExtraMessage", extra))
        fields.Add(New XElement(Service + "TotalSuccess", success))
        fields.Add(New XElement(Service + "TotalFailure", failure))
        fields.Add(New XElement(Service + "TotalCharged", success))
        fields.Add(New XElement(Service + "CurrentBalance", balance))
        Return fields.ToArray()
    End Function

    Private Shared Function Result(operation As String, fields As XElement()) As XElement
        Return New XElement(Service + (operation & "Response"), New XElement(Service + (operation & "Result"), fields))
    End Function

End Class
