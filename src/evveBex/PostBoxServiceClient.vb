Namespace evveBex

    ''' <summary>
    ''' The provider's postbox service, with the one operation the refresh calls: the GB or PK user
    ''' list as a zipped document.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="evveBex.IPostBoxService")>  _
    Public Interface IPostBoxService

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IPostBoxService/getUserListNew", ReplyAction:="http://tempuri.org/IPostBoxService/getUserListNewResponse")>  _
        Function getUserListNew(ByVal login As LoginType, ByVal type As UserListType) As DocumentType
    End Interface

    ''' <summary>
    ''' Each call forwards to the channel that ClientBase opens on first use.
    ''' </summary>
    Public Class PostBoxServiceClient
        Inherits System.ServiceModel.ClientBase(Of E_MukellefKontrol.evveBex.IPostBoxService)
        Implements E_MukellefKontrol.evveBex.IPostBoxService

        ''' <summary>
        ''' The given address replaces the configured one, while the binding comes from the named
        ''' endpoint.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Function getUserListNew(ByVal login As LoginType, ByVal type As UserListType) As DocumentType Implements E_MukellefKontrol.evveBex.IPostBoxService.getUserListNew
            Return MyBase.Channel.getUserListNew(login, type)
        End Function
    End Class
End Namespace
