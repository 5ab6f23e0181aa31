Imports System.Globalization

''' <summary>
''' Invoice documents: reading, key, checks, storage, PDFs and the connector's request files, on
''' the sample XMLs in Amostras, under the Brazilian number format the code is written for.
''' </summary>
Public Class NFeTests
    Implements IDisposable

    ''' <summary>
    ''' These are the keys of the nfe55.xml and nfce65.xml samples, which the assertions below
    ''' compare against.
    ''' </summary>
    Public Const Chave55 As String = "43241211222333000181550010000001231123456789"
    Public Const Chave65 As String = "43241211222333000181650020000000451876543213"
    ''' <summary>
    ''' Holds the culture in effect before the test, so Dispose can restore it and pt-BR does not
    ''' carry over to later tests on the thread.
    ''' </summary>
    Private ReadOnly vCultura As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly vPasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "nfe-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' The amounts and dates below are checked in pt-BR form, with comma decimals and
        ' dd/MM/yyyy dates.
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        IO.Directory.CreateDirectory(vPasta)
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test, because each test runs on a new instance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = vCultura
    End Sub

    ''' <summary>
    ''' The samples sit in the Amostras folder beside the test binary.
    ''' </summary>
    Public Shared Function Amostra(varNome As String) As String
        Return IO.Path.Combine(App_Path(), "Amostras", varNome)
    End Function

    ''' <summary>
    ''' Copies the sample into the test's own folder, overwriting any earlier copy, so reading and
    ''' generating never write next to the original. It points the connector there so output files
    ''' land in that folder, and it fails the test if LeiaXML returns False. varCopiaNome lets a
    ''' test give the copy another name.
    ''' </summary>
    Private Function Leia(varNome As String, Optional varCopiaNome As String = Nothing) As NFe_VeltaTia
        Dim varCopia As String = IO.Path.Combine(vPasta, If(varCopiaNome, varNome))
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
        ' ValorNFe keeps the XML's dot decimal, while ValorTotalNota is formatted with a comma.
        Assert.Equal("50.00", varNFe.NFeTotalizador.ValorNFe)
        Assert.Equal("50,00", varNFe.NFeTotalizador.ValorTotalNota)
        Assert.Equal("10,00", varNFe.NFeTotalizador.ValorFrete)
        ' The CNPJ comes back with its mask.
        Assert.Equal("11.222.333/0001-81", varNFe.NFeEmitente.CNPJ)
        Assert.Equal("Comercial Pampa SA", varNFe.NFeDestinatario.Nome)
        Assert.Equal(2, varNFe.NFeProdutos.Count)
        Assert.Equal("10|2,50|0102", varNFe.NFeProdutos(0).Quantidade & "|" & varNFe.NFeProdutos(0).ValorUnitario & "|" & varNFe.NFeProdutos(0).CST)
        ' The quantity keeps three decimals, as in 1,500.
        Assert.Equal("1,500", varNFe.NFeProdutos(1).Quantidade)
        ' Each installment is given as due date and value, in file order.
        Assert.Equal("10/01/2025|25,00;10/02/2025|25,00", String.Join(";", varNFe.NFeDuplicatas.Select(Function(varD) varD.DataVenc & "|" & varD.ValorDupli)))
        Assert.Equal("Transportes Sul Ltda|ABC1D23|2", varNFe.NFeTransportador.Nome & "|" & varNFe.NFeTransportador.Placa & "|" & varNFe.NFeVolumes(0).qVol)
        Assert.Equal("15|Boleto bancário", varNFe.NFePagamento.ListaPagamentos(0).Codigo & "|" & varNFe.NFePagamento.ListaPagamentos(0)._Descricao)

        ' With no connector, reading makes the parts first.
        Dim varSem As New NFe_VeltaTia With {.Conector = Nothing}
        ' Reads the copy that Leia left in the folder. With Conector set to Nothing, the read must
        ' still fill the note's parts.
        Assert.True(varSem.LeiaXML(IO.Path.Combine(vPasta, "nfe55.xml")))
        Assert.Equal(Chave55, varSem.NFeIDE.ChaveDocumento)
    End Sub

    <Fact>
    Sub Chave_gerada_e_quebrada()
        Dim varNFe As NFe_VeltaTia = Leia("nfe55.xml")
        ' With an eight-digit CodigoNF and the state RS set, DFe_Gera_Chave rebuilds exactly
        ' Chave55 from the note that was read.
        varNFe.NFeIDE.CodigoNF = "12345678"
        varNFe.NFeEmitente.UF = "RS"
        Assert.Equal(Chave55, varNFe.DFe_Gera_Chave())
        varNFe.NFeIDE.CodigoNF = "123"
        ' A CodigoNF of the wrong length gives the text Erro-Calculo instead of a key.
        Assert.Equal("Erro-Calculo", varNFe.DFe_Gera_Chave())
        Dim varQuebra As NFe_VeltaTia = NFe_VeltaTia.DFe_Quebra_Chave(Chave65)
        ' Splitting the key gives the CNPJ, model, series, number and CodigoNF, with the series
        ' and number keeping their zero padding.
        Assert.Equal("11222333000181|65|002|000000045|87654321", String.Join("|", varQuebra.NFeEmitente.CNPJ, varQuebra.NFeIDE.TipoDoc, varQuebra.NFeIDE.SerieNFe, varQuebra.NFeIDE.NumeroNFe, varQuebra.NFeIDE.CodigoNF))
        ' A string too short to be a key gives Nothing.
        Assert.Null(NFe_VeltaTia.DFe_Quebra_Chave("123"))
    End Sub

    <Fact>
    Sub Verificacao_recusa_cliente_sem_endereco()
        Dim varNFe As NFe_VeltaTia = Leia("nfe55.xml")
        Dim varMsg As String = ""
        ' With the street cleared, the check fails and its message names the address.
        varNFe.NFeDestinatario.Logradouro = ""
        Assert.False(varNFe.Verifica_Dados(varMsg))
        Assert.Equal("Erro no cadastro cliente : Endereço", varMsg)
        ' After a bad document value is set, the name/document message is reported even though the
        ' street is still empty.
        varNFe.NFeDestinatario.CPF = "45.997.418/0001-52"
        Assert.False(varNFe.Verifica_Dados(varMsg))
        Assert.Equal("Erro no cadastro cliente : nome / CPF CNPJ", varMsg)
    End Sub

    <Fact>
    Sub Grava_a_nota_e_o_retorno_da_sefaz()
        ' This test uses the database, so it prepares the environment itself. Truncating dfec and
        ' dfei resets the Ids, so the first note gets Id 1.
        Ambiente.Prepara()
        Executa("Truncate table dfec")
        Executa("Truncate table dfei")
        Dim varNFe As NFe_VeltaTia = Leia("nfe55.xml")
        Dim varBD As New cBancoDados(Nothing)
        Dim varID As String = ""
        ' Grava_DFe returns the new Id through varID and stores VND-9 as the reference.
        Assert.True(varNFe.Grava_DFe(varBD, varID, "VND-9"))
        Assert.Equal("1", varID)
        ' The header row stores the number and series padded, TipoES as S, and the dates and
        ' values in pt-BR form.
        Assert.Equal("VND-9|NFe|000123|001|S|11/12/2024|10,00|50,00|" & varNFe.NFeIDE.ChaveDocumento,
                     Valor("Select concat_ws('|', Id_Referencia, TipoDFe, NumeroDFe, SerieDFe, TipoES, DataSaida, ValorFrete, TotalNotaFiscal, ChaveDFe) from dfec"))
        Assert.Equal(44, varNFe.NFeIDE.ChaveDocumento.Length)
        ' The item rows point back to the header as DFE- plus its Id and are numbered from 1 in
        ' file order.
        Assert.Equal("DFE-1|1|Caneta azul|10|2,50;DFE-1|2|Caderno 96 folhas|1,500|10,00",
                     Valor("Select group_concat(concat_ws('|', Id_Referencia, Item, Descricao, Quantidade, ValorUnitario) order by Item separator ';') from dfei"))
        ' Grava_AtualizacaoSefaz copies the connector's return code and message into the header
        ' and sets Situacao to 00.
        varNFe.Conector.Retorno_Situacao_Codigo = "100"
        varNFe.Conector.Retorno_Situacao_Mensagem = "Autorizado o uso da NF-e"
        varNFe.Grava_AtualizacaoSefaz(varBD)
        Assert.Equal("100|Autorizado o uso da NF-e|00", Valor("Select concat_ws('|', CodigoRetornoSEFAZ, DescricaoRetornoSEFAZ, Situacao) from dfec"))
        Dim varCodigo As String = Valor("Select CodigoNF from dfec")
        ' Saving again with an unpadded number, an empty CodigoNF and no reference must update the
        ' same header. The count stays at 1, and CodigoNF keeps its stored value, which equals the
        ' eight characters starting at position 36 of the key.
        varNFe.NFeIDE.NumeroNFe = "123"
        varNFe.NFeIDE.CodigoNF = ""
        Assert.True(varNFe.Grava_DFe(varBD, varID, ""))
        Assert.Equal("1|" & varCodigo & "|" & varCodigo, Valor("Select concat_ws('|', count(*), CodigoNF, substr(ChaveDFe, 36, 8)) from dfec"))
        varBD.Dispose()
    End Sub

    <Fact>
    Sub Danfe_desenhada_com_codigo_de_barras()
        Dim varNFe As NFe_VeltaTia = Leia("nfe55.xml")
        ' The generator records the PDF it writes in Conector.Path_DocumentoPDF, which is read
        ' next.
        varNFe.GeraNFePDFAntiga()
        Dim varTexto As String = TextoPDF(varNFe.Conector.Path_DocumentoPDF)
        ' Installment dates print with two-digit years, as 10/01/25, while the issue date keeps
        ' four digits.
        For Each varEsperado As String In {"Loja Modelo Ltda", "Comercial Pampa SA", "Caneta azul", "Caderno 96 folhas", "Transportes Sul Ltda", "50,00", "11/12/2024", "10/01/25", "10/02/25"}
            Assert.Contains(varEsperado, varTexto)
        Next
        ' The barcode drawn on the page must decode, as CODE 128, to the whole key.
        Assert.Equal(Chave55, Decodifica(varNFe.Conector.Path_DocumentoPDF, ZXing.BarcodeFormat.CODE_128))
    End Sub

    <Fact>
    Sub Nfce_com_qr_code_da_url()
        Dim varNFe As NFe_VeltaTia = Leia("nfce65.xml")
        Dim varXML As New Xml.XmlDocument
        varXML.Load(Amostra("nfce65.xml"))
        ' The expected QR text is the qrCode URL taken from the sample itself.
        Dim varURL As String = varXML.GetElementsByTagName("qrCode")(0).InnerText
        Assert.StartsWith("https://www.sefaz.rs.gov.br/NFCE/NFCE-COM.aspx?p=" & Chave65, varURL)
        Assert.Equal(2, varNFe.NFePagamento.ListaPagamentos.Count)
        varNFe.GeraNFCePDF()
        Dim varTexto As String = TextoPDF(varNFe.Conector.Path_DocumentoPDF)
        For Each varEsperado As String In {"Caneta azul", "Borracha branca", "Dinheiro", "Cartão de Crédito", "8,00", "Insc. Est. : 010/0012345"}
            Assert.Contains(varEsperado, varTexto)
        Next
        ' Text extraction puts 1,35 after the line ending in 12.741 /2012), so the regex allows
        ' any whitespace between them.
        Assert.Matches("12\.741 /2012\)\s+1,35", varTexto)
        Assert.Equal(varURL, Decodifica(varNFe.Conector.Path_DocumentoPDF, ZXing.BarcodeFormat.QR_CODE))
        ' Made again, the receipt keeps the URL in its QR code.
        For Each varImagem As String In IO.Directory.GetFiles(vPasta, "img*.png")
            ' Decodifica reads every img*.png in the folder, so the old extractions are deleted
            ' first. Otherwise the second check could pass on images taken from the first PDF.
            IO.File.Delete(varImagem)
        Next
        varNFe.GeraNFCePDF()
        Assert.Equal(varURL, Decodifica(varNFe.Conector.Path_DocumentoPDF, ZXing.BarcodeFormat.QR_CODE))

        ' A payment with the optional indicator first and a card group last, and the change.
        IO.File.WriteAllText(IO.Path.Combine(vPasta, "troco.xml"), IO.File.ReadAllText(Amostra("nfce65.xml")).
            Replace("<detPag><tPag>01</tPag>", "<detPag><indPag>0</indPag><tPag>01</tPag>").
            Replace("<vPag>3.00</vPag></detPag></pag>", "<vPag>3.00</vPag><card><tpIntegra>2</tpIntegra><tBand>01</tBand></card></detPag><vTroco>0.50</vTroco></pag>"))
        ' The edited copy puts indPag before tPag in the first payment, adds a card group at the
        ' end of the last payment, and adds 0.50 in change.
        Dim varTroco As New NFe_VeltaTia
        Assert.True(varTroco.LeiaXML(IO.Path.Combine(vPasta, "troco.xml")))
        ' Both payments still read with their own codes and values, and the change is not
        ' subtracted from either.
        Assert.Equal("01|5,00;03|3,00", String.Join(";", varTroco.NFePagamento.ListaPagamentos.Select(Function(varP) varP.Codigo & "|" & varP.Valor)))

        ' Another casing of .xml keeps the XML, and a nine-digit state registration is printed.
        Dim varMista As NFe_VeltaTia = Leia("nfce65.xml", "mista.Xml")
        ' A nine-digit state registration should print split as 123/456789.
        varMista.NFeEmitente.InscricaoEstadual = "123456789"
        varMista.GeraNFCePDF()
        ' The copy was named mista.Xml, and the PDF name replaces that mixed-case extension all
        ' the same.
        Assert.EndsWith("mista.pdf", varMista.Conector.Path_DocumentoPDF)
        ' Generating the receipt must leave the qrCode inside the XML file.
        Assert.Contains("<qrCode>", IO.File.ReadAllText(IO.Path.Combine(vPasta, "mista.Xml")))
        Assert.Contains("123/456789", TextoPDF(varMista.Conector.Path_DocumentoPDF))
    End Sub

    ''' <summary>
    ''' The text of the first code of that kind among the PDF's images (pdfimages, then ZXing).
    ''' </summary>
    Private Function Decodifica(varArquivo As String, varFormato As ZXing.BarcodeFormat) As String
        ' The extracted images land in the test's folder under the img prefix.
        Dim varPrefixo As String = IO.Path.Combine(vPasta, "img")
        ' pdfimages runs as an outside program, and WaitForExit makes sure its files exist before
        ' they are read.
        Process.Start(New ProcessStartInfo("pdfimages", "-png """ & varArquivo & """ """ & varPrefixo & """") With {.UseShellExecute = False}).WaitForExit()
        ' Limiting ZXing to the one format asked for keeps it from returning another kind of code
        ' found in the same images.
        Dim varLeitor As New ZXing.BarcodeReader With {.Options = New ZXing.Common.DecodingOptions With {.PossibleFormats = {varFormato}, .TryHarder = True}}
        ' Files are tried in the order GetFiles returns them and the first decode wins. Nothing
        ' means no image held a code of that format.
        For Each varImagem As String In IO.Directory.GetFiles(vPasta, "img*.png")
            Using varBitmap As New Bitmap(varImagem)
                Dim varResultado As ZXing.Result = varLeitor.Decode(varBitmap)
                If Not IsNothing(varResultado) Then Return varResultado.Text
            End Using
        Next
        Return Nothing
    End Function

    <Fact>
    Sub Danfe_e_carta_de_correcao_sobre_o_modelo()
        Dim varNFe As NFe_VeltaTia = Leia("nfe55.xml")
        ' The DANFE template is copied into the test folder, and GeraNFePDF2 works on that copy.
        Dim varModelo As String = IO.Path.Combine(vPasta, "danfe.pdf")
        IO.File.Copy(IO.Path.Combine(App_Path(), "Modelos", "DANFE.pdf"), varModelo)
        varNFe.GeraNFePDF2(varModelo)
        Dim varTexto As String = TextoPDF(varNFe.Conector.Path_DocumentoPDF)
        ' The protocol number read from the XML must appear on the page.
        For Each varEsperado As String In {"Comercial Pampa SA", "Caneta azul", "Caderno 96 folhas", "143240000123456"}
            Assert.Contains(varEsperado, varTexto)
        Next

        Dim varCCe As New NFe_VeltaTia
        varCCe.Conector.Path_Conector = vPasta
        IO.File.Copy(Amostra("cce.xml"), IO.Path.Combine(vPasta, "cce.xml"))
        ' LeiaCartaC must succeed both with a connector and with Conector set to Nothing.
        Assert.True(varCCe.LeiaCartaC(IO.Path.Combine(vPasta, "cce.xml")))
        Assert.True(New NFe_VeltaTia With {.Conector = Nothing}.LeiaCartaC(IO.Path.Combine(vPasta, "cce.xml")))
        ' The event's note number is padded to nine digits and the series to three.
        Assert.Equal("143240000777777|000000123|001", varCCe.NFeEventos(0).Protocolo & "|" & varCCe.NFeEventos(0).NumeroNFe & "|" & varCCe.NFeEventos(0).Serie)
        Dim varModeloCCe As String = IO.Path.Combine(vPasta, "cce-modelo.pdf")
        IO.File.Copy(IO.Path.Combine(App_Path(), "Modelos", "CCe.pdf"), varModeloCCe)
        varCCe.GeraCCe_PDF(varModeloCCe)
        varTexto = TextoPDF(varCCe.Conector.Path_DocumentoPDF)
        For Each varEsperado As String In {"Carta de Correcao", "Corrige o numero do endereco", "143240000777777"}
            Assert.Contains(varEsperado, varTexto)
        Next
    End Sub

    <Fact>
    Sub Nfse_lida_e_impressa()
        Dim varNFSe As New NFe_VeltaTia
        varNFSe.Conector.Path_Conector = vPasta
        IO.File.Copy(Amostra("nfse.xml"), IO.Path.Combine(vPasta, "nfse.xml"))
        ' The number, code, RPS number and customer name of the service note all come from the
        ' sample.
        varNFSe.LeiaXML_NFSe(IO.Path.Combine(vPasta, "nfse.xml"))
        Assert.Equal("2024000077|AB12CD34|31|Comercial Pampa SA", String.Join("|", varNFSe.NFeIDE.NumeroNFe, varNFSe.NFeIDE.CodigoNF, varNFSe.NFeIDE.RPSNumero, varNFSe.NFeDestinatario.Nome))
        Assert.Equal(1000.0, varNFSe.NFeServicos(0).ValorServico)
        ' GeraNFSePDF writes to Path_DocumentoPDF, so the path is set first.
        varNFSe.Conector.Path_DocumentoPDF = IO.Path.Combine(vPasta, "nfse.pdf")
        varNFSe.GeraNFSePDF()
        Dim varTexto As String = TextoPDF(varNFSe.Conector.Path_DocumentoPDF)
        Assert.Matches("Alíquota \(%\)\s+1000,00", varTexto)
        ' In the totals row, 1000,00 of services less 20,00 gives 980,00, with two zero columns in
        ' between.
        Assert.Matches("Valor Total da Nota \(R\$\)\s+20,00\s+0\s+0\s+980,00\s+1000,00", varTexto)
        For Each varEsperado As String In {"RPS número 31", "Comercial Pampa SA", "Desenvolvimento de sistema de vendas", "1000,00", "980,00"}
            Assert.Contains(varEsperado, varTexto)
        Next

        ' With no connector, under a dot-decimal format, and a provider without trade name or contact.
        IO.File.WriteAllText(IO.Path.Combine(vPasta, "curta.xml"), System.Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(Amostra("nfse.xml")), "<NomeFantasia>.*?</NomeFantasia>|<Contato>.*?</Contato>", ""))
        ' Under invariant culture the read must still give 1000 for the service. With the contact
        ' removed from the file, the provider's Telefone is empty.
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Dim varCurta As New NFe_VeltaTia With {.Conector = Nothing}
        varCurta.LeiaXML_NFSe(IO.Path.Combine(vPasta, "curta.xml"))
        Assert.Equal("1000|Comercial Pampa SA|", varCurta.NFeServicos(0).ValorServico & "|" & varCurta.NFeDestinatario.Nome & "|" & varCurta.NFeEmitente.Telefone)
    End Sub

    <Fact>
    Sub Nfse_enviada_soma_o_iss_dos_servicos()
        Dim varNFSe As New NFe_VeltaTia
        varNFSe.Conector.Path_Conector = vPasta
        ' Two services, 1800 and 650, sum to 2450, and each tax below is its rate applied to that
        ' sum.
        varNFSe.NFeIDE.RPSNumero = "32"
        varNFSe.NFeEmitente.ISSQNPercentual = 3
        varNFSe.NFeDestinatario.CPF = "45.997.418/0001-53"
        varNFSe.NFeDestinatario.IRPorcentagem = 1.5
        varNFSe.NFeEmitente.CSLLPorcentagem = 1
        varNFSe.NFeServicos.Add(New NFeServico With {.ValorServico = 1800, .PisPorcentagem = 1, .CofinsPorcentagem = 3})
        varNFSe.NFeServicos.Add(New NFeServico With {.ValorServico = 650, .PisPorcentagem = 1, .CofinsPorcentagem = 3})
        Assert.True(varNFSe.GeraXML_NFSe())
        ' The request is written under Entrada/PNXmls/Transmissao in the connector folder and
        ' named from the RPS number padded to six digits.
        Dim varXML As XDocument = XDocument.Load(IO.Path.Combine(vPasta, "Entrada", "PNXmls", "Transmissao", "NFSe-000032.xml"))
        ' ISS is 2450 × 3% = 73.50, PIS 1% = 24.50, COFINS 3% = 73.50, IR 1.5% = 36.75 and CSLL 1%
        ' = 24.50. The values are written with dot decimals despite the pt-BR culture.
        Assert.Equal("73.50|24.50|73.50|36.75|24.50", String.Join("|", varXML...<ValISS>.Value, varXML...<ValPIS>.Value, varXML...<ValCOFINS>.Value, varXML...<ValIR>.Value, varXML...<ValCSLL>.Value))
    End Sub

    <Fact>
    Sub Arquivos_de_pedido_ao_conector()
        Dim varNFe As NFe_VeltaTia = Leia("nfe55.xml")
        ' Each request file is named after its type and the number padded to six digits.
        varNFe.Gera_Consulta_NFeNum("123")
        varNFe.Gera_Consulta_NFSeNum("31")
        varNFe.Gera_Cancel_NFSeNum("31")
        Dim varEntrada As String = IO.Path.Combine(vPasta, "Entrada", "PNXmls", "Transmissao")
        Dim varConsulta = XDocument.Load(IO.Path.Combine(varEntrada, "Cons_NFe-000123.xml"))
        ' The NFe query carries the issuer CNPJ of the note that was read, without its mask.
        Assert.Equal("NFe|11222333000181|123", String.Join("|", varConsulta...<ModeloDocumento>.Value, varConsulta...<CnpjEmissor>.Value, varConsulta...<NumeroInicial>.Value))
        Assert.Equal("NFSe|31", XDocument.Load(IO.Path.Combine(varEntrada, "Cons_NFSe-000031.xml"))...<ModeloDocumento>.Value & "|" & XDocument.Load(IO.Path.Combine(varEntrada, "Cons_NFSe-000031.xml"))...<NumeroInicial>.Value)
        ' The NFSe cancel file carries event type 110111 and the RPS number.
        Assert.Equal("110111|31", XDocument.Load(IO.Path.Combine(varEntrada, "Cancel_NFSe-000031.xml"))...<EveTp>.Value & "|" & XDocument.Load(IO.Path.Combine(varEntrada, "Cancel_NFSe-000031.xml"))...<RPSNumero>.Value)
    End Sub

    <Fact>
    Sub Confere_documentos_e_escreve_xml()
        Dim varChave As String = ""
        ' Confere_DFe accepts the note and returns its key, but refuses the correction letter.
        Assert.True(cXML.Confere_DFe(Amostra("nfe55.xml"), varChave))
        Assert.Equal(Chave55, varChave)
        Assert.False(cXML.Confere_DFe(Amostra("cce.xml"), varChave))
        ' Confere_CCe accepts the letter and returns the key of the note it corrects, but refuses
        ' the NFC-e.
        Assert.True(cXML.Confere_CCe(cXML.LeiaDFe(Amostra("cce.xml")), varChave))
        Assert.Equal(Chave55, varChave)
        Assert.False(cXML.Confere_CCe(cXML.LeiaDFe(Amostra("nfce65.xml")), varChave))
        ' XML_SelectNode counts positions from 1, so det 2 is the second item.
        Dim varInf As Xml.XmlNode = cXML.XML_SelectNode(cXML.LeiaDFe(Amostra("nfce65.xml")), "infNFe", 1)
        Assert.Equal("Borracha branca", cXML.XML_SelectNode(cXML.XML_SelectNode(varInf, "det", 2), "xProd", 1).InnerText)

        Dim varEscrita As New cXML
        ' The writer builds in call order: AddNode opens Pedido, ElementStr adds a child, EndNode
        ' closes Pedido, and XML_Finalize returns the XmlDocument.
        varEscrita.XML_AddNode("Pedido")
        varEscrita.XML_ElementStr("Numero", "42")
        varEscrita.XML_EndNode()
        Assert.Equal("42", varEscrita.XML_Finalize().SelectSingleNode("/Pedido/Numero").InnerText)
    End Sub

End Class
