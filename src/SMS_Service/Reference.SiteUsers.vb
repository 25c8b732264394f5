' Defines the message and data shapes a WCF client uses to call a remote SOAP service for SMS
' sending reports, contacts and site-user operations. Each operation has a request and response
' pair: an unwrapped message contract holds a single Body field, and that body is a data contract
' whose members become the child elements, in Order sequence, of the element named on the Body
' field. Every response except GetAllSiteUsers returns one ResponseInfo, while GetAllSiteUsers
' returns an array of SMSSiteUserInfo. The three entity classes keep unknown XML elements through
' ExtensionData. SentMessageInfo and ContactInfo also raise PropertyChanged from their setters, so
' bound views follow edits. Instances share no state, and no call order is required beyond filling
' a body before it is sent.
Option Strict On
Option Explicit On


Namespace SMS_Service
    
    ''' <summary>
    ''' Report of one send run, read through DataContractSerializer under the service's XML
    ''' namespace. The first seven members are IsRequired, so a reply missing any of them fails to
    ''' deserialize. The Serializable attribute also allows binary or SOAP formatter serialization,
    ''' which works on the private fields rather than the properties. DebuggerStepThrough makes the
    ''' debugger step over these accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SentMessageInfo", [Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.SerializableAttribute()>  _
    Public Class SentMessageInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements the contract does not declare, so that reading and then writing the
        ''' object keeps them. It is NonSerialized, so binary serialization drops it, and only the
        ''' data-contract path carries it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Both dates start as Date.MinValue. Being required, they are always written, so an object
        ''' that was never filled in still sends MinValue rather than leaving the element out.
        ''' </summary>
        Private SendEndDateField As Date
        
        Private SendStartDateField As Date
        
        ''' <summary>
        ''' The three Long counters start at 0. None of them sets EmitDefaultValue, so a zero is
        ''' written as an explicit element and is not omitted.
        ''' </summary>
        Private TotalSmsField As Long
        
        Private TotalSentField As Long
        
        Private TotalFailedField As Long
        
        ''' <summary>
        ''' A reference to a message object. It stays Nothing until it is set, and serializing it
        ''' while it is Nothing fails because of the attributes on ShortMessage.
        ''' </summary>
        Private ShortMessageField As MessageInfo
        
        Private SendStatusField As SendStatusEnum
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of older payloads that lack this field
        ''' succeed, leaving it Nothing. The same reasoning applies to the two fields that follow.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendStatusStrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OwnerEmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ws_tx_idField As String
        
        ''' <summary>
        ''' Hidden from property grids by Browsable(False). The setter deliberately raises no
        ''' PropertyChanged, because the serializer assigns this value and it is not user data.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' These first three members have no Order, so the serializer writes them before every
        ''' ordered member, in alphabetical order: SendEndDate, SendStartDate, TotalSms. TotalSent
        ''' (3) and the higher numbers follow after them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property SendEndDate() As Date
            Get
                Return Me.SendEndDateField
            End Get
            Set
                ' DateTime.Equals compares ticks only. Assigning the same instant with a different
                ' Kind, for example Local versus Utc with equal ticks, therefore stores nothing
                ' and raises no event.
                If (Me.SendEndDateField.Equals(value) <> true) Then
                    Me.SendEndDateField = value
                    Me.RaisePropertyChanged("SendEndDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property SendStartDate() As Date
            Get
                Return Me.SendStartDateField
            End Get
            Set
                If (Me.SendStartDateField.Equals(value) <> true) Then
                    Me.SendStartDateField = value
                    Me.RaisePropertyChanged("SendStartDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property TotalSms() As Long
            Get
                Return Me.TotalSmsField
            End Get
            Set
                ' A Long compares by value, so setting TotalSms to 5 twice raises PropertyChanged
                ' only on the first assignment.
                If (Me.TotalSmsField.Equals(value) <> true) Then
                    Me.TotalSmsField = value
                    Me.RaisePropertyChanged("TotalSms")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 places TotalSent right after the three unordered members. Changing any Order
        ''' value reorders the XML, and the receiving side may reject elements that arrive out of
        ''' sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property TotalSent() As Long
            Get
                Return Me.TotalSentField
            End Get
            Set
                If (Me.TotalSentField.Equals(value) <> true) Then
                    Me.TotalSentField = value
                    Me.RaisePropertyChanged("TotalSent")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property TotalFailed() As Long
            Get
                Return Me.TotalFailedField
            End Get
            Set
                If (Me.TotalFailedField.Equals(value) <> true) Then
                    Me.TotalFailedField = value
                    Me.RaisePropertyChanged("TotalFailed")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired together with EmitDefaultValue:=false means the serializer refuses to omit
        ''' the element but also may not write a default. Serializing while ShortMessage is Nothing
        ''' therefore throws, so callers must set it before sending.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false, Order:=5)>  _
        Public Property ShortMessage() As MessageInfo
            Get
                Return Me.ShortMessageField
            End Get
            Set
                ' Reference types compare by identity. A different object holding identical
                ' contents still counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.ShortMessageField, value) <> true) Then
                    Me.ShortMessageField = value
                    Me.RaisePropertyChanged("ShortMessage")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SendStatus is required and has no EmitDefaultValue setting, so the enum is always
        ''' written, even when it holds the type's zero value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property SendStatus() As SendStatusEnum
            Get
                Return Me.SendStatusField
            End Get
            Set
                If (Me.SendStatusField.Equals(value) <> true) Then
                    Me.SendStatusField = value
                    Me.RaisePropertyChanged("SendStatus")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SendStatusStr is optional both ways. It is left out of the XML while Nothing, and if it
        ''' is absent on input it stays Nothing, with no exception.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property SendStatusStr() As String
            Get
                Return Me.SendStatusStrField
            End Get
            Set
                ' The check uses ReferenceEquals rather than String equality. A new string
                ' instance with the same text, such as one built at run time, passes the test and
                ' raises PropertyChanged even though the value reads the same. Only the same
                ' instance or Nothing-to-Nothing is skipped.
                If (Object.ReferenceEquals(Me.SendStatusStrField, value) <> true) Then
                    Me.SendStatusStrField = value
                    Me.RaisePropertyChanged("SendStatusStr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property OwnerEmail() As String
            Get
                Return Me.OwnerEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OwnerEmailField, value) <> true) Then
                    Me.OwnerEmailField = value
                    Me.RaisePropertyChanged("OwnerEmail")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 9 makes ws_tx_id the last element written. The property name is used as the XML
        ''' element name unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property ws_tx_id() As String
            Get
                Return Me.ws_tx_idField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ws_tx_idField, value) <> true) Then
                    Me.ws_tx_idField = value
                    Me.RaisePropertyChanged("ws_tx_id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' There is one event for all properties. Handlers tell the properties apart by
        ''' PropertyName.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters are cheap on objects
        ''' nobody observes. The name passed must match the property name exactly, or bindings will
        ''' not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Contact record whose members are all optional. Each is omitted while Nothing and left
    ''' Nothing when absent from incoming XML, so any subset of fields may be sent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ContactInfo", [Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.SerializableAttribute()>  _
    Public Class ContactInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' All six fields are reference types marked OptionalField. A new ContactInfo serializes to
        ''' an element with no children until something is set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AliasField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MobileField As String
        
        ''' <summary>
        ''' Groups holds an ArrayOfString object. The setter compares references, so changing the
        ''' contents inside the same ArrayOfString instance raises no PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GroupsField As ArrayOfString
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the VB keyword Alias. The data member and the XML element are still
        ''' named Alias, taken from the property name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property [Alias]() As String
            Get
                Return Me.AliasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AliasField, value) <> true) Then
                    Me.AliasField = value
                    ' The string literal is written without brackets, matching the name that
                    ' bindings and the serializer see.
                    Me.RaisePropertyChanged("Alias")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Mobile is carried as free text. The class imposes no format or length, so any checks
        ''' belong to the caller or the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Mobile() As String
            Get
                Return Me.MobileField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MobileField, value) <> true) Then
                    Me.MobileField = value
                    Me.RaisePropertyChanged("Mobile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Alias, Email and Mobile have no Order, so they go first in alphabetical order. Groups
        ''' (3), LastName (4) and FirstName (5) follow, which puts LastName before FirstName in the
        ''' XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Groups() As ArrayOfString
            Get
                Return Me.GroupsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GroupsField, value) <> true) Then
                    Me.GroupsField = value
                    Me.RaisePropertyChanged("Groups")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastNameField, value) <> true) Then
                    Me.LastNameField = value
                    Me.RaisePropertyChanged("LastName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FirstName has the highest Order and is always written last when present. Swapping the
        ''' Order values of the two names would change the element sequence on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Site-user record that declares no data members of its own. Whatever child elements the
    ''' service sends are kept whole in ExtensionData and written back unchanged when the object is
    ''' passed into the update or create calls.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SMSSiteUserInfo", [Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.SerializableAttribute()>  _
    Public Class SMSSiteUserInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This extension store is the only data this class holds. Binary serialization skips it
        ''' because it is NonSerialized, so that path yields an empty user.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing in this class raises this event, because no setter exists to call
        ''' RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped message contract for NewSiteUser. IsWrapped:=false means the SOAP body holds the
    ''' Body element directly, with no extra operation wrapper around it. EditorBrowsable(Advanced)
    ''' hides the type from default IntelliSense lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class NewSiteUserRequest
        
        ''' <summary>
        ''' Name sets the body element to NewSiteUser in the service namespace. Order 0 is the only
        ''' body part, and the element name must match what the service expects for this operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="NewSiteUser", Order:=0)>  _
        Public Body As NewSiteUserRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing, so the caller must assign it before the message is sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference as-is. Later changes to that object show up in this
        ''' request.
        ''' </summary>
        Public Sub New(ByVal Body As NewSiteUserRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Body of the NewSiteUser call. It has no Name on its DataContract, so its element name comes
    ''' from the Name on Body in NewSiteUserRequest.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class NewSiteUserRequestBody
        
        ''' <summary>
        ''' site_token is written first (Order 0), then User. Either one is omitted entirely while
        ''' Nothing, because EmitDefaultValue is false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' User carries an SMSSiteUserInfo, so its content is whatever that object holds in
        ''' ExtensionData.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public User As SMSSiteUserInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills both members in one step, in the same order as they appear in the XML.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal User As SMSSiteUserInfo)
            MyBase.New
            Me.site_token = site_token
            Me.User = User
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class NewSiteUserResponse
        
        ''' <summary>
        ''' Expects a body element named NewSiteUserResponse. A reply under any other name leaves
        ''' Body Nothing rather than filled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="NewSiteUserResponse", Order:=0)>  _
        Public Body As NewSiteUserResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As NewSiteUserResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class NewSiteUserResponseBody
        
        ''' <summary>
        ''' NewSiteUserResult stays Nothing if the reply omits the element. Callers should test for
        ''' Nothing before they read it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public NewSiteUserResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal NewSiteUserResult As ResponseInfo)
            MyBase.New
            Me.NewSiteUserResult = NewSiteUserResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for UpdateSiteUser. It has the same layout as NewSiteUserRequest and differs
    ''' only in the body element name it sends.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpdateSiteUserRequest
        
        ''' <summary>
        ''' The body element is named UpdateSiteUser. This name alone separates it from the create
        ''' call on the wire, since both bodies carry the same two members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="UpdateSiteUser", Order:=0)>  _
        Public Body As UpdateSiteUserRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateSiteUserRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpdateSiteUserRequestBody
        
        ''' <summary>
        ''' site_token is written before User, following the same rule as the create body. It is
        ''' omitted if Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public User As SMSSiteUserInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the token and the user record in wire order and assigns both by reference.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal User As SMSSiteUserInfo)
            MyBase.New
            Me.site_token = site_token
            Me.User = User
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpdateSiteUserResponse
        
        ''' <summary>
        ''' Reads the UpdateSiteUserResponse element into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="UpdateSiteUserResponse", Order:=0)>  _
        Public Body As UpdateSiteUserResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateSiteUserResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpdateSiteUserResponseBody
        
        ''' <summary>
        ''' UpdateSiteUserResult stays Nothing when the reply leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateSiteUserResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateSiteUserResult As ResponseInfo)
            MyBase.New
            Me.UpdateSiteUserResult = UpdateSiteUserResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for DeleteSiteUser. It identifies the user by a plain Username string rather
    ''' than by a user object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class DeleteSiteUserRequest
        
        ''' <summary>
        ''' The body element is named DeleteSiteUser in the service namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="DeleteSiteUser", Order:=0)>  _
        Public Body As DeleteSiteUserRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DeleteSiteUserRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class DeleteSiteUserRequestBody
        
        ''' <summary>
        ''' site_token is written first (Order 0), then Username (Order 1). Both are skipped while
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' Username is sent exactly as given. No trimming or case change is done here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Username As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the token and the username in wire order.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal Username As String)
            MyBase.New
            Me.site_token = site_token
            Me.Username = Username
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class DeleteSiteUserResponse
        
        ''' <summary>
        ''' Reads the DeleteSiteUserResponse element into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="DeleteSiteUserResponse", Order:=0)>  _
        Public Body As DeleteSiteUserResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As DeleteSiteUserResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class DeleteSiteUserResponseBody
        
        ''' <summary>
        ''' DeleteSiteUserResult stays Nothing if the reply does not contain it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public DeleteSiteUserResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DeleteSiteUserResult As ResponseInfo)
            MyBase.New
            Me.DeleteSiteUserResult = DeleteSiteUserResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for GetAllSiteUsers. Its body carries only the token.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetAllSiteUsersRequest
        
        ''' <summary>
        ''' The body element is named GetAllSiteUsers.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="GetAllSiteUsers", Order:=0)>  _
        Public Body As GetAllSiteUsersRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetAllSiteUsersRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetAllSiteUsersRequestBody
        
        ''' <summary>
        ''' site_token is the sole member. While it is Nothing the body element is sent empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the token, the only input this operation takes.
        ''' </summary>
        Public Sub New(ByVal site_token As String)
            MyBase.New
            Me.site_token = site_token
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetAllSiteUsersResponse
        
        ''' <summary>
        ''' Reads the GetAllSiteUsersResponse element into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="GetAllSiteUsersResponse", Order:=0)>  _
        Public Body As GetAllSiteUsersResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetAllSiteUsersResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetAllSiteUsersResponseBody
        
        ''' <summary>
        ''' The result is an array of user records. If the element is missing it stays Nothing,
        ''' while an empty element gives a zero-length array, so callers must handle both cases. An
        ''' array that is Nothing is also omitted when written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetAllSiteUsersResult() As SMSSiteUserInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the caller's array itself, without copying, so changes to its elements show
        ''' through this body.
        ''' </summary>
        Public Sub New(ByVal GetAllSiteUsersResult() As SMSSiteUserInfo)
            MyBase.New
            Me.GetAllSiteUsersResult = GetAllSiteUsersResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for FlashSiteUser. Its body mixes strings with a numeric count.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class FlashSiteUserRequest
        
        ''' <summary>
        ''' The body element is named FlashSiteUser.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="FlashSiteUser", Order:=0)>  _
        Public Body As FlashSiteUserRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As FlashSiteUserRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class FlashSiteUserRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_token As String
        
        ''' <summary>
        ''' RecieverName is written second and is skipped while Nothing. The member name, spelled as
        ''' it stands, is also its XML element name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public RecieverName As String
        
        ''' <summary>
        ''' SMS_Count does not set EmitDefaultValue:=false, so it is always written. A count of 0
        ''' goes out as an explicit zero rather than being dropped, unlike the two string members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public SMS_Count As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets all three members in wire order: token, receiver name, count.
        ''' </summary>
        Public Sub New(ByVal site_token As String, ByVal RecieverName As String, ByVal SMS_Count As Long)
            MyBase.New
            Me.site_token = site_token
            Me.RecieverName = RecieverName
            Me.SMS_Count = SMS_Count
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class FlashSiteUserResponse
        
        ''' <summary>
        ''' Reads the FlashSiteUserResponse element into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="FlashSiteUserResponse", Order:=0)>  _
        Public Body As FlashSiteUserResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As FlashSiteUserResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class FlashSiteUserResponseBody
        
        ''' <summary>
        ''' FlashSiteUserResult stays Nothing when the element is absent from the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public FlashSiteUserResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal FlashSiteUserResult As ResponseInfo)
            MyBase.New
            Me.FlashSiteUserResult = FlashSiteUserResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for Login. Unlike the other requests, its body carries site_id and Password
    ''' instead of site_token.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class LoginRequest
        
        ''' <summary>
        ''' The body element is named Login.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="Login", Order:=0)>  _
        Public Body As LoginRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As LoginRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class LoginRequestBody
        
        ''' <summary>
        ''' site_id is written first, then Password. Both are omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public site_id As String
        
        ''' <summary>
        ''' Password travels in the message body exactly as it is stored in this field. The class
        ''' does no hashing or encoding.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Password As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes site_id and Password in wire order and stores both.
        ''' </summary>
        Public Sub New(ByVal site_id As String, ByVal Password As String)
            MyBase.New
            Me.site_id = site_id
            Me.Password = Password
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class LoginResponse
        
        ''' <summary>
        ''' Reads the LoginResponse element into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://smslive247.com/bulksms/service", Name:="LoginResponse", Order:=0)>  _
        Public Body As LoginResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As LoginResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class LoginResponseBody
        
        ''' <summary>
        ''' LoginResult stays Nothing if the reply has no such element. Callers should test for
        ''' Nothing before using it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public LoginResult As ResponseInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given result reference, mirroring the constructors of the other response
        ''' bodies.
        ''' </summary>
        Public Sub New(ByVal LoginResult As ResponseInfo)
            MyBase.New
            Me.LoginResult = LoginResult
        End Sub
    End Class
End Namespace
