' Defines six data-contract classes that the DataContractSerializer maps to and from XML messages.
' Each class keeps its values in private optional fields and exposes them as DataMember
' properties. Every setter except ExtensionData compares the incoming value with the stored one
' and raises PropertyChanged only when they differ. MailStatusResult nests an array of
' MailStatusDetail, and UserAccountServiceList nests an array of UserAccountServiceInfo. Instances
' share no state and need no call order; each one is a plain value holder.
Option Strict On
Option Explicit On


Namespace evveBex
    
    ''' <summary>
    ''' The Name and Namespace in DataContractAttribute fix the XML element name and namespace on
    ''' the wire. Renaming the VB class leaves messages unchanged, but editing either string stops
    ''' the class from matching the peer's XML. DebuggerStepThrough makes the debugger step over
    ''' these accessors. SerializableAttribute also admits runtime formatters, which serialize the
    ''' fields directly rather than going through the properties.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GibUserInfoType", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService"),  _
     System.SerializableAttribute()>  _
    Public Class GibUserInfoType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this field out of formatter-based serialization. The
        ''' DataContractSerializer reaches it only through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter read an older stream that lacks this field; the field is
        ''' then left at Nothing. The same holds for every OptionalField below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AliasField As String
        
        ''' <summary>
        ''' Being Nullable, a missing value stays Nothing instead of Date.MinValue, so a caller can
        ''' tell "not sent" apart from a real date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AliasRegisterTimeField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstCreationTimeField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentifierField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypeField As String
        
        ''' <summary>
        ''' The serializer stores any incoming members this class does not declare here and writes
        ''' them back on output, so an object that is read and then re-sent keeps data unknown to
        ''' this class. Browsable(false) hides the property from designers and property grids.
        ''' Unlike the other setters, this one raises no PropertyChanged.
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
        ''' The brackets escape the VB keyword; the member still appears on the wire and in
        ''' PropertyChanged as "Alias".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [Alias]() As String
            Get
                Return Me.AliasField
            End Get
            Set
                ' The check uses reference identity, not text equality. If Alias holds one String
                ' instance "X" and a separately built "X" is assigned, the references differ, so
                ' the field is replaced and the event fires. Only assigning the very same
                ' instance, or Nothing over Nothing, is skipped.
                If (Object.ReferenceEquals(Me.AliasField, value) <> true) Then
                    Me.AliasField = value
                    Me.RaisePropertyChanged("Alias")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AliasRegisterTime() As System.Nullable(Of Date)
            Get
                Return Me.AliasRegisterTimeField
            End Get
            Set
                ' Nullable Equals compares by value. Nothing over Nothing raises nothing, Nothing
                ' to a date raises the event, and two equal dates raise nothing. The same
                ' comparison applies to FirstCreationTime.
                If (Me.AliasRegisterTimeField.Equals(value) <> true) Then
                    Me.AliasRegisterTimeField = value
                    Me.RaisePropertyChanged("AliasRegisterTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstCreationTime() As System.Nullable(Of Date)
            Get
                Return Me.FirstCreationTimeField
            End Get
            Set
                If (Me.FirstCreationTimeField.Equals(value) <> true) Then
                    Me.FirstCreationTimeField = value
                    Me.RaisePropertyChanged("FirstCreationTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Identifier() As String
            Get
                Return Me.IdentifierField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdentifierField, value) <> true) Then
                    Me.IdentifierField = value
                    Me.RaisePropertyChanged("Identifier")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Title() As String
            Get
                Return Me.TitleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleField, value) <> true) Then
                    Me.TitleField = value
                    Me.RaisePropertyChanged("Title")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A String here, whereas PrefixLastNumber.Type is an Integer. The two contracts are
        ''' separate classes, so the shared member name does not clash.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [Type]() As String
            Get
                Return Me.TypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TypeField, value) <> true) Then
                    Me.TypeField = value
                    Me.RaisePropertyChanged("Type")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setting properties on a fresh
        ''' object with no listeners is harmless.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Passes Me as the sender together with the given name. The names are literal strings, so
        ''' renaming a property means updating its string too, or listeners keyed on the name will
        ''' miss the change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs a Uuid with a list of per-address mail statuses. Its namespace is the CommonLib.Model
    ''' one, not eFaturaWebService, so both classes' contract namespaces must match what the peer
    ''' sends.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MailStatusResult", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model"),  _
     System.SerializableAttribute()>  _
    Public Class MailStatusResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stays Nothing when the member is absent from the message, so callers should check for
        ''' Nothing before iterating.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MailStatusDetailListField() As MailStatusDetail
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UuidField As String
        
        ''' <summary>
        ''' Same round-trip holder as in GibUserInfoType. Each class keeps its own unknown members
        ''' independently of the others, including those of nested array elements.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MailStatusDetailList() As MailStatusDetail()
            Get
                Return Me.MailStatusDetailListField
            End Get
            Set
                ' Arrays are also compared by reference. Assigning a new array with identical
                ' contents raises the event. Changing an element in place, such as
                ' MailStatusDetailList(0).Status = 2, raises nothing on this object, though the
                ' element itself raises its own PropertyChanged.
                If (Object.ReferenceEquals(Me.MailStatusDetailListField, value) <> true) Then
                    Me.MailStatusDetailListField = value
                    Me.RaisePropertyChanged("MailStatusDetailList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Uuid() As String
            Get
                Return Me.UuidField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UuidField, value) <> true) Then
                    Me.UuidField = value
                    Me.RaisePropertyChanged("Uuid")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One element of MailStatusResult.MailStatusDetailList, carrying an address, an integer status
    ''' and a description text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MailStatusDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model"),  _
     System.SerializableAttribute()>  _
    Public Class MailStatusDetail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EMailField As String
        
        ''' <summary>
        ''' A plain Integer, so an absent Status reads as 0 and cannot be told apart from a status
        ''' of 0 actually sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusField As Integer
        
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
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EMail() As String
            Get
                Return Me.EMailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EMailField, value) <> true) Then
                    Me.EMailField = value
                    Me.RaisePropertyChanged("EMail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As Integer
            Get
                Return Me.StatusField
            End Get
            Set
                ' Integer Equals compares values. Going from 0 to 3 raises "Status"; assigning 3
                ' again raises nothing.
                If (Me.StatusField.Equals(value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Account-level strings plus an array of UserAccountServiceInfo entries, under the
    ''' eFaturaWebService.Model namespace. The nested class must carry the same namespace for its
    ''' elements to be read.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserAccountServiceList", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService.Model"),  _
     System.SerializableAttribute()>  _
    Public Class UserAccountServiceList
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccountNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FormattedNameField As String
        
        ''' <summary>
        ''' Nothing when the message carries no Services element; an array of UserAccountServiceInfo
        ''' otherwise.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServicesField() As UserAccountServiceInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VknTcknField As String
        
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
        Public Property AccountName() As String
            Get
                Return Me.AccountNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AccountNameField, value) <> true) Then
                    Me.AccountNameField = value
                    Me.RaisePropertyChanged("AccountName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FormattedName() As String
            Get
                Return Me.FormattedNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FormattedNameField, value) <> true) Then
                    Me.FormattedNameField = value
                    Me.RaisePropertyChanged("FormattedName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Services() As UserAccountServiceInfo()
            Get
                Return Me.ServicesField
            End Get
            Set
                ' Reference comparison again: only a different array instance counts as a change,
                ' so edits made inside the current array go unreported here.
                If (Object.ReferenceEquals(Me.ServicesField, value) <> true) Then
                    Me.ServicesField = value
                    Me.RaisePropertyChanged("Services")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VknTckn() As String
            Get
                Return Me.VknTcknField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VknTcknField, value) <> true) Then
                    Me.VknTcknField = value
                    Me.RaisePropertyChanged("VknTckn")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One entry of UserAccountServiceList.Services. It mixes a nullable date, a non-nullable
    ''' integer code and three strings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserAccountServiceInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService.Model"),  _
     System.SerializableAttribute()>  _
    Public Class UserAccountServiceInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nullable, so a service with no activation date stays Nothing rather than defaulting to
        ''' Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActivateDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Non-nullable, so a missing ServiceCode reads as 0, unlike ActivateDate, which reads as
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServiceCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServiceNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServiceStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusDescriptionField As String
        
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
        Public Property ActivateDate() As System.Nullable(Of Date)
            Get
                Return Me.ActivateDateField
            End Get
            Set
                ' Nothing to Nothing is no change. Setting a date on an entry that had none raises
                ' "ActivateDate" once; repeating the same date raises nothing more.
                If (Me.ActivateDateField.Equals(value) <> true) Then
                    Me.ActivateDateField = value
                    Me.RaisePropertyChanged("ActivateDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceCode() As Integer
            Get
                Return Me.ServiceCodeField
            End Get
            Set
                If (Me.ServiceCodeField.Equals(value) <> true) Then
                    Me.ServiceCodeField = value
                    Me.RaisePropertyChanged("ServiceCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceName() As String
            Get
                Return Me.ServiceNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ServiceNameField, value) <> true) Then
                    Me.ServiceNameField = value
                    Me.RaisePropertyChanged("ServiceName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceStatus() As String
            Get
                Return Me.ServiceStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ServiceStatusField, value) <> true) Then
                    Me.ServiceStatusField = value
                    Me.RaisePropertyChanged("ServiceStatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatusDescription() As String
            Get
                Return Me.StatusDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatusDescriptionField, value) <> true) Then
                    Me.StatusDescriptionField = value
                    Me.RaisePropertyChanged("StatusDescription")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds an InvoicePrefix string with an integer Counter and an integer Type. It sits under the
    ''' CommonLib.Model namespace like the mail status classes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PrefixLastNumber", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model"),  _
     System.SerializableAttribute()>  _
    Public Class PrefixLastNumber
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to 0 when absent, the same as a counter explicitly sent as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CounterField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoicePrefixField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypeField As Integer
        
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
        Public Property Counter() As Integer
            Get
                Return Me.CounterField
            End Get
            Set
                ' Value comparison: moving Counter from 41 to 42 raises "Counter", while assigning
                ' 42 again leaves listeners untouched.
                If (Me.CounterField.Equals(value) <> true) Then
                    Me.CounterField = value
                    Me.RaisePropertyChanged("Counter")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoicePrefix() As String
            Get
                Return Me.InvoicePrefixField
            End Get
            Set
                ' As with the other strings, a new String instance with the same text still
                ' replaces the field and raises "InvoicePrefix".
                If (Object.ReferenceEquals(Me.InvoicePrefixField, value) <> true) Then
                    Me.InvoicePrefixField = value
                    Me.RaisePropertyChanged("InvoicePrefix")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [Type]() As Integer
            Get
                Return Me.TypeField
            End Get
            Set
                ' Integer comparison. The event name is "Type", without brackets, matching what
                ' listeners of GibUserInfoType receive for its String Type.
                If (Me.TypeField.Equals(value) <> true) Then
                    Me.TypeField = value
                    Me.RaisePropertyChanged("Type")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Identical helper to the ones above. Each class declares its own because none of them
        ''' shares a base class other than Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
