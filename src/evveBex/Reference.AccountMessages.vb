' Defines the wrapped SOAP request and response bodies for five service operations. Each request
' class pairs with a response class whose wrapper element name is the request's wrapper name plus
' "Response". A caller fills a request with a session identifier and the operation's arguments,
' and WCF serializes it inside one wrapper element in the shared wrapper namespace. The reply is
' read back into the matching response type. Every response puts an eFaturaWebServiceResultType
' status at Order 0 and the operation's payload at Order 1. Every request puts sessionID at Order
' 0, ahead of its other arguments.
Option Strict On
Option Explicit On


Namespace evveBex
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUserAccountServicesByVknTcknResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetUserAccountServicesByVknTcknResponse
        
        ''' <summary>
        ''' Because IsWrapped is true, this status and resultList become child elements of one
        ''' GetUserAccountServicesByVknTcknResponse element, and Order 0 puts the status first.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetUserAccountServicesByVknTcknResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' No Name is set on this attribute, so WCF uses the field name as the element name, and
        ''' renaming resultList changes what the message must contain.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public resultList() As UserAccountServiceList
        
        ''' <summary>
        ''' Leaves both fields at Nothing, so the messaging layer can create the object first and
        ''' then fill each member from the message.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The array reference is stored as given, so later changes the caller makes to that array
        ''' also appear in this message.
        ''' </summary>
        Public Sub New(ByVal GetUserAccountServicesByVknTcknResult As eFaturaWebServiceResultType, ByVal resultList() As UserAccountServiceList)
            MyBase.New
            Me.GetUserAccountServicesByVknTcknResult = GetUserAccountServicesByVknTcknResult
            Me.resultList = resultList
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUserAccountServicesByVknTckn", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetUserAccountServicesByVknTcknRequest
        
        ''' <summary>
        ''' sessionID comes first in every request class in this file, before the operation's own
        ''' arguments.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' The value is stored exactly as passed, and no format check happens in this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public vknTckn As String
        
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Assigns the fields in the same order as their Order values, which matches the element
        ''' order on the wire.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal vknTckn As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.vknTckn = vknTckn
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentListWithDepartmentResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentListWithDepartmentResponse
        
        ''' <summary>
        ''' The status result is kept separate from docList, so a reply can carry a status even when
        ''' the document array is Nothing or empty.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetDocumentListWithDepartmentResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' The element name docList comes from the field name, because the attribute sets no Name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public docList() As Document
        
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal GetDocumentListWithDepartmentResult As eFaturaWebServiceResultType, ByVal docList() As Document)
            MyBase.New
            Me.GetDocumentListWithDepartmentResult = GetDocumentListWithDepartmentResult
            Me.docList = docList
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDocumentListWithDepartment", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetDocumentListWithDepartmentRequest
        
        ''' <summary>
        ''' Same leading sessionID as the other requests, so one session value can be reused across
        ''' these calls.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' The whole String array travels as the single paramList member, and this class gives no
        ''' meaning to any position in it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Accepts Nothing for either argument without error, since it only assigns the references.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.paramList = paramList
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetPrefixLastNumberListResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetPrefixLastNumberListResponse
        
        ''' <summary>
        ''' Order 0 keeps the status ahead of resultList inside the GetPrefixLastNumberListResponse
        ''' wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetPrefixLastNumberListResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' Each PrefixLastNumber in the array is one payload entry, and the status above applies to
        ''' the reply as a whole.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public resultList() As PrefixLastNumber
        
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Shares the caller's array rather than copying it, as the other response constructors
        ''' here do.
        ''' </summary>
        Public Sub New(ByVal GetPrefixLastNumberListResult As eFaturaWebServiceResultType, ByVal resultList() As PrefixLastNumber)
            MyBase.New
            Me.GetPrefixLastNumberListResult = GetPrefixLastNumberListResult
            Me.resultList = resultList
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetPrefixLastNumberList", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetPrefixLastNumberListRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        ''' <summary>
        ''' This request has the same shape as GetDocumentListWithDepartmentRequest, but its wrapper
        ''' name sends it to a different operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' sessionID and paramList are stored unchecked, so an empty array is sent exactly as an
        ''' empty array.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.paramList = paramList
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ActivateVUK507ServicesResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class ActivateVUK507ServicesResponse
        
        ''' <summary>
        ''' The status element comes first inside the ActivateVUK507ServicesResponse wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public ActivateVUK507ServicesResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' resultList holds ServiceActivationResult entries. Its field name matches the one in
        ''' other responses, but its element type differs.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public resultList() As ServiceActivationResult
        
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal ActivateVUK507ServicesResult As eFaturaWebServiceResultType, ByVal resultList() As ServiceActivationResult)
            MyBase.New
            Me.ActivateVUK507ServicesResult = ActivateVUK507ServicesResult
            Me.resultList = resultList
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ActivateVUK507Services", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class ActivateVUK507ServicesRequest
        
        ''' <summary>
        ''' Order 0 sessionID, followed by the argument array at Order 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public paramList() As String
        
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Both references are kept as passed, so the caller's array and this message share the
        ''' same data.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal paramList() As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.paramList = paramList
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetReceiverInfoFromTurmobResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetReceiverInfoFromTurmobResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GetReceiverInfoFromTurmobResult As eFaturaWebServiceResultType
        
        ''' <summary>
        ''' Unlike the other responses in this file, the payload here is a single
        ''' TurmobResponseModel object rather than an array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public turmobResponse As TurmobResponseModel
        
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the status and the single model object as given, with no check that either is
        ''' set.
        ''' </summary>
        Public Sub New(ByVal GetReceiverInfoFromTurmobResult As eFaturaWebServiceResultType, ByVal turmobResponse As TurmobResponseModel)
            MyBase.New
            Me.GetReceiverInfoFromTurmobResult = GetReceiverInfoFromTurmobResult
            Me.turmobResponse = turmobResponse
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetReceiverInfoFromTurmob", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class GetReceiverInfoFromTurmobRequest
        
        ''' <summary>
        ''' This request carries three members, and the Order values 0 to 2 fix their element
        ''' sequence inside the GetReceiverInfoFromTurmob wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sessionID As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public vknTckn As String
        
        ''' <summary>
        ''' token is sent last at Order 2. Moving its Order value would change the element position
        ''' the receiver sees.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public token As String
        
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' All three strings are assigned unchecked, so Nothing or empty values are sent exactly as
        ''' given.
        ''' </summary>
        Public Sub New(ByVal sessionID As String, ByVal vknTckn As String, ByVal token As String)
            MyBase.New
            Me.sessionID = sessionID
            Me.vknTckn = vknTckn
            Me.token = token
        End Sub
    End Class
End Namespace
