Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace evveBex
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getApprovalFlowListResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getApprovalFlowListResponse
        
        ''' <summary>
        ''' The getApprovalFlowListResponse wrapper holds two children, and this Boolean is the
        ''' first of them at Order 0. Because it is a value type, it cannot show whether the service
        ''' sent False or whether the flag was simply never filled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public getApprovalFlowListResult As Boolean
        
        ''' <summary>
        ''' document is a DocumentType reference at Order 1. Nothing in this class requires it to be
        ''' set when getApprovalFlowListResult is True, so code that reads its members has to allow
        ''' for Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public document As DocumentType
        
        ''' <summary>
        ''' The empty constructor leaves every member at its default: Nothing for strings, arrays
        ''' and object types, zero for numbers, and False for Boolean.
        ''' </summary>
        Public Sub New()
            ' MyBase.New only runs Object's constructor. The members are set afterwards through
            ' the public fields or by the deserializer, not here.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters follow the Order values, flag first and document second. The document
        ''' reference is stored as it is given, without a copy.
        ''' </summary>
        Public Sub New(ByVal getApprovalFlowListResult As Boolean, ByVal document As DocumentType)
            ' DebuggerStepThrough on the class makes the debugger step over these constructors
            ' instead of into them.
            MyBase.New
            ' Me is needed because each parameter has the same name as its field and hides it.
            ' Without Me, the line would assign the parameter to itself and leave the field at its
            ' default.
            Me.getApprovalFlowListResult = getApprovalFlowListResult
            Me.document = document
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getApprovalFlowRes", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getApprovalFlowResRequest
        
        ''' <summary>
        ''' The wrapper is "getApprovalFlowRes" with no Request suffix. Request wrappers carry the
        ''' bare operation name, and only the .NET class name adds Request. Response wrappers do end
        ''' in Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public invoiceUuid As String
        
        ''' <summary>
        ''' flowId is the second child, after invoiceUuid. With Option Strict Off, a Long or String
        ''' argument converts to Integer implicitly, and a value out of range or a non-numeric
        ''' string throws at run time instead of failing to compile.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public flowId As Integer
        
        ''' <summary>
        ''' sessionID travels last here, at Order 2. It is a plain String, and nothing in this class
        ''' checks it for Nothing or for an empty value before the request is sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' After this constructor, invoiceUuid and sessionID are Nothing and flowId is 0. The
        ''' caller must set all three fields before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments map one to one onto the fields in Order sequence. For example, New("u1",
        ''' 5, "s1") sets invoiceUuid to "u1", flowId to 5 and sessionID to "s1".
        ''' </summary>
        Public Sub New(ByVal invoiceUuid As String, ByVal flowId As Integer, ByVal sessionID As String)
            MyBase.New
            Me.invoiceUuid = invoiceUuid
            Me.flowId = flowId
            Me.sessionID = sessionID
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getApprovalFlowResResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getApprovalFlowResResponse
        
        ''' <summary>
        ''' Reply classes put the operation's return value first, at Order 0, under the name of the
        ''' operation plus Result. Later members such as flowRes and flowAction come back from the
        ''' same call as further outputs. Nothing in the class ties their values to the Boolean
        ''' flag.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public getApprovalFlowResResult As Boolean
        
        ''' <summary>
        ''' flowRes is an Integer at Order 1. It is 0 whenever it is not set, and there is no
        ''' separate marker to tell that apart from a returned 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public flowRes As Integer
        
        ''' <summary>
        ''' flowAction comes at Order 2. Both it and flowRes are bare integers, with no enumeration
        ''' or range check in this class, so their meaning lies entirely with the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public flowAction As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' flowRes and flowAction are both Integer, so a positional call with the two swapped
        ''' compiles and quietly stores each value in the other field.
        ''' </summary>
        Public Sub New(ByVal getApprovalFlowResResult As Boolean, ByVal flowRes As Integer, ByVal flowAction As Integer)
            MyBase.New
            Me.getApprovalFlowResResult = getApprovalFlowResResult
            Me.flowRes = flowRes
            Me.flowAction = flowAction
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getDocumentStatus", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getDocumentStatusRequest
        
        ''' <summary>
        ''' Order fixes the sequence of child elements inside the "getDocumentStatus" wrapper.
        ''' Changing or swapping values still compiles, but the message no longer lines up with the
        ''' service's.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public docType As Integer
        
        ''' <summary>
        ''' uuid is a String at Order 1, between docType and relRef. This class applies no format or
        ''' length check to it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public uuid As String
        
        ''' <summary>
        ''' relRef is a Long (64-bit), the same type as refId in the SendDocument and
        ''' SendDraftDocument replies. Narrowing it to Integer would overflow above 2,147,483,647,
        ''' and Option Strict Off would let that narrowing compile without a cast.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public relRef As Long
        
        ''' <summary>
        ''' Here sessionID comes last, at Order 3, while most other requests put it at Order 0.
        ''' Follow each operation's own order rather than aligning them.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' After this constructor, docType and relRef are 0 and uuid and sessionID are Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow Orders 0 to 3: docType, uuid, relRef, sessionID. An Integer passed
        ''' for relRef widens to Long without loss, so no cast is needed on that side.
        ''' </summary>
        Public Sub New(ByVal docType As Integer, ByVal uuid As String, ByVal relRef As Long, ByVal sessionID As String)
            MyBase.New
            Me.docType = docType
            Me.uuid = uuid
            Me.relRef = relRef
            Me.sessionID = sessionID
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getDocumentStatusResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getDocumentStatusResponse
        
        ''' <summary>
        ''' respStatus and responseCode are Integer and never Nothing. A response built with the
        ''' empty constructor reads 0 for both, which by type alone cannot be told apart from a real
        ''' 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public respStatus As Integer
        
        ''' <summary>
        ''' responseCode follows respStatus at Order 1. Both are Integer, so a positional
        ''' constructor call with them swapped compiles and stores each in the wrong field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public responseCode As Integer
        
        ''' <summary>
        ''' responseDesc is a String and stays Nothing when the reply leaves it out or the empty
        ''' constructor is used. A check on it must handle Nothing as well as an empty string.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public responseDesc As String
        
        ''' <summary>
        ''' envelopeId is a String at Order 3. Nothing in this class ties whether it is present to
        ''' the values of respStatus or responseCode.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public envelopeId As String
        
        ''' <summary>
        ''' After this constructor, both codes read 0 and both strings are Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The four arguments are taken in Order sequence, so the two Integer codes come first and
        ''' the two strings after them.
        ''' </summary>
        Public Sub New(ByVal respStatus As Integer, ByVal responseCode As Integer, ByVal responseDesc As String, ByVal envelopeId As String)
            MyBase.New
            Me.respStatus = respStatus
            Me.responseCode = responseCode
            Me.responseDesc = responseDesc
            Me.envelopeId = envelopeId
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getDocumentStatusEx", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getDocumentStatusExRequest
        
        ''' <summary>
        ''' This class has the same four members in the same order as getDocumentStatusRequest,
        ''' under the wrapper "getDocumentStatusEx". They are separate types, so one cannot be
        ''' passed where the other is expected.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public docType As Integer
        
        ''' <summary>
        ''' uuid sits at Order 1 just as in the getDocumentStatus request. Only the wrapper name
        ''' decides which operation the service sees.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public uuid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public relRef As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' After this constructor, docType and relRef are 0 and uuid and sessionID are Nothing, the
        ''' same starting state as the getDocumentStatus request.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter list matches getDocumentStatusRequest's constructor exactly. Moving a call
        ''' from one operation to the other needs only the type name changed, and the arguments keep
        ''' their order.
        ''' </summary>
        Public Sub New(ByVal docType As Integer, ByVal uuid As String, ByVal relRef As Long, ByVal sessionID As String)
            MyBase.New
            Me.docType = docType
            Me.uuid = uuid
            Me.relRef = relRef
            Me.sessionID = sessionID
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getDocumentStatusExResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getDocumentStatusExResponse
        
        ''' <summary>
        ''' respStatus opens the reply at Order 0, followed by responseCode. Both are Integer, so
        ''' their defaults and their risk of being swapped are the same as in
        ''' getDocumentStatusResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public respStatus As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public responseCode As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public responseDesc As String
        
        ''' <summary>
        ''' envelopeId sits at Order 3, directly before currentDate. Inserting a new member between
        ''' them would shift the child order that the service expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public envelopeId As String
        
        ''' <summary>
        ''' currentDate is the only member this reply adds to the four it shares with
        ''' getDocumentStatusResponse. The shared members keep Orders 0 to 3 in both. Date is a
        ''' value type and is never Nothing; the empty constructor leaves it at midnight, 1 January
        ''' 0001.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public currentDate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' currentDate is the fifth and last argument. Under Option Strict Off a String argument
        ''' converts to Date implicitly and throws at run time if it cannot be read as a date.
        ''' </summary>
        Public Sub New(ByVal respStatus As Integer, ByVal responseCode As Integer, ByVal responseDesc As String, ByVal envelopeId As String, ByVal currentDate As Date)
            MyBase.New
            Me.respStatus = respStatus
            Me.responseCode = responseCode
            Me.responseDesc = responseDesc
            Me.envelopeId = envelopeId
            Me.currentDate = currentDate
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getEArchiveXslt", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getEArchiveXsltRequest
        
        ''' <summary>
        ''' The classes are Partial, so another file can add members without touching this one. This
        ''' file carries GeneratedCodeAttribute and is rewritten when the reference is regenerated,
        ''' so hand edits here do not last.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' The only request field here is sessionID, and this constructor leaves it Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The single argument is stored unchanged, and nothing here checks it for Nothing or
        ''' empty.
        ''' </summary>
        Public Sub New(ByVal sessionID As String)
            MyBase.New
            Me.sessionID = sessionID
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getEArchiveXsltResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getEArchiveXsltResponse
        
        ''' <summary>
        ''' The Boolean at Order 0 follows the same pattern as the other lowercase operations in
        ''' this file: a flag named after the operation, then a payload.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public getEArchiveXsltResult As Boolean
        
        ''' <summary>
        ''' document is the same DocumentType used by getApprovalFlowListResponse,
        ''' getInvoiceResponseDataResponse and GetDocumentDataResponse, so one piece of handling
        ''' code can read the payload from any of them.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public document As DocumentType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The flag and document are stored as given. The document is a shared reference, not a
        ''' copy.
        ''' </summary>
        Public Sub New(ByVal getEArchiveXsltResult As Boolean, ByVal document As DocumentType)
            MyBase.New
            Me.getEArchiveXsltResult = getEArchiveXsltResult
            Me.document = document
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getInvoiceResponseData", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getInvoiceResponseDataRequest
        
        ''' <summary>
        ''' sessionID leads this request at Order 0, unlike getDocumentStatus, where it comes last.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' uuid is the second child and, like sessionID, an unchecked String.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public uuid As String
        
        ''' <summary>
        ''' responseType is a free String. This class enforces no set of allowed values.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public responseType As String
        
        ''' <summary>
        ''' After this constructor, all three string fields are Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' All three arguments are String and are taken in Order sequence. A positional call with
        ''' sessionID and uuid swapped still compiles and sends the wrong values.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal uuid As String, ByVal responseType As String)
            ' Only Object's constructor runs before the three fields are assigned, so no other
            ' initialisation can overwrite them.
            MyBase.New
            Me.sessionID = sessionID
            Me.uuid = uuid
            Me.responseType = responseType
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getInvoiceResponseDataResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getInvoiceResponseDataResponse
        
        ''' <summary>
        ''' getInvoiceResponseDataResult is the Boolean at Order 0. As with the other flags, its
        ''' default False cannot be told apart from a returned False.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public getInvoiceResponseDataResult As Boolean
        
        ''' <summary>
        ''' document again uses DocumentType, and nothing here forces it to be set when the flag is
        ''' True.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public document As DocumentType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow Order, flag first and document second, and the document reference
        ''' is kept without copying.
        ''' </summary>
        Public Sub New(ByVal getInvoiceResponseDataResult As Boolean, ByVal document As DocumentType)
            MyBase.New
            Me.getInvoiceResponseDataResult = getInvoiceResponseDataResult
            Me.document = document
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getEArchiveInvoicePdfData", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getEArchiveInvoicePdfDataRequest
        
        ''' <summary>
        ''' sessionID is first, at Order 0, as in the other lowercase requests that begin with it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' uuid at Order 1 picks the invoice. It is a String, and nothing checks its format.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public uuid As String
        
        ''' <summary>
        ''' allInvoicesOrJustSigned and isCanceled are independent flags, sent in this order. The
        ''' empty constructor leaves both False.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public allInvoicesOrJustSigned As Boolean
        
        ''' <summary>
        ''' isCanceled is the last child, at Order 3, directly after allInvoicesOrJustSigned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public isCanceled As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The two Boolean parameters sit side by side, so a positional call with them swapped
        ''' compiles and sends the opposite combination of flags. Named arguments avoid this.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal uuid As String, ByVal allInvoicesOrJustSigned As Boolean, ByVal isCanceled As Boolean)
            MyBase.New
            Me.sessionID = sessionID
            Me.uuid = uuid
            Me.allInvoicesOrJustSigned = allInvoicesOrJustSigned
            Me.isCanceled = isCanceled
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getEArchiveInvoicePdfDataResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class getEArchiveInvoicePdfDataResponse
        
        ''' <summary>
        ''' The Boolean at Order 0 and pdfData at Order 1 are independent fields. pdfData can be
        ''' Nothing whatever the flag says, so check it before reading its length.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public getEArchiveInvoicePdfDataResult As Boolean
        
        ''' <summary>
        ''' pdfData holds the whole file in memory. With a text encoding, a byte array travels as
        ''' base64, about 4 characters per 3 bytes, so a 300 KB PDF becomes roughly 400 KB of
        ''' message. A reply larger than the binding's maximum received message size fails before
        ''' this object is filled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public pdfData() As Byte
        
        ''' <summary>
        ''' After this constructor, the flag is False and pdfData is Nothing, not an empty array.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The byte array is stored by reference. Changing its contents afterwards changes what
        ''' this object holds.
        ''' </summary>
        Public Sub New(ByVal getEArchiveInvoicePdfDataResult As Boolean, ByVal pdfData() As Byte)
            MyBase.New
            Me.getEArchiveInvoicePdfDataResult = getEArchiveInvoicePdfDataResult
            Me.pdfData = pdfData
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendDocument", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class SendDocumentRequest
        
        ''' <summary>
        ''' sessionID at Order 0 begins every request in this file whose operation name starts with
        ''' a capital letter.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' paramList is a bare String array. Nothing in this class checks its length or contents,
        ''' and both Nothing and an empty array are accepted here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public paramList() As String
        
        ''' <summary>
        ''' document is the third child, after paramList. The request sends the DocumentType
        ''' reference that the caller supplies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public document As DocumentType
        
        ''' <summary>
        ''' After this constructor, sessionID, paramList and document are all Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The constructors assign arguments directly. Arrays and DocumentType are reference types,
        ''' so this message holds the caller's own array and object. Changes made to them before the
        ''' call is sent show up in what is sent.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal paramList() As String, ByVal document As DocumentType)
            ' Only Object's constructor runs here, and the three fields are assigned after it in
            ' Order sequence.
            MyBase.New
            Me.sessionID = sessionID
            Me.paramList = paramList
            Me.document = document
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendDocumentResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class SendDocumentResponse
        
        ''' <summary>
        ''' refId is a Long value type, so when it is not set it reads 0 rather than Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public SendDocumentResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' refId sits at Order 1 after SendDocumentResult. Nothing in this class ties refId's value
        ''' to that result, so neither 0 nor a nonzero refId says on its own how the call went.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public refId As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The result object and refId are stored as given. A Long argument fits refId without
        ''' conversion.
        ''' </summary>
        Public Sub New(ByVal SendDocumentResult As eFaturaWebServiceResultType, ByVal refId As Long)
            MyBase.New
            Me.SendDocumentResult = SendDocumentResult
            Me.refId = refId
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendDraftDocument", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class SendDraftDocumentRequest
        
        ''' <summary>
        ''' SendDraftDocumentRequest carries only sessionID and paramList. Unlike
        ''' SendDocumentRequest, it has no document member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' paramList is a String array at Order 1. Its length and contents are not checked here,
        ''' and both Nothing and an empty array are accepted.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public paramList() As String
        
        ''' <summary>
        ''' After this constructor, both fields are Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array is stored by reference, so later edits to it by the caller change what this
        ''' request sends.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.paramList = paramList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendDraftDocumentResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class SendDraftDocumentResponse
        
        ''' <summary>
        ''' SendDraftDocumentResult is the same eFaturaWebServiceResultType as SendDocumentResult,
        ''' so shared code can read the outcome of both send operations.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public SendDraftDocumentResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' refId is a Long here too, the same width as in SendDocumentResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public refId As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow Order, result first and refId second.
        ''' </summary>
        Public Sub New(ByVal SendDraftDocumentResult As eFaturaWebServiceResultType, ByVal refId As Long)
            MyBase.New
            Me.SendDraftDocumentResult = SendDraftDocumentResult
            Me.refId = refId
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocument", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentRequest
        
        ''' <summary>
        ''' GetDocumentRequest has the same two members as SendDraftDocumentRequest,
        ''' GetDocumentListRequest, GetReportListRequest and GetMailStatusRequest. Only the wrapper
        ''' name separates these operations on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' paramList is the only input besides sessionID. Any selection of documents has to travel
        ''' inside this unchecked array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' sessionID and paramList are stored as given. The array is shared with the caller, not
        ''' copied.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.paramList = paramList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentResponse
        
        ''' <summary>
        ''' GetDocumentResult is an eFaturaWebServiceResultType, as is the Order 0 member of every
        ''' reply in this file whose operation name starts with a capital letter.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetDocumentResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' GetDocument returns document As ElementType, while GetDocumentData and the lowercase
        ''' operations return DocumentType. The two types are not interchangeable in these classes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public document As ElementType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The constructor takes an ElementType for document, so a DocumentType taken from another
        ''' reply cannot be passed here.
        ''' </summary>
        Public Sub New(ByVal GetDocumentResult As eFaturaWebServiceResultType, ByVal document As ElementType)
            MyBase.New
            Me.GetDocumentResult = GetDocumentResult
            Me.document = document
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentStatus", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentStatusRequest1
        
        ''' <summary>
        ''' Visual Basic names ignore case, so this class cannot also be called
        ''' getDocumentStatusRequest; the trailing 1 keeps the two apart. On the wire they stay
        ''' distinct because XML names are case-sensitive: "GetDocumentStatus" and
        ''' "getDocumentStatus" are different operations with different members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' uuid at Order 1 selects the document whose status is asked for. It is a String and is
        ''' not checked here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public uuid As String
        
        ''' <summary>
        ''' paramList follows at Order 2. GetDocumentStatusRequest1 has the same shape as
        ''' GetDocumentDataRequest, and only the wrapper name tells them apart.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The three arguments follow Order: session, uuid, then the array, which is stored by
        ''' reference.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal uuid As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.uuid = uuid
            Me.paramList = paramList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentStatusResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentStatusResponse1
        
        ''' <summary>
        ''' The 1 suffix avoids the case-insensitive clash with getDocumentStatusResponse. This
        ''' reply returns eFaturaWebServiceResultType and DocumentStatusType, not the integer codes
        ''' and envelopeId of the lowercase operation, so the two replies cannot stand in for each
        ''' other.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetDocumentStatusResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' statusInfo is a single DocumentStatusType for the one uuid sent. The batch reply instead
        ''' returns an array of a different type, DocumentStatusBatchType.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public statusInfo As DocumentStatusType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The result and statusInfo are stored as given, and either may be Nothing.
        ''' </summary>
        Public Sub New(ByVal GetDocumentStatusResult As eFaturaWebServiceResultType, ByVal statusInfo As DocumentStatusType)
            MyBase.New
            Me.GetDocumentStatusResult = GetDocumentStatusResult
            Me.statusInfo = statusInfo
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentStatusBatch", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentStatusBatchRequest
        
        ''' <summary>
        ''' sessionID opens the batch request at Order 0, the same place as in the single-document
        ''' status request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' uuidList and paramList are both String arrays, so a positional call with them swapped
        ''' compiles. Nothing here checks that uuidList is non-empty or free of duplicates.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public uuidList() As String
        
        ''' <summary>
        ''' paramList at Order 2 comes after uuidList, so the order of the two arrays in the message
        ''' follows the constructor's parameter order.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both arrays are stored by reference. Adding to or editing uuidList after this call
        ''' changes the batch that is sent.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal uuidList() As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.uuidList = uuidList
            Me.paramList = paramList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentStatusBatchResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentStatusBatchResponse
        
        ''' <summary>
        ''' GetDocumentStatusBatchResult at Order 0 is a single result for the whole call, not one
        ''' result per uuid.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetDocumentStatusBatchResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' statusInfoList is a plain array. Nothing in this class links its entries to the
        ''' positions or count of the uuidList that was sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public statusInfoList() As DocumentStatusBatchType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The result and the status array are stored as given, and the array may be Nothing or
        ''' empty.
        ''' </summary>
        Public Sub New(ByVal GetDocumentStatusBatchResult As eFaturaWebServiceResultType, ByVal statusInfoList() As DocumentStatusBatchType)
            MyBase.New
            Me.GetDocumentStatusBatchResult = GetDocumentStatusBatchResult
            Me.statusInfoList = statusInfoList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentData", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentDataRequest
        
        ''' <summary>
        ''' GetDocumentDataRequest starts with sessionID at Order 0, like the other capitalised
        ''' operations.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' uuid at Order 1 picks the document to fetch.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public uuid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow Order 0 to 2. The array is kept by reference, not copied.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal uuid As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.uuid = uuid
            Me.paramList = paramList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentDataResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentDataResponse
        
        ''' <summary>
        ''' GetDocumentDataResult at Order 0 is independent of document, and nothing here ties the
        ''' two together.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetDocumentDataResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' document here is a DocumentType, not the ElementType that GetDocument returns, so
        ''' GetDocumentData's payload can go to the same handling code as the lowercase operations'
        ''' payloads.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public document As DocumentType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The result and document references are stored without copying.
        ''' </summary>
        Public Sub New(ByVal GetDocumentDataResult As eFaturaWebServiceResultType, ByVal document As DocumentType)
            MyBase.New
            Me.GetDocumentDataResult = GetDocumentDataResult
            Me.document = document
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentList", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentListRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' paramList is the only filter GetDocumentList receives. Which documents come back depends
        ''' on what the caller puts in this array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' sessionID and paramList are assigned as given, and the array is shared with the caller.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.paramList = paramList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentListResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentListResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetDocumentListResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' docList is an array of Document. It may be Nothing or empty, and this class does not
        ''' treat those two cases differently.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public docList() As Document
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The result and the array are stored as given. The array is not copied.
        ''' </summary>
        Public Sub New(ByVal GetDocumentListResult As eFaturaWebServiceResultType, ByVal docList() As Document)
            MyBase.New
            Me.GetDocumentListResult = GetDocumentListResult
            Me.docList = docList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetReportList", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetReportListRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' paramList is the only input besides sessionID, as in GetDocumentListRequest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both arguments are stored by reference where they are reference types, with no checks.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.paramList = paramList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetReportListResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetReportListResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetReportListResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' reportList is an array of Report. It may be Nothing or empty, and nothing here links its
        ''' length to GetReportListResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public reportList() As Report
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow Order, result first and array second.
        ''' </summary>
        Public Sub New(ByVal GetReportListResult As eFaturaWebServiceResultType, ByVal reportList() As Report)
            MyBase.New
            Me.GetReportListResult = GetReportListResult
            Me.reportList = reportList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CheckGibUser", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class CheckGibUserRequest
        
        ''' <summary>
        ''' sessionID at Order 0 is the only member besides vknTcknList. CheckGibUser is the one
        ''' capitalised request in this file that has no paramList.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' vknTcknList is sent as strings, so leading zeros are kept exactly as given. No numeric
        ''' conversion happens in this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public vknTcknList() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The list array is stored by reference, so it must not be changed before the call is sent
        ''' if the sent values matter.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal vknTcknList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.vknTcknList = vknTcknList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CheckGibUserResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class CheckGibUserResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public CheckGibUserResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' userList is an array of GibUserType. Nothing in this class links its entries to the
        ''' order or count of the vknTcknList that was sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public userList() As GibUserType
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The result and userList are stored as given. userList may be Nothing or empty.
        ''' </summary>
        Public Sub New(ByVal CheckGibUserResult As eFaturaWebServiceResultType, ByVal userList() As GibUserType)
            MyBase.New
            Me.CheckGibUserResult = CheckGibUserResult
            Me.userList = userList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMailStatus", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetMailStatusRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' paramList is the only input besides sessionID, and it is not checked in this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' sessionID and paramList are stored as given, and the array is not copied.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.paramList = paramList
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMailStatusResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetMailStatusResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetMailStatusResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' emailResult is an array of MailStatusResult at Order 1, and it can be Nothing or empty
        ''' regardless of GetMailStatusResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public emailResult() As MailStatusResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow Order, with the overall result first and the per-mail array second.
        ''' </summary>
        Public Sub New(ByVal GetMailStatusResult As eFaturaWebServiceResultType, ByVal emailResult() As MailStatusResult)
            MyBase.New
            Me.GetMailStatusResult = GetMailStatusResult
            Me.emailResult = emailResult
        End Sub
    End Class
End Namespace
