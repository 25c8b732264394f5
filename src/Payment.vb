' Builds the XML reply to a payment notification. PaymentNotificationResponse holds a payment log
' id and a status, and GenerateXML writes them into an indented document nested as
' PaymentNotificationResponse, Payments, Payment. Payment only wraps a list of PaymentItem.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization
Public Class Payment
    Public Property PaymentItems As List(Of PaymentItem)
End Class

Public Class PaymentItem

End Class


Public Class PaymentNotificationResponse
    ''' <summary>
    ''' Both stay "100" unless SavePayment sets them.
    ''' </summary>
    Public Property PaymentLogId As String = "100"
    Public Property Status As String = "100"
    
    Public Function GenerateXML() As String

        Dim sb As New StringBuilder
        Dim xmlSettings As XmlWriterSettings = New XmlWriterSettings
        xmlSettings.Indent = True

        Using writer As XmlWriter = XmlWriter.Create(sb, xmlSettings)
            With writer
                .WriteStartDocument()

                .WriteStartElement("PaymentNotificationResponse")
                .WriteStartElement("Payments")
                .WriteStartElement("Payment")

                .WriteElementString("PaymentLogId", PaymentLogId)
                .WriteElementString("Status", Status.ToString)
                .WriteEndElement() 'end of Payment
                .WriteEndElement() 'end of Payments

                ' WriteEndDocument also closes the still-open root element; with the default
                ' values the body reads PaymentNotificationResponse > Payments > Payment holding
                ' PaymentLogId 100 and Status 100.
                .WriteEndDocument()

            End With
        End Using

        ' sb is read after the Using block because disposing the writer flushes its output into
        ' sb. The declaration names utf-16 because the target is a StringBuilder.
        Return sb.ToString

    End Function

End Class
