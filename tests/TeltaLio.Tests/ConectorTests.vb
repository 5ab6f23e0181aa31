Imports System.Xml.Linq

''' <summary>
''' The fiscal connector against the web stand-in, which build.sh starts and gives as http_proxy.
''' </summary>
Public Class ConectorTests

    ''' <summary>
    ''' A 44-character key used throughout these tests; the rejection test changes only its last
    ''' character.
    ''' </summary>
    Private Const Chave As String = "43241211222333000181550010000001231123456789"
    Private ReadOnly vPasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "pn.conector-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Ambiente.Prepara()
        IO.Directory.CreateDirectory(vPasta)
        ' Sets the destination the connector starts with; the failover test expects it to change.
        vgConectorDestino = "ACBr2"
    End Sub

    ''' <summary>
    ''' Builds a minimal model-55 note, series 1, number 123, with the key placed in the infNFe Id
    ''' after the NFe prefix.
    ''' </summary>
    Private Function Nota(varChave As String) As XDocument
        Return XDocument.Parse("<NFe xmlns=""http://www.portalfiscal.inf.br/nfe""><infNFe Id=""NFe" & varChave & """ versao=""4.00"">" &
            "<ide><mod>55</mod><serie>1</serie><nNF>123</nNF></ide><emit><CNPJ>11222333000181</CNPJ></emit></infNFe></NFe>")
    End Function

    <Fact>
    Sub Nota_autorizada_consultada_e_cancelada()
        Dim varConector As New Conector With {.Path_Conector = vPasta, .Doc_PNxml = Nota(Chave)}
        Assert.True(varConector.EnviaXML())
        Assert.Equal("00", varConector.Retorno_WS_Codigo)
        Assert.Equal("100", varConector.Retorno_Situacao_Codigo)
        Assert.Equal("Autorizado o uso da NF-e", varConector.Retorno_Situacao_Mensagem)
        ' The saved file name pads the number to six digits and the series to three, so 123 and 1
        ' give NFe-000123-001.xml.
        Assert.EndsWith("NFe-000123-001.xml", varConector.Path_DocumentoXML)
        Dim varSalvo As String = IO.File.ReadAllText(varConector.Path_DocumentoXML)
        Assert.Contains("<chNFe>" & Chave & "</chNFe>", varSalvo)
        Assert.Contains("<nProt>", varSalvo)

        Assert.True(varConector.Consulta_DFe(Chave))
        Assert.Equal("100", varConector.Retorno_Situacao_Codigo)
        Assert.True(varConector.Cancela_DFe(Chave))
        Assert.Equal("00", varConector.Retorno_WS_Codigo)
        Assert.Equal("135", varConector.Retorno_Situacao_Codigo)
        Assert.True(varConector.Consulta_DFe(Chave))
        Assert.Equal("101", varConector.Retorno_Situacao_Codigo)
        ' Keeping the first 40 characters and replacing the last four gives a key the service does
        ' not know. The call still returns True, and the answer is 217.
        Assert.True(varConector.Consulta_DFe(Chave.Substring(0, 40) & "9999"))
        Assert.Equal("217", varConector.Retorno_Situacao_Codigo)
    End Sub

    <Fact>
    Sub Chave_errada_e_rejeitada()
        Dim varChaveErrada As String = Chave.Substring(0, 43) & "0"
        Dim varConector As New Conector With {.Path_Conector = vPasta, .Doc_PNxml = Nota(varChaveErrada)}
        ' EnviaXML returns True because the exchange completed. The rejection shows only in the
        ' situation code, and no file is saved.
        Assert.True(varConector.EnviaXML())
        Assert.Equal("236", varConector.Retorno_Situacao_Codigo)
        Assert.Equal("", varConector.Path_DocumentoXML)
        Assert.Empty(IO.Directory.GetFileSystemEntries(vPasta))
    End Sub

    <Fact>
    Sub Servidor_que_nao_responde_troca_para_o_outro()
        Dim varProxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Dim varConector As New Conector With {.Path_Conector = vPasta}
        Try
            ' A proxy on port 1 makes every request fail. The Finally block restores the shared
            ' default proxy for the other tests.
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1")
            Assert.False(varConector.Consulta_DFe(Chave))
        Finally
            Net.WebRequest.DefaultWebProxy = varProxy
        End Try
        ' After the failure the connector switches its destination and stores the choice in
        ' configpn under terminal '*'. It keeps that destination on the next successful call.
        Assert.Equal("ACBr", varConector.varDestinoWS)
        Assert.Equal("ACBr", Valor("Select Valor from configpn Where N_Terminal = '*' and Codigo = 'ConectorWS'"))
        Assert.True(varConector.Consulta_DFe("11111111111111111111111111111111111111111111"))
        Assert.Equal("ACBr", varConector.varDestinoWS)
    End Sub

End Class
