' Wraps the remote ILisansKontrol service in a client proxy. Each operation comes in a blocking
' form and a Task-returning form, passes its string arguments unchanged to the channel that
' ClientBase opens, and returns the service's string reply. The constructors only decide how that
' channel is configured: from the application's endpoint configuration, from a named endpoint, or
' from an explicit binding and address.
Namespace wsLisans
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class LisansKontrolClient
        Inherits System.ServiceModel.ClientBase(Of E_MukellefKontrol.wsLisans.ILisansKontrol)
        Implements E_MukellefKontrol.wsLisans.ILisansKontrol
        
        ''' <summary>
        ''' Uses the application configuration's endpoint for ILisansKontrol. ClientBase throws if
        ''' it finds none, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The given address replaces the one in the named configuration endpoint, while that
        ''' endpoint's binding is kept.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, since the binding and address are both supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function MTLKontrol(ByVal Anahtar As String) As String Implements E_MukellefKontrol.wsLisans.ILisansKontrol.MTLKontrol
            ' The channel opens on first use and is reused by later calls. Once it faults, calls
            ' keep failing until a new client is created.
            Return MyBase.Channel.MTLKontrol(Anahtar)
        End Function
        
        Public Function MTLKontrolAsync(ByVal Anahtar As String) As System.Threading.Tasks.Task(Of String) Implements E_MukellefKontrol.wsLisans.ILisansKontrol.MTLKontrolAsync
            ' Returns at once, and the reply string arrives when the Task completes.
            Return MyBase.Channel.MTLKontrolAsync(Anahtar)
        End Function
        
        Public Function E_MukellefKontrol(ByVal Anahtar As String, ByVal HrdId As String, ByVal VKNO As String) As String Implements E_MukellefKontrol.wsLisans.ILisansKontrol.E_MukellefKontrol
            Return MyBase.Channel.E_MukellefKontrol(Anahtar, HrdId, VKNO)
        End Function
        
        Public Function E_MukellefKontrolAsync(ByVal Anahtar As String, ByVal HrdId As String, ByVal VKNO As String) As System.Threading.Tasks.Task(Of String) Implements E_MukellefKontrol.wsLisans.ILisansKontrol.E_MukellefKontrolAsync
            Return MyBase.Channel.E_MukellefKontrolAsync(Anahtar, HrdId, VKNO)
        End Function
        
        Public Function E_Get_GIB_EFAT_Str(ByVal Anahtar As String) As String Implements E_MukellefKontrol.wsLisans.ILisansKontrol.E_Get_GIB_EFAT_Str
            Return MyBase.Channel.E_Get_GIB_EFAT_Str(Anahtar)
        End Function
        
        Public Function E_Get_GIB_EFAT_StrAsync(ByVal Anahtar As String) As System.Threading.Tasks.Task(Of String) Implements E_MukellefKontrol.wsLisans.ILisansKontrol.E_Get_GIB_EFAT_StrAsync
            Return MyBase.Channel.E_Get_GIB_EFAT_StrAsync(Anahtar)
        End Function
    End Class
End Namespace
