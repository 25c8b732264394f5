Imports System.Net.Mail
Imports System.Data.Entity
Imports BankPaymentModel.SMS_Service

''' <summary>
''' Holds one bank payment notification record and the shared routines that store, reverse, report
''' and announce payments through the Entity Framework context ZALTETROBankServiceDbEntities and its
''' database functions. SavePayment is the entry point: it parses the request's date strings with
''' formatDate and checks for an existing record with PaymentExist. It then does one of three
''' things: saves a new log and sends an email and an SMS, acknowledges a repeat, or logs and
''' applies a reversal. Each method opens its own context, so calls share no state beyond the
''' database. The SMS path logs in to the gateway, sends with the returned token and records the
''' outcome through SMSMessage.
''' </summary>
Public Class PaymentLog
    Public Property Sn As Int64
    Public Property PaymentLogId As String
    Public Property Amount As Nullable(Of Decimal)
    Public Property PaymentMethod As String
    Public Property PaymentReference As String
    Public Property PaymentStatus As Nullable(Of Integer)
    Public Property OriginalPaymentReference As String
    Public Property OriginalPaymentLogId As String
    Public Property ChannelName As String
    Public Property Location As String
    Public Property PaymentDate As Nullable(Of DateTime)
    Public Property SettlementDate As Nullable(Of DateTime)
    Public Property InstitutionId As String
    Public Property InstitutionName As String
    Public Property BranchName As String
    Public Property BankName As String
    Public Property CustomerName As String
    Public Property OtherCustomerInfo As String
    Public Property ReceiptNo As String
    Public Property Teller As String
    Public Property CollectionsAccount As String
    Public Property BankCode As String
    Public Property DepositorName As String
    Public Property DepositorSlipNumber As String
    Public Property CustReference As String
    Public Property CustomerPhoneNumber As String
    Public Property CustomerAddress As String
    Public Property PaymentCurrency As String
    Public Property ItemName As String
    Public Property Categorycode As String
    Public Property CategoryName As String
    Public Property ItemQuantity As Nullable(Of Long)
    Public Property ItemCode As String
    Public Property ItemAmount As Nullable(Of Decimal)
    Public Property LeadBankCode As String
    Public Property LeadBankName As String
    Public Property ThirdPartyCode As String
    Public Property ServiceUsername As String
    Public Property FeeName As String
    Public Property ServicePassword As String
    Public Property FTPUsername As String
    Public Property FTPPassword As String
    ''' <summary>
    ''' Quoted in the SMS text; it is not among the values passed to SavePaymentLog, so it can only
    ''' come from the rows that call returns.
    ''' </summary>
    Public Property TransactionPin As String


    ''' <summary>
    ''' Status 0 and a PaymentLogId are set only when the notification is saved, acknowledged as a
    ''' repeat or reversed; every other path returns the response as freshly constructed. A
    ''' non-reversal Amount of exactly zero matches none of the branches.
    ''' </summary>
    Public Shared Function SavePayment(ByVal ObjRequest As PaymentNotificationRequest) As PaymentNotificationResponse
        Dim dbContext As New ZALTETROBankServiceDbEntities
        Dim ObjResponse As New PaymentNotificationResponse


        If ObjRequest.IsReversal = False Then
            Dim PaymentAlreadyExist = PaymentExist(ObjRequest.PaymentLogId, ObjRequest.Amount)
            ' A non-reversal with a negative amount is neither saved nor acknowledged, whether or
            ' not the id already exists.
            If PaymentAlreadyExist = False AndAlso ObjRequest.Amount < 0 Then
            ElseIf PaymentAlreadyExist = True AndAlso ObjRequest.Amount < 0 Then
                'PaymentLogId already exists
            ElseIf PaymentAlreadyExist = True AndAlso ObjRequest.Amount > 0 Then
                ' Same id and same amount already stored: the repeated notification is
                ' acknowledged as successful without writing a second row.
                ObjResponse.PaymentLogId = ObjRequest.PaymentLogId
                ObjResponse.Status = 0
            ElseIf PaymentAlreadyExist = False AndAlso ObjRequest.Amount > 0 Then
                'lets do payment here
                Dim PaymentDate As DateTime = formatDate(ObjRequest.PaymentDate)
                ' Both dates arrive as strings and must be in the layout formatDate parses, or an
                ' exception is thrown before anything is saved.
                Dim settlementDate As DateTime = formatDate(ObjRequest.SettlementDate)
                Dim Paylog = dbContext.SavePaymentLog(ObjRequest.PaymentLogId, ObjRequest.Amount, ObjRequest.PaymentMethod, ObjRequest.PaymentReference, ObjRequest.PaymentStatus, ObjRequest.OriginalPaymentReference, ObjRequest.OriginalPaymentLogId, _
                ObjRequest.ChannelName, ObjRequest.Location, PaymentDate, settlementDate, ObjRequest.InstitutionId, ObjRequest.InstitutionName, ObjRequest.BranchName, ObjRequest.BankName, ObjRequest.CustomerName, ObjRequest.OtherCustomerInfo, ObjRequest.ReceiptNo, ObjRequest.Teller, ObjRequest.CollectionsAccount, ObjRequest.BankCode, ObjRequest.DepositorName, ObjRequest.DepositSlipNumber, ObjRequest.CustReference, ObjRequest.CustomerPhoneNumber, ObjRequest.CustomerAddress, ObjRequest.PaymentCurrency, ObjRequest.ItemName, ObjRequest.CategoryCode, ObjRequest.CategoryName, ObjRequest.ItemQuantity, ObjRequest.ItemCode, ObjRequest.ItemAmount, ObjRequest.LeadBankCode, ObjRequest.LeadBankName, ObjRequest.ServiceUsername, ObjRequest.FeeName, ObjRequest.ServicePassword, ObjRequest.FTPUsername, ObjRequest.FTPPassword).ToList()
                ' The response echoes the id from the first row the database returned, not the
                ' request's value.
                ObjResponse.PaymentLogId = Paylog(0).PaymentLogId
                ObjResponse.Status = 0
                ' This overload discards notification exceptions, so a saved payment still reports
                ' success when mail or SMS fails.
                SendNotification(Paylog)
            End If
        ElseIf ObjRequest.IsReversal = True Then
            ' A reversal carries a negative amount and names the payment it undoes, so the
            ' original is looked up with the positive value: a request of -500 against original
            ' 123 proceeds only if 123 is found with 500.
            Dim reversalCanbeDone As Boolean = PaymentExist(ObjRequest.OriginalPaymentLogId, Math.Abs(ObjRequest.Amount))

            If reversalCanbeDone Then
                ' The reversal is logged with the original amount before the original row's amount
                ' is set to zero.
                LogReversals(ObjRequest, Math.Abs(ObjRequest.Amount))
                ReversePayment(ObjRequest.OriginalPaymentLogId, ObjRequest.Amount)
                ObjResponse.PaymentLogId = ObjRequest.PaymentLogId
                ObjResponse.Status = 0
            End If
        End If
        Return ObjResponse
    End Function

    ''' <summary>
    ''' Writes the reversal request through SaveReverseLog, passing both the request's own signed
    ''' amount and the positive original amount.
    ''' </summary>
    Public Shared Function LogReversals(ByVal ObjRequest As PaymentNotificationRequest, ByVal OriginalAmount As Decimal)
        Dim dbContext As New ZALTETROBankServiceDbEntities
        Dim PaymentDate As DateTime = formatDate(ObjRequest.PaymentDate)
        Dim settlementDate As DateTime = formatDate(ObjRequest.SettlementDate)

        Dim result = dbContext.SaveReverseLog(ObjRequest.PaymentLogId, ObjRequest.Amount, ObjRequest.PaymentMethod, ObjRequest.PaymentReference, ObjRequest.PaymentStatus, ObjRequest.OriginalPaymentReference, ObjRequest.OriginalPaymentLogId, OriginalAmount, ObjRequest.ChannelName, ObjRequest.Location, PaymentDate, settlementDate, _
                                            ObjRequest.InstitutionId, ObjRequest.InstitutionName, ObjRequest.BranchName, ObjRequest.BankName, ObjRequest.CustomerName, ObjRequest.OtherCustomerInfo, ObjRequest.ReceiptNo, ObjRequest.Teller, ObjRequest.CollectionsAccount, ObjRequest.BankCode, ObjRequest.DepositorName, ObjRequest.DepositSlipNumber, ObjRequest.CustReference, ObjRequest.CustomerPhoneNumber, ObjRequest.CustomerAddress, ObjRequest.PaymentCurrency, ObjRequest.ItemName, ObjRequest.CategoryCode, ObjRequest.CategoryName, ObjRequest.ItemQuantity, ObjRequest.ItemCode, ObjRequest.ItemAmount, ObjRequest.LeadBankCode, ObjRequest.LeadBankName, ObjRequest.ServiceUsername, ObjRequest.FeeName, ObjRequest.ServicePassword, ObjRequest.FTPUsername, ObjRequest.FTPPassword)

    End Function
    ''' <summary>
    ''' Loads every payment log into memory, takes the first whose id matches, sets its amount to
    ''' zero and returns the number of rows SaveChanges wrote.
    ''' </summary>
    Public Shared Function ReversePayment(ByVal OriginalPaymentLogId As String, ByVal Amount As Decimal) As Integer
        Dim dbContext As New ZALTETROBankServiceDbEntities
        Dim originalPayLog = dbContext.PaymentLogs.ToList().Find(Function(o) o.PaymentLogId = OriginalPaymentLogId)
        originalPayLog.Amount = 0D

        Dim ret = dbContext.SaveChanges()
        Return ret
    End Function

    ''' <summary>
    ''' The id-based overloads fetch the record with GetPaymentLog, so the id must be a numeric
    ''' string; the second overload sends to the given address and number instead of the stored
    ''' ones.
    ''' </summary>
    Public Shared Sub SendNotification(ByVal PaymentLogId As String)
        Dim payLog As PaymentLog = GetPaymentLog(PaymentLogId)

        MailUtility.SendInitialMail(payLog)
        SENDSMS(payLog)
    End Sub
    Public Shared Sub SendNotification(ByVal PaymentLogId As String, ByVal EmailAddy As String, ByVal Telephone As String)
        Dim payLog As PaymentLog = GetPaymentLog(PaymentLogId)

        MailUtility.SendInitialMail(payLog, EmailAddy)
        SENDSMS(payLog, Telephone)
    End Sub
    ''' <summary>
    ''' Notifies only the first record in the list; an empty list sends nothing.
    ''' </summary>
    Public Shared Sub SendNotification(ByVal Paylogs As List(Of PaymentLog))
        Try
            If Paylogs.Count > 0 Then
                Dim payLog As PaymentLog = Paylogs(0)
                MailUtility.SendInitialMail(payLog)
                SENDSMS(payLog)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Shared Sub SENDSMS(ByVal PayLog As PaymentLog)
        ' The recipient is the phone number stored on the record.
        Dim Recipient = PayLog.CustomerPhoneNumber

        CallSMSGateway(PayLog, Recipient)
    End Sub
    Public Shared Sub SENDSMS(ByVal PayLog As PaymentLog, ByVal Telephone As String)
        CallSMSGateway(PayLog, Telephone)
    End Sub
    ''' <summary>
    ''' Logs in with the site id and password from settings, reuses the login's ExtraMessage as the
    ''' session token, then sends one text to a single number. If login fails, nothing is sent or
    ''' recorded; all exceptions are discarded.
    ''' </summary>
    Public Shared Sub CallSMSGateway(ByVal PayLog As PaymentLog, ByVal Telephone As String)
        Try
            Dim SMSService = New SMSSiteAdminProxySoapClient()

            Dim MSGInfo = New SMS_Service.MessageInfo()
            Dim SMSStatus As String = Nothing

            Dim Sitepassword = My.Settings.SMSGatewayPassword.ToString()
            Dim siteId = My.Settings.SMSGatewaySiteID.ToString()

            Dim loginRes = SMSService.Login(siteId, Sitepassword)

            Dim BalanceCount As Integer
            Dim SiteToken As String
            If (loginRes.ErrorCode = 0) Then

                SiteToken = loginRes.ExtraMessage
                BalanceCount = loginRes.CurrentBalance
                MSGInfo.CallBack = My.Settings.SMSGatewayCallBack.ToString()

                MSGInfo.Destination = New SMS_Service.ArrayOfString
                MSGInfo.Destination.Add(Telephone)
                MSGInfo.DeliveryEmail = My.Settings.SMSGatewayDeliveryEmail.ToString()

                ' String.Format writes an unset name or pin as empty text.
                MSGInfo.Message = String.Format("DEAR {0}, your payment was successful with the following transaction pin {1}. Thank you!", PayLog.CustomerName, PayLog.TransactionPin)

                MSGInfo.MessageType = SMS_Service.SMSTypeEnum.TEXT
                loginRes = SMSService.SendSMS(SiteToken, MSGInfo)

                ' The send reply reuses the login result variable; its ErrorCode decides whether
                ' the recorded text is the message itself or the gateway's error message.
                If (loginRes.ErrorCode = 0) Then
                    SiteToken = loginRes.ExtraMessage
                    BalanceCount = loginRes.CurrentBalance
                    SMSStatus = "SENT"
                    'Recipient, SMS, SMSStatus (Sent or Not Sent), SMSServiceResponse (Balance string) 
                    SMSMessage.Add(Telephone, MSGInfo.Message, SMSStatus, BalanceCount, PayLog.PaymentDate)
                Else
                    SMSStatus = "NOT SENT"
                    SMSMessage.Add(Telephone, loginRes.ErrorMessage, SMSStatus, BalanceCount, PayLog.PaymentDate)
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Parses month/day/year and hour:minute:second separated by a space, converting each part to
    ''' Integer implicitly. For example "03/15/2020 14:05:09" splits into "03/15/2020" and
    ''' "14:05:09", giving year 2020, month 3, day 15 and time 14:05:09. Text without a space, with
    ''' fewer than three parts on either side, or with non-numeric parts throws.
    ''' </summary>
    Public Shared Function formatDate(ByVal DateStr As String) As DateTime
        Dim subStr As String()
        Dim datePart As String()
        Dim month As Integer
        Dim year As Integer
        Dim hour As Integer
        Dim minute As Integer
        Dim second As Integer
        Dim day As Integer
        Dim timePart As String()
        Dim dayPart As String = String.Empty
        Dim timeStamp As String = String.Empty

        subStr = DateStr.Split(" "c)
        If subStr.Length > 0 Then
            dayPart = subStr(0)
            timeStamp = subStr(1)
        End If
        datePart = dayPart.Split("/"c)
        year = datePart(2)
        month = datePart(0)
        day = datePart(1)

        timePart = timeStamp.Split(":"c)
        hour = timePart(0)
        minute = timePart(1)
        second = timePart(2)
        Return New DateTime(year, month, day, hour, minute, second)
    End Function
    ''' <summary>
    ''' True when GetPaymentByPaymentLogIdAndAmount returns at least one row for the id and amount
    ''' pair.
    ''' </summary>
    Public Shared Function PaymentExist(ByVal PaymentLogId As String, ByVal Amount As Decimal) As Boolean
        Dim dbContext As New ZALTETROBankServiceDbEntities
        Dim testObj = dbContext.GetPaymentByPaymentLogIdAndAmount(PaymentLogId, Amount)
        If testObj.ToList().Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Function GetAllPayment() As List(Of PaymentLog)
        Dim dbContext As New ZALTETROBankServiceDbEntities
        ' All rows are loaded and then sorted in memory, newest payment date first.
        Dim List = (From p As PaymentLog In dbContext.PaymentLogs.ToList
                   Order By p.PaymentDate Descending).ToList()
        Return List
    End Function
    Public Shared Function GetAllPayment(ByVal PeriodFrom As DateTime, ByVal PeriodTo As DateTime) As List(Of PaymentLog)
        Dim dbContext As New ZALTETROBankServiceDbEntities
        ' Compares only the date part of PaymentDate, inclusive at both ends. With PeriodFrom 1
        ' March and PeriodTo 31 March, a payment at 23:50 on 31 March is kept. A PeriodFrom of 1
        ' March 09:00 leaves out all of 1 March, since midnight is earlier.
        Dim List = (From p As PaymentLog In dbContext.PaymentLogs.ToList
                    Where p.PaymentDate.Value.Date >= PeriodFrom And p.PaymentDate.Value.Date <= PeriodTo
                   Order By p.PaymentDate Descending).ToList()
        Return List
    End Function
    Public Shared Function GetAllPayment2(ByVal PeriodFrom As DateTime, ByVal PeriodTo As DateTime) As List(Of PaymentLog)
        Dim dbContext As New ZALTETROBankServiceDbEntities
        ' Filtering is done by the GetPaymentByPeriod database function rather than on rows loaded
        ' into memory.
        Dim List = dbContext.GetPaymentByPeriod(PeriodFrom, PeriodTo).ToList
        Return List
    End Function
    Public Shared Function GetPaymentByPaymentRef(ByVal PaymentReference As String) As List(Of PaymentLog)
        Dim dbContext As New ZALTETROBankServiceDbEntities
        Return dbContext.GetPaymentByPaymentReference(PaymentReference).ToList()
    End Function
    Public Shared Function GetAllPayment(ByVal Name As String) As List(Of PaymentLog)
        Dim dbContext As New ZALTETROBankServiceDbEntities
        Dim List = dbContext.GetPaymentByName(Name)
        Return List.ToList()
    End Function
    Public Shared Function GetPaymentLog(ByVal PaymentLogId As String) As PaymentLog
        Dim dbContext As New ZALTETROBankServiceDbEntities
        ' The id is converted with CLng, so a non-numeric id throws; an id with no match returns
        ' Nothing.
        Dim PayLog = dbContext.GetPaymentByPaymentLogId(CLng(PaymentLogId)).ToList().FirstOrDefault()
        Return PayLog
    End Function
    Public Shared Function GetBankPaymentLogSummary() As List(Of GetPaymentLogSummaryByBank_Result)
        Dim dbContext As New ZALTETROBankServiceDbEntities
        ' Returns the per-bank summary rows exactly as the database function produces them; no
        ' grouping happens here.
        Dim result = dbContext.GetPaymentLogSummaryByBank()
        Return result.ToList()
    End Function
End Class
