' Provides client-side SOAP contracts and a proxy for a bulk SMS site administration service,
' built on the WCF ClientBase channel model. Every operation is exposed in two layers: an
' interface-implementing member that hands a prepared request message straight to the channel, and
' a convenience overload that packs loose arguments into a request object with a Body, calls the
' first layer through a cast to SMSSiteAdminProxySoap, and, when synchronous, returns the single
' result field of the response Body. The asynchronous overloads instead return the task for the
' whole response message. Every operation except Login carries a site_token; Login sends site_id
' and a password. Apart from the channel and endpoint state that ClientBase manages, the proxy
' holds no state of its own.
Namespace SMS_Service
    
    ''' <summary>
    ''' Each member has EnumMemberAttribute with no Value, so it crosses the wire as its member
    ''' name, such as "SAVED_FOLDER", not as its number. Renaming a member changes what is sent and
    ''' received, while the numbers 0 to 6 matter only inside this process.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MessageFolder", [Namespace]:="http://smslive247.com/bulksms/service")>  _
    Public Enum MessageFolder
        
        ''' <summary>
        ''' At zero, this is the value of any MessageFolder variable or field that has never been
        ''' assigned.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SENT_FOLDER = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SAVED_FOLDER = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BULK_SENT_FOLDER = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BULK_SAVED_FOLDER = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        WEBSMS_SENT_FOLDER = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        CUSTOM_SENT_FOLDER = 5
        
        ''' <summary>
        ''' This is the highest defined value. A number outside 0 to 6 cast to MessageFolder has no
        ''' member name, and the data contract serializer raises a SerializationException when it
        ''' tries to write such a value.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BULK_ISSENDING_FOLDER = 6
    End Enum
    
    ''' <summary>
    ''' This is the payload placed in GetContactsRequest.Body. The data contract namespace must
    ''' match the one the service expects, or the service will not recognise the element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetContactsRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue set to false, a Nothing token is left out of the XML entirely
        ''' rather than sent as a nil element. Order 0 places it first among the body's members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' The parameterless constructor leaves site_token as Nothing. The GetContacts overloads
        ''' use it and then assign the token afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' This sets the same field the GetContacts overloads assign one step at a time, so either
        ''' way of building the body serializes identically.
        ''' </summary>
        Public Sub New(ByVal site_token As String)
            MyBase.New
            Me.site_token = site_token
        End Sub
    End Class
    
    ''' <summary>
    ''' Because IsWrapped is false, no extra wrapper element is added. The single body member below
    ''' is itself the top-level element of the SOAP body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetContactsResponse
        
        ''' <summary>
        ''' The Name and Namespace given here must match the response element the service returns.
        ''' If the element is not found, deserialization leaves Body as Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetContactsResponse", [Namespace]:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As GetContactsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetContactsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetContactsResponseBody
        
        ''' <summary>
        ''' This holds Nothing when the service omits the element and a zero-length array when it
        ''' sends an empty list. GetContacts passes whichever one arrives straight to its caller.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetContactsResult() As ContactInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array is stored by reference. Later changes made through the caller's array variable
        ''' show through this field.
        ''' </summary>
        Public Sub New(ByVal GetContactsResult() As ContactInfo)
            MyBase.New
            Me.GetContactsResult = GetContactsResult
        End Sub
    End Class
    
    ''' <summary>
    ''' The proxy inherits channel creation, opening and closing from ClientBase and implements
    ''' SMSSiteAdminProxySoap by forwarding each member to MyBase.Channel. In WCF, a client that has
    ''' faulted cannot be reused and must be aborted and replaced by a new instance.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SMSSiteAdminProxySoapClient
        Inherits System.ServiceModel.ClientBase(Of SMSSiteAdminProxySoap)
        Implements SMSSiteAdminProxySoap
        
        ''' <summary>
        ''' This reads the single client endpoint for the SMSSiteAdminProxySoap contract from
        ''' application configuration. ClientBase throws if that configuration holds no matching
        ''' endpoint, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' This selects a configured endpoint by its name, which is useful when the configuration
        ''' defines several endpoints for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The binding and behaviours come from the named configuration entry, and the address
        ''' string replaces the address stored there.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This is the same as the string overload, but the caller supplies a ready-made
        ''' EndpointAddress, which can also carry an identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' No configuration file is read. The caller owns every binding setting, such as timeouts
        ''' and message size limits.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This is the raw form of the operation. The request passes to the channel unchanged, so
        ''' the caller must fill NewSiteUserRequest.Body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function NewSiteUser(ByVal request As NewSiteUserRequest) As NewSiteUserResponse Implements SMSSiteAdminProxySoap.NewSiteUser
            Return MyBase.Channel.NewSiteUser(request)
        End Function
        
        ''' <summary>
        ''' The token and user details are placed in a fresh request body. The call goes through the
        ''' interface cast so that it reaches the member that implements
        ''' SMSSiteAdminProxySoap.NewSiteUser, and only the ResponseInfo inside the response body is
        ''' returned.
        ''' </summary>
        Public Function NewSiteUser(ByVal site_token As String, ByVal User As SMSSiteUserInfo) As ResponseInfo
            Dim inValue As NewSiteUserRequest = New NewSiteUserRequest()
            inValue.Body = New NewSiteUserRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.User = User
            Dim retVal As NewSiteUserResponse = CType(Me,SMSSiteAdminProxySoap).NewSiteUser(inValue)
            ' This assumes deserialization produced a Body. If the response element could not be
            ' matched, Body is Nothing and this line raises a NullReferenceException.
            Return retVal.Body.NewSiteUserResult
        End Function
        
        ''' <summary>
        ''' This hands the request to the channel's task-based operation with no wrapping.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function NewSiteUserAsync(ByVal request As NewSiteUserRequest) As System.Threading.Tasks.Task(Of NewSiteUserResponse) Implements SMSSiteAdminProxySoap.NewSiteUserAsync
            Return MyBase.Channel.NewSiteUserAsync(request)
        End Function
        
        ''' <summary>
        ''' The request is built just as in the synchronous overload, but the caller receives the
        ''' task for the full NewSiteUserResponse. After awaiting it, the caller must read
        ''' Body.NewSiteUserResult.
        ''' </summary>
        Public Function NewSiteUserAsync(ByVal site_token As String, ByVal User As SMSSiteUserInfo) As System.Threading.Tasks.Task(Of NewSiteUserResponse)
            Dim inValue As NewSiteUserRequest = New NewSiteUserRequest()
            inValue.Body = New NewSiteUserRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.User = User
            Return CType(Me,SMSSiteAdminProxySoap).NewSiteUserAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This passes the request straight through to the channel's UpdateSiteUser.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateSiteUser(ByVal request As UpdateSiteUserRequest) As UpdateSiteUserResponse Implements SMSSiteAdminProxySoap.UpdateSiteUser
            Return MyBase.Channel.UpdateSiteUser(request)
        End Function
        
        ''' <summary>
        ''' This takes the same arguments as NewSiteUser, a site_token and an SMSSiteUserInfo, and
        ''' differs only in the request type sent. Swapping one call for the other changes which
        ''' service operation runs, not the data on the wire.
        ''' </summary>
        Public Function UpdateSiteUser(ByVal site_token As String, ByVal User As SMSSiteUserInfo) As ResponseInfo
            Dim inValue As UpdateSiteUserRequest = New UpdateSiteUserRequest()
            inValue.Body = New UpdateSiteUserRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.User = User
            Dim retVal As UpdateSiteUserResponse = CType(Me,SMSSiteAdminProxySoap).UpdateSiteUser(inValue)
            ' The ResponseInfo is returned as received. No status inside it is checked here.
            Return retVal.Body.UpdateSiteUserResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateSiteUserAsync(ByVal request As UpdateSiteUserRequest) As System.Threading.Tasks.Task(Of UpdateSiteUserResponse) Implements SMSSiteAdminProxySoap.UpdateSiteUserAsync
            Return MyBase.Channel.UpdateSiteUserAsync(request)
        End Function
        
        ''' <summary>
        ''' The body is filled in before the task is started. Changing User after this returns may
        ''' or may not affect what is sent, depending on when serialization runs, so it should be
        ''' left alone until the task completes.
        ''' </summary>
        Public Function UpdateSiteUserAsync(ByVal site_token As String, ByVal User As SMSSiteUserInfo) As System.Threading.Tasks.Task(Of UpdateSiteUserResponse)
            Dim inValue As UpdateSiteUserRequest = New UpdateSiteUserRequest()
            inValue.Body = New UpdateSiteUserRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.User = User
            Return CType(Me,SMSSiteAdminProxySoap).UpdateSiteUserAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteSiteUser(ByVal request As DeleteSiteUserRequest) As DeleteSiteUserResponse Implements SMSSiteAdminProxySoap.DeleteSiteUser
            Return MyBase.Channel.DeleteSiteUser(request)
        End Function
        
        ''' <summary>
        ''' The user is identified only by the Username string, which is sent unchanged with no
        ''' trimming or empty check. An empty or Nothing name still reaches the service.
        ''' </summary>
        Public Function DeleteSiteUser(ByVal site_token As String, ByVal Username As String) As ResponseInfo
            Dim inValue As DeleteSiteUserRequest = New DeleteSiteUserRequest()
            inValue.Body = New DeleteSiteUserRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.Username = Username
            Dim retVal As DeleteSiteUserResponse = CType(Me,SMSSiteAdminProxySoap).DeleteSiteUser(inValue)
            Return retVal.Body.DeleteSiteUserResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteSiteUserAsync(ByVal request As DeleteSiteUserRequest) As System.Threading.Tasks.Task(Of DeleteSiteUserResponse) Implements SMSSiteAdminProxySoap.DeleteSiteUserAsync
            Return MyBase.Channel.DeleteSiteUserAsync(request)
        End Function
        
        ''' <summary>
        ''' This is the task-based counterpart. The caller unwraps Body.DeleteSiteUserResult after
        ''' awaiting the task.
        ''' </summary>
        Public Function DeleteSiteUserAsync(ByVal site_token As String, ByVal Username As String) As System.Threading.Tasks.Task(Of DeleteSiteUserResponse)
            Dim inValue As DeleteSiteUserRequest = New DeleteSiteUserRequest()
            inValue.Body = New DeleteSiteUserRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.Username = Username
            Return CType(Me,SMSSiteAdminProxySoap).DeleteSiteUserAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This member has a different name from the interface member it implements. The public
        ''' GetAllSiteUsers below can reach it only through the CType cast to SMSSiteAdminProxySoap,
        ''' and removing that cast would make the call resolve to the wrong member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SMS_Service_SMSSiteAdminProxySoap_GetAllSiteUsers(ByVal request As GetAllSiteUsersRequest) As GetAllSiteUsersResponse Implements SMSSiteAdminProxySoap.GetAllSiteUsers
            Return MyBase.Channel.GetAllSiteUsers(request)
        End Function
        
        ''' <summary>
        ''' The token is the only input. The returned array comes straight from the response body,
        ''' so it can be Nothing as well as empty, and callers should check for both before
        ''' iterating.
        ''' </summary>
        Public Function GetAllSiteUsers(ByVal site_token As String) As SMSSiteUserInfo()
            Dim inValue As GetAllSiteUsersRequest = New GetAllSiteUsersRequest()
            inValue.Body = New GetAllSiteUsersRequestBody()
            inValue.Body.site_token = site_token
            Dim retVal As GetAllSiteUsersResponse = CType(Me,SMSSiteAdminProxySoap).GetAllSiteUsers(inValue)
            Return retVal.Body.GetAllSiteUsersResult
        End Function
        
        ''' <summary>
        ''' This is the renamed task-based implementation, reached only through the interface cast
        ''' in GetAllSiteUsersAsync.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SMS_Service_SMSSiteAdminProxySoap_GetAllSiteUsersAsync(ByVal request As GetAllSiteUsersRequest) As System.Threading.Tasks.Task(Of GetAllSiteUsersResponse) Implements SMSSiteAdminProxySoap.GetAllSiteUsersAsync
            Return MyBase.Channel.GetAllSiteUsersAsync(request)
        End Function
        
        ''' <summary>
        ''' This returns the task for the whole GetAllSiteUsersResponse rather than the array,
        ''' unlike the synchronous overload.
        ''' </summary>
        Public Function GetAllSiteUsersAsync(ByVal site_token As String) As System.Threading.Tasks.Task(Of GetAllSiteUsersResponse)
            Dim inValue As GetAllSiteUsersRequest = New GetAllSiteUsersRequest()
            inValue.Body = New GetAllSiteUsersRequestBody()
            inValue.Body.site_token = site_token
            Return CType(Me,SMSSiteAdminProxySoap).GetAllSiteUsersAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This passes the FlashSiteUser request straight through to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function FlashSiteUser(ByVal request As FlashSiteUserRequest) As FlashSiteUserResponse Implements SMSSiteAdminProxySoap.FlashSiteUser
            Return MyBase.Channel.FlashSiteUser(request)
        End Function
        
        ''' <summary>
        ''' It sends a receiver name together with an SMS_Count of type Long. No range check happens
        ''' on the client, so zero or negative counts go out as given, and the service's
        ''' ResponseInfo decides the outcome.
        ''' </summary>
        Public Function FlashSiteUser(ByVal site_token As String, ByVal RecieverName As String, ByVal SMS_Count As Long) As ResponseInfo
            Dim inValue As FlashSiteUserRequest = New FlashSiteUserRequest()
            inValue.Body = New FlashSiteUserRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.RecieverName = RecieverName
            inValue.Body.SMS_Count = SMS_Count
            Dim retVal As FlashSiteUserResponse = CType(Me,SMSSiteAdminProxySoap).FlashSiteUser(inValue)
            Return retVal.Body.FlashSiteUserResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function FlashSiteUserAsync(ByVal request As FlashSiteUserRequest) As System.Threading.Tasks.Task(Of FlashSiteUserResponse) Implements SMSSiteAdminProxySoap.FlashSiteUserAsync
            Return MyBase.Channel.FlashSiteUserAsync(request)
        End Function
        
        ''' <summary>
        ''' The three values are copied into the body in the same order as in the synchronous form.
        ''' The caller awaits the task and reads Body.FlashSiteUserResult.
        ''' </summary>
        Public Function FlashSiteUserAsync(ByVal site_token As String, ByVal RecieverName As String, ByVal SMS_Count As Long) As System.Threading.Tasks.Task(Of FlashSiteUserResponse)
            Dim inValue As FlashSiteUserRequest = New FlashSiteUserRequest()
            inValue.Body = New FlashSiteUserRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.RecieverName = RecieverName
            inValue.Body.SMS_Count = SMS_Count
            Return CType(Me,SMSSiteAdminProxySoap).FlashSiteUserAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw Login request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Login(ByVal request As LoginRequest) As LoginResponse Implements SMSSiteAdminProxySoap.Login
            Return MyBase.Channel.Login(request)
        End Function
        
        ''' <summary>
        ''' This is the only operation here that sends site_id and Password instead of a site_token.
        ''' The password travels inside the message body as plain text, so its protection depends on
        ''' the binding's transport or message security.
        ''' </summary>
        Public Function Login(ByVal site_id As String, ByVal Password As String) As ResponseInfo
            Dim inValue As LoginRequest = New LoginRequest()
            inValue.Body = New LoginRequestBody()
            inValue.Body.site_id = site_id
            inValue.Body.Password = Password
            ' Failures such as an unreachable endpoint or a SOAP fault surface as exceptions from
            ' this call rather than as a ResponseInfo value.
            Dim retVal As LoginResponse = CType(Me,SMSSiteAdminProxySoap).Login(inValue)
            Return retVal.Body.LoginResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LoginAsync(ByVal request As LoginRequest) As System.Threading.Tasks.Task(Of LoginResponse) Implements SMSSiteAdminProxySoap.LoginAsync
            Return MyBase.Channel.LoginAsync(request)
        End Function
        
        ''' <summary>
        ''' This builds the same body as the synchronous Login but returns the task for the full
        ''' LoginResponse.
        ''' </summary>
        Public Function LoginAsync(ByVal site_id As String, ByVal Password As String) As System.Threading.Tasks.Task(Of LoginResponse)
            Dim inValue As LoginRequest = New LoginRequest()
            inValue.Body = New LoginRequestBody()
            inValue.Body.site_id = site_id
            inValue.Body.Password = Password
            Return CType(Me,SMSSiteAdminProxySoap).LoginAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw ChangePwd request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function ChangePwd(ByVal request As ChangePwdRequest) As ChangePwdResponse Implements SMSSiteAdminProxySoap.ChangePwd
            Return MyBase.Channel.ChangePwd(request)
        End Function
        
        ''' <summary>
        ''' The old and new passwords are sent as given, with no comparison of the two and no
        ''' complexity check on the client. Only the service's reply in ResponseInfo shows whether
        ''' the change was accepted.
        ''' </summary>
        Public Function ChangePwd(ByVal site_token As String, ByVal OldPassword As String, ByVal NewPassword As String) As ResponseInfo
            Dim inValue As ChangePwdRequest = New ChangePwdRequest()
            inValue.Body = New ChangePwdRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.OldPassword = OldPassword
            inValue.Body.NewPassword = NewPassword
            Dim retVal As ChangePwdResponse = CType(Me,SMSSiteAdminProxySoap).ChangePwd(inValue)
            Return retVal.Body.ChangePwdResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function ChangePwdAsync(ByVal request As ChangePwdRequest) As System.Threading.Tasks.Task(Of ChangePwdResponse) Implements SMSSiteAdminProxySoap.ChangePwdAsync
            Return MyBase.Channel.ChangePwdAsync(request)
        End Function
        
        ''' <summary>
        ''' This is the task-based form. The caller reads Body.ChangePwdResult after awaiting the
        ''' task.
        ''' </summary>
        Public Function ChangePwdAsync(ByVal site_token As String, ByVal OldPassword As String, ByVal NewPassword As String) As System.Threading.Tasks.Task(Of ChangePwdResponse)
            Dim inValue As ChangePwdRequest = New ChangePwdRequest()
            inValue.Body = New ChangePwdRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.OldPassword = OldPassword
            inValue.Body.NewPassword = NewPassword
            Return CType(Me,SMSSiteAdminProxySoap).ChangePwdAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw Recharge request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Recharge(ByVal request As RechargeRequest) As RechargeResponse Implements SMSSiteAdminProxySoap.Recharge
            Return MyBase.Channel.Recharge(request)
        End Function
        
        ''' <summary>
        ''' The str16DigitCode parameter is forwarded unchanged. Nothing here checks its length or
        ''' characters, so any string, including Nothing, is sent.
        ''' </summary>
        Public Function Recharge(ByVal site_token As String, ByVal str16DigitCode As String) As ResponseInfo
            Dim inValue As RechargeRequest = New RechargeRequest()
            inValue.Body = New RechargeRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.str16DigitCode = str16DigitCode
            Dim retVal As RechargeResponse = CType(Me,SMSSiteAdminProxySoap).Recharge(inValue)
            Return retVal.Body.RechargeResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function RechargeAsync(ByVal request As RechargeRequest) As System.Threading.Tasks.Task(Of RechargeResponse) Implements SMSSiteAdminProxySoap.RechargeAsync
            Return MyBase.Channel.RechargeAsync(request)
        End Function
        
        ''' <summary>
        ''' This builds the same recharge body and returns the task for the full RechargeResponse.
        ''' </summary>
        Public Function RechargeAsync(ByVal site_token As String, ByVal str16DigitCode As String) As System.Threading.Tasks.Task(Of RechargeResponse)
            Dim inValue As RechargeRequest = New RechargeRequest()
            inValue.Body = New RechargeRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.str16DigitCode = str16DigitCode
            Return CType(Me,SMSSiteAdminProxySoap).RechargeAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw UpdateAccountInfo request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateAccountInfo(ByVal request As UpdateAccountInfoRequest) As UpdateAccountInfoResponse Implements SMSSiteAdminProxySoap.UpdateAccountInfo
            Return MyBase.Channel.UpdateAccountInfo(request)
        End Function
        
        ''' <summary>
        ''' The complete SMSSiteInfo object goes into the body as NewInfo. The result is a
        ''' ResponseInfo, not the updated info; GetAccountInfo reads the stored values back.
        ''' </summary>
        Public Function UpdateAccountInfo(ByVal site_token As String, ByVal NewInfo As SMSSiteInfo) As ResponseInfo
            Dim inValue As UpdateAccountInfoRequest = New UpdateAccountInfoRequest()
            inValue.Body = New UpdateAccountInfoRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.NewInfo = NewInfo
            Dim retVal As UpdateAccountInfoResponse = CType(Me,SMSSiteAdminProxySoap).UpdateAccountInfo(inValue)
            Return retVal.Body.UpdateAccountInfoResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateAccountInfoAsync(ByVal request As UpdateAccountInfoRequest) As System.Threading.Tasks.Task(Of UpdateAccountInfoResponse) Implements SMSSiteAdminProxySoap.UpdateAccountInfoAsync
            Return MyBase.Channel.UpdateAccountInfoAsync(request)
        End Function
        
        ''' <summary>
        ''' This is the task-based form. The caller awaits the task and reads
        ''' Body.UpdateAccountInfoResult.
        ''' </summary>
        Public Function UpdateAccountInfoAsync(ByVal site_token As String, ByVal NewInfo As SMSSiteInfo) As System.Threading.Tasks.Task(Of UpdateAccountInfoResponse)
            Dim inValue As UpdateAccountInfoRequest = New UpdateAccountInfoRequest()
            inValue.Body = New UpdateAccountInfoRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.NewInfo = NewInfo
            Return CType(Me,SMSSiteAdminProxySoap).UpdateAccountInfoAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This is another renamed implementation. GetAccountInfo below reaches it only through the
        ''' interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SMS_Service_SMSSiteAdminProxySoap_GetAccountInfo(ByVal request As GetAccountInfoRequest) As GetAccountInfoResponse Implements SMSSiteAdminProxySoap.GetAccountInfo
            Return MyBase.Channel.GetAccountInfo(request)
        End Function
        
        ''' <summary>
        ''' This returns the SMSSiteInfo taken from the response body. It is the same type that
        ''' UpdateAccountInfo sends, so a caller can read it, change fields and send it back.
        ''' </summary>
        Public Function GetAccountInfo(ByVal site_token As String) As SMSSiteInfo
            Dim inValue As GetAccountInfoRequest = New GetAccountInfoRequest()
            inValue.Body = New GetAccountInfoRequestBody()
            inValue.Body.site_token = site_token
            Dim retVal As GetAccountInfoResponse = CType(Me,SMSSiteAdminProxySoap).GetAccountInfo(inValue)
            Return retVal.Body.GetAccountInfoResult
        End Function
        
        ''' <summary>
        ''' This is the renamed task-based implementation, called only through the cast in
        ''' GetAccountInfoAsync.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SMS_Service_SMSSiteAdminProxySoap_GetAccountInfoAsync(ByVal request As GetAccountInfoRequest) As System.Threading.Tasks.Task(Of GetAccountInfoResponse) Implements SMSSiteAdminProxySoap.GetAccountInfoAsync
            Return MyBase.Channel.GetAccountInfoAsync(request)
        End Function
        
        ''' <summary>
        ''' This returns the task for the full GetAccountInfoResponse; the SMSSiteInfo sits in
        ''' Body.GetAccountInfoResult.
        ''' </summary>
        Public Function GetAccountInfoAsync(ByVal site_token As String) As System.Threading.Tasks.Task(Of GetAccountInfoResponse)
            Dim inValue As GetAccountInfoRequest = New GetAccountInfoRequest()
            inValue.Body = New GetAccountInfoRequestBody()
            inValue.Body.site_token = site_token
            Return CType(Me,SMSSiteAdminProxySoap).GetAccountInfoAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw SendSMS request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SendSMS(ByVal request As SendSMSRequest) As SendSMSResponse Implements SMSSiteAdminProxySoap.SendSMS
            Return MyBase.Channel.SendSMS(request)
        End Function
        
        ''' <summary>
        ''' The MessageInfo is placed in the body as NewSMS without being inspected. Whether the
        ''' message went out is reported only through the returned ResponseInfo, or through an
        ''' exception if the call itself fails.
        ''' </summary>
        Public Function SendSMS(ByVal site_token As String, ByVal NewSMS As MessageInfo) As ResponseInfo
            Dim inValue As SendSMSRequest = New SendSMSRequest()
            inValue.Body = New SendSMSRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.NewSMS = NewSMS
            Dim retVal As SendSMSResponse = CType(Me,SMSSiteAdminProxySoap).SendSMS(inValue)
            Return retVal.Body.SendSMSResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SendSMSAsync(ByVal request As SendSMSRequest) As System.Threading.Tasks.Task(Of SendSMSResponse) Implements SMSSiteAdminProxySoap.SendSMSAsync
            Return MyBase.Channel.SendSMSAsync(request)
        End Function
        
        ''' <summary>
        ''' This builds the same body and returns the task for the full SendSMSResponse.
        ''' </summary>
        Public Function SendSMSAsync(ByVal site_token As String, ByVal NewSMS As MessageInfo) As System.Threading.Tasks.Task(Of SendSMSResponse)
            Dim inValue As SendSMSRequest = New SendSMSRequest()
            inValue.Body = New SendSMSRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.NewSMS = NewSMS
            Return CType(Me,SMSSiteAdminProxySoap).SendSMSAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw GetMessages request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetMessages(ByVal request As GetMessagesRequest) As GetMessagesResponse Implements SMSSiteAdminProxySoap.GetMessages
            Return MyBase.Channel.GetMessages(request)
        End Function
        
        ''' <summary>
        ''' The date range is copied as given. Nothing checks that from_date is not later than
        ''' to_date, and the Date values carry no time zone conversion here. The array returned can
        ''' be Nothing or empty.
        ''' </summary>
        Public Function GetMessages(ByVal site_token As String, ByVal from_date As Date, ByVal to_date As Date) As SentMessageInfo()
            Dim inValue As GetMessagesRequest = New GetMessagesRequest()
            inValue.Body = New GetMessagesRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.from_date = from_date
            inValue.Body.to_date = to_date
            Dim retVal As GetMessagesResponse = CType(Me,SMSSiteAdminProxySoap).GetMessages(inValue)
            Return retVal.Body.GetMessagesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetMessagesAsync(ByVal request As GetMessagesRequest) As System.Threading.Tasks.Task(Of GetMessagesResponse) Implements SMSSiteAdminProxySoap.GetMessagesAsync
            Return MyBase.Channel.GetMessagesAsync(request)
        End Function
        
        ''' <summary>
        ''' The task-based form returns the full GetMessagesResponse, and the SentMessageInfo array
        ''' sits in Body.GetMessagesResult.
        ''' </summary>
        Public Function GetMessagesAsync(ByVal site_token As String, ByVal from_date As Date, ByVal to_date As Date) As System.Threading.Tasks.Task(Of GetMessagesResponse)
            Dim inValue As GetMessagesRequest = New GetMessagesRequest()
            inValue.Body = New GetMessagesRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.from_date = from_date
            inValue.Body.to_date = to_date
            Return CType(Me,SMSSiteAdminProxySoap).GetMessagesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw DeleteMessage request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteMessage(ByVal request As DeleteMessageRequest) As DeleteMessageResponse Implements SMSSiteAdminProxySoap.DeleteMessage
            Return MyBase.Channel.DeleteMessage(request)
        End Function
        
        ''' <summary>
        ''' The message is identified by a MessageID string, passed unchanged.
        ''' </summary>
        Public Function DeleteMessage(ByVal site_token As String, ByVal MessageID As String) As ResponseInfo
            Dim inValue As DeleteMessageRequest = New DeleteMessageRequest()
            inValue.Body = New DeleteMessageRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.MessageID = MessageID
            Dim retVal As DeleteMessageResponse = CType(Me,SMSSiteAdminProxySoap).DeleteMessage(inValue)
            Return retVal.Body.DeleteMessageResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteMessageAsync(ByVal request As DeleteMessageRequest) As System.Threading.Tasks.Task(Of DeleteMessageResponse) Implements SMSSiteAdminProxySoap.DeleteMessageAsync
            Return MyBase.Channel.DeleteMessageAsync(request)
        End Function
        
        ''' <summary>
        ''' This is the task-based counterpart. The caller reads Body.DeleteMessageResult after
        ''' awaiting the task.
        ''' </summary>
        Public Function DeleteMessageAsync(ByVal site_token As String, ByVal MessageID As String) As System.Threading.Tasks.Task(Of DeleteMessageResponse)
            Dim inValue As DeleteMessageRequest = New DeleteMessageRequest()
            inValue.Body = New DeleteMessageRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.MessageID = MessageID
            Return CType(Me,SMSSiteAdminProxySoap).DeleteMessageAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw InsertContact request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertContact(ByVal request As InsertContactRequest) As InsertContactResponse Implements SMSSiteAdminProxySoap.InsertContact
            Return MyBase.Channel.InsertContact(request)
        End Function
        
        ''' <summary>
        ''' InsertContact and UpdateContact take identical arguments and fill the body the same way.
        ''' Only the request type chosen decides which service operation runs.
        ''' </summary>
        Public Function InsertContact(ByVal site_token As String, ByVal myContact As ContactInfo) As ResponseInfo
            Dim inValue As InsertContactRequest = New InsertContactRequest()
            inValue.Body = New InsertContactRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.myContact = myContact
            Dim retVal As InsertContactResponse = CType(Me,SMSSiteAdminProxySoap).InsertContact(inValue)
            Return retVal.Body.InsertContactResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertContactAsync(ByVal request As InsertContactRequest) As System.Threading.Tasks.Task(Of InsertContactResponse) Implements SMSSiteAdminProxySoap.InsertContactAsync
            Return MyBase.Channel.InsertContactAsync(request)
        End Function
        
        ''' <summary>
        ''' This returns the task for the full InsertContactResponse rather than the ResponseInfo.
        ''' </summary>
        Public Function InsertContactAsync(ByVal site_token As String, ByVal myContact As ContactInfo) As System.Threading.Tasks.Task(Of InsertContactResponse)
            Dim inValue As InsertContactRequest = New InsertContactRequest()
            inValue.Body = New InsertContactRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.myContact = myContact
            Return CType(Me,SMSSiteAdminProxySoap).InsertContactAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw UpdateContact request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateContact(ByVal request As UpdateContactRequest) As UpdateContactResponse Implements SMSSiteAdminProxySoap.UpdateContact
            Return MyBase.Channel.UpdateContact(request)
        End Function
        
        ''' <summary>
        ''' The ContactInfo is sent whole as myContact; no partial update is formed on the client.
        ''' </summary>
        Public Function UpdateContact(ByVal site_token As String, ByVal myContact As ContactInfo) As ResponseInfo
            Dim inValue As UpdateContactRequest = New UpdateContactRequest()
            inValue.Body = New UpdateContactRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.myContact = myContact
            Dim retVal As UpdateContactResponse = CType(Me,SMSSiteAdminProxySoap).UpdateContact(inValue)
            Return retVal.Body.UpdateContactResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateContactAsync(ByVal request As UpdateContactRequest) As System.Threading.Tasks.Task(Of UpdateContactResponse) Implements SMSSiteAdminProxySoap.UpdateContactAsync
            Return MyBase.Channel.UpdateContactAsync(request)
        End Function
        
        ''' <summary>
        ''' This is the task-based form. The result sits in Body.UpdateContactResult.
        ''' </summary>
        Public Function UpdateContactAsync(ByVal site_token As String, ByVal myContact As ContactInfo) As System.Threading.Tasks.Task(Of UpdateContactResponse)
            Dim inValue As UpdateContactRequest = New UpdateContactRequest()
            inValue.Body = New UpdateContactRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.myContact = myContact
            Return CType(Me,SMSSiteAdminProxySoap).UpdateContactAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This forwards the raw DeleteContact request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteContact(ByVal request As DeleteContactRequest) As DeleteContactResponse Implements SMSSiteAdminProxySoap.DeleteContact
            Return MyBase.Channel.DeleteContact(request)
        End Function
        
        ''' <summary>
        ''' The contact is chosen by the MobileNo string alone, sent without any normalisation, so
        ''' its format must match what the service stored.
        ''' </summary>
        Public Function DeleteContact(ByVal site_token As String, ByVal MobileNo As String) As ResponseInfo
            Dim inValue As DeleteContactRequest = New DeleteContactRequest()
            inValue.Body = New DeleteContactRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.MobileNo = MobileNo
            Dim retVal As DeleteContactResponse = CType(Me,SMSSiteAdminProxySoap).DeleteContact(inValue)
            Return retVal.Body.DeleteContactResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteContactAsync(ByVal request As DeleteContactRequest) As System.Threading.Tasks.Task(Of DeleteContactResponse) Implements SMSSiteAdminProxySoap.DeleteContactAsync
            Return MyBase.Channel.DeleteContactAsync(request)
        End Function
        
        ''' <summary>
        ''' This builds the same body and returns the task for the full DeleteContactResponse.
        ''' </summary>
        Public Function DeleteContactAsync(ByVal site_token As String, ByVal MobileNo As String) As System.Threading.Tasks.Task(Of DeleteContactResponse)
            Dim inValue As DeleteContactRequest = New DeleteContactRequest()
            inValue.Body = New DeleteContactRequestBody()
            inValue.Body.site_token = site_token
            inValue.Body.MobileNo = MobileNo
            Return CType(Me,SMSSiteAdminProxySoap).DeleteContactAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This is a renamed implementation that returns the GetContactsResponse described above,
        ''' whose body member is the top-level element.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SMS_Service_SMSSiteAdminProxySoap_GetContacts(ByVal request As GetContactsRequest) As GetContactsResponse Implements SMSSiteAdminProxySoap.GetContacts
            Return MyBase.Channel.GetContacts(request)
        End Function
        
        ''' <summary>
        ''' This unwraps Body.GetContactsResult. Because that field is Nothing when the element is
        ''' absent, callers should treat Nothing and an empty array alike as having no contacts.
        ''' </summary>
        Public Function GetContacts(ByVal site_token As String) As ContactInfo()
            Dim inValue As GetContactsRequest = New GetContactsRequest()
            inValue.Body = New GetContactsRequestBody()
            inValue.Body.site_token = site_token
            ' The cast sends the call to SMS_Service_SMSSiteAdminProxySoap_GetContacts, since no
            ' public member of this class carries the interface's GetContacts name for this
            ' signature.
            Dim retVal As GetContactsResponse = CType(Me,SMSSiteAdminProxySoap).GetContacts(inValue)
            Return retVal.Body.GetContactsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SMS_Service_SMSSiteAdminProxySoap_GetContactsAsync(ByVal request As GetContactsRequest) As System.Threading.Tasks.Task(Of GetContactsResponse) Implements SMSSiteAdminProxySoap.GetContactsAsync
            Return MyBase.Channel.GetContactsAsync(request)
        End Function
        
        ''' <summary>
        ''' This is the only overload here that returns a task over GetContactsResponse. The caller
        ''' awaits it and then reads Body.GetContactsResult, which may be Nothing.
        ''' </summary>
        Public Function GetContactsAsync(ByVal site_token As String) As System.Threading.Tasks.Task(Of GetContactsResponse)
            Dim inValue As GetContactsRequest = New GetContactsRequest()
            inValue.Body = New GetContactsRequestBody()
            inValue.Body.site_token = site_token
            Return CType(Me,SMSSiteAdminProxySoap).GetContactsAsync(inValue)
        End Function
    End Class
End Namespace
