' Stand-in for the mail server: an SMTP receiver on 127.0.0.1 that speaks as much SMTP as
' SmtpClient uses (greeting, EHLO/HELO, MAIL FROM, RCPT TO, DATA, QUIT) and writes each message as
' received (sender, recipients, data) to a file in its folder, with a line on its output.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class SmtpReceiver

    Private ReadOnly listener As TcpListener
    Private ReadOnly folder As String
    Private received As Long

    Public Sub New(port As Integer, folder As String)
        Me.folder = folder
        IO.Directory.CreateDirectory(folder)
        listener = New TcpListener(IPAddress.Loopback, port)
    End Sub

    Public Sub Start()
        listener.Start()
        Console.WriteLine("SMTP stand-in listening on {0}", listener.LocalEndpoint)
        Dim worker = New Threading.Thread(Sub()
                                              While True
                                                  Dim client = listener.AcceptTcpClient()
                                                  Dim session = New Threading.Thread(Sub() Serve(client))
                                                  session.IsBackground = True
                                                  session.Start()
                                              End While
                                          End Sub)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub Serve(client As TcpClient)
        Using client
            Dim stream = client.GetStream()
            Dim reader As New IO.StreamReader(stream, Encoding.ASCII)
            Dim writer As New IO.StreamWriter(stream, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
            Dim sender As String = Nothing
            Dim recipients As New List(Of String)
            writer.WriteLine("220 127.0.0.1 SMTP stand-in ready")
            Do
                Dim line = reader.ReadLine()
                If line Is Nothing Then Exit Do
                Dim command = line.ToUpperInvariant()
                If command.StartsWith("EHLO") OrElse command.StartsWith("HELO") Then
                    ' Unlike a real server, EHLO gets one 250 line advertising no extensions, so
                    ' no STARTTLS or AUTH is offered.
                    writer.WriteLine("250 127.0.0.1")
                ElseIf command.StartsWith("MAIL FROM:") Then
                    sender = line.Substring(10).Trim()
                    recipients.Clear()
                    writer.WriteLine("250 OK")
                ElseIf command.StartsWith("RCPT TO:") Then
                    If sender Is Nothing Then
                        writer.WriteLine("503 MAIL FROM first")
                    Else
                        recipients.Add(line.Substring(8).Trim())
                        writer.WriteLine("250 OK")
                    End If
                ElseIf command = "DATA" Then
                    If recipients.Count = 0 Then
                        writer.WriteLine("503 RCPT TO first")
                        Continue Do
                    End If
                    writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                    Dim data As New StringBuilder
                    Do
                        Dim dataLine = reader.ReadLine()
                        ' A dropped connection still saves the partial data, whereas the SMTP
                        ' standard delivers nothing without the closing dot.
                        If dataLine Is Nothing OrElse dataLine = "." Then Exit Do
                        data.Append(If(dataLine.StartsWith(".."), dataLine.Substring(1), dataLine)).Append(vbCrLf)
                    Loop
                    Save(sender, recipients, data.ToString())
                    sender = Nothing
                    writer.WriteLine("250 OK: queued")
                ElseIf command = "QUIT" Then
                    writer.WriteLine("221 Bye")
                    Exit Do
                Else
                    ' RSET and NOOP land here with 502, though the SMTP standard requires servers
                    ' to accept them.
                    writer.WriteLine("502 Command not implemented")
                End If
            Loop
        End Using
    End Sub

    Private Sub Save(sender As String, recipients As List(Of String), data As String)
        Dim number = Threading.Interlocked.Increment(received)
        Dim file = IO.Path.Combine(folder, String.Format("{0:yyyyMMdd-HHmmss-fff}-{1}.eml", DateTime.Now, number))
        IO.File.WriteAllText(file, String.Format("X-Envelope-From: {0}{1}X-Envelope-To: {2}{1}{3}", sender, vbCrLf, String.Join(", ", recipients), data))
        Console.WriteLine("Mail {0} from {1} to {2}", number, sender, String.Join(", ", recipients))
    End Sub

End Class
