' Defines the WCF client contract for a remote service whose three operations take string
' arguments and return a string. Every operation is declared twice, as a blocking form and a
' Task-returning Async form, with identical Action and ReplyAction. Because of this, both forms
' map to the same message exchange, and either may be called on a proxy. ConfigurationName links
' the contract to the matching endpoint entry in the application configuration.
Namespace wsLisans
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="wsLisans.ILisansKontrol")>  _
    Public Interface ILisansKontrol
        
        ''' <summary>
        ''' The Action and ReplyAction strings must equal the service's values exactly. A mismatch
        ''' makes the service fail to dispatch the request or makes the client reject the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILisansKontrol/MTLKontrol", ReplyAction:="http://tempuri.org/ILisansKontrol/MTLKontrolResponse")>  _
        Function MTLKontrol(ByVal Anahtar As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILisansKontrol/MTLKontrol", ReplyAction:="http://tempuri.org/ILisansKontrol/MTLKontrolResponse")>  _
        Function MTLKontrolAsync(ByVal Anahtar As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Parameter names become element names in the request, so renaming one changes the message
        ''' the service receives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILisansKontrol/E_MukellefKontrol", ReplyAction:="http://tempuri.org/ILisansKontrol/E_MukellefKontrolResponse")>  _
        Function E_MukellefKontrol(ByVal Anahtar As String, ByVal HrdId As String, ByVal VKNO As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILisansKontrol/E_MukellefKontrol", ReplyAction:="http://tempuri.org/ILisansKontrol/E_MukellefKontrolResponse")>  _
        Function E_MukellefKontrolAsync(ByVal Anahtar As String, ByVal HrdId As String, ByVal VKNO As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILisansKontrol/E_Get_GIB_EFAT_Str", ReplyAction:="http://tempuri.org/ILisansKontrol/E_Get_GIB_EFAT_StrResponse")>  _
        Function E_Get_GIB_EFAT_Str(ByVal Anahtar As String) As String
        
        ''' <summary>
        ''' Returns a Task that completes with the same string the blocking call would return.
        ''' Faults surface when the Task is awaited.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILisansKontrol/E_Get_GIB_EFAT_Str", ReplyAction:="http://tempuri.org/ILisansKontrol/E_Get_GIB_EFAT_StrResponse")>  _
        Function E_Get_GIB_EFAT_StrAsync(ByVal Anahtar As String) As System.Threading.Tasks.Task(Of String)
    End Interface
End Namespace
