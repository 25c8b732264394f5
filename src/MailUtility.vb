' Sends payment confirmation emails for a PaymentLog. The SendInitialMail overloads pick the
' recipient, either the log's CustReference or a given address. SendMail builds a plain-text body
' with the customer name, transaction pin, amount and payment date. SendCustomerMail then wraps
' that body in a high-priority MailMessage and delivers it through a fixed SMTP host on port 25.
' SendMail and SendTestAmount discard any error raised during delivery, so their callers never
' learn that a send failed.
Imports System.Net.Mail
Imports System.Text


Public Class MailUtility


    Public Shared Sub SendInitialMail(ByVal PayLog As PaymentLog)
        ' The customer reference field is used as the recipient email address.
        Dim Emailaddy As String = PayLog.CustReference
        SendMail(PayLog, Emailaddy)
    End Sub
    Public Shared Sub SendInitialMail(ByVal PayLog As PaymentLog, ByVal Emailaddy As String)
        SendMail(PayLog, Emailaddy)
    End Sub
    Public Shared Sub SendMail(ByVal PayLog As PaymentLog, ByVal Emailaddy As String)
        Try
            Dim sb As New StringBuilder
            sb.Append("Dear " & PayLog.CustomerName)
            sb.Append(vbCrLf)
            sb.Append("The following email was sent to you from Member Portal.")
            sb.Append(vbCrLf)
            sb.Append(vbCrLf)
            sb.Append("Thank you for your interest in the Member Registration Service. This is to confirm that your payment has been received")
            sb.Append(vbCrLf)

            sb.Append("Please find below your pin and other details.")
            sb.Append(vbCrLf)
            sb.Append("Transaction Pin: " & PayLog.TransactionPin)
            sb.Append(vbCrLf)
            sb.Append("Amount(Naira): " & PayLog.Amount)
            sb.Append(vbCrLf)
            sb.Append("Payment Date: " & PayLog.PaymentDate)
            sb.Append(vbCrLf)
            sb.Append(vbCrLf)
            sb.Append("Kindly proceed to the portal to activate your account.")
            sb.Append(vbCrLf)
            sb.Append("Regards!!!")
            sb.Append(vbCrLf)
            sb.Append(vbCrLf)
            sb.Append("Note: Don't bother sending mail to this e~mail address because it is a virtual address.")

            ' This inner Try discards delivery errors, so the outer Catch only sees failures that
            ' happen while the body is being built.
            Try
                SendCustomerMail(Emailaddy, "Member Payment Notification", sb.ToString, "")
            Catch ex As Exception
            End Try
        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    Public Shared Sub SendCustomerMail(ByVal ToAddress As String,
                          ByVal Subject As String,
                          ByVal message As String,
                          Optional ByVal AttachedFileName As String = "")
        ' An empty address returns quietly without building or sending a message.
        If ToAddress.Equals("") Then
            Return
        End If

        Dim customermail As New MailMessage("noreply@portal.example", ToAddress)
        customermail.Priority = MailPriority.High
        With customermail
            .Subject = Subject
            .Body = message
        End With


        Try
            ' The attachment is added inside the Try, so a bad file path still leads to the
            ' message being disposed before the error is rethrown.
            If AttachedFileName <> "" Then customermail.Attachments.Add(New Attachment(AttachedFileName))

            Using client As New SmtpClient("smtp.mailhost.example", 25)
                client.Send(customermail)
            End Using

            customermail.Attachments.Clear()
            customermail.Dispose()


        Catch ex As Exception
            customermail.Dispose()
            Throw ex
        End Try
        customermail = Nothing
    End Sub


    ''' <summary>
    ''' Amt becomes the whole message body, sent under the payment notification subject, and any
    ''' error is discarded.
    ''' </summary>
    Public Shared Sub SendTestAmount(ByVal EmailAddy As String, ByVal Amt As String)
        Try
            SendCustomerMail(EmailAddy, "Member Payment Notification", Amt)
        Catch ex As Exception

        End Try

    End Sub


End Class
