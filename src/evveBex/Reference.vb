' Defines the data contract types that the DataContractSerializer exchanges with a remote web
' service: login credentials, a document payload with a date, file name and hash, a nested tree of
' diagnostic results, and service version numbers. Each class keeps private backing fields and
' exposes them as DataMember properties whose setters store a new value and then raise
' PropertyChanged through the class's own RaisePropertyChanged. ExtensionData keeps XML members
' that the contract does not declare, so a received object sent back out still carries them.
' DiagnosticResult holds DiagnosticParameter arrays and each DiagnosticParameter holds
' DiagnosticResult arrays, so diagnostics nest to any depth. No call order is required; properties
' may be set in any order and any may stay unset.
Option Strict On
Option Explicit On


Namespace evveBex
    
    ''' <summary>
    ''' Holds sign-in data for the service. The serializer matches this type by the contract Name
    ''' and Namespace in the attribute, not by the class name, so renaming the class leaves the wire
    ''' format alone but editing either attribute value stops the XML from matching.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="LoginType", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService"),  _
     System.SerializableAttribute()>  _
    Public Class LoginType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized so the binary (Serializable) path skips it; only the data contract
        ''' serializer fills and reads it, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the binary formatter read older streams that lack this field; the
        ''' field then stays Nothing rather than causing a failure.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private appStrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private passWordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private sourceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private userNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private versionField As String
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids. Unlike the data properties, its setter
        ''' raises no PropertyChanged, so listeners never see extension data change.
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
        ''' A DataMember with no Name uses the property name as the XML element name, so the exact
        ''' casing "appStr" is part of the contract and must not be changed.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property appStr() As String
            Get
                Return Me.appStrField
            End Get
            Set
                ' ReferenceEquals compares string instances, not text. Assigning an equal string
                ' held in a different instance (for example a freshly built "x" over an existing
                ' "x") still stores it and raises PropertyChanged. Assigning the same instance, or
                ' Nothing over Nothing, does neither.
                If (Object.ReferenceEquals(Me.appStrField, value) <> true) Then
                    Me.appStrField = value
                    Me.RaisePropertyChanged("appStr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property passWord() As String
            Get
                Return Me.passWordField
            End Get
            Set
                ' Same instance test as the other string setters; the value is kept as an ordinary
                ' String and goes out as the passWord element.
                If (Object.ReferenceEquals(Me.passWordField, value) <> true) Then
                    Me.passWordField = value
                    Me.RaisePropertyChanged("passWord")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property source() As String
            Get
                Return Me.sourceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.sourceField, value) <> true) Then
                    Me.sourceField = value
                    Me.RaisePropertyChanged("source")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element name "userName" comes from the property name; the string setters here all follow
        ''' the same compare, store and notify steps.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property userName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.userNameField, value) <> true) Then
                    Me.userNameField = value
                    Me.RaisePropertyChanged("userName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.versionField, value) <> true) Then
                    Me.versionField = value
                    Me.RaisePropertyChanged("version")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB creates a hidden PropertyChangedEvent delegate field for this event, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copies the delegate into a local before the Nothing test, so a handler removed on
        ''' another thread between the test and the call cannot leave a Nothing delegate to invoke.
        ''' With no subscribers, nothing happens. Protected so derived classes can raise the event
        ''' for their own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries one document: its binary content, a date, a file name and a hash. Same contract
    ''' namespace as LoginType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DocumentType", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService"),  _
     System.SerializableAttribute()>  _
    Public Class DocumentType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The type of this field is defined elsewhere; the setter compares it by reference, so
        ''' changing members of the object already held raises no PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private binaryDataField As base64BinaryData
        
        ''' <summary>
        ''' A Date is a value type, so if the XML omits it the field keeps Date.MinValue rather than
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private currentDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private fileNameField As String
        
        ''' <summary>
        ''' Stored exactly as given; nothing in this class computes the hash or checks it against
        ''' binaryData.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hashField As String
        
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
        Public Property binaryData() As base64BinaryData
            Get
                Return Me.binaryDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.binaryDataField, value) <> true) Then
                    Me.binaryDataField = value
                    Me.RaisePropertyChanged("binaryData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property currentDate() As Date
            Get
                Return Me.currentDateField
            End Get
            Set
                ' Date.Equals compares only ticks and ignores Kind. Setting a value with the same
                ' ticks but a different Kind (Utc over Local, say) neither stores it nor raises
                ' PropertyChanged, so the old Kind stays.
                If (Me.currentDateField.Equals(value) <> true) Then
                    Me.currentDateField = value
                    Me.RaisePropertyChanged("currentDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property fileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.fileNameField, value) <> true) Then
                    Me.fileNameField = value
                    Me.RaisePropertyChanged("fileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hash() As String
            Get
                Return Me.hashField
            End Get
            Set
                If (Object.ReferenceEquals(Me.hashField, value) <> true) Then
                    Me.hashField = value
                    Me.RaisePropertyChanged("hash")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same copy-then-invoke pattern as in LoginType; each class has its own event and raiser
        ''' because none shares a base class other than Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes an error inside a diagnostic result. Its contract namespace "NAF.Diagnostics"
    ''' differs from the document types, and DiagnosticResult and DiagnosticParameter share that
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DiagnosticException", [Namespace]:="NAF.Diagnostics"),  _
     System.SerializableAttribute()>  _
    Public Class DiagnosticException
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        ''' <summary>
        ''' An array of strings; when absent it stays Nothing, which is different from an empty
        ''' array sent by the service.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private stackField() As String
        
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
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property stack() As String()
            Get
                Return Me.stackField
            End Get
            Set
                ' Arrays are compared by reference too: replacing an element inside the current
                ' array raises no PropertyChanged. A new array must be assigned for listeners to
                ' be told.
                If (Object.ReferenceEquals(Me.stackField, value) <> true) Then
                    Me.stackField = value
                    Me.RaisePropertyChanged("stack")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the hidden event field once so the test and the call see the same delegate.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' One named diagnostic outcome, with an optional exception, a Boolean flag, a state string and
    ''' child parameters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DiagnosticResult", [Namespace]:="NAF.Diagnostics"),  _
     System.SerializableAttribute()>  _
    Public Class DiagnosticResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nothing when the service sent no exception element; callers must test for Nothing before
        ''' reading message or stack.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private exceptionField As DiagnosticException
        
        ''' <summary>
        ''' Boolean value field; when the XML leaves it out it stays False, so a missing value and
        ''' an explicit False look the same.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private mustField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nameField As String
        
        ''' <summary>
        ''' Each DiagnosticParameter in turn holds a DiagnosticResult array, so results and
        ''' parameters alternate down a tree. Code that walks it must recurse and handle Nothing at
        ''' every level.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private parametersField() As DiagnosticParameter
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private stateField As String
        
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
        Public Property exception() As DiagnosticException
            Get
                Return Me.exceptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.exceptionField, value) <> true) Then
                    Me.exceptionField = value
                    Me.RaisePropertyChanged("exception")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property must() As Boolean
            Get
                Return Me.mustField
            End Get
            Set
                ' Value comparison: setting True over True does nothing, while False to True
                ' stores the value and raises "must".
                If (Me.mustField.Equals(value) <> true) Then
                    Me.mustField = value
                    Me.RaisePropertyChanged("must")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                ' Same instance test as elsewhere, so an equal but separate name string still
                ' counts as a change.
                If (Object.ReferenceEquals(Me.nameField, value) <> true) Then
                    Me.nameField = value
                    Me.RaisePropertyChanged("name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property parameters() As DiagnosticParameter()
            Get
                Return Me.parametersField
            End Get
            Set
                If (Object.ReferenceEquals(Me.parametersField, value) <> true) Then
                    Me.parametersField = value
                    Me.RaisePropertyChanged("parameters")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.stateField, value) <> true) Then
                    Me.stateField = value
                    Me.RaisePropertyChanged("state")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises with the name passed in; the setters pass literal strings that must match the
        ''' property names exactly, or bound listeners will not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' A node between results: it carries a state string and the DiagnosticResult array one level
    ''' further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DiagnosticParameter", [Namespace]:="NAF.Diagnostics"),  _
     System.SerializableAttribute()>  _
    Public Class DiagnosticParameter
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Child results of this parameter; Nothing when the element was absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private resultsField() As DiagnosticResult
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private stateField As String
        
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
        Public Property results() As DiagnosticResult()
            Get
                Return Me.resultsField
            End Get
            Set
                ' Reference compare on the array, so filling the existing array in place is not
                ' reported.
                If (Object.ReferenceEquals(Me.resultsField, value) <> true) Then
                    Me.resultsField = value
                    Me.RaisePropertyChanged("results")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                ' Same compare, store and notify steps as DiagnosticResult.state, raising "state"
                ' for this object only.
                If (Object.ReferenceEquals(Me.stateField, value) <> true) Then
                    Me.stateField = value
                    Me.RaisePropertyChanged("state")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each object has its own event, so a change here does not notify the DiagnosticResult
        ''' that holds this parameter.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Reports service versions. Its contract namespace differs from both the document types and
    ''' the diagnostic types, so it must stay as written for the response to bind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ServiceVersionResult", [Namespace]:="http://schemas.datacontract.org/2004/07/eLogo.Core.SharedApi.Model"),  _
     System.SerializableAttribute()>  _
    Public Class ServiceVersionResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The field and property names begin with capitals, so the element names "ApiVersion" and
        ''' "ReleaseVersion" are capitalized on the wire, unlike the other classes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApiVersionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReleaseVersionField As String
        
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
        Public Property ApiVersion() As String
            Get
                Return Me.ApiVersionField
            End Get
            Set
                ' Version text is compared by instance, not by content, and stored as received;
                ' nothing here parses or orders versions.
                If (Object.ReferenceEquals(Me.ApiVersionField, value) <> true) Then
                    Me.ApiVersionField = value
                    Me.RaisePropertyChanged("ApiVersion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReleaseVersion() As String
            Get
                Return Me.ReleaseVersionField
            End Get
            Set
                ' Same instance test; an equal but separate string still raises "ReleaseVersion".
                If (Object.ReferenceEquals(Me.ReleaseVersionField, value) <> true) Then
                    Me.ReleaseVersionField = value
                    Me.RaisePropertyChanged("ReleaseVersion")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same copy-then-invoke raiser; with no handlers attached, setting a property only updates
        ''' its field.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
