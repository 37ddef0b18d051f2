' Defines the serializable value types and SOAP message wrappers that a service client exchanges
' with a remote endpoint. Three data contract classes (TurmobStatus, TurmobAddressInfo,
' TurmobAceActivityInfo) store values in private fields behind properties, and each setter raises
' PropertyChanged only when the stored value actually changes. The message contract classes pair
' up as requests and responses. Each request other than LoginRequest carries a sessionID, and
' LoginResponse is the only message here that returns one. Each response puts a Boolean result
' first and its payload after it, and the wire shape is fixed by the attribute names and Order
' values, not by the class names.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler

Namespace evveBex
    
    ''' <summary>
    ''' Holds a status record: an integer code, two strings and a Boolean. The DataContract Name and
    ''' Namespace fix the XML type name, so renaming this class does not change the wire format, but
    ''' changing either attribute value stops the remote side from matching the type.
    ''' </summary>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model", Name:="TurmobStatus")>  _
    Public Class TurmobStatus
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements that arrived but match no DataMember here, so they can be written
        ''' back out unchanged. NonSerialized keeps this field out of binary [Serializable]
        ''' serialization, so a binary round trip drops those unknown elements.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field instead
        ''' of failing. The same applies to every field marked this way below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private durumKodAciklamasiField As String
        
        ''' <summary>
        ''' Integer field that starts at 0. When the element is absent from the message it stays 0,
        ''' which can't be told apart from a code of 0 that was actually sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private durumKoduField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hataDetayBilgisiField As String
        
        ''' <summary>
        ''' Boolean field that defaults to False when the element is missing, just as durumKoduField
        ''' defaults to 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private sonucField As Boolean
        
        ''' <summary>
        ''' Implements IExtensibleDataObject so that unrecognised content survives a read-then-write
        ''' round trip. Browsable(false) hides it from property grids. The setter raises no change
        ''' event, unlike the data properties.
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
        ''' DataMember takes no Name here, so the XML element name is the property name exactly as
        ''' spelled, case included. Renaming this property changes the element name and breaks
        ''' matching with the remote side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property durumKodAciklamasi() As String
            Get
                Return Me.durumKodAciklamasiField
            End Get
            Set
                ' Strings are compared by reference, not by content. Setting "A" over an equal "A"
                ' held in a different string instance still assigns the value and raises the
                ' event. Assigning the very same instance, or Nothing over Nothing, does not.
                If (Object.ReferenceEquals(Me.durumKodAciklamasiField, value) <> true) Then
                    Me.durumKodAciklamasiField = value
                    ' The event is raised after the field is assigned, so a handler that reads the
                    ' property sees the new value.
                    Me.RaisePropertyChanged("durumKodAciklamasi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property durumKodu() As Integer
            Get
                Return Me.durumKoduField
            End Get
            Set
                ' Value comparison through Equals: setting 5 when the field already holds 5 does
                ' nothing, while changing 5 to 7 assigns the value and raises one event.
                If (Me.durumKoduField.Equals(value) <> true) Then
                    Me.durumKoduField = value
                    Me.RaisePropertyChanged("durumKodu")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hataDetayBilgisi() As String
            Get
                Return Me.hataDetayBilgisiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.hataDetayBilgisiField, value) <> true) Then
                    Me.hataDetayBilgisiField = value
                    Me.RaisePropertyChanged("hataDetayBilgisi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property sonuc() As Boolean
            Get
                Return Me.sonucField
            End Get
            Set
                ' Same value check as durumKodu, so False over False raises no event.
                If (Me.sonucField.Equals(value) <> true) Then
                    Me.sonucField = value
                    Me.RaisePropertyChanged("sonuc")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' In VB this declaration creates a hidden backing delegate field named
        ''' PropertyChangedEvent, and RaisePropertyChanged reads that field directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by all setters in this class. Each passes its own property name as a literal
        ''' string, so renaming a property without updating the literal sends handlers the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied into a local first. A handler removed on another thread
            ' between the Nothing check and the call then cannot turn the call into a null
            ' reference.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is this instance, and the event args carry only the property name,
                ' not the old or new value.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Address record made entirely of String members. It uses the same contract namespace as
    ''' TurmobStatus and follows the same pattern of extension data, change-checking setters and one
    ''' PropertyChanged event.
    ''' </summary>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model", Name:="TurmobAddressInfo")>  _
    Public Class TurmobAddressInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown elements end up here for round-tripping, and NonSerialized excludes them from
        ''' binary serialization, as in TurmobStatus.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private adresTipiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private adresTipiAciklamasiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private beldeBucakField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private caddeSokakField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private disKapiNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private icKapiNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ilAdiField As String
        
        ''' <summary>
        ''' ilKoduField and ilceKoduField are strings, so their values are stored as received with
        ''' no numeric parsing or range check.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ilKoduField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ilceAdiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ilceKoduField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private koyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private mahalleSemtField As String
        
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
        ''' Every property in this class is a String DataMember whose element name equals the
        ''' property name, so the same renaming caution applies to each.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property adresTipi() As String
            Get
                Return Me.adresTipiField
            End Get
            Set
                ' Reference comparison again: an equal but distinct string instance still counts
                ' as a change and raises the event.
                If (Object.ReferenceEquals(Me.adresTipiField, value) <> true) Then
                    Me.adresTipiField = value
                    Me.RaisePropertyChanged("adresTipi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property adresTipiAciklamasi() As String
            Get
                Return Me.adresTipiAciklamasiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.adresTipiAciklamasiField, value) <> true) Then
                    Me.adresTipiAciklamasiField = value
                    Me.RaisePropertyChanged("adresTipiAciklamasi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property beldeBucak() As String
            Get
                Return Me.beldeBucakField
            End Get
            Set
                If (Object.ReferenceEquals(Me.beldeBucakField, value) <> true) Then
                    Me.beldeBucakField = value
                    Me.RaisePropertyChanged("beldeBucak")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property caddeSokak() As String
            Get
                Return Me.caddeSokakField
            End Get
            Set
                If (Object.ReferenceEquals(Me.caddeSokakField, value) <> true) Then
                    Me.caddeSokakField = value
                    Me.RaisePropertyChanged("caddeSokak")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property disKapiNo() As String
            Get
                Return Me.disKapiNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.disKapiNoField, value) <> true) Then
                    Me.disKapiNoField = value
                    Me.RaisePropertyChanged("disKapiNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property icKapiNo() As String
            Get
                Return Me.icKapiNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.icKapiNoField, value) <> true) Then
                    Me.icKapiNoField = value
                    Me.RaisePropertyChanged("icKapiNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ilAdi() As String
            Get
                Return Me.ilAdiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ilAdiField, value) <> true) Then
                    Me.ilAdiField = value
                    Me.RaisePropertyChanged("ilAdi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ilKodu() As String
            Get
                Return Me.ilKoduField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ilKoduField, value) <> true) Then
                    Me.ilKoduField = value
                    Me.RaisePropertyChanged("ilKodu")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ilceAdi() As String
            Get
                Return Me.ilceAdiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ilceAdiField, value) <> true) Then
                    Me.ilceAdiField = value
                    Me.RaisePropertyChanged("ilceAdi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ilceKodu() As String
            Get
                Return Me.ilceKoduField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ilceKoduField, value) <> true) Then
                    Me.ilceKoduField = value
                    Me.RaisePropertyChanged("ilceKodu")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property koy() As String
            Get
                Return Me.koyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.koyField, value) <> true) Then
                    Me.koyField = value
                    Me.RaisePropertyChanged("koy")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property mahalleSemt() As String
            Get
                Return Me.mahalleSemtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.mahalleSemtField, value) <> true) Then
                    Me.mahalleSemtField = value
                    Me.RaisePropertyChanged("mahalleSemt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The event declaration here belongs to this class alone. Handlers attached to a
        ''' TurmobStatus instance are not notified of address changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same copy-then-check pattern as in TurmobStatus, which guards against a handler list
        ''' that changes concurrently.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Activity record with three String members. Because sira is a String, any ordering done on it
    ''' is textual: under ordinal comparison "10" sorts before "2".
    ''' </summary>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model", Name:="TurmobAceActivityInfo")>  _
    Public Class TurmobAceActivityInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps unmatched incoming elements, as in the other data contract classes.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private faaliyetAdiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private faaliyetKoduField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private siraField As String
        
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
        Public Property faaliyetAdi() As String
            Get
                Return Me.faaliyetAdiField
            End Get
            Set
                ' Reference-based change check, so an identical string held in a new instance
                ' still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.faaliyetAdiField, value) <> true) Then
                    Me.faaliyetAdiField = value
                    Me.RaisePropertyChanged("faaliyetAdi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property faaliyetKodu() As String
            Get
                Return Me.faaliyetKoduField
            End Get
            Set
                If (Object.ReferenceEquals(Me.faaliyetKoduField, value) <> true) Then
                    Me.faaliyetKoduField = value
                    Me.RaisePropertyChanged("faaliyetKodu")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property sira() As String
            Get
                Return Me.siraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.siraField, value) <> true) Then
                    Me.siraField = value
                    Me.RaisePropertyChanged("sira")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter in this class passes the property name it changes, and handlers compare
        ''' against those literals.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for the Login call. IsWrapped means the body members sit inside one wrapper
    ''' element named by WrapperName, and that name, not the class name, is what the endpoint
    ''' matches.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="Login", IsWrapped:=true)>  _
    Public Class LoginRequest
        
        ''' <summary>
        ''' Order 0 makes this the first and only element inside the wrapper. Its content is
        ''' whatever LoginType serializes to.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public login As LoginType
        
        ''' <summary>
        ''' A parameterless constructor lets the message formatter create the instance before it
        ''' fills the fields on deserialization. Removing it breaks message reading.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Only copies the argument into the field and does no validation, so a Nothing login is
        ''' sent as an empty or missing element.
        ''' </summary>
        Public Sub New(ByVal login As LoginType)
            MyBase.New
            Me.login = login
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for Login. The Boolean sits at Order 0 and the session string at Order 1,
    ''' so the XML element sequence is result then sessionID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="LoginResponse", IsWrapped:=true)>  _
    Public Class LoginResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public LoginResult As Boolean
        
        ''' <summary>
        ''' The only sessionID value that any message here returns. Each of the other request
        ''' classes has a sessionID field of the same String type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public sessionID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order matches the body Order values, but the element order on the wire comes
        ''' only from the Order attributes.
        ''' </summary>
        Public Sub New(ByVal LoginResult As Boolean, ByVal sessionID As String)
            MyBase.New
            Me.LoginResult = LoginResult
            Me.sessionID = sessionID
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for receiveDocument, and its only body member is the session string. Note that the
    ''' class name adds a Request suffix while the wrapper element name does not.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="receiveDocument", IsWrapped:=true)>  _
    Public Class receiveDocumentRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal sessionID As String)
            MyBase.New
            Me.sessionID = sessionID
        End Sub
    End Class
    
    ''' <summary>
    ''' Response pairing a Boolean result with a DocumentType payload. When the payload element is
    ''' absent from the body, document is left as Nothing, so callers should not assume it is set.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="receiveDocumentResponse", IsWrapped:=true)>  _
    Public Class receiveDocumentResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public receiveDocumentResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public document As DocumentType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal receiveDocumentResult As Boolean, ByVal document As DocumentType)
            MyBase.New
            Me.receiveDocumentResult = receiveDocumentResult
            Me.document = document
        End Sub
    End Class
    
    ''' <summary>
    ''' Same single-sessionID shape as receiveDocumentRequest, but under the receiveInvoice wrapper
    ''' name, so only the wrapper element differs on the wire.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="receiveInvoice", IsWrapped:=true)>  _
    Public Class receiveInvoiceRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal sessionID As String)
            MyBase.New
            Me.sessionID = sessionID
        End Sub
    End Class
    
    ''' <summary>
    ''' Same result-then-payload layout as receiveDocumentResponse, except that the payload type
    ''' here is ElementType rather than DocumentType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="receiveInvoiceResponse", IsWrapped:=true)>  _
    Public Class receiveInvoiceResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public receiveInvoiceResult As Boolean
        
        ''' <summary>
        ''' The field is named document even though its type is ElementType. Its element name comes
        ''' from the field name, so renaming the field changes the XML.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public document As ElementType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal receiveInvoiceResult As Boolean, ByVal document As ElementType)
            MyBase.New
            Me.receiveInvoiceResult = receiveInvoiceResult
            Me.document = document
        End Sub
    End Class
    
    ''' <summary>
    ''' The class name ends in Request, but WrapperName is receiveApplicationResponse. That wrapper
    ''' name is also the base of the next class's name, so go by the WrapperName values, not the
    ''' class names, when matching messages.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="receiveApplicationResponse", IsWrapped:=true)>  _
    Public Class receiveApplicationResponseRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal sessionID As String)
            MyBase.New
            Me.sessionID = sessionID
        End Sub
    End Class
    
    ''' <summary>
    ''' The wrapper element name is receiveApplicationResponseResponse, with the Response suffix
    ''' appearing twice. Body layout: Boolean at Order 0, then an ElementType payload at Order 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="receiveApplicationResponseResponse", IsWrapped:=true)>  _
    Public Class receiveApplicationResponseResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public receiveApplicationResponseResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public document As ElementType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal receiveApplicationResponseResult As Boolean, ByVal document As ElementType)
            MyBase.New
            Me.receiveApplicationResponseResult = receiveApplicationResponseResult
            Me.document = document
        End Sub
    End Class
    
    ''' <summary>
    ''' Two body members, with envelopeID first (Order 0) and sessionID second (Order 1). Swapping
    ''' the Order values would reverse the element sequence the endpoint receives.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="getApplicationResponse", IsWrapped:=true)>  _
    Public Class getApplicationResponseRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public envelopeID As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public sessionID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal envelopeID As String, ByVal sessionID As String)
            MyBase.New
            Me.envelopeID = envelopeID
            Me.sessionID = sessionID
        End Sub
    End Class
    
    ''' <summary>
    ''' Result-then-payload response like receiveDocumentResponse, carrying a DocumentType under the
    ''' field name document.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="getApplicationResponseResponse", IsWrapped:=true)>  _
    Public Class getApplicationResponseResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public getApplicationResponseResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public document As DocumentType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal getApplicationResponseResult As Boolean, ByVal document As DocumentType)
            MyBase.New
            Me.getApplicationResponseResult = getApplicationResponseResult
            Me.document = document
        End Sub
    End Class
    
    ''' <summary>
    ''' uuid comes before sessionID in the body because of the Order values. The constructor takes
    ''' them in that same order, so positional callers must pass uuid first.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="getInvoiceStatus", IsWrapped:=true)>  _
    Public Class getInvoiceStatusRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public uuid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public sessionID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal uuid As String, ByVal sessionID As String)
            MyBase.New
            Me.uuid = uuid
            Me.sessionID = sessionID
        End Sub
    End Class
    
    ''' <summary>
    ''' Four body members at Orders 0 to 3: the Boolean result, status, statusDescription and
    ''' envelopeId. This field is spelled envelopeId, while getApplicationResponseRequest spells it
    ''' envelopeID, and element names are case-sensitive, so the two do not match in XML.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="getInvoiceStatusResponse", IsWrapped:=true)>  _
    Public Class getInvoiceStatusResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public getInvoiceStatusResult As Boolean
        
        ''' <summary>
        ''' Typed as InvoiceStatus, while getAppRespStatusResponse uses AppRespStatus at the same
        ''' position. The two status responses are otherwise identical in layout.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public status As InvoiceStatus
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public statusDescription As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public envelopeId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns all four fields in the same sequence as their Order values. No field is checked,
        ''' so any of them may be Nothing or a default value.
        ''' </summary>
        Public Sub New(ByVal getInvoiceStatusResult As Boolean, ByVal status As InvoiceStatus, ByVal statusDescription As String, ByVal envelopeId As String)
            MyBase.New
            Me.getInvoiceStatusResult = getInvoiceStatusResult
            Me.status = status
            Me.statusDescription = statusDescription
            Me.envelopeId = envelopeId
        End Sub
    End Class
    
    ''' <summary>
    ''' Same uuid-then-sessionID layout as getInvoiceStatusRequest, under a different wrapper name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="getAppRespStatus", IsWrapped:=true)>  _
    Public Class getAppRespStatusRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public uuid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public sessionID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal uuid As String, ByVal sessionID As String)
            MyBase.New
            Me.uuid = uuid
            Me.sessionID = sessionID
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="getAppRespStatusResponse", IsWrapped:=true)>  _
    Public Class getAppRespStatusResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public getAppRespStatusResult As Boolean
        
        ''' <summary>
        ''' Status at Order 1, typed AppRespStatus. A change to that type changes this body
        ''' element's content.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public status As AppRespStatus
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public statusDescription As String
        
        ''' <summary>
        ''' Lower-case d in envelopeId, as in getInvoiceStatusResponse, so the element name differs
        ''' from the envelopeID sent in getApplicationResponseRequest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public envelopeId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal getAppRespStatusResult As Boolean, ByVal status As AppRespStatus, ByVal statusDescription As String, ByVal envelopeId As String)
            MyBase.New
            Me.getAppRespStatusResult = getAppRespStatusResult
            Me.status = status
            Me.statusDescription = statusDescription
            Me.envelopeId = envelopeId
        End Sub
    End Class
    
    ''' <summary>
    ''' Request carrying only a sessionID, wrapped as getApprovalFlowList.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperNamespace:="http://tempuri.org/", WrapperName:="getApprovalFlowList", IsWrapped:=true)>  _
    Public Class getApprovalFlowListRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the session string as given, with no check for Nothing or an empty value.
        ''' </summary>
        Public Sub New(ByVal sessionID As String)
            MyBase.New
            Me.sessionID = sessionID
        End Sub
    End Class
    
End Namespace
