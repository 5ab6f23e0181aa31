' A WCF client for a version and login SOAP service. Each constructor only forwards its endpoint
' configuration name, address or binding to ClientBase. Each operation passes its arguments
' unchanged to the channel that ClientBase opens for the WSVersaoSoap contract. VersaoExe takes a
' system name, and Login takes CNPJ, terminal, user, system name and version, a key and text. Both
' return the service's string reply, and the Async variants return a Task of that string instead
' of blocking.
Option Strict On
Option Explicit On


Namespace pWSVersao
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class WSVersaoSoapClient
        Inherits System.ServiceModel.ClientBase(Of TeltaLio.pWSVersao.WSVersaoSoap)
        Implements TeltaLio.pWSVersao.WSVersaoSoap
        
        ''' <summary>
        ''' Uses the endpoint that ClientBase finds for this contract in the application
        ''' configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely from code, without reading endpoint settings from
        ''' configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function VersaoExe(ByVal SistemaNome As String) As String Implements TeltaLio.pWSVersao.WSVersaoSoap.VersaoExe
            Return MyBase.Channel.VersaoExe(SistemaNome)
        End Function
        
        Public Function VersaoExeAsync(ByVal SistemaNome As String) As System.Threading.Tasks.Task(Of String) Implements TeltaLio.pWSVersao.WSVersaoSoap.VersaoExeAsync
            Return MyBase.Channel.VersaoExeAsync(SistemaNome)
        End Function
        
        Public Function Login(ByVal CNPJ As String, ByVal NTerminal As String, ByVal UsuarioLogin As String, ByVal SistemaNome As String, ByVal SistemaVersao As String, ByVal ChaveCripto As String, ByVal vTexto As String) As String Implements TeltaLio.pWSVersao.WSVersaoSoap.Login
            Return MyBase.Channel.Login(CNPJ, NTerminal, UsuarioLogin, SistemaNome, SistemaVersao, ChaveCripto, vTexto)
        End Function
        
        Public Function LoginAsync(ByVal CNPJ As String, ByVal NTerminal As String, ByVal UsuarioLogin As String, ByVal SistemaNome As String, ByVal SistemaVersao As String, ByVal ChaveCripto As String, ByVal vTexto As String) As System.Threading.Tasks.Task(Of String) Implements TeltaLio.pWSVersao.WSVersaoSoap.LoginAsync
            Return MyBase.Channel.LoginAsync(CNPJ, NTerminal, UsuarioLogin, SistemaNome, SistemaVersao, ChaveCripto, vTexto)
        End Function
    End Class
End Namespace
