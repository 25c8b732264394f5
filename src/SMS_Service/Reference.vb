' Defines the data shapes exchanged with a bulk SMS web service: per-user sending settings, the
' result of an operation with its counts and balance, an account or site record, a message with
' its list of destinations, and a string list for those destinations. Each class keeps one private
' backing field per member and exposes it through a property. The setter stores a new value and
' then raises PropertyChanged, and only when the value differs from the stored one. Members carry
' DataMember settings that fix their XML element order, whether they must be present, and whether
' null strings are written. ExtensionData holds any elements that the contract does not know, so a
' read-modify-write round trip keeps them. No state is shared between instances or classes.
Namespace SMS_Service
    
    ''' <summary>
    ''' Holds the sender settings for a user. The class is marked both DataContract and
    ''' Serializable. DataContractSerializer follows the DataMember attributes below, while a
    ''' field-based formatter such as BinaryFormatter follows the private fields and their
    ''' OptionalField and NonSerialized markers instead.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserInfo_settings", [Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.SerializableAttribute()>  _
    Public Class UserInfo_settings
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Stores XML elements that arrived during deserialization but match no member here.
        ''' NonSerialized keeps it out of field-based binary serialization, so those extra elements
        ''' survive only DataContract round trips.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary payload that lacks this field still deserialize, leaving the
        ''' field as Nothing. The value-type fields below carry no such marker, so such a payload
        ''' must contain them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignatureField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorEmailField As String
        
        ''' <summary>
        ''' An Integer, so it starts at 0 and is never Nothing. Since the member is required, 0 is
        ''' what goes on the wire when nobody sets it.
        ''' </summary>
        Private UseSignatureField As Integer
        
        Private TimeZoneField As Integer
        
        ''' <summary>
        ''' Browsable(False) hides this member from property grids. The serializer reads and writes
        ''' it directly, and it needs no change notification because it is plumbing rather than user
        ''' data.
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
        ''' EmitDefaultValue:=False means a Nothing value is left out of the XML entirely, while an
        ''' empty string is still written. Members without an Order are written before all ordered
        ''' ones, in ordinal name order, so SenderID comes first and Signature second.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property SenderID() As String
            Get
                Return Me.SenderIDField
            End Get
            Set
                ' Strings are compared by reference, not by content. If two separate string
                ' instances both hold "ABC", assigning the second after the first still stores it
                ' and raises PropertyChanged, even though the text is unchanged. Assigning the
                ' very same instance again raises nothing.
                If (Object.ReferenceEquals(Me.SenderIDField, value) <> true) Then
                    Me.SenderIDField = value
                    Me.RaisePropertyChanged("SenderID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Signature() As String
            Get
                Return Me.SignatureField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SignatureField, value) <> true) Then
                    Me.SignatureField = value
                    Me.RaisePropertyChanged("Signature")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=2 places ErrorEmail right after the two unordered members. The full element order
        ''' for this class is SenderID, Signature, ErrorEmail, UseSignature, TimeZone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property ErrorEmail() As String
            Get
                Return Me.ErrorEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorEmailField, value) <> true) Then
                    Me.ErrorEmailField = value
                    Me.RaisePropertyChanged("ErrorEmail")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired:=True makes deserialization throw a SerializationException when the element
        ''' is missing. It also means the value is always written, including 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property UseSignature() As Integer
            Get
                Return Me.UseSignatureField
            End Get
            Set
                ' Value types compare by value. If TimeZone already holds 3, setting 3 again
                ' stores nothing and raises no event, while setting 4 stores the new value and
                ' then notifies. Deserialization goes through this setter too, so an incoming 0 on
                ' a fresh instance raises nothing.
                If (Me.UseSignatureField.Equals(value) <> true) Then
                    Me.UseSignatureField = value
                    Me.RaisePropertyChanged("UseSignature")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property TimeZone() As Integer
            Get
                Return Me.TimeZoneField
            End Get
            Set
                If (Me.TimeZoneField.Equals(value) <> true) Then
                    Me.TimeZoneField = value
                    Me.RaisePropertyChanged("TimeZone")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing is raised when a property is set to a value equal to its current one under that
        ''' property's comparison, so listeners see only real changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters can call this
        ''' unconditionally. Every setter calls it after assigning the field, so a handler that
        ''' reads the property back sees the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes the outcome of a service call: an error code and messages, success and failure
    ''' counts, the amount charged, and the resulting balance. The count and balance members are all
    ''' required, so a response missing any of them fails to deserialize instead of silently reading
    ''' as zero.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResponseInfo", [Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.SerializableAttribute()>  _
    Public Class ResponseInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Lacks OptionalField like the other value-type fields here, so binary payloads must
        ''' supply it.
        ''' </summary>
        Private ErrorCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExtraMessageField As String
        
        Private TotalSuccessField As Integer
        
        Private TotalFailureField As Integer
        
        Private TotalChargedField As Integer
        
        ''' <summary>
        ''' Declared as Long, unlike the Integer counts, so it is wider and the setter compares
        ''' 64-bit values.
        ''' </summary>
        Private CurrentBalanceField As Long
        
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
        ''' ErrorCode, ErrorMessage, ExtraMessage and TotalSuccess have no Order, so they are
        ''' written first in ordinal name order. TotalFailure, TotalCharged and CurrentBalance
        ''' follow at orders 4, 5 and 6.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ErrorCode() As Integer
            Get
                Return Me.ErrorCodeField
            End Get
            Set
                If (Me.ErrorCodeField.Equals(value) <> true) Then
                    Me.ErrorCodeField = value
                    Me.RaisePropertyChanged("ErrorCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.ErrorMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorMessageField, value) <> true) Then
                    Me.ErrorMessageField = value
                    Me.RaisePropertyChanged("ErrorMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ExtraMessage() As String
            Get
                Return Me.ExtraMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExtraMessageField, value) <> true) Then
                    Me.ExtraMessageField = value
                    Me.RaisePropertyChanged("ExtraMessage")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The only count without an Order. It is therefore written before TotalFailure, with the
        ''' unordered members, even though it is declared after the message fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property TotalSuccess() As Integer
            Get
                Return Me.TotalSuccessField
            End Get
            Set
                If (Me.TotalSuccessField.Equals(value) <> true) Then
                    Me.TotalSuccessField = value
                    Me.RaisePropertyChanged("TotalSuccess")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=4 follows the unordered group directly, because no member here uses orders 1 to
        ''' 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property TotalFailure() As Integer
            Get
                Return Me.TotalFailureField
            End Get
            Set
                If (Me.TotalFailureField.Equals(value) <> true) Then
                    Me.TotalFailureField = value
                    Me.RaisePropertyChanged("TotalFailure")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property TotalCharged() As Integer
            Get
                Return Me.TotalChargedField
            End Get
            Set
                If (Me.TotalChargedField.Equals(value) <> true) Then
                    Me.TotalChargedField = value
                    Me.RaisePropertyChanged("TotalCharged")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last on the wire at Order:=6. As a required Long it is always written, even when it is
        ''' 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property CurrentBalance() As Long
            Get
                Return Me.CurrentBalanceField
            End Get
            Set
                If (Me.CurrentBalanceField.Equals(value) <> true) Then
                    Me.CurrentBalanceField = value
                    Me.RaisePropertyChanged("CurrentBalance")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared only within this class. Each contract class has its own copy with the same
        ''' behaviour.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' An account or site record with dates, credentials, notification targets, callback settings,
    ''' a balance, counts and free tags. Its members use explicit orders 1 to 21 after the single
    ''' unordered ws_tx_id, so reordering or renumbering any of them changes the XML element
    ''' sequence.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SMSSiteInfo", [Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.SerializableAttribute()>  _
    Public Class SMSSiteInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ws_tx_idField As String
        
        ''' <summary>
        ''' A Date starts as Date.MinValue, and because DateCreated is required and written even at
        ''' its default, an unset record sends that minimum value rather than leaving the element
        ''' out.
        ''' </summary>
        Private DateCreatedField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OwnerEmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrefixField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuffixField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SentUrlField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorUrlField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SentEmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorEmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CallbackField As String
        
        Private CallbackActiveField As Boolean
        
        Private CallbackExpiryField As Date
        
        Private CBalanceField As Long
        
        Private ActiveField As Integer
        
        Private TotalUsersField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemarksField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Tag1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Tag2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Tag3Field As String
        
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
        ''' The only member without an Order, so it is always the first element written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        ''' Compared with Equals, so two Date values with the same ticks count as unchanged and
        ''' raise no event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property DateCreated() As Date
            Get
                Return Me.DateCreatedField
            End Get
            Set
                If (Me.DateCreatedField.Equals(value) <> true) Then
                    Me.DateCreatedField = value
                    Me.RaisePropertyChanged("DateCreated")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other strings here, it is written in plain text inside the XML whenever it is
        ''' not Nothing, and left out when it is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Prefix() As String
            Get
                Return Me.PrefixField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PrefixField, value) <> true) Then
                    Me.PrefixField = value
                    Me.RaisePropertyChanged("Prefix")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Suffix() As String
            Get
                Return Me.SuffixField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SuffixField, value) <> true) Then
                    Me.SuffixField = value
                    Me.RaisePropertyChanged("Suffix")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property SentUrl() As String
            Get
                Return Me.SentUrlField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SentUrlField, value) <> true) Then
                    Me.SentUrlField = value
                    Me.RaisePropertyChanged("SentUrl")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property ErrorUrl() As String
            Get
                Return Me.ErrorUrlField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorUrlField, value) <> true) Then
                    Me.ErrorUrlField = value
                    Me.RaisePropertyChanged("ErrorUrl")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property SentEmail() As String
            Get
                Return Me.SentEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SentEmailField, value) <> true) Then
                    Me.SentEmailField = value
                    Me.RaisePropertyChanged("SentEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property ErrorEmail() As String
            Get
                Return Me.ErrorEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorEmailField, value) <> true) Then
                    Me.ErrorEmailField = value
                    Me.RaisePropertyChanged("ErrorEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property Callback() As String
            Get
                Return Me.CallbackField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CallbackField, value) <> true) Then
                    Me.CallbackField = value
                    Me.RaisePropertyChanged("Callback")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A required Boolean, so False is written explicitly when unset instead of the element
        ''' being omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property CallbackActive() As Boolean
            Get
                Return Me.CallbackActiveField
            End Get
            Set
                If (Me.CallbackActiveField.Equals(value) <> true) Then
                    Me.CallbackActiveField = value
                    Me.RaisePropertyChanged("CallbackActive")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' As with DateCreated, an unset value goes out as Date.MinValue because the member is
        ''' required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property CallbackExpiry() As Date
            Get
                Return Me.CallbackExpiryField
            End Get
            Set
                If (Me.CallbackExpiryField.Equals(value) <> true) Then
                    Me.CallbackExpiryField = value
                    Me.RaisePropertyChanged("CallbackExpiry")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A required Long, written even when it is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property CBalance() As Long
            Get
                Return Me.CBalanceField
            End Get
            Set
                If (Me.CBalanceField.Equals(value) <> true) Then
                    Me.CBalanceField = value
                    Me.RaisePropertyChanged("CBalance")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Active() As Integer
            Get
                Return Me.ActiveField
            End Get
            Set
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property TotalUsers() As Integer
            Get
                Return Me.TotalUsersField
            End Get
            Set
                If (Me.TotalUsersField.Equals(value) <> true) Then
                    Me.TotalUsersField = value
                    Me.RaisePropertyChanged("TotalUsers")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public Property Remarks() As String
            Get
                Return Me.RemarksField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RemarksField, value) <> true) Then
                    Me.RemarksField = value
                    Me.RaisePropertyChanged("Remarks")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property Tag1() As String
            Get
                Return Me.Tag1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Tag1Field, value) <> true) Then
                    Me.Tag1Field = value
                    Me.RaisePropertyChanged("Tag1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public Property Tag2() As String
            Get
                Return Me.Tag2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Tag2Field, value) <> true) Then
                    Me.Tag2Field = value
                    Me.RaisePropertyChanged("Tag2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The highest order, so Tag3 is always the last element written for this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public Property Tag3() As String
            Get
                Return Me.Tag3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Tag3Field, value) <> true) Then
                    Me.Tag3Field = value
                    Me.RaisePropertyChanged("Tag3")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises the change notification for this class only. It runs after each setter has
        ''' already stored its new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A single message: its text, a numeric id, a type and folder, a callback string, the
    ''' destination list and a delivery email. MessageID, MessageType and MessageFolder are
    ''' required, so they are always written and must be present when reading.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MessageInfo", [Namespace]:="http://smslive247.com/bulksms/service"),  _
     System.SerializableAttribute()>  _
    Public Class MessageInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        Private MessageIDField As Long
        
        ''' <summary>
        ''' Compared through Equals in its setter, so change detection follows that type's own
        ''' equality.
        ''' </summary>
        Private MessageTypeField As SMSTypeEnum
        
        Private MessageFolderField As MessageFolder
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CallBackField As String
        
        ''' <summary>
        ''' Holds a reference to a list. The instance, not a copy, is what the property returns and
        ''' stores.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DestinationField As ArrayOfString
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeliveryEmailField As String
        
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
        ''' Message, MessageID and MessageType have no Order, so they are written first in ordinal
        ''' name order. MessageFolder, CallBack, Destination and DeliveryEmail follow at orders 3 to
        ''' 6.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property MessageID() As Long
            Get
                Return Me.MessageIDField
            End Get
            Set
                If (Me.MessageIDField.Equals(value) <> true) Then
                    Me.MessageIDField = value
                    Me.RaisePropertyChanged("MessageID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property MessageType() As SMSTypeEnum
            Get
                Return Me.MessageTypeField
            End Get
            Set
                If (Me.MessageTypeField.Equals(value) <> true) Then
                    Me.MessageTypeField = value
                    Me.RaisePropertyChanged("MessageType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=3 places it right after the three unordered members, because orders 1 and 2 are
        ''' unused in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property MessageFolder() As MessageFolder
            Get
                Return Me.MessageFolderField
            End Get
            Set
                If (Me.MessageFolderField.Equals(value) <> true) Then
                    Me.MessageFolderField = value
                    Me.RaisePropertyChanged("MessageFolder")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property CallBack() As String
            Get
                Return Me.CallBackField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CallBackField, value) <> true) Then
                    Me.CallBackField = value
                    Me.RaisePropertyChanged("CallBack")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving this as Nothing omits the whole destination element, whereas an empty
        ''' ArrayOfString writes an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Destination() As ArrayOfString
            Get
                Return Me.DestinationField
            End Get
            Set
                ' Only assigning a different list instance raises PropertyChanged. Calling Add or
                ' Remove on the current list changes what gets serialized but notifies no one.
                If (Object.ReferenceEquals(Me.DestinationField, value) <> true) Then
                    Me.DestinationField = value
                    Me.RaisePropertyChanged("Destination")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=6 makes it the last element. A Nothing value is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property DeliveryEmail() As String
            Get
                Return Me.DeliveryEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DeliveryEmailField, value) <> true) Then
                    Me.DeliveryEmailField = value
                    Me.RaisePropertyChanged("DeliveryEmail")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called after the field is stored, so handlers that read the property see the updated
        ''' value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Serializes as a flat collection in which each item is written as an element named "string".
    ''' Because it inherits List(Of String), callers build it with the usual list methods, and the
    ''' order of its items is kept on the wire.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString", [Namespace]:="http://smslive247.com/bulksms/service", ItemName:="string"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfString
        Inherits System.Collections.Generic.List(Of String)
        
    End Class
    
End Namespace
