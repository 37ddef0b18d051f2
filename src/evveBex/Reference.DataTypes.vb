' Defines serializable data contracts exchanged with a web service: a binary payload with its
' content type, an element that wraps such a payload with date, envelope, file name, label and
' hash text, a reconciliation invoice record, and a result record of codes, messages and output
' strings. Each class keeps its values in private fields and exposes them through properties that
' DataContractSerializer maps by the contract names and namespaces in the attributes. A setter
' stores a value and raises PropertyChanged only when the value differs from the current one, so
' bound views see only real changes. ExtensionData holds incoming members these classes do not
' define, so those members survive a read-then-write round trip.
Option Strict On
Option Explicit On

Namespace evveBex
    
    ''' <summary>
    ''' Carries raw bytes as Value and their media type as contentType. DataContractSerializer
    ''' writes the byte array as base64 text under the contract name given here, not under a name
    ''' taken from the class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="base64BinaryData", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService"),  _
     System.SerializableAttribute()>  _
    Public Class base64BinaryData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps unknown-member data out of binary formatter output; only
        ''' DataContractSerializer fills and reads it, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field, leaving
        ''' the field at Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private contentTypeField As String
        
        ''' <summary>
        ''' Hidden from property grids. The serializer stores here any members of an incoming
        ''' message that have no matching property and writes them back out on serialization; the
        ''' setter raises no notification.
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
        Public Property Value() As Byte()
            Get
                Return Me.ValueField
            End Get
            Set
                ' The test is by reference. Assigning a different array with the same contents
                ' still raises the event, while changing elements of the stored array raises
                ' nothing because the instance stays the same.
                If (Object.ReferenceEquals(Me.ValueField, value) <> true) Then
                    Me.ValueField = value
                    Me.RaisePropertyChanged("Value")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property contentType() As String
            Get
                Return Me.contentTypeField
            End Get
            Set
                ' Reference comparison again, so an equal string held in a new instance counts as
                ' a change, and reassigning the same instance raises nothing.
                If (Object.ReferenceEquals(Me.contentTypeField, value) <> true) Then
                    Me.contentTypeField = value
                    Me.RaisePropertyChanged("contentType")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copies the event's hidden backing delegate to a local before the null check. A handler
        ''' removed on another thread between the check and the call then cannot cause a call
        ''' through Nothing. With no subscribers, nothing happens.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Groups a base64BinaryData payload with a date, an envelope identifier, a file name, two
    ''' labels and a hash string. The nested payload is written as its own contract inside this one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ElementType", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService"),  _
     System.SerializableAttribute()>  _
    Public Class ElementType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds a reference to the payload object. Replacing the payload raises binaryData, but
        ''' changes made inside the payload raise only the payload's own PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private binaryDataField As E_MukellefKontrol.evveBex.base64BinaryData
        
        ''' <summary>
        ''' Date is a value type, so when the member is missing from the message it keeps its
        ''' default value rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private currentDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private envelopeIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private fileNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private gbLabelField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hashField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private pkLabelField As String
        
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
        Public Property binaryData() As E_MukellefKontrol.evveBex.base64BinaryData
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
                ' Value comparison through Equals. DateTime equality compares ticks only, so a
                ' value with the same ticks but a different Kind counts as unchanged, and it is
                ' neither stored nor announced.
                If (Me.currentDateField.Equals(value) <> true) Then
                    Me.currentDateField = value
                    Me.RaisePropertyChanged("currentDate")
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
                    Me.RaisePropertyChanged("envelopeId")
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
        Public Property gbLabel() As String
            Get
                Return Me.gbLabelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.gbLabelField, value) <> true) Then
                    Me.gbLabelField = value
                    Me.RaisePropertyChanged("gbLabel")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hash() As String
            Get
                Return Me.hashField
            End Get
            Set
                ' The hash is stored as received; nothing here checks its format or length.
                If (Object.ReferenceEquals(Me.hashField, value) <> true) Then
                    Me.hashField = value
                    Me.RaisePropertyChanged("hash")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property pkLabel() As String
            Get
                Return Me.pkLabelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.pkLabelField, value) <> true) Then
                    Me.pkLabelField = value
                    Me.RaisePropertyChanged("pkLabel")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as in base64BinaryData. Each class declares its own event and raiser
        ''' because they share no base class beyond Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Reconciliation entry for one invoice: a cancellation flag, date, number, optional status and
    ''' identifier. Its contract namespace is the CommonLib one rather than the one the other
    ''' classes use, and it must match what the service sends for these members to be read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReconInvoiceType", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib"),  _
     System.SerializableAttribute()>  _
    Public Class ReconInvoiceType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Boolean defaults to False, so a missing Cancel member reads the same as an explicit
        ''' False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CancelField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceNumberField As String
        
        ''' <summary>
        ''' Nullable, so a missing or nil status stays Nothing, distinct from every member of the
        ''' enum.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceStatusField As System.Nullable(Of EArchiveInvoiceStatusForRecon)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UuidField As String
        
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
        Public Property Cancel() As Boolean
            Get
                Return Me.CancelField
            End Get
            Set
                ' Boolean Equals compares values, so setting the same flag again raises nothing.
                If (Me.CancelField.Equals(value) <> true) Then
                    Me.CancelField = value
                    Me.RaisePropertyChanged("Cancel")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoiceDate() As Date
            Get
                Return Me.InvoiceDateField
            End Get
            Set
                If (Me.InvoiceDateField.Equals(value) <> true) Then
                    Me.InvoiceDateField = value
                    Me.RaisePropertyChanged("InvoiceDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoiceNumber() As String
            Get
                Return Me.InvoiceNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InvoiceNumberField, value) <> true) Then
                    Me.InvoiceNumberField = value
                    Me.RaisePropertyChanged("InvoiceNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoiceStatus() As System.Nullable(Of EArchiveInvoiceStatusForRecon)
            Get
                Return Me.InvoiceStatusField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and otherwise compares the
                ' enum values. Only a real change of status, including a change to or from
                ' Nothing, raises InvoiceStatus.
                If (Me.InvoiceStatusField.Equals(value) <> true) Then
                    Me.InvoiceStatusField = value
                    Me.RaisePropertyChanged("InvoiceStatus")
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Service reply with numeric error, result and success codes, their messages and a list of
    ''' output strings. The contract name contains a dot; the class name drops it, while the XML
    ''' name keeps it, and the serializer matches on the XML name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="eFaturaWebService.ResultType", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService"),  _
     System.SerializableAttribute()>  _
    Public Class eFaturaWebServiceResultType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Integer codes default to 0 when missing from the reply, so reading the property cannot
        ''' tell a 0 code from an absent one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private errorCodeField As Integer
        
        ''' <summary>
        ''' Nothing when the reply carries no list; otherwise each element is one output string in
        ''' reply order.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private outputListField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private resultCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private resultMsgField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private successCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private successMsgField As String
        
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
        Public Property errorCode() As Integer
            Get
                Return Me.errorCodeField
            End Get
            Set
                ' Integer Equals compares values, so writing the same code twice raises errorCode
                ' only once.
                If (Me.errorCodeField.Equals(value) <> true) Then
                    Me.errorCodeField = value
                    Me.RaisePropertyChanged("errorCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property outputList() As String()
            Get
                Return Me.outputListField
            End Get
            Set
                ' Reference check on the array, so filling the stored array in place raises no
                ' outputList notification.
                If (Object.ReferenceEquals(Me.outputListField, value) <> true) Then
                    Me.outputListField = value
                    Me.RaisePropertyChanged("outputList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property resultCode() As Integer
            Get
                Return Me.resultCodeField
            End Get
            Set
                If (Me.resultCodeField.Equals(value) <> true) Then
                    Me.resultCodeField = value
                    Me.RaisePropertyChanged("resultCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property resultMsg() As String
            Get
                Return Me.resultMsgField
            End Get
            Set
                ' Reference comparison, so an equal message in a new string instance still raises
                ' resultMsg.
                If (Object.ReferenceEquals(Me.resultMsgField, value) <> true) Then
                    Me.resultMsgField = value
                    Me.RaisePropertyChanged("resultMsg")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property successCode() As Integer
            Get
                Return Me.successCodeField
            End Get
            Set
                If (Me.successCodeField.Equals(value) <> true) Then
                    Me.successCodeField = value
                    Me.RaisePropertyChanged("successCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property successMsg() As String
            Get
                Return Me.successMsgField
            End Get
            Set
                If (Object.ReferenceEquals(Me.successMsgField, value) <> true) Then
                    Me.successMsgField = value
                    Me.RaisePropertyChanged("successMsg")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Handlers run synchronously on the setter's thread, so a setter returns only after every
        ''' subscriber has handled the change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
