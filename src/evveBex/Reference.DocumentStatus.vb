' Defines four serializable data contracts for exchanging document status and document content
' with a service: a single-document status record, a batch status record, the StatusDetail it
' nests, and a Document carrying identifiers, JSON text and an info array. Each class keeps its
' values in private backing fields and exposes them through DataMember properties. Each setter
' raises PropertyChanged only when its comparison finds the value changed, so bound views refresh
' once per real change. Incoming members these classes do not model are kept in ExtensionData, so
' an object that is received and sent back keeps them. The classes share no state and need no call
' order; their only link is DocumentStatusBatchType holding a StatusDetail reference.
Namespace evveBex

    ''' <summary>
    ''' Status record for one document. Its contract namespace is the one Document uses, not the one
    ''' the batch types use, so a serializer treats it as a separate contract even though most
    ''' member names match DocumentStatusBatchType. DebuggerStepThrough makes the debugger step over
    ''' these accessors instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DocumentStatusType", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService"),  _
     System.SerializableAttribute()>  _
    Public Class DocumentStatusType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps this out of formatters that honour SerializableAttribute; only the
        ''' data contract serializer fills and reads it, through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets formatters that honour SerializableAttribute accept a stream that
        ''' lacks this field and leave it at its default, here 0; the same holds for every field
        ''' marked this way below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private codeField As Integer

        ''' <summary>
        ''' A plain Date, not Nullable, so a reply without this element leaves Date.MinValue here
        ''' and cannot show that no date was sent; the batch type uses a Nullable date instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private currentDateField As Date

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private descriptionField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private envelopeIdField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isCancelField As Boolean

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusField As Integer

        ''' <summary>
        ''' An array of strings here, whereas DocumentStatusBatchType carries a single StatusDetail
        ''' object under the same property name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusDetailField() As String

        ''' <summary>
        ''' Browsable(False) hides this from property grids. Unlike the other setters it raises no
        ''' PropertyChanged, so bindings never learn when it is replaced.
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
        ''' DataMember without Name, Order or IsRequired: the element name is the property name,
        ''' members go out in alphabetical order, and a missing element on read leaves the field at
        ''' its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                ' Integer.Equals compares by value: setting 5 when the field is already 5 raises
                ' nothing, while changing it from 0 to 5 raises one notification.
                If (Me.codeField.Equals(value) <> true) Then
                    Me.codeField = value
                    ' The field is assigned before the event fires, so handlers that read code see
                    ' the new value. DocumentStatusBatchType.code passes the same StringPool
                    ' index.
                    Me.RaisePropertyChanged(StringPool.GetString(23027))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property currentDate() As Date
            Get
                Return Me.currentDateField
            End Get
            Set
                ' DateTime.Equals compares ticks and ignores Kind, so a Utc and a Local value with
                ' equal ticks count as the same and raise no notification.
                If (Me.currentDateField.Equals(value) <> true) Then
                    Me.currentDateField = value
                    Me.RaisePropertyChanged(StringPool.GetString(22670))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                ' Strings are compared by reference, not by text: assigning a different String
                ' instance with the same characters still raises PropertyChanged, while Nothing
                ' replaced by Nothing raises nothing.
                If (Object.ReferenceEquals(Me.descriptionField, value) <> true) Then
                    Me.descriptionField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23036))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property envelopeId() As String
            Get
                Return Me.envelopeIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.envelopeIdField, value) <> true) Then
                    Me.envelopeIdField = value
                    Me.RaisePropertyChanged(StringPool.GetString(22753))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isCancel() As Boolean
            Get
                Return Me.isCancelField
            End Get
            Set
                ' Boolean compared by value; only a real flip between True and False notifies.
                If (Me.isCancelField.Equals(value) <> true) Then
                    Me.isCancelField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23059))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                If (Me.statusField.Equals(value) <> true) Then
                    Me.statusField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23076))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property statusDetail() As String()
            Get
                Return Me.statusDetailField
            End Get
            Set
                ' Reference comparison on the array: assigning a new array raises the event even
                ' if its contents match, but changing elements inside the current array never
                ' passes through this setter and raises nothing.
                If (Object.ReferenceEquals(Me.statusDetailField, value) <> true) Then
                    Me.statusDetailField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23089))
                End If
            End Set
        End Property

        ''' <summary>
        ''' In Visual Basic, RaiseEvent with no subscribers does nothing, so RaisePropertyChanged
        ''' needs no null check.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so derived classes can raise notifications too. Handlers run synchronously on
        ''' the setter's thread; if one throws, the exception leaves the setter after the field has
        ''' already been updated.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Batch counterpart of DocumentStatusType in a different contract namespace: it adds alias and
    ''' uuid, makes currentDate Nullable and types statusDetail as one StatusDetail object rather
    ''' than a string array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DocumentStatusBatchType", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model"),  _
     System.SerializableAttribute()>  _
    Public Class DocumentStatusBatchType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private aliasField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private codeField As Integer

        ''' <summary>
        ''' Nullable, so a reply without this element leaves Nothing here, which callers can tell
        ''' apart from a real date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private currentDateField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private descriptionField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private envelopeIdField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isCancelField As Boolean

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusField As Integer

        ''' <summary>
        ''' Typed by its full path to the StatusDetail contract declared in this file, so the
        ''' serializer writes it as a nested object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusDetailField As Global.E_MukellefKontrol.evveBex.StatusDetail

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private uuidField As String

        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [alias]() As String
            Get
                Return Me.aliasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.aliasField, value) <> true) Then
                    Me.aliasField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23114))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                If (Me.codeField.Equals(value) <> true) Then
                    Me.codeField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23027))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property currentDate() As System.Nullable(Of Date)
            Get
                Return Me.currentDateField
            End Get
            Set
                ' Nullable.Equals treats Nothing and Nothing as equal, so no event fires; going
                ' from Nothing to a date, or back, raises one, and two dates are compared as
                ' DateTime.Equals compares them.
                If (Me.currentDateField.Equals(value) <> true) Then
                    Me.currentDateField = value
                    Me.RaisePropertyChanged(StringPool.GetString(22670))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.descriptionField, value) <> true) Then
                    Me.descriptionField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23036))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property envelopeId() As String
            Get
                Return Me.envelopeIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.envelopeIdField, value) <> true) Then
                    Me.envelopeIdField = value
                    Me.RaisePropertyChanged(StringPool.GetString(22753))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isCancel() As Boolean
            Get
                Return Me.isCancelField
            End Get
            Set
                If (Me.isCancelField.Equals(value) <> true) Then
                    Me.isCancelField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23059))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                If (Me.statusField.Equals(value) <> true) Then
                    Me.statusField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23076))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property statusDetail() As Global.E_MukellefKontrol.evveBex.StatusDetail
            Get
                Return Me.statusDetailField
            End Get
            Set
                ' Only replacing the StatusDetail instance notifies here; editing the nested
                ' object's own properties raises that object's PropertyChanged, not this one.
                If (Object.ReferenceEquals(Me.statusDetailField, value) <> true) Then
                    Me.statusDetailField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23089))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property uuid() As String
            Get
                Return Me.uuidField
            End Get
            Set
                ' Reference comparison as with the other strings; the StringPool index for uuid is
                ' unique to this class.
                If (Object.ReferenceEquals(Me.uuidField, value) <> true) Then
                    Me.uuidField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23125))
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Result of one element within a batch status. All three members are strings compared by
    ''' reference, so an event fires on any new instance.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="StatusDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model"),  _
     System.SerializableAttribute()>  _
    Public Class StatusDetail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ElementIdField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RespCodeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RespDescriptionField As String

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
        ''' These properties use an upper-case first letter, so their element names do too, unlike
        ''' the lower-case names of the other three contracts. Alphabetical order puts ElementId
        ''' first, then RespCode, then RespDescription.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ElementId() As String
            Get
                Return Me.ElementIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ElementIdField, value) <> true) Then
                    Me.ElementIdField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23134))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RespCode() As String
            Get
                Return Me.RespCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RespCodeField, value) <> true) Then
                    Me.RespCodeField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23153))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RespDescription() As String
            Get
                Return Me.RespDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RespDescriptionField, value) <> true) Then
                    Me.RespDescriptionField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23170))
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Document payload in the same contract namespace as DocumentStatusType: a string array of
    ''' info values, two identifiers and the document body as JSON text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Document", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService"),  _
     System.SerializableAttribute()>  _
    Public Class Document
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Array held by reference; the setter notifies only when a different array instance is
        ''' assigned, as with DocumentStatusType.statusDetail.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private docInfoField() As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private documentIdField As String

        ''' <summary>
        ''' Carried as an ordinary String, so the serializer escapes it as text and never parses or
        ''' checks the JSON inside it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private documentJSonField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private documentUuidField As String

        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property docInfo() As String()
            Get
                Return Me.docInfoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.docInfoField, value) <> true) Then
                    Me.docInfoField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23201))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property documentId() As String
            Get
                Return Me.documentIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.documentIdField, value) <> true) Then
                    Me.documentIdField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23216))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property documentJSon() As String
            Get
                Return Me.documentJSonField
            End Get
            Set
                ' Even a large JSON body is compared by reference here, never by content, so this
                ' check stays cheap.
                If (Object.ReferenceEquals(Me.documentJSonField, value) <> true) Then
                    Me.documentJSonField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23237))
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property documentUuid() As String
            Get
                Return Me.documentUuidField
            End Get
            Set
                If (Object.ReferenceEquals(Me.documentUuidField, value) <> true) Then
                    Me.documentUuidField = value
                    Me.RaisePropertyChanged(StringPool.GetString(23262))
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same synchronous raise as in the other classes; each class declares its own copy because
        ''' none of them share a base type other than Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
