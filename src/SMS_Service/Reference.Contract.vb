' Declares the client-side contract for a bulk SMS web service: one interface whose methods each
' send a request object and get back a matching response object, plus two enums carried in the
' service's data. A WCF proxy or channel factory built on the interface turns each call into a
' SOAP message whose action header is the string in that method's attribute. Callers can choose
' either the blocking method or its Task-returning twin for the same operation. The enums travel
' on the wire by member name, so their names, not their numbers, must match the service. Option
' Strict forbids implicit narrowing conversions and late binding throughout the file.
Option Strict On
Option Explicit On


Namespace SMS_Service
    
    ''' <summary>
    ''' ConfigurationName must equal the contract name given on the client endpoint in the
    ''' application config, or the channel factory cannot find that endpoint. The Namespace sets the
    ''' XML namespace of the contract and its operations, and it must match the service's namespace
    ''' or messages will not line up with the operations it exposes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://smslive247.com/bulksms/service", ConfigurationName:="SMS_Service.SMSSiteAdminProxySoap")>  _
    Public Interface SMSSiteAdminProxySoap
        
        ''' <summary>
        ''' Every operation here comes as a pair that shares one Action string. WCF treats a method
        ''' named X and a Task-returning method named XAsync with the same action as one operation,
        ''' so both send the same message and differ only in whether the caller blocks. ReplyAction
        ''' "*" lets the client accept a reply whatever its action header says. Changing the action
        ''' on only one half of a pair splits it into two operations with different wire actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/NewSiteUser", ReplyAction:="*")>  _
        Function NewSiteUser(ByVal request As BankPaymentModel.SMS_Service.NewSiteUserRequest) As BankPaymentModel.SMS_Service.NewSiteUserResponse
        
        ''' <summary>
        ''' This is the Task-returning twin of the method above. It takes the same request type and
        ''' yields the same response type, so callers can switch between the two without changing
        ''' how they build the request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/NewSiteUser", ReplyAction:="*")>  _
        Function NewSiteUserAsync(ByVal request As BankPaymentModel.SMS_Service.NewSiteUserRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.NewSiteUserResponse)
        
        ''' <summary>
        ''' The same rule holds for this pair as for the first: both methods must keep an identical
        ''' Action string, and each request type is used only with its matching response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/UpdateSiteUser", ReplyAction:="*")>  _
        Function UpdateSiteUser(ByVal request As BankPaymentModel.SMS_Service.UpdateSiteUserRequest) As BankPaymentModel.SMS_Service.UpdateSiteUserResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/UpdateSiteUser", ReplyAction:="*")>  _
        Function UpdateSiteUserAsync(ByVal request As BankPaymentModel.SMS_Service.UpdateSiteUserRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.UpdateSiteUserResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/DeleteSiteUser", ReplyAction:="*")>  _
        Function DeleteSiteUser(ByVal request As BankPaymentModel.SMS_Service.DeleteSiteUserRequest) As BankPaymentModel.SMS_Service.DeleteSiteUserResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/DeleteSiteUser", ReplyAction:="*")>  _
        Function DeleteSiteUserAsync(ByVal request As BankPaymentModel.SMS_Service.DeleteSiteUserRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.DeleteSiteUserResponse)
        
        ''' <summary>
        ''' The GetAllSiteUsers operation takes its own request wrapper even when it is only
        ''' fetching data. Because every method has this one-request, one-response shape, a new
        ''' parameter goes into the request class rather than the method signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/GetAllSiteUsers", ReplyAction:="*")>  _
        Function GetAllSiteUsers(ByVal request As BankPaymentModel.SMS_Service.GetAllSiteUsersRequest) As BankPaymentModel.SMS_Service.GetAllSiteUsersResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/GetAllSiteUsers", ReplyAction:="*")>  _
        Function GetAllSiteUsersAsync(ByVal request As BankPaymentModel.SMS_Service.GetAllSiteUsersRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.GetAllSiteUsersResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/FlashSiteUser", ReplyAction:="*")>  _
        Function FlashSiteUser(ByVal request As BankPaymentModel.SMS_Service.FlashSiteUserRequest) As BankPaymentModel.SMS_Service.FlashSiteUserResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/FlashSiteUser", ReplyAction:="*")>  _
        Function FlashSiteUserAsync(ByVal request As BankPaymentModel.SMS_Service.FlashSiteUserRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.FlashSiteUserResponse)
        
        ''' <summary>
        ''' Login is paired like every other operation. Its sync and async forms send one message
        ''' type, so they cannot drift apart in what they send as long as the action strings stay
        ''' equal.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/Login", ReplyAction:="*")>  _
        Function Login(ByVal request As BankPaymentModel.SMS_Service.LoginRequest) As BankPaymentModel.SMS_Service.LoginResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/Login", ReplyAction:="*")>  _
        Function LoginAsync(ByVal request As BankPaymentModel.SMS_Service.LoginRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.LoginResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/ChangePwd", ReplyAction:="*")>  _
        Function ChangePwd(ByVal request As BankPaymentModel.SMS_Service.ChangePwdRequest) As BankPaymentModel.SMS_Service.ChangePwdResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/ChangePwd", ReplyAction:="*")>  _
        Function ChangePwdAsync(ByVal request As BankPaymentModel.SMS_Service.ChangePwdRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.ChangePwdResponse)
        
        ''' <summary>
        ''' The Recharge pair follows the same shared-action rule. When editing any action string,
        ''' change both members of the pair together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/Recharge", ReplyAction:="*")>  _
        Function Recharge(ByVal request As BankPaymentModel.SMS_Service.RechargeRequest) As BankPaymentModel.SMS_Service.RechargeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/Recharge", ReplyAction:="*")>  _
        Function RechargeAsync(ByVal request As BankPaymentModel.SMS_Service.RechargeRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.RechargeResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/UpdateAccountInfo", ReplyAction:="*")>  _
        Function UpdateAccountInfo(ByVal request As BankPaymentModel.SMS_Service.UpdateAccountInfoRequest) As BankPaymentModel.SMS_Service.UpdateAccountInfoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/UpdateAccountInfo", ReplyAction:="*")>  _
        Function UpdateAccountInfoAsync(ByVal request As BankPaymentModel.SMS_Service.UpdateAccountInfoRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.UpdateAccountInfoResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/GetAccountInfo", ReplyAction:="*")>  _
        Function GetAccountInfo(ByVal request As BankPaymentModel.SMS_Service.GetAccountInfoRequest) As BankPaymentModel.SMS_Service.GetAccountInfoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/GetAccountInfo", ReplyAction:="*")>  _
        Function GetAccountInfoAsync(ByVal request As BankPaymentModel.SMS_Service.GetAccountInfoRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.GetAccountInfoResponse)
        
        ''' <summary>
        ''' The SendSMS pair keeps the same pairing rule. The SMSTypeEnum and SendStatusEnum types
        ''' below are declared in the same service XML namespace as this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/SendSMS", ReplyAction:="*")>  _
        Function SendSMS(ByVal request As BankPaymentModel.SMS_Service.SendSMSRequest) As BankPaymentModel.SMS_Service.SendSMSResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/SendSMS", ReplyAction:="*")>  _
        Function SendSMSAsync(ByVal request As BankPaymentModel.SMS_Service.SendSMSRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.SendSMSResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/GetMessages", ReplyAction:="*")>  _
        Function GetMessages(ByVal request As BankPaymentModel.SMS_Service.GetMessagesRequest) As BankPaymentModel.SMS_Service.GetMessagesResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/GetMessages", ReplyAction:="*")>  _
        Function GetMessagesAsync(ByVal request As BankPaymentModel.SMS_Service.GetMessagesRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.GetMessagesResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/DeleteMessage", ReplyAction:="*")>  _
        Function DeleteMessage(ByVal request As BankPaymentModel.SMS_Service.DeleteMessageRequest) As BankPaymentModel.SMS_Service.DeleteMessageResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/DeleteMessage", ReplyAction:="*")>  _
        Function DeleteMessageAsync(ByVal request As BankPaymentModel.SMS_Service.DeleteMessageRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.DeleteMessageResponse)
        
        ''' <summary>
        ''' The contact operations, from Insert through GetContacts, follow the same pattern. Each
        ''' has a matching request and response type and one shared action per pair.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/InsertContact", ReplyAction:="*")>  _
        Function InsertContact(ByVal request As BankPaymentModel.SMS_Service.InsertContactRequest) As BankPaymentModel.SMS_Service.InsertContactResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/InsertContact", ReplyAction:="*")>  _
        Function InsertContactAsync(ByVal request As BankPaymentModel.SMS_Service.InsertContactRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.InsertContactResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/UpdateContact", ReplyAction:="*")>  _
        Function UpdateContact(ByVal request As BankPaymentModel.SMS_Service.UpdateContactRequest) As BankPaymentModel.SMS_Service.UpdateContactResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/UpdateContact", ReplyAction:="*")>  _
        Function UpdateContactAsync(ByVal request As BankPaymentModel.SMS_Service.UpdateContactRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.UpdateContactResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/DeleteContact", ReplyAction:="*")>  _
        Function DeleteContact(ByVal request As BankPaymentModel.SMS_Service.DeleteContactRequest) As BankPaymentModel.SMS_Service.DeleteContactResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/DeleteContact", ReplyAction:="*")>  _
        Function DeleteContactAsync(ByVal request As BankPaymentModel.SMS_Service.DeleteContactRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.DeleteContactResponse)
        
        ''' <summary>
        ''' GetContacts is the last pair in the interface. Adding an operation means adding both
        ''' methods with the same Action string, or only one calling style will be available for it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/GetContacts", ReplyAction:="*")>  _
        Function GetContacts(ByVal request As BankPaymentModel.SMS_Service.GetContactsRequest) As BankPaymentModel.SMS_Service.GetContactsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://smslive247.com/bulksms/service/GetContacts", ReplyAction:="*")>  _
        Function GetContactsAsync(ByVal request As BankPaymentModel.SMS_Service.GetContactsRequest) As System.Threading.Tasks.Task(Of BankPaymentModel.SMS_Service.GetContactsResponse)
        
    End Interface
    
    ''' <summary>
    ''' The DataContractSerializer writes this enum by member name, because EnumMemberAttribute is
    ''' given no Value. Renaming a member changes what is sent and accepted, while the integer
    ''' values matter only inside .NET code. For example, a field of this type that is never set
    ''' holds 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SMSTypeEnum", [Namespace]:="http://smslive247.com/bulksms/service")>  _
    Public Enum SMSTypeEnum
        
        ''' <summary>
        ''' Because TEXT is 0, it is the value any unset SMSTypeEnum field holds. Code that forgets
        ''' to choose a type therefore carries TEXT.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        TEXT = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FLASH = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OLOGO = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RTONE = 3
        
        ''' <summary>
        ''' Each member that can appear on the wire needs EnumMemberAttribute. A received value
        ''' whose name matches no member makes deserialization fail with an exception rather than
        ''' producing a default.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        VCARD = 4
    End Enum
    
    ''' <summary>
    ''' This enum is serialized by name like SMSTypeEnum. Its default of 0 is SENT, so a status
    ''' field that was never filled in reads as SENT. Code checking for success should keep this in
    ''' mind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SendStatusEnum", [Namespace]:="http://smslive247.com/bulksms/service")>  _
    Public Enum SendStatusEnum
        
        ''' <summary>
        ''' SENT sits at 0 here. Reordering members or renumbering them would change what an unset
        ''' field holds and what any cast integer means, though it would not change the names sent
        ''' on the wire.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SENT = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SENDING = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PAUSED = 2
        
        ''' <summary>
        ''' STOPPED at 3 is the highest value defined. Under Option Strict an integer such as 5 can
        ''' become this type only through an explicit conversion. The result would have no member
        ''' name, so the serializer could not write it.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        STOPPED = 3
    End Enum
    
End Namespace
