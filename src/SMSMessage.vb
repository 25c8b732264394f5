' Records an outgoing SMS. Add copies its arguments into a new SMSMessage, adds it to the
' context's SMSMessages set and saves it, leaving SMSId and SenderId unset.
Imports System.Net.Mail

Public Class SMSMessage
    Public Shared Function Add(ByVal TelephoneNo As String, ByVal Message As String,
                                ByVal Status As String, ByVal Balance As Integer, ByVal SMSDate As DateTime) As Integer
        Using db As New ZALTETROBankServiceDbEntities
            Dim sMS As New SMSMessage
            sMS.Telephone = TelephoneNo
            sMS.Message = Message
            sMS.Status = Status
            sMS.SMSBalance = Balance
            sMS.SMSDate = SMSDate
            db.SMSMessages.Add(sMS)
            ' Returns the number of rows SaveChanges wrote, which is 1 for this single insert; the
            ' context is disposed as the Using block exits.
            Return db.SaveChanges()

        End Using

    End Function
    Public Property SMSId As Int32
    Public Property SenderId As String
    Public Property Telephone As String
    Public Property Message As String
    Public Property Status As String
    Public Property SMSBalance As Int32?
    Public Property SMSDate As DateTime?
End Class
