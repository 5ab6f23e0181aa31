' Defines the SOAP service contract WCF uses to call a remote service with two operations,
' VersaoExe taking a system name and Login taking seven strings, each returning a string. Each
' operation appears twice, as a blocking call and a Task-returning call. Both forms in a pair
' share one SOAP Action, so they reach the same remote operation. ConfigurationName ties the
' contract to a matching endpoint entry in configuration.
Namespace pWSVersao
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="pWSVersao.WSVersaoSoap")>  _
Public Interface WSVersaoSoap
    
    ''' <summary>
    ''' The blocking form waits for the reply string, and ReplyAction "*" accepts a reply with any
    ''' action.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/VersaoExe", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)>  _
    Function VersaoExe(ByVal SistemaNome As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/VersaoExe", ReplyAction:="*")>  _
    Function VersaoExeAsync(ByVal SistemaNome As String) As System.Threading.Tasks.Task(Of String)
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Login", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)>  _
    Function Login( _
                ByVal CNPJ As String,  _
                ByVal NTerminal As String,  _
                ByVal UsuarioLogin As String,  _
                ByVal SistemaNome As String,  _
                ByVal SistemaVersao As String,  _
                ByVal ChaveCripto As String,  _
                ByVal vTexto As String) As String
    
    ''' <summary>
    ''' Awaiting the returned task yields the same string the blocking Login returns.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Login", ReplyAction:="*")>  _
    Function LoginAsync( _
                ByVal CNPJ As String,  _
                ByVal NTerminal As String,  _
                ByVal UsuarioLogin As String,  _
                ByVal SistemaNome As String,  _
                ByVal SistemaVersao As String,  _
                ByVal ChaveCripto As String,  _
                ByVal vTexto As String) As System.Threading.Tasks.Task(Of String)
    
End Interface
End Namespace
