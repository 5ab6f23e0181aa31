' Loads NF-e XML files into the class's properties. LeiaXML reads an invoice from
' Conector.Path_DocumentoXML and works out whether the NFe sits under an nfeProc wrapper. It then
' fills NFeIDE and NFeTotalizador itself, hands the issuer, recipient, transport, tax and
' installment sections to the PegueDados helpers, and builds the product and payment lists.
' LeiaCartaC reads a correction-letter event file and appends one entry to NFeEventos. Both return
' False when the file cannot be loaded or the root node is missing. Many values are read by child
' position rather than name, and dot decimals are turned into commas before formatting.
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports System.Data.Common
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Partial Public Class NFe_VeltaTia
    Implements IDisposable

#Region "Importar Documento"
    ''' <summary>
    ''' Ler um XML de NFe e preencher as propriedades
    ''' </summary>
    ''' <param name="varPathClienteXML">Se o caminho já estiver no objeto Conector, não precisa ser informado!</param>
    Public Function LeiaXML(Optional varPathClienteXML As String = "") As Boolean

        ' CrieNovaEstruturaClasses runs only when Conector is Nothing, and it must run first
        ' because the next line writes to Conector.
        If IsNothing(Conector) = True Then CrieNovaEstruturaClasses()
        ' An empty argument keeps whatever path Conector already holds.
        If varPathClienteXML <> "" Then Conector.Path_DocumentoXML = varPathClienteXML

        Dim docXML As XmlDocument = New XmlDocument()
        Dim nsManager As XmlNamespaceManager = New XmlNamespaceManager(docXML.NameTable)
        ' Every XPath below uses the nfe prefix, so it must be bound to the NF-e namespace URI.
        ' Without the binding, the queries would match nothing in a namespaced file.
        nsManager.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Dim myNodeName As String
        Dim nModel As XmlNode

        ' A file that cannot be read or parsed makes the method return False instead of throwing.
        Try
            docXML.Load(Conector.Path_DocumentoXML)
        Catch ex As Exception
            Return False
        End Try

        ' The first attempt assumes the nfeProc wrapper. If ide is not found there, myNodeName is
        ' emptied and NFe is tried as the root. Every later query prepends myNodeName, so both
        ' layouts share the same paths. With the wrapper, the path becomes
        ' "nfe:nfeProc/nfe:NFe/nfe:infNFe/nfe:ide".
        myNodeName = "nfe:nfeProc/"
        nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:ide", nsManager)
        If nModel Is Nothing Then
            myNodeName = ""
            nModel = docXML.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", nsManager)
        End If

        If nModel Is Nothing Then
            Return False
        Else
            ' The ide children are taken by position (indexes 2 to 6), not by name. An extra or
            ' missing element before them shifts every value.
            NFeIDE.NaturezaOp = nModel.ChildNodes(2).InnerText
            NFeIDE.TipoDoc = nModel.ChildNodes(3).InnerText
            NFeIDE.SerieNFe = nModel.ChildNodes(4).InnerText
            NFeIDE.NumeroNFe = cFormat.Digito6(nModel.ChildNodes(5).InnerText)
            NFeIDE.DataHoraEmissao = nModel.ChildNodes(6).InnerText
            ' The "T" in the timestamp is replaced by a space so CDate can parse it. The result is
            ' then re-rendered as day/month/year with 24-hour time.
            NFeIDE.DataHoraEmissao = CDate(NFeIDE.DataHoraEmissao.Replace("T", " ")).ToString("dd/MM/yyyy HH:mm:ss")
            ' dhSaiEnt is optional. When it sits at index 7, the entry/exit type moves to index 8;
            ' otherwise the type is read from index 7.
            If nModel.ChildNodes(7).Name = "dhSaiEnt" Then
                NFeIDE.DataHoraSaida = nModel.ChildNodes(7).InnerText
                NFeIDE.DataHoraSaida = CDate(NFeIDE.DataHoraSaida.Replace("T", " ")).ToString("dd/MM/yyyy HH:mm:ss")
                NFeIDE.TipoES = nModel.ChildNodes(8).InnerText
            Else
                NFeIDE.TipoES = nModel.ChildNodes(7).InnerText
            End If
            ' FirstChild is the first group under total (ICMSTot); its vNF is the invoice total.
            nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:total", nsManager).FirstChild
            ' nModel("vNF") returns the first child element named vNF. The total is stored as its
            ' raw dot-decimal text, without conversion.
            NFeTotalizador.ValorNFe = nModel("vNF").InnerText

            'pegueDadosEmitente XML
            nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:emit", nsManager)
            ' The helper receives Nothing when emit is absent and then leaves the issuer
            ' untouched.
            PegueDadosEmitente(nModel, NFeEmitente)

            'pegueDadosCliente Destinatário
            nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:dest", nsManager)
            PegueDadosDestinatario(nModel, NFeDestinatario)

            nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFeSupl/nfe:qrCode", nsManager)
            ' The qrCode element is optional. When present, its first child's text goes to
            ' PathImagemBarras.
            If nModel IsNot Nothing Then PathImagemBarras = nModel.ChildNodes(0).InnerText

            nModel = docXML.SelectSingleNode(myNodeName & "nfe:protNFe/nfe:infProt", nsManager)
            ' With a protocol block, the key and protocol number come from infProt children 2 and
            ' 4 by position. Otherwise the key is derived from the Id attribute of the first
            ' infNFe, and no protocol number is set.
            If IsNothing(nModel) = False Then
                NFeIDE.ChaveDocumento = nModel.ChildNodes(2).InnerText
                NFeIDE.NumeroProtocolo = nModel.ChildNodes(4).InnerText
            Else
                nModel = cXML.XML_SelectNode(docXML, "infNFe", 1)
                NFeIDE.ChaveDocumento = cFormat.Somente_Numero(nModel.Attributes("Id").InnerText, "")
            End If

            nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:transp", nsManager)
            ' The transport helper also gets the document, prefix and namespace manager, so it can
            ' run its own queries under either layout.
            PegueDadosTransportador(nModel, NFeTransportador, docXML, myNodeName, nsManager)

            ' This is the same first group under total that was used for vNF above.
            nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:total", nsManager).FirstChild
            PegueDadosImpostos(nModel)

            'pegueDadosDuplicatas XML
            nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:cobr", nsManager)
            PegueDadosDuplicatas(nModel, NFeDuplicatas)

            'pegue informações complementares
            nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:infAdic", nsManager)
            ' infAdic is optional. The value finally kept is the whole text of its first child
            ' with every ">" turned into a line break, so "A>B" is shown on two lines.
            If nModel IsNot Nothing Then
                'for cada informação
                nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:infAdic", nsManager).FirstChild
                If nModel IsNot Nothing Then
                    NFeIDE.InformacoesComplementares = nModel.ChildNodes(0).InnerText

                    Dim xInfAdic As String = nModel.InnerText.Replace(">", vbNewLine)
                    Dim exibeUmaLinha = False

                    NFeIDE.InformacoesComplementares = xInfAdic
                End If
            End If
            ' This call receives NFeDuplicatas, so it must come after PegueDadosDuplicatas has
            ' filled them.
            Call ConfigureNumeroProdutosPagina01_NFe(NFeDuplicatas)

            'for cada produto dentro do XML
            NFeProdutos = New List(Of NFeProduto)
            ' The running tax total is kept as a string and re-parsed with CDbl on each item. This
            ' assumes comma is the decimal separator, matching the dot-to-comma replacements
            ' throughout.
            NFeTotalizador.ValorTributoAproximado = "0,00"
            Dim i As Integer = 1
            ' XPath positions are 1-based, so i starts at 1. The loop stops at the first det
            ' without xProd: with three items, i = 4 finds nothing and exits.
            Do While True
                nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:xProd", nsManager)
                If nModel Is Nothing Then
                    Exit Do
                Else
                    Dim nProduto As NFeProduto = New NFeProduto

                    ' cProd, CFOP, cEAN, NCM, uCom, qCom, vUnCom and vProd are read without
                    ' checks. Every det must carry them, or the exception leaves the method.
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:cProd", nsManager)
                    nProduto.CodigoProduto = nModel.InnerText
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:CFOP", nsManager)
                    nProduto.CFOP = nModel.InnerText
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:cEAN", nsManager)
                    nProduto.CodigoBarras = nModel.InnerText
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:xProd", nsManager)
                    nProduto.Descricao = nModel.InnerText
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:NCM", nsManager)
                    nProduto.NCM = nModel.InnerText
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:uCom", nsManager)
                    nProduto.Unidade = nModel.InnerText
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:qCom", nsManager)
                    ' Whole quantities lose their decimals, and others get three decimals.
                    ' "2.0000" becomes 2, and "1.5" becomes "1,500".
                    nProduto.Quantidade = nModel.InnerText.Replace(".", ",")
                    If CDbl(nProduto.Quantidade) * 1 = Int(CDbl(nProduto.Quantidade) * 1) Then
                        nProduto.Quantidade = Int(CDbl(nProduto.Quantidade) * 1)
                    Else
                        nProduto.Quantidade = Format(CDbl(nProduto.Quantidade) * 1, "0.000")
                    End If
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:vUnCom", nsManager)
                    nProduto.ValorUnitario = cFormat.Moeda(nModel.InnerText.Replace(".", ","), "")
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:vProd", nsManager)
                    nProduto.ValorTotal = cFormat.Moeda(nModel.InnerText.Replace(".", ","), "")
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:vOutro", nsManager)
                    ' vOutro, vDesc and vFrete are optional; properties for absent elements stay
                    ' unset.
                    If nModel IsNot Nothing Then nProduto.OutrasDespesas = cFormat.Moeda(nModel.InnerText.Replace(".", ","), "")
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:vDesc", nsManager)
                    If nModel IsNot Nothing Then nProduto.Desconto = cFormat.Moeda(nModel.InnerText.Replace(".", ","), "")
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:prod/nfe:vFrete", nsManager)
                    If nModel IsNot Nothing Then nProduto.Frete = cFormat.Moeda(nModel.InnerText.Replace(".", ","), "")


                    'Captura valor dos tributos aproximados
                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:imposto/nfe:vTotTrib", nsManager)
                    ' vTotTrib from every item is added into the one invoice-wide total.
                    If nModel IsNot Nothing Then NFeTotalizador.ValorTributoAproximado = cFormat.Moeda(CDbl(NFeTotalizador.ValorTributoAproximado) + CDbl(nModel.InnerText.ToString().Replace(".", ",")), "")

                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:infAdProd", nsManager)
                    If nModel IsNot Nothing Then nProduto.ComplementoProduto = nModel.InnerText

                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:imposto/nfe:ICMS", nsManager)
                    ' FirstChild is the concrete ICMS group under the ICMS wrapper, and its
                    ' children are matched by name. orig assigns CST, then CST or CSOSN is
                    ' appended. Origin "0" with CST "00" gives "000". This relies on orig coming
                    ' before the code in element order.
                    For Each var In nModel.FirstChild
                        If var.Name.ToString.ToLower = "orig" Then nProduto.CST = var.InnerText
                        If var.Name.ToString.ToUpper = "CST" Then nProduto.CST += var.InnerText
                        If var.Name.ToString.ToUpper = "CSOSN" Then nProduto.CST += var.InnerText
                        If var.Name = "vBC" Then nProduto.ICMS_Normal_BaseValor = cFormat.Moeda(var.InnerText.ToString.Replace(".", ","), "")
                        If var.Name = "vICMSDeson" Then nProduto.ICMS_Desonerado = cFormat.Moeda(var.InnerText.ToString.Replace(".", ","), "")
                        ' pICMS is stored as a number, while the other ICMS fields are kept as
                        ' formatted strings.
                        If var.Name = "pICMS" Then nProduto.ICMS_Normal_Perc = CDbl(cFormat.Moeda(var.InnerText.ToString.Replace(".", ","), "")) * 1
                        If var.Name = "vICMS" Then nProduto.ICMS_Normal_ValorICMS = cFormat.Moeda(var.InnerText.ToString.Replace(".", ","), "")
                        If var.Name = "vBCST" Then nProduto.ICMS_ST_BaseValor = cFormat.Moeda(var.InnerText.ToString.Replace(".", ","), "")
                        If var.Name = "pICMSST" Then nProduto.ICMS_ST_Perc = cFormat.Moeda(var.InnerText.ToString.Replace(".", ","), "")
                        If var.Name = "vICMSST" Then nProduto.ICMS_ST_ValorICMS = cFormat.Moeda(var.InnerText.ToString.Replace(".", ","), "")
                        If var.Name = "vFCPST" Then nProduto.ICMS_FCPST = cFormat.Moeda(var.InnerText.ToString.Replace(".", ","), "")

                    Next

                    nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:det[" & i & "]/nfe:imposto", nsManager)
                    ' The IPI, PIS and COFINS groups are looked up under this item's imposto node.
                    ' A missing field throws inside its Try and leaves that property unset.
                    Dim iIPI As XmlNode = cXML.XML_SelectNode(nModel, "IPI", 1)

                    'Preenche os dados de IPI
                    If IsNothing(iIPI) = False Then
                        ' vIPI and pIPI have separate Try blocks, so a group without pIPI still
                        ' keeps vIPI.
                        Try
                            nProduto.ValorIPI = cXML.XML_SelectNode(iIPI, "vIPI", 1).InnerText.Replace(".", ",")
                        Catch ex As Exception
                        End Try
                        Try
                            nProduto.AliqIPI = cXML.XML_SelectNode(iIPI, "pIPI", 1).InnerText.Replace(".", ",")
                        Catch ex As Exception
                        End Try
                    End If

                    'Preenche os dados de PIS
                    Dim iPIS As XmlNode = cXML.XML_SelectNode(nModel, "PIS", 1)
                    If IsNothing(iPIS) = False Then
                        ' One Try covers all four PIS fields. The first missing field stops the
                        ' rest: with no vBC, only CSTPIS is kept.
                        Try
                            nProduto.CSTPIS = cXML.XML_SelectNode(iPIS, "CST", 1).InnerText
                            nProduto.BasePIS = cXML.XML_SelectNode(iPIS, "vBC", 1).InnerText.Replace(".", ",")
                            nProduto.AliquotaPIS = cXML.XML_SelectNode(iPIS, "pPIS", 1).InnerText.Replace(".", ",")
                            nProduto.ValorPIS = cXML.XML_SelectNode(iPIS, "vPIS", 1).InnerText.Replace(".", ",")
                        Catch ex As Exception
                        End Try
                    End If

                    'Preenche os dados de Cofins
                    Dim iCofins As XmlNode = cXML.XML_SelectNode(nModel, "Cofins", 1)
                    If IsNothing(iCofins) = False Then
                        Try
                            nProduto.CSTCofins = cXML.XML_SelectNode(iCofins, "CST", 1).InnerText
                            nProduto.BaseCofins = cXML.XML_SelectNode(iCofins, "vBC", 1).InnerText.Replace(".", ",")
                            nProduto.AliquotaCofins = cXML.XML_SelectNode(iCofins, "pCOFINS", 1).InnerText.Replace(".", ",")
                            nProduto.ValorCofins = cXML.XML_SelectNode(iCofins, "vCOFINS", 1).InnerText.Replace(".", ",")
                        Catch ex As Exception
                        End Try
                    End If

                    NFeProdutos.Add(nProduto)
                    i += 1
                End If
            Loop

            'Pegando dados de pagamento

            nModel = docXML.SelectSingleNode(myNodeName & "nfe:NFe/nfe:infNFe/nfe:pag", nsManager)
            ' Each detPag of pag is one payment, with its code in tPag and its amount in vPag.
            For Each pgto As System.Xml.XmlElement In nModel.SelectNodes("nfe:detPag", nsManager)

                ' pag is used without a null check, so the file must contain it. Each tPag code
                ' maps to a fixed description; for example, "03" gives "Cartão de Crédito". Codes
                ' not listed keep no description.
                Dim FormaPgto = New NFeFormasPagamentos
                FormaPgto.Codigo = pgto("tPag").InnerText
                FormaPgto.Valor = cFormat.Moeda(pgto("vPag").InnerText.Replace(".", ","), "")
                If FormaPgto.Codigo = "01" Then FormaPgto._Descricao = "Dinheiro"
                If FormaPgto.Codigo = "02" Then FormaPgto._Descricao = "Cheque"
                If FormaPgto.Codigo = "03" Then FormaPgto._Descricao = "Cartão de Crédito"
                If FormaPgto.Codigo = "04" Then FormaPgto._Descricao = "Cartão de Débito"
                If FormaPgto.Codigo = "05" Then FormaPgto._Descricao = "Crédito Loja"
                If FormaPgto.Codigo = "10" Then FormaPgto._Descricao = "Vale Alimentação"
                If FormaPgto.Codigo = "11" Then FormaPgto._Descricao = "Vale Refeição"
                If FormaPgto.Codigo = "12" Then FormaPgto._Descricao = "Vale Presente"
                If FormaPgto.Codigo = "13" Then FormaPgto._Descricao = "Vale Combustível"
                If FormaPgto.Codigo = "15" Then FormaPgto._Descricao = "Boleto bancário"
                If FormaPgto.Codigo = "90" Then FormaPgto._Descricao = "Sem pagamento"
                If FormaPgto.Codigo = "99" Then FormaPgto._Descricao = "Outros"

                ' Payments are appended, so calling LeiaXML twice on the same object adds them a
                ' second time.
                Me.NFePagamento.ListaPagamentos.Add(FormaPgto)
            Next

            ' Setting the function name sets the return value. It is reached only if every section
            ' above was read without an exception.
            LeiaXML = True
        End If
    End Function
    ''' <summary>
    ''' Ler um documento de carta de correção e preencher as propriedades
    ''' </summary>
    ''' <param name="varPathClienteXML">Se o caminho já estiver no objeto Conector, não precisa ser informado!</param>
    Public Function LeiaCartaC(Optional varPathClienteXML As String = "") As Boolean
        ' This has the same ordering rule as in LeiaXML: the structure must exist before Conector
        ' is written.
        If IsNothing(Conector) = True Then CrieNovaEstruturaClasses()

        If varPathClienteXML <> "" Then Conector.Path_DocumentoXML = varPathClienteXML

        Dim docXML As XmlDocument = New XmlDocument()
        Dim nModel As XmlNode = Nothing
        Dim oModel As XmlNode = Nothing
        Dim NFeEventos As NFeEventos

        Try
            docXML.Load(Conector.Path_DocumentoXML)
        Catch ex As Exception
            Return False
        End Try
        ' Only the evento root is checked for Nothing. The fields read after it, and retEvento,
        ' must be present or an exception escapes.
        nModel = cXML.XML_SelectNode(docXML, "evento", 1)
        If IsNothing(nModel) Then Return False
        NFeEventos = New NFeEventos
        oModel = cXML.XML_SelectNode(nModel, "cOrgao", 1)
        NFeEventos.Orgao = oModel.InnerText
        oModel = cXML.XML_SelectNode(nModel, "CNPJ", 1)
        NFeEventos.CNPJEmitente = oModel.InnerText
        oModel = cXML.XML_SelectNode(nModel, "chNFe", 1)
        NFeEventos.Chave = oModel.InnerText
        ' The 44-digit access key places the series at offsets 22 to 24 and the number at 25 to
        ' 33. Both keep their leading zeros, for example "001".
        NFeEventos.Serie = oModel.InnerText.Substring(22, 3)
        NFeEventos.NumeroNFe = oModel.InnerText.Substring(25, 9)
        oModel = cXML.XML_SelectNode(nModel, "dhEvento", 1)
        NFeEventos.DataEvento = oModel.InnerText
        ' The event time gets the same "T"-to-space parse and day/month/year rendering as the
        ' emission date.
        NFeEventos.DataEvento = CDate(NFeEventos.DataEvento.ToString.Replace("T", " ")).ToString("dd/MM/yyyy HH:mm:ss")
        oModel = cXML.XML_SelectNode(nModel, "descEvento", 1)
        NFeEventos.DescricaoEvento = oModel.InnerText
        oModel = cXML.XML_SelectNode(nModel, "xCorrecao", 1)
        NFeEventos.DescricaoCorrecao = oModel.InnerText

        ' retEvento holds the authority's reply, which supplies the protocol and the recipient
        ' CNPJ.
        nModel = cXML.XML_SelectNode(docXML, "retEvento", 1)
        oModel = cXML.XML_SelectNode(nModel, "nProt", 1)
        NFeEventos.Protocolo = oModel.InnerText
        oModel = cXML.XML_SelectNode(nModel, "CNPJDest", 1)
        NFeEventos.CNPJDestinatario = oModel.InnerText

        ' Me.NFeEventos is the class-level list, distinct from the local variable of the same
        ' name. Each successful call appends one event.
        Me.NFeEventos.Add(NFeEventos)

        Return True

    End Function
    ''' <summary>
    ''' Nothing is done when node is Nothing. The CNPJ and name are taken from children 0 and 1 by
    ''' position, while the address fields are looked up by name and each one is optional.
    ''' </summary>
    Private Sub PegueDadosEmitente(ByRef node As XmlNode, emitente As NFeEmitente)
        If node IsNot Nothing Then
            emitente.CNPJ = cFormat.Format_CPFCNPJ(node.ChildNodes(0).InnerText)
            emitente.Nome = node.ChildNodes(1).InnerText
            Dim nModel As XmlNode
            nModel = cXML.XML_SelectNode(node, "enderEmit", 1)
            nModel = cXML.XML_SelectNode(node, "xLgr", 1)
            If IsNothing(nModel) = False Then emitente.End_Rua = nModel.InnerText
            nModel = cXML.XML_SelectNode(node, "nro", 1)
            If IsNothing(nModel) = False Then emitente.End_Numero = nModel.InnerText
            nModel = cXML.XML_SelectNode(node, "xCpl", 1)
            If IsNothing(nModel) = False Then emitente.End_Complemento = nModel.InnerText
            nModel = cXML.XML_SelectNode(node, "xBairro", 1)
            If IsNothing(nModel) = False Then emitente.End_Bairro = nModel.InnerText
            nModel = cXML.XML_SelectNode(node, "cMun", 1)
            If IsNothing(nModel) = False Then emitente.CodigoMunicipio = nModel.InnerText
            nModel = cXML.XML_SelectNode(node, "xMun", 1)
            If IsNothing(nModel) = False Then emitente.Municipio = nModel.InnerText
            nModel = cXML.XML_SelectNode(node, "UF", 1)
            If IsNothing(nModel) = False Then emitente.UF = nModel.InnerText
            nModel = cXML.XML_SelectNode(node, "CEP", 1)
            If IsNothing(nModel) = False Then emitente.CEP = nModel.InnerText
            nModel = cXML.XML_SelectNode(node, "IE", 1)
            ' The registration is split after its third character. "123456789" becomes
            ' "123/456789".
            If IsNothing(nModel) = False Then emitente.InscricaoEstadual = Mid(nModel.InnerText, 1, 3) + "/" + Mid(nModel.InnerText, 4, 99)
            nModel = cXML.XML_SelectNode(node, "IEST", 1)
            nModel = cXML.XML_SelectNode(node, "fone", 1)
            If IsNothing(nModel) = False Then emitente.Telefone = nModel.InnerText
        End If
    End Sub
#End Region

End Class
