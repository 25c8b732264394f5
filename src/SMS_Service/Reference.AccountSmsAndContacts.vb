' Defines the SOAP message shapes for a bulk SMS web service: account password change, recharge,
' account info read and update, sending and listing messages, deleting a message, and inserting,
' updating, deleting and listing contacts. Each operation has a request wrapper and a response
' wrapper, and each wrapper holds one Body. A caller fills a request body through its
' parameterized constructor, wraps it, and WCF writes the body as the only element under the SOAP
' Body. The matching response wrapper receives the reply body, whose single Result field carries
' what the service returned. Every request body defined here starts with site_token at Order 0, so
' one token from the caller is sent with each of these calls.
Namespace SMS_Service
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these trivial members. EditorBrowsable
    ''' Advanced hides the type from default IntelliSense lists. IsWrapped false means no extra
    ''' operation wrapper element is added, so the Body element below sits directly inside the SOAP
    ''' Body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ChangePwdRequest
        
        ''' <summary>
        ''' The element name "ChangePwd" and the service namespace tell the service which operation
        ''' is being called. Renaming either breaks the match with the service contract. Order 0
        ''' places it first, and it is the only body member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ChangePwd", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As ChangePwdRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing. The caller must assign a ChangePwdRequestBody before the request
        ''' carries any arguments.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body as is. Callers normally build the body first and pass it here in
        ''' one step.
        ''' </summary>
        Public Sub New(ByVal Body As ChangePwdRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Uses the same namespace as the wrapper's body element, so the child elements for token and
    ''' passwords are qualified consistently with what the service schema expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class ChangePwdRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false means a Nothing token is left out of the XML entirely rather than
        ''' sent as a nil element. Order 0 makes it the first child element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' Both passwords are plain Strings sent in the message body in element order. Order 1
        ''' places the old password after the token.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public OldPassword As String
        
        ''' <summary>
        ''' Order 2 keeps the new password last. Changing these Order values changes the element
        ''' sequence the service reads.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public NewPassword As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order is token, old, new. Because all three are String, swapping them compiles
        ''' silently: New("t", "a", "b") sends OldPassword "a" and NewPassword "b".
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal OldPassword As String, ByVal NewPassword As String)
            MyBase.New
            Me.site_token = site_token
            Me.OldPassword = OldPassword
            Me.NewPassword = NewPassword
        End Sub
    End Class
    
    ''' <summary>
    ''' Receives the reply to ChangePwd. IsWrapped false means the incoming SOAP Body child is bound
    ''' straight to the Body field below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ChangePwdResponse
        
        ''' <summary>
        ''' The reply element must be named "ChangePwdResponse" in the service namespace to bind to
        ''' Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ChangePwdResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As ChangePwdResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As ChangePwdResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class ChangePwdResponseBody
        
        ''' <summary>
        ''' Carries the service's status reply as a ResponseInfo. It is Nothing when the reply omits
        ''' the element, so callers should test it before reading members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public ChangePwdResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ChangePwdResult As ResponseInfo)
            MyBase.New
            Me.ChangePwdResult = ChangePwdResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for the Recharge operation. Its layout matches the other wrappers: one
    ''' unwrapped body member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RechargeRequest
        
        ''' <summary>
        ''' The element name "Recharge" selects the operation on the service side.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="Recharge", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As RechargeRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As RechargeRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class RechargeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' Sent as an unchecked String. Nothing here enforces the length or digits its name
        ''' suggests, so any validation must happen before this field is set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public str16DigitCode As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The token comes first and the recharge code second, matching the Order values 0 and 1 of
        ''' the fields.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal str16DigitCode As String)
            MyBase.New
            Me.site_token = site_token
            Me.str16DigitCode = str16DigitCode
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RechargeResponse
        
        ''' <summary>
        ''' Binds the "RechargeResponse" element of the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RechargeResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As RechargeResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As RechargeResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class RechargeResponseBody
        
        ''' <summary>
        ''' Status of the recharge as a ResponseInfo. It is Nothing if the element is absent from
        ''' the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RechargeResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RechargeResult As ResponseInfo)
            MyBase.New
            Me.RechargeResult = RechargeResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for updating account details. It pairs with UpdateAccountInfoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdateAccountInfoRequest
        
        ''' <summary>
        ''' The "UpdateAccountInfo" element name routes the call to that operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAccountInfo", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As UpdateAccountInfoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateAccountInfoRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class UpdateAccountInfoRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' Uses the same SMSSiteInfo type that GetAccountInfoResult returns. An object read through
        ''' GetAccountInfo can therefore be modified and sent back through this field. A Nothing
        ''' value is omitted from the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public NewInfo As SMSSiteInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both arguments directly. The SMSSiteInfo passed in is what gets serialized when
        ''' the request is sent.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal NewInfo As SMSSiteInfo)
            MyBase.New
            Me.site_token = site_token
            Me.NewInfo = NewInfo
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdateAccountInfoResponse
        
        ''' <summary>
        ''' Binds the "UpdateAccountInfoResponse" reply element to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateAccountInfoResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As UpdateAccountInfoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateAccountInfoResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class UpdateAccountInfoResponseBody
        
        ''' <summary>
        ''' Outcome of the update as a ResponseInfo. It is Nothing when missing from the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateAccountInfoResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateAccountInfoResult As ResponseInfo)
            MyBase.New
            Me.UpdateAccountInfoResult = UpdateAccountInfoResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAccountInfoRequest
        
        ''' <summary>
        ''' The "GetAccountInfo" element selects the read operation. Its body carries only the
        ''' token.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAccountInfo", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As GetAccountInfoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetAccountInfoRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class GetAccountInfoRequestBody
        
        ''' <summary>
        ''' The only argument of this operation. If it is Nothing, EmitDefaultValue false drops it,
        ''' and the body element is sent with no children.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal site_token As String)
            MyBase.New
            Me.site_token = site_token
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAccountInfoResponse
        
        ''' <summary>
        ''' Binds the "GetAccountInfoResponse" reply element to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAccountInfoResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As GetAccountInfoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetAccountInfoResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class GetAccountInfoResponseBody
        
        ''' <summary>
        ''' Unlike most results in this file, which are ResponseInfo, this one is an SMSSiteInfo
        ''' holding the account data itself. It is Nothing when the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetAccountInfoResult As SMSSiteInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetAccountInfoResult As SMSSiteInfo)
            MyBase.New
            Me.GetAccountInfoResult = GetAccountInfoResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class SendSMSRequest
        
        ''' <summary>
        ''' The "SendSMS" element name routes the call to the send operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSMS", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As SendSMSRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SendSMSRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class SendSMSRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' The outgoing message is a MessageInfo, a different type from the SentMessageInfo items
        ''' returned by GetMessages. Values from a listing cannot be passed back here without
        ''' conversion.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public NewSMS As MessageInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the token first and the message second, matching the Order values of the fields.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal NewSMS As MessageInfo)
            MyBase.New
            Me.site_token = site_token
            Me.NewSMS = NewSMS
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class SendSMSResponse
        
        ''' <summary>
        ''' Binds the "SendSMSResponse" reply element to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSMSResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As SendSMSResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SendSMSResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class SendSMSResponseBody
        
        ''' <summary>
        ''' Result of the send as a ResponseInfo. It is Nothing if the reply leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public SendSMSResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SendSMSResult As ResponseInfo)
            MyBase.New
            Me.SendSMSResult = SendSMSResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetMessagesRequest
        
        ''' <summary>
        ''' The "GetMessages" element selects the listing operation. Its body carries the token and
        ''' a date range.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessages", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As GetMessagesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetMessagesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class GetMessagesRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' Date is a value type, and this member lacks EmitDefaultValue false, so it is always
        ''' written. A body built with the parameterless constructor and never set sends
        ''' Date.MinValue, serialized as 0001-01-01T00:00:00, as the start date.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public from_date As Date
        
        ''' <summary>
        ''' Always emitted for the same reason as from_date. Nothing here checks that to_date is on
        ''' or after from_date, so a reversed range is sent as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public to_date As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments map to Orders 0, 1 and 2. Passing the dates in the wrong order swaps start and
        ''' end without any error.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal from_date As Date, ByVal to_date As Date)
            MyBase.New
            Me.site_token = site_token
            Me.from_date = from_date
            Me.to_date = to_date
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetMessagesResponse
        
        ''' <summary>
        ''' Binds the "GetMessagesResponse" reply element to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As GetMessagesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetMessagesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class GetMessagesResponseBody
        
        ''' <summary>
        ''' An array of SentMessageInfo. It is Nothing when the reply omits the element, so a For
        ''' Each over it must guard against Nothing first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetMessagesResult() As SentMessageInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the array reference itself. Changing its items later changes what Body holds.
        ''' </summary>
        Public Sub New(ByVal GetMessagesResult() As SentMessageInfo)
            MyBase.New
            Me.GetMessagesResult = GetMessagesResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeleteMessageRequest
        
        ''' <summary>
        ''' The "DeleteMessage" element name routes the call to message deletion.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMessage", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As DeleteMessageRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DeleteMessageRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class DeleteMessageRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' The message to delete is identified by a String ID. Its format is not checked here, and
        ''' a Nothing ID is dropped from the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public MessageID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Token first, then the ID, matching field Orders 0 and 1.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal MessageID As String)
            MyBase.New
            Me.site_token = site_token
            Me.MessageID = MessageID
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeleteMessageResponse
        
        ''' <summary>
        ''' Binds the "DeleteMessageResponse" reply element to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteMessageResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As DeleteMessageResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DeleteMessageResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class DeleteMessageResponseBody
        
        ''' <summary>
        ''' Status of the deletion as a ResponseInfo. It is Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public DeleteMessageResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DeleteMessageResult As ResponseInfo)
            MyBase.New
            Me.DeleteMessageResult = DeleteMessageResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InsertContactRequest
        
        ''' <summary>
        ''' The "InsertContact" element name routes the call to contact creation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertContact", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As InsertContactRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As InsertContactRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class InsertContactRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' The contact record to add. Its element name is myContact, so renaming this field would
        ''' change the XML name the service expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public myContact As ContactInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The token and contact are stored directly in Order 0 and 1 positions.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal myContact As ContactInfo)
            MyBase.New
            Me.site_token = site_token
            Me.myContact = myContact
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InsertContactResponse
        
        ''' <summary>
        ''' Binds the "InsertContactResponse" reply element to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InsertContactResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As InsertContactResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As InsertContactResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class InsertContactResponseBody
        
        ''' <summary>
        ''' Outcome of the insert as a ResponseInfo. It is Nothing if the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public InsertContactResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertContactResult As ResponseInfo)
            MyBase.New
            Me.InsertContactResult = InsertContactResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdateContactRequest
        
        ''' <summary>
        ''' The body shape is the same as InsertContact's. Only this element name, "UpdateContact",
        ''' tells the service to update rather than insert.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateContact", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As UpdateContactRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateContactRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class UpdateContactRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' Carries the contact data to apply. A Nothing value is omitted from the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public myContact As ContactInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same argument order as the insert body: token first, then contact.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal myContact As ContactInfo)
            MyBase.New
            Me.site_token = site_token
            Me.myContact = myContact
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdateContactResponse
        
        ''' <summary>
        ''' Binds the "UpdateContactResponse" reply element to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateContactResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As UpdateContactResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateContactResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class UpdateContactResponseBody
        
        ''' <summary>
        ''' Outcome of the update as a ResponseInfo. It is Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateContactResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateContactResult As ResponseInfo)
            MyBase.New
            Me.UpdateContactResult = UpdateContactResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeleteContactRequest
        
        ''' <summary>
        ''' The "DeleteContact" element name routes the call to contact removal.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteContact", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As DeleteContactRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DeleteContactRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class DeleteContactRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' Deletion identifies the contact by a mobile number String rather than a ContactInfo. The
        ''' number's format is not checked here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public MobileNo As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Token first, then the mobile number, matching Orders 0 and 1.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal MobileNo As String)
            MyBase.New
            Me.site_token = site_token
            Me.MobileNo = MobileNo
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeleteContactResponse
        
        ''' <summary>
        ''' Binds the "DeleteContactResponse" reply element to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteContactResponse", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As DeleteContactResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DeleteContactResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://smslive247.com/bulksms/service")>  _
    Public Class DeleteContactResponseBody
        
        ''' <summary>
        ''' Status of the contact deletion as a ResponseInfo. It is Nothing when missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public DeleteContactResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DeleteContactResult As ResponseInfo)
            MyBase.New
            Me.DeleteContactResult = DeleteContactResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetContactsRequest
        
        ''' <summary>
        ''' The "GetContacts" element in the service namespace selects the contact listing
        ''' operation. It uses the same unwrapped layout as the other request wrappers.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetContacts", Namespace:="http://smslive247.com/bulksms/service", Order:=0)>  _
        Public Body As GetContactsRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing until a GetContactsRequestBody is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the given body so it can be sent as the GetContacts request.
        ''' </summary>
        Public Sub New(ByVal Body As GetContactsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
End Namespace
