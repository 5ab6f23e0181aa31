' Computes service-invoice taxes into the shared totalizer, rewrites those totals as two-decimal
' dot-separated values, and fills the class's identification, emitter, recipient, service and
' totalizer objects from an issued NFS-e response XML. CalculeImpostos_NFSe reads percentages from
' NFeDestinatario, NFeEmitente and each NFeServicos item and adds the results into NFeTotalizador.
' Formata_Totalizadores_NFSe then reformats those same totals and depends on the ISSQNRetido code
' the calculation sets, so it belongs after it. LeiaXML_NFSe works on its own, building the
' structure when Conector is missing before reading the file.
Imports System.Security
Imports System.ServiceModel
Imports System.Xml

Partial Public Class NFe_VeltaTia
    Implements IDisposable
#Region "Variaveis"

#End Region
    ''' <summary>
    ''' Each item's taxes are derived from its ValorServico, and the totals grow with +=, so they
    ''' keep whatever they held before the call; running it twice on the same items doubles every
    ''' total.
    ''' </summary>
    Private Sub CalculeImpostos_NFSe()
        NFeDestinatario.TributaNFSePICConfins = True
        ' When the value returned by cFormat.Somente_Numero for the recipient's CPF field has
        ' length 11, PIS/COFINS taxation is switched off; any other length, including 14, leaves
        ' it on.
        If Len(cFormat.Somente_Numero(NFeDestinatario.CPF, "")) = 11 Then
            NFeDestinatario.TributaNFSePICConfins = False
        End If

        Dim iIss As Integer = NFeEmitente.ISSQNPercentual

        ' Code 1 means the recipient withholds ISS and 2 means it does not;
        ' Formata_Totalizadores_NFSe compares against "2" to reset the net total.
        If NFeDestinatario.SubstitutoTrib Then
            NFeTotalizador.ISSQNRetido = 1
        Else
            NFeTotalizador.ISSQNRetido = 2
        End If

        ' These percentages are zeroed on the shared recipient and emitter objects, so the change
        ' persists after the call and affects later calculations.
        If Not NFeDestinatario.TributaNFSePICConfins Then
            NFeDestinatario.IRPorcentagem = 0
            NFeEmitente.INSSPorcentagem = 0
            NFeEmitente.CSLLPorcentagem = 0
        End If

        For Each nfsItem As NFeServico In NFeServicos
            If Not NFeDestinatario.TributaNFSePICConfins Then
                nfsItem.PisPorcentagem = 0
                nfsItem.CofinsPorcentagem = 0
            End If

            ' Each value is rounded to two places through Format; for example, a 1000 service with
            ' PIS 0.65%, COFINS 3% and ISS 5% gives 6.50, 30.00 and 50.00.
            nfsItem.ISSQNBaseCalc = Format(nfsItem.ValorServico, "0.00")
            nfsItem.PisValor = Format(nfsItem.ValorServico * (nfsItem.PisPorcentagem / 100), "0.00")
            nfsItem.CofinsValor = Format(nfsItem.ValorServico * (nfsItem.CofinsPorcentagem / 100), "0.00")
            ' IR takes its rate from the recipient, while ISS and CSLL take theirs from the
            ' emitter; PIS and COFINS use the item's own rates.
            nfsItem.IRValor = Format(nfsItem.ValorServico * (NFeDestinatario.IRPorcentagem / 100), "0.00")
            nfsItem.ISSQNValor = Format(nfsItem.ValorServico * (NFeEmitente.ISSQNPercentual / 100), "0.00")
            nfsItem.CSLLValor = Format(nfsItem.ValorServico * (NFeEmitente.CSLLPorcentagem / 100), "0.00")


            With NFeTotalizador

                .ValorTotalLiquido += nfsItem.ValorServico
                .ValorTotalServicos += nfsItem.ValorServico
                .ValorBaseCalculo += nfsItem.ValorServico

                .ValorTotalISSQN += nfsItem.ISSQNValor
                .ValorTotalPIS += nfsItem.PisValor
                .ValorTotalCOFINS += nfsItem.CofinsValor
                .ValorTotalIR += nfsItem.IRValor
                .ValorTotalCSLL += nfsItem.CSLLValor

                ' With withholding, the item's ISS moves into ISSQNValorRetido and is subtracted
                ' from the net total: a 1000 service with 50 ISS leaves a net of 950.
                If NFeDestinatario.SubstitutoTrib Then
                    .ISSQNValorRetido += nfsItem.ISSQNValor
                    .ValorTotalLiquido -= nfsItem.ISSQNValor
                End If

            End With
        Next
    End Sub

    ''' <summary>
    ''' Each amount is turned to text, parsed with the current culture, formatted with two decimals
    ''' and has commas replaced by dots; under a comma-decimal culture 1234,5 becomes "1234.50".
    ''' </summary>
    Private Sub Formata_Totalizadores_NFSe()

        With Me.NFeTotalizador
            ' Deductions are summed before formatting so the sum is formatted along with the other
            ' totals.
            .ValorTotalDeducoes = .ValorDescCond + .ValorDescIncond
            .ISSQNValorRetido = Replace(Format(Convert.ToDouble(.ISSQNValorRetido.ToString()), "0.00"), ",", ".")

            .ValorTotalPIS = Replace(Format(Convert.ToDouble(.ValorTotalPIS.ToString()), "0.00"), ",", ".")
            .ValorTotalCOFINS = Replace(Format(Convert.ToDouble(.ValorTotalCOFINS.ToString()), "0.00"), ",", ".")
            .ValorTotalISSQN = Replace(Format(Convert.ToDouble(.ValorTotalISSQN.ToString()), "0.00"), ",", ".")
            .ValorTotalCSLL = Replace(Format(Convert.ToDouble(.ValorTotalCSLL.ToString()), "0.00"), ",", ".")
            .ValorTotalIR = Replace(Format(Convert.ToDouble(.ValorTotalIR.ToString()), "0.00"), ",", ".")

            .ValorTotalServicos = Replace(Format(Convert.ToDouble(.ValorTotalServicos.ToString()), "0.00"), ",", ".")
            .ValorBaseCalculo = Replace(Format(Convert.ToDouble(.ValorBaseCalculo.ToString()), "0.00"), ",", ".")
            .ValorTotalLiquido = Replace(Format(Convert.ToDouble(.ValorTotalLiquido.ToString()), "0.00"), ",", ".")
            .ValorTotalDeducoes = Replace(Format(Convert.ToDouble(.ValorTotalDeducoes.ToString()), "0.00"), ",", ".")

            ' The note total always equals the services total; when ISS is not withheld the net
            ' total is reset to the services total, discarding any deductions from the
            ' calculation.
            .ValorTotalNota = .ValorTotalServicos
            If .ISSQNRetido = "2" Then
                .ValorTotalLiquido = .ValorTotalServicos
            End If

        End With
    End Sub
    ''' <summary>
    ''' Returns the fixed code "100" regardless of any state of the object.
    ''' </summary>
    Public Function RetornoRPS_NFSe() As String
        Return "100"
    End Function

    ''' <summary>
    ''' A non-empty argument replaces Conector.Path_DocumentoXML; an empty one keeps the path
    ''' already stored there.
    ''' </summary>
    Public Sub LeiaXML_NFSe(Optional varPathClienteXML As String = "")

        ' Conector must exist before its path is read or written below.
        If IsNothing(Conector) Then
            CrieNovaEstruturaClasses()
        End If

        If varPathClienteXML <> "" Then
            Conector.Path_DocumentoXML = varPathClienteXML
        End If

        'Abre arquivo e carrega XML
        Dim doc As XmlDocument = New XmlDocument()
        ' A file that cannot be loaded or parsed shows a message and returns before any field is
        ' changed.
        Try
            doc.Load(Conector.Path_DocumentoXML)
        Catch ex As Exception
            MsgBox("Não foi possível abrir o arquivo no formato XML de nota fiscal eletrônica." & vbCrLf & _
                   "Solicite outro arquivo.", MsgBoxStyle.Information, "Arquivo corrompido")
            Exit Sub
        End Try


        '==============================================================================================================================
        'Declaração de variáveis Xpath        

        'XNode é a raiz do xml 
        Dim xNode As XmlNode

        'XPath representa o caminho (caminho do xml)
        Dim xPath As String
        '==============================================================================================================================
        '1 ) Endereço de nodes dentro do XML
        '==============================================================================================================================

        'Raiz NFe Exceto Soma
        xPath = "EnviarLoteRpsSincronoResposta/"
        ' The synchronous batch response root is tried first, then the RPS consultation root; if
        ' neither matches, the method ends silently with nothing filled.
        xNode = doc.SelectSingleNode(xPath + "ListaNfse/CompNfse/Nfse/InfNfse")
        If xNode Is Nothing Then
            xNode = doc.SelectSingleNode("ConsultarNfseRpsResposta/CompNfse/Nfse/InfNfse")
        End If
        If xNode IsNot Nothing Then
            'Dados do IDE da NF-e
            Me.NFeIDE.NumeroNFe = xNode.SelectSingleNode("Numero").InnerText.ToString
            Me.NFeIDE.DataHoraEmissao = xNode.SelectSingleNode("DataEmissao").InnerText.ToString
            Me.NFeIDE.CodigoNF = xNode.SelectSingleNode("CodigoVerificacao").InnerText.ToString
            Me.NFeTotalizador.ValorBaseCalculo = xNode.SelectSingleNode("ValoresNfse/BaseCalculo").InnerText.ToString
            Me.NFeTotalizador.ValorAliquotaISSQN = xNode.SelectSingleNode("ValoresNfse/Aliquota").InnerText.ToString
            Me.NFeTotalizador.ValorTotalISSQN = xNode.SelectSingleNode("ValoresNfse/ValorIss").InnerText.ToString
            Me.NFeTotalizador.ValorTotalLiquido = xNode.SelectSingleNode("ValoresNfse/ValorLiquidoNfse").InnerText.ToString


            'Dados do emissor
            Me.NFeEmitente.CNPJ = xNode.SelectSingleNode("PrestadorServico/IdentificacaoPrestador/CpfCnpj").InnerText.ToString
            Me.NFeEmitente.InscricaoMunicipal = xNode.SelectSingleNode("PrestadorServico/IdentificacaoPrestador/InscricaoMunicipal").InnerText.ToString
            Me.NFeEmitente.Nome = xNode.SelectSingleNode("PrestadorServico/RazaoSocial").InnerText.ToString
            ' Optional elements use the null-conditional operator and fall back to an empty string
            ' when absent.
            Me.NFeEmitente.NomeFantasia = If(xNode.SelectSingleNode("PrestadorServico/NomeFantasia")?.InnerText, "")
            Me.NFeEmitente.End_Rua = xNode.SelectSingleNode("PrestadorServico/Endereco/Endereco").InnerText.ToString
            Me.NFeEmitente.End_Numero = xNode.SelectSingleNode("PrestadorServico/Endereco/Numero").InnerText.ToString
            Me.NFeEmitente.End_Bairro = xNode.SelectSingleNode("PrestadorServico/Endereco/Bairro").InnerText.ToString
            Me.NFeEmitente.CodigoMunicipio = xNode.SelectSingleNode("PrestadorServico/Endereco/CodigoMunicipio").InnerText.ToString
            Me.NFeEmitente.UF = xNode.SelectSingleNode("PrestadorServico/Endereco/Uf").InnerText.ToString
            Me.NFeEmitente.CEP = xNode.SelectSingleNode("PrestadorServico/Endereco/Cep").InnerText.ToString
            Me.NFeEmitente.Telefone = If(xNode.SelectSingleNode("PrestadorServico/Contato/Telefone")?.InnerText, "")
            Me.NFeEmitente.E_mail = If(xNode.SelectSingleNode("PrestadorServico/Contato/Email")?.InnerText, "")


            'RPS
            Me.NFeIDE.RPSNumero = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Rps/IdentificacaoRps/Numero").InnerText.ToString
            Me.NFeIDE.RPSSerie = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Rps/IdentificacaoRps/Serie").InnerText.ToString
            Me.NFeIDE.RPSTipo = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Rps/IdentificacaoRps/Tipo").InnerText.ToString

            'Serviço
            Dim nsItem As New NFeServico
            ' Invariant culture makes "1500.00" parse as 1500 on any machine, while the totalizer
            ' below keeps the raw text unchanged.
            nsItem.ValorServico = Convert.ToDouble(xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Servico/Valores/ValorServicos").InnerText.ToString, Globalization.CultureInfo.InvariantCulture)
            Me.NFeTotalizador.ValorTotalServicos = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Servico/Valores/ValorServicos").InnerText.ToString
            Me.NFeTotalizador.ValorTotalNota = Me.NFeTotalizador.ValorTotalServicos
            nsItem.CNAE = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Servico/CodigoCnae").InnerText.ToString
            nsItem.CodigoServicoMun = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Servico/CodigoTributacaoMunicipio").InnerText.ToString
            nsItem.Descricao = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Servico/Discriminacao").InnerText.ToString

            ' The item is appended to the existing collection, so reading a second file, or the
            ' same one again, adds another service instead of replacing it.
            Me.NFeServicos.Add(nsItem)

            'Dados do destinatário
            Me.NFeDestinatario.CPF = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Tomador/IdentificacaoTomador/CpfCnpj").InnerText.ToString
            Me.NFeDestinatario.Nome = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Tomador/RazaoSocial").InnerText.ToString
            Me.NFeDestinatario.Logradouro = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Tomador/Endereco/Endereco").InnerText.ToString
            Me.NFeDestinatario.Numero = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Tomador/Endereco/Numero").InnerText.ToString
            Me.NFeDestinatario.Bairro = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Tomador/Endereco/Bairro").InnerText.ToString
            Me.NFeDestinatario.CodigoMunicipio = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Tomador/Endereco/CodigoMunicipio").InnerText.ToString
            Me.NFeDestinatario.UF = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Tomador/Endereco/Uf").InnerText.ToString
            Me.NFeDestinatario.CodigoPais = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Tomador/Endereco/CodigoPais").InnerText.ToString
            Me.NFeDestinatario.CEP = xNode.SelectSingleNode("DeclaracaoPrestacaoServico/InfDeclaracaoPrestacaoServico/Tomador/Endereco/Cep").InnerText.ToString

        End If

    End Sub


End Class
