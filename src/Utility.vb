' Sends a plain mail with an optional file attachment through a fixed SMTP host on port 25, and
' records notification log entries through the database context. Mail send errors reach the
' caller, while logging errors do not.
Imports System.Security.Cryptography
Imports System.Net.Mail

Public Class Utility
   
    Public Shared Sub SendCustomerMail(ToAddress As String, Subject As String, message As String, Optional ByVal AttachedFileName As String = "")
        ' ToAddress must not be Nothing; only an empty string skips sending.
        If ToAddress.Equals("") Then Exit Sub

        Dim msg As New MailMessage("noreply@payments.example", ToAddress)
        msg.Priority = MailPriority.High
        With msg
            .Subject = Subject
            .Body = message

        End With

        Try
            ' An attachment path that cannot be opened is swallowed here, so the mail still goes
            ' out without the attachment.
            If AttachedFileName <> "" Then msg.Attachments.Add(New Attachment(AttachedFileName))
        Catch ex As Exception
        End Try

        ' Send errors are rethrown to the caller, after the message is disposed.
        Try
            Using s As New SmtpClient("mail.payments.example", 25)
                s.Send(msg)
            End Using

            msg.Attachments.Clear()
            msg.Dispose()

        Catch ex As Exception
            msg.Dispose()
            Throw ex
        End Try

        msg = Nothing
    End Sub

    Public Shared Sub CreateNotificationLog(LogMsg As String, LogType As Integer, PaymentLogId As String)
        Dim _db As New ZALTETROBankServiceDbEntities
        Try
            _db.UpdateNotificationLog(LogMsg, LogType, PaymentLogId)

        Catch ex As Exception

        End Try
    End Sub
End Class
