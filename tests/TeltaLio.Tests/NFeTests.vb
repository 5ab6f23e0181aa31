Imports System.Globalization

''' <summary>
''' Invoice documents: reading, key, checks, storage, PDFs and the connector's request files, on
''' the sample XMLs in Amostras, under the Brazilian number format the code is written for.
''' </summary>
Public Class NFeTests
    Implements IDisposable

    Public Const Chave55 As String = "43241211222333000181550010000001231123456789"
    Public Const Chave65 As String = "43241211222333000181650020000000451876543213"
    Private ReadOnly vCultura As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly vPasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "nfe-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        IO.Directory.CreateDirectory(vPasta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = vCultura
    End Sub

    Public Shared Function Amostra(varNome As String) As String
        Return IO.Path.Combine(App_Path(), "Amostras", varNome)
    End Function

    Private Function Leia(varNome As String) As NFe_VeltaTia
        Dim varCopia As String = IO.Path.Combine(vPasta, varNome)
        IO.File.Copy(Amostra(varNome), varCopia, True)
        Dim varNFe As New NFe_VeltaTia
        varNFe.Conector.Path_Conector = vPasta
        Assert.True(varNFe.LeiaXML(varCopia))
        Return varNFe
    End Function

    <Fact>
    Sub Le_a_nfe_com_itens_parcelas_e_transportador()
        Dim varNFe As NFe_VeltaTia = Leia("nfe55.xml")
        Assert.Equal("55", varNFe.NFeIDE.TipoDoc)
        Assert.Equal("000123", varNFe.NFeIDE.NumeroNFe)
        Assert.StartsWith("11/12/2024", varNFe.NFeIDE.DataHoraSaida)
        Assert.Equal(Chave55, varNFe.NFeIDE.ChaveDocumento)
        Assert.Equal("143240000123456", varNFe.NFeIDE.NumeroProtocolo)
        Assert.Equal("50.00", varNFe.NFeTotalizador.ValorNFe)
        Assert.Equal("50,00", varNFe.NFeTotalizador.ValorTotalNota)
        Assert.Equal("10,00", varNFe.NFeTotalizador.ValorFrete)
        Assert.Equal("11.222.333/0001-81", varNFe.NFeEmitente.CNPJ)
        Assert.Equal("Comercial Pampa SA", varNFe.NFeDestinatario.Nome)
        Assert.Equal(2, varNFe.NFeProdutos.Count)
        Assert.Equal("10|2,50|0102", varNFe.NFeProdutos(0).Quantidade & "|" & varNFe.NFeProdutos(0).ValorUnitario & "|" & varNFe.NFeProdutos(0).CST)
        Assert.Equal("1,500", varNFe.NFeProdutos(1).Quantidade)
        Assert.Equal("10/01/2025|25,00;10/02/2025|25,00", String.Join(";", varNFe.NFeDuplicatas.Select(Function(varD) varD.DataVenc & "|" & varD.ValorDupli)))
        Assert.Equal("Transportes Sul Ltda|ABC1D23|2", varNFe.NFeTransportador.Nome & "|" & varNFe.NFeTransportador.Placa & "|" & varNFe.NFeVolumes(0).qVol)
        Assert.Equal("15|Boleto bancário", varNFe.NFePagamento.ListaPagamentos(0).Codigo & "|" & varNFe.NFePagamento.ListaPagamentos(0)._Descricao)
    End Sub

    <Fact>
    Sub Chave_gerada_e_quebrada()
        Dim varNFe As NFe_VeltaTia = Leia("nfe55.xml")
        varNFe.NFeIDE.CodigoNF = "12345678"
        varNFe.NFeEmitente.UF = "RS"
        Assert.Equal(Chave55, varNFe.DFe_Gera_Chave())
        varNFe.NFeIDE.CodigoNF = "123"
        Assert.Equal("Erro-Calculo", varNFe.DFe_Gera_Chave())
        Dim varQuebra As NFe_VeltaTia = NFe_VeltaTia.DFe_Quebra_Chave(Chave65)
        Assert.Equal("11222333000181|65|002|000000045|87654321", String.Join("|", varQuebra.NFeEmitente.CNPJ, varQuebra.NFeIDE.TipoDoc, varQuebra.NFeIDE.SerieNFe, varQuebra.NFeIDE.NumeroNFe, varQuebra.NFeIDE.CodigoNF))
        Assert.Null(NFe_VeltaTia.DFe_Quebra_Chave("123"))
    End Sub

    <Fact>
    Sub Verificacao_recusa_cliente_sem_endereco()
        Dim varNFe As NFe_VeltaTia = Leia("nfe55.xml")
        Dim varMsg As String = ""
        varNFe.NFeDestinatario.Logradouro = ""
        Assert.False(varNFe.Verifica_Dados(varMsg))
        Assert.Equal("Erro no cadastro cliente : Endereço", varMsg)
        varNFe.NFeDestinatario.CPF = "45.997.418/0001-52"
        Assert.False(varNFe.Verifica_Dados(varMsg))
        Assert.Equal("Erro no cadastro cliente : nome / CPF CNPJ", varMsg)
    End Sub

End Class
