' Defines the data contracts exchanged with a remote service through the DataContractSerializer.
' TurmobResponseModel is the top-level reply: a Success flag, a TurmobDataModel in Data, and an
' array of TurmobMessageModel entries in Message. ServiceActivationResult is a separate, smaller
' reply carrying a Message string and an integer ServiceCode. Every class keeps the same pattern:
' each property setter compares the new value with the stored field and raises PropertyChanged
' only on a change, and ExtensionData keeps elements the contract does not know so they survive a
' read-then-write round trip. The classes are Partial, so other declarations can add members
' without editing these.
Option Strict On
Option Explicit On


Namespace evveBex
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ServiceActivationResult", [Namespace]:="http://schemas.datacontract.org/2004/07/eFaturaWebService.Model"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ServiceActivationResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds any XML members the DataContractSerializer read but could not map to a property;
        ''' it is marked NonSerialized so the binary path used by SerializableAttribute skips it,
        ''' and it is only filled and consumed through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of an older stream that lacks this field
        ''' succeed, leaving the field at Nothing instead of throwing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' As an Integer it starts at 0, so a reply that omits ServiceCode reads back as 0 and
        ''' cannot be told apart from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServiceCodeField As Integer
        
        ''' <summary>
        ''' The serializer assigns this during deserialization and reads it back when writing, so
        ''' unknown elements from a newer contract are re-emitted unchanged; unlike the other
        ''' setters it raises no PropertyChanged.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the element name on the wire is the property name itself, so
        ''' renaming Message changes the contract and breaks matching with the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' The test is by reference, not by content: assigning a different String instance
                ' that holds the same text still counts as a change and fires the event, while
                ' assigning Nothing when the field is already Nothing fires nothing.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members without an explicit Order are written in alphabetical order after any base-class
        ''' members, so Message precedes ServiceCode in the XML regardless of the declaration order
        ''' here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceCode() As Integer
            Get
                Return Me.ServiceCodeField
            End Get
            Set
                ' Integer.Equals compares by value, so setting 5 when the field already holds 5
                ' neither stores nor notifies; only a different number raises the event.
                If (Me.ServiceCodeField.Equals(value) <> true) Then
                    Me.ServiceCodeField = value
                    Me.RaisePropertyChanged("ServiceCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attached here receive the sender instance and the name of the property that
        ''' changed, as passed to RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every change-detecting setter after the field is updated, so a handler that
        ''' reads the property back already sees the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the backing delegate Visual Basic creates for the event;
            ' copying it to a local first means a handler removed on another thread between the
            ' check and the call cannot leave the code invoking Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the caller's thread, so an exception thrown by a
                ' handler propagates out of the property setter after the field has already
                ' changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TurmobDataModel", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TurmobDataModel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same round-trip store as in the other contracts; a reply containing elements absent from
        ''' TurmobDataModel keeps them here instead of dropping them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' All backing fields are OptionalField and start at Nothing, so any element the service
        ''' leaves out simply reads back as Nothing on the matching property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private adField As String
        
        ''' <summary>
        ''' The property exposes this array directly, so callers share the same instance; replacing
        ''' elements in place changes the data without raising PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private adresBilgileriField() As TurmobAddressInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private babaAdiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dogumYeriField As String
        
        ''' <summary>
        ''' durum holds a TurmobStatus value whose shape is defined elsewhere; like the other
        ''' members it is read and written under its lowercase property name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private durumField As TurmobStatus
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private faalTerkDurumuField As String
        
        ''' <summary>
        ''' This and the other similar members are plain Strings, so the text from the service is
        ''' kept exactly as received and no parsing or validation happens in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private iseBaslamaTarihiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isiBirakmaTarihiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private kimlikPotansiyelField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private kimlikUnvaniField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private kurulusTarihiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nACEFaaliyetKoduveTanimiField() As TurmobAceActivityInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private sirketinTuruField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private soyadField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tamDarMukellefiyetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tcknField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private unvanField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private vergiDairesiAdiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private vergiDairesiKoduField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private vknField As String
        
        ''' <summary>
        ''' Receives whatever the serializer found beyond the declared members during a read and
        ''' supplies it again on write, so an unchanged object re-sends those elements.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The lowercase property names are the XML element names under the CommonLib.Model
        ''' namespace, so they must keep this exact spelling and case to match the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ad() As String
            Get
                Return Me.adField
            End Get
            Set
                If (Object.ReferenceEquals(Me.adField, value) <> true) Then
                    Me.adField = value
                    Me.RaisePropertyChanged("ad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property adresBilgileri() As TurmobAddressInfo()
            Get
                Return Me.adresBilgileriField
            End Get
            Set
                ' Only replacing the whole array counts as a change; assigning the very same array
                ' instance again is ignored even if its contents were edited in between.
                If (Object.ReferenceEquals(Me.adresBilgileriField, value) <> true) Then
                    Me.adresBilgileriField = value
                    Me.RaisePropertyChanged("adresBilgileri")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property babaAdi() As String
            Get
                Return Me.babaAdiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.babaAdiField, value) <> true) Then
                    Me.babaAdiField = value
                    Me.RaisePropertyChanged("babaAdi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property dogumYeri() As String
            Get
                Return Me.dogumYeriField
            End Get
            Set
                If (Object.ReferenceEquals(Me.dogumYeriField, value) <> true) Then
                    Me.dogumYeriField = value
                    Me.RaisePropertyChanged("dogumYeri")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property durum() As TurmobStatus
            Get
                Return Me.durumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.durumField, value) <> true) Then
                    Me.durumField = value
                    Me.RaisePropertyChanged("durum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property faalTerkDurumu() As String
            Get
                Return Me.faalTerkDurumuField
            End Get
            Set
                If (Object.ReferenceEquals(Me.faalTerkDurumuField, value) <> true) Then
                    Me.faalTerkDurumuField = value
                    Me.RaisePropertyChanged("faalTerkDurumu")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property iseBaslamaTarihi() As String
            Get
                Return Me.iseBaslamaTarihiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.iseBaslamaTarihiField, value) <> true) Then
                    Me.iseBaslamaTarihiField = value
                    Me.RaisePropertyChanged("iseBaslamaTarihi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isiBirakmaTarihi() As String
            Get
                Return Me.isiBirakmaTarihiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.isiBirakmaTarihiField, value) <> true) Then
                    Me.isiBirakmaTarihiField = value
                    Me.RaisePropertyChanged("isiBirakmaTarihi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property kimlikPotansiyel() As String
            Get
                Return Me.kimlikPotansiyelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.kimlikPotansiyelField, value) <> true) Then
                    Me.kimlikPotansiyelField = value
                    Me.RaisePropertyChanged("kimlikPotansiyel")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property kimlikUnvani() As String
            Get
                Return Me.kimlikUnvaniField
            End Get
            Set
                If (Object.ReferenceEquals(Me.kimlikUnvaniField, value) <> true) Then
                    Me.kimlikUnvaniField = value
                    Me.RaisePropertyChanged("kimlikUnvani")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property kurulusTarihi() As String
            Get
                Return Me.kurulusTarihiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.kurulusTarihiField, value) <> true) Then
                    Me.kurulusTarihiField = value
                    Me.RaisePropertyChanged("kurulusTarihi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nACEFaaliyetKoduveTanimi() As TurmobAceActivityInfo()
            Get
                Return Me.nACEFaaliyetKoduveTanimiField
            End Get
            Set
                ' Same array rule as adresBilgileri: editing entries of the current array raises
                ' no event, only assigning another array instance does.
                If (Object.ReferenceEquals(Me.nACEFaaliyetKoduveTanimiField, value) <> true) Then
                    Me.nACEFaaliyetKoduveTanimiField = value
                    Me.RaisePropertyChanged("nACEFaaliyetKoduveTanimi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property sirketinTuru() As String
            Get
                Return Me.sirketinTuruField
            End Get
            Set
                If (Object.ReferenceEquals(Me.sirketinTuruField, value) <> true) Then
                    Me.sirketinTuruField = value
                    Me.RaisePropertyChanged("sirketinTuru")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property soyad() As String
            Get
                Return Me.soyadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.soyadField, value) <> true) Then
                    Me.soyadField = value
                    Me.RaisePropertyChanged("soyad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tamDarMukellefiyet() As String
            Get
                Return Me.tamDarMukellefiyetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.tamDarMukellefiyetField, value) <> true) Then
                    Me.tamDarMukellefiyetField = value
                    Me.RaisePropertyChanged("tamDarMukellefiyet")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The string literal passed to RaisePropertyChanged must equal the property name; renaming
        ''' the property without updating the literal would leave bindings listening for a name that
        ''' is never raised.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tckn() As String
            Get
                Return Me.tcknField
            End Get
            Set
                If (Object.ReferenceEquals(Me.tcknField, value) <> true) Then
                    Me.tcknField = value
                    Me.RaisePropertyChanged("tckn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property unvan() As String
            Get
                Return Me.unvanField
            End Get
            Set
                If (Object.ReferenceEquals(Me.unvanField, value) <> true) Then
                    Me.unvanField = value
                    Me.RaisePropertyChanged("unvan")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property vergiDairesiAdi() As String
            Get
                Return Me.vergiDairesiAdiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.vergiDairesiAdiField, value) <> true) Then
                    Me.vergiDairesiAdiField = value
                    Me.RaisePropertyChanged("vergiDairesiAdi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property vergiDairesiKodu() As String
            Get
                Return Me.vergiDairesiKoduField
            End Get
            Set
                If (Object.ReferenceEquals(Me.vergiDairesiKoduField, value) <> true) Then
                    Me.vergiDairesiKoduField = value
                    Me.RaisePropertyChanged("vergiDairesiKodu")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property vkn() As String
            Get
                Return Me.vknField
            End Get
            Set
                If (Object.ReferenceEquals(Me.vknField, value) <> true) Then
                    Me.vknField = value
                    Me.RaisePropertyChanged("vkn")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners on this event see changes only to the direct members of TurmobDataModel, not
        ''' edits inside the address or activity array elements.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Local copy of the backing delegate so the null check and the call act on the same
            ' handler list.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TurmobMessageModel", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TurmobMessageModel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same extension-data store for TurmobMessageModel; TurmobResponseModel holds these in its
        ''' Message array, so each entry keeps its own unknown elements.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UIdField As String
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Code, Message, Type and UId are all Strings, so no conversion is applied; an omitted
        ''' element reads back as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.CodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodeField, value) <> true) Then
                    Me.CodeField = value
                    Me.RaisePropertyChanged("Code")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Type() As String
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
        ''' The wire element name is UId with this exact casing, since the property name is used as
        ''' the element name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UId() As String
            Get
                Return Me.UIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UIdField, value) <> true) Then
                    Me.UIdField = value
                    Me.RaisePropertyChanged("UId")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same notification helper as in the other contracts; each class owns its own copy, so a
        ''' handler attached to one object sees only that object's changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TurmobResponseModel", [Namespace]:="http://schemas.datacontract.org/2004/07/CommonLib.Model"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TurmobResponseModel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps unknown elements of the response envelope itself, separate from the ones stored
        ''' inside Data and each message entry.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nothing when the reply carries no Data element, so callers must check for Nothing before
        ''' reading the fields of TurmobDataModel.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField As TurmobDataModel
        
        ''' <summary>
        ''' An array of message entries; it is Nothing when the element is absent, which differs
        ''' from an empty array sent by the service.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField() As TurmobMessageModel
        
        ''' <summary>
        ''' A Boolean defaults to False, so a reply that omits Success reads back as unsuccessful.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Data() As TurmobDataModel
            Get
                Return Me.DataField
            End Get
            Set
                ' Only replacing the Data object raises here; property changes made inside the
                ' existing TurmobDataModel are raised on that object's own event and do not
                ' surface through this one.
                If (Object.ReferenceEquals(Me.DataField, value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As TurmobMessageModel()
            Get
                Return Me.MessageField
            End Get
            Set
                ' Compares array references, so assigning the current array again does nothing,
                ' and changing entries inside it raises no event here.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' Boolean.Equals compares by value: setting True over True is ignored, and only a
                ' flip between True and False stores and notifies.
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Serves the same role as in the other contracts; during deserialization the serializer
        ''' calls the setters on a fresh instance with no handlers yet, so no notifications are
        ''' delivered then.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the backing delegate once so the check and the invocation below use the same
            ' snapshot of handlers.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
