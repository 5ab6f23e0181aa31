Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's surroundings as its start leaves them: Veltatia.ini pointing at the test
''' database (veltatia_teste, made by build.sh from the schema), the open connection and the
''' company; plus direct SQL for the tests' own setup and checks.
''' </summary>
Module Ambiente

    Public Const BancoTeste As String = "veltatia_teste"

    Public Sub Prepara()
        ConfigSet(App_Path() & "\Veltatia.ini", "Veltatia", "IPServidor", "localhost")
        ConfigSet(App_Path() & "\Veltatia.ini", "Veltatia", "BDCliente", BancoTeste)
        If IsNothing(vgADOComLoc) Then vgADOComLoc = New cBancoDados(Nothing)
        Assert.True(vgADOComLoc.OpenBD(""))
        If IsNothing(vgEmpresaDados) Then vgEmpresaDados = New NFeEmitente With {.CodigoLoja = "000001"}
    End Sub

    Public Function Executa(varSQL As String) As Integer
        Using varConexao As New MySqlConnection("server=localhost;database=" & BancoTeste & ";user id=veltatia;password=veltatia;SslMode=None;pooling=false")
            varConexao.Open()
            Return New MySqlCommand(varSQL, varConexao).ExecuteNonQuery()
        End Using
    End Function

    Public Function Valor(varSQL As String) As String
        Using varConexao As New MySqlConnection("server=localhost;database=" & BancoTeste & ";user id=veltatia;password=veltatia;SslMode=None;pooling=false")
            varConexao.Open()
            Return Convert.ToString(New MySqlCommand(varSQL, varConexao).ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Lets the forms handle their pending events (Load, Activated, clicks).
    ''' </summary>
    Public Sub Processa()
        For varI As Integer = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

End Module
