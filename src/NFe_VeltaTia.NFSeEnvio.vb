' Builds the XML request files for an NFS-e (RPS) exchange and saves each one into the connector's
' Entrada\PNXmls\Transmissao folder, with a file name built from the RPS number padded to six
' digits. GeraXML_NFSe first calls Valide_NFSe, which calls CalculeImpostos_NFSe and
' Formata_Totalizadores_NFSe and then checks the required fields. The issue XML reads the totals
' those calls fill in. The query and cancel builders need only an RPS number plus the emitter CNPJ
' and environment type already set on the object. All three write into the shared
' Me.Conector.Doc_PNxml, so it holds whichever document was built last.
Imports System.Xml
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates

Partial Public Class NFe_VeltaTia
    Implements IDisposable

    ''' <summary>
    ''' Gera o Arquivo de NFSe Padrão Veltatia (RPS)
    ''' </summary>
    Public Function GeraXML_NFSe(Optional ByRef varMsg As String = "") As Boolean
        ' Validation must run first because it fills and formats the totalizer values read by the
        ' XML below. On False the function exits with its default result, False, and no file is
        ' written.
        If Valide_NFSe(Me) = False Then Exit Function

        Dim varAlqISSQN As Double = 5.0

        ' Joins the date and time into the form yyyy-MM-ddTHH:mm:ss. The same string is later used
        ' for both dEmis and dCompetencia.
        Me.NFeIDE.DataHoraEmissao = Format(Date.Now, "yyyy-MM-dd") & "T" & Format(TimeOfDay, "HH:mm:ss")
        ' Nature of operation and status are always forced to "1" here, overwriting any value a
        ' caller set before generating.
        Me.NFeIDE.NaturezaOp = "1"
        Me.NFeIDE.Status = "1"

        Try
            If IsNumeric(NFeServicos(0).ISSQNValor) = True Then
                varAlqISSQN = NFeServicos(0).ISSQNValor
            End If
        Catch ex As Exception

        End Try

        ' Appends a backslash when the path ends in neither "\" nor "/". This changes
        ' Path_Conector on the connector itself, so later calls see the adjusted value.
        If Right(Me.Conector.Path_Conector, 1) <> "\" And Right(Me.Conector.Path_Conector, 1) <> "/" Then Me.Conector.Path_Conector &= "\"
        Dim varArquivoNFSe As String = Me.Conector.Path_Conector & "\Entrada\PNXmls\Transmissao\"
        cFile.MKDirSub(varArquivoNFSe)
        ' Multiplying by 1 forces RPSNumero to a number before formatting, so RPS "42" gives
        ' NFSe-000042.xml. A non-numeric value makes this step throw before any XML is built.
        varArquivoNFSe = varArquivoNFSe & "NFSe-" & Format(Me.NFeIDE.RPSNumero * 1, "000000") & ".xml"

        ' Only the first service, NFeServicos(0), is written, so any further services do not reach
        ' the file. Emitter data fills Prestador, totalizer values fill Valores, and the recipient
        ' fills Tomador.
        With Me.Conector
            ' An embedded If that returns Nothing adds no node, so ItemRespRetencao appears only
            ' when SubstitutoTrib is True. Recipient documents whose digit count is not 11,
            ' including empty or 14-digit ones, go into TomaCNPJ, while exactly 11 digits go into
            ' TomaCPF. Commas in the ISS rate and value become points, so "2,50" is written as
            ' "2.50". Hyphens are removed from the description and its complement before they are
            ' joined with a space. Trim then drops the trailing space when the complement is
            ' empty.
            .Doc_PNxml = <?xml version="1.0"?>
                         <Envio>
                             <ModeloDocumento>NFSe</ModeloDocumento>
                             <Versao>1.00</Versao>

                             <RPS>
                                 <RPSNumero><%= Me.NFeIDE.RPSNumero %></RPSNumero>
                                 <RPSSerie><%= Me.NFeIDE.RPSSerie %></RPSSerie>
                                 <RPSTipo><%= Me.NFeIDE.RPSTipo %></RPSTipo>
                                 <dEmis><%= Me.NFeIDE.DataHoraEmissao %></dEmis>
                                 <dCompetencia><%= Me.NFeIDE.DataHoraEmissao %></dCompetencia>
                                 <natOp><%= Me.NFeIDE.NaturezaOp %></natOp>
                                 <RegEspTrib><%= Me.NFeEmitente.RegEspTrib %></RegEspTrib>
                                 <OptSN><%= Me.NFeEmitente.OptanteSN %></OptSN>
                                 <IncCult><%= Me.NFeEmitente.IncentivadorCultural %></IncCult>
                                 <Status><%= Me.NFeIDE.Status %></Status>
                                 <tpAmb><%= Me.NFeIDE.TipoAmbiente %></tpAmb>

                                 <Prestador>
                                     <CNPJ_prest><%= cFormat.Somente_Numero(Me.NFeEmitente.CNPJ, "") %></CNPJ_prest>
                                     <xNome><%= cFormat.ASCII_Puro(Me.NFeEmitente.Nome) %></xNome>
                                     <IM><%= Me.NFeEmitente.InscricaoMunicipal %></IM>
                                     <enderPrest>
                                         <TPEnd>R.</TPEnd>
                                         <xLgr><%= cFormat.ASCII_Puro(Me.NFeEmitente.End_Rua) %></xLgr>
                                         <nro><%= Me.NFeEmitente.End_Numero %></nro>
                                         <xBairro><%= Me.NFeEmitente.End_Bairro %></xBairro>
                                         <cMun><%= Me.NFeEmitente.CodigoMunicipio %></cMun>
                                         <UF><%= Me.NFeEmitente.UF %></UF>
                                         <CEP><%= cFormat.Somente_Numero(Me.NFeEmitente.CEP, "") %></CEP>
                                         <fone><%= cFormat.Somente_Numero(Me.NFeEmitente.Telefone, "") %></fone>
                                         <Email><%= Me.NFeEmitente.E_mail %></Email>
                                     </enderPrest>
                                 </Prestador>

                                 <Servico>
                                     <Valores>
                                         <ValServicos><%= Me.NFeTotalizador.ValorTotalServicos %></ValServicos>
                                         <ValDeducoes><%= Me.NFeTotalizador.ValorTotalDeducoes %></ValDeducoes>
                                         <ValPIS><%= Me.NFeTotalizador.ValorTotalPIS %></ValPIS>
                                         <ValCOFINS><%= Me.NFeTotalizador.ValorTotalCOFINS %></ValCOFINS>
                                         <ISSRetido><%= Me.NFeTotalizador.ISSQNRetido %></ISSRetido>
                                         <%= If(Me.NFeDestinatario.SubstitutoTrib = True, _
                                                <ItemRespRetencao>1</ItemRespRetencao>, _
                                                Nothing _
                                                ) %>
                                         <ValINSS>0</ValINSS>
                                         <ValCSLL><%= Me.NFeTotalizador.ValorTotalCSLL %></ValCSLL>
                                         <ValIR><%= Me.NFeTotalizador.ValorTotalIR %></ValIR>
                                         <ValISSRetido><%= Me.NFeTotalizador.ISSQNValorRetido %></ValISSRetido>

                                         <ValBaseCalculo><%= Me.NFeTotalizador.ValorBaseCalculo %></ValBaseCalculo>

                                         <ValAliqISS><%= Me.NFeTotalizador.ValorAliquotaISSQN.Replace(",", ".") %></ValAliqISS>
                                         <ValISS><%= Me.NFeTotalizador.ValorTotalISSQN.Replace(",", ".") %></ValISS>

                                         <ValLiquido><%= Me.NFeTotalizador.ValorTotalLiquido %></ValLiquido>

                                         <ValDescIncond><%= Me.NFeTotalizador.ValorDescIncond %></ValDescIncond>
                                         <ValDescCond><%= Me.NFeTotalizador.ValorDescCond %></ValDescCond>
                                     </Valores>

                                     <IteListServico><%= Me.NFeServicos(0).CodigoServicoMun %></IteListServico>
                                     <Cnae><%= Me.NFeServicos(0).CNAE %></Cnae>
                                     <TributMunicipio><%= Me.NFeServicos(0).CodigoServicoMun %></TributMunicipio>
                                     <Discriminacao><%= Trim(cFormat.ASCII_Puro(Me.NFeServicos(0).Descricao.Replace("-", "")) & " " & cFormat.ASCII_Puro(Me.NFeServicos(0).DescricaoComplemento.Replace("-", ""))) %></Discriminacao>

                                     <cMun><%= Me.NFeEmitente.CodigoMunicipio %></cMun>
                                     <cMunIncidencia><%= Me.NFeEmitente.CodigoMunicipio %></cMunIncidencia>
                                 </Servico>

                                 <Tomador>
                                     <%= If(Len(cFormat.Somente_Numero(Me.NFeDestinatario.CPF, "")) <> 11, _
                                            <TomaCNPJ><%= cFormat.Somente_Numero(Me.NFeDestinatario.CPF, "") %></TomaCNPJ>, _
                                            <TomaCPF><%= cFormat.Somente_Numero(Me.NFeDestinatario.CPF, "") %></TomaCPF> _
                                        ) %>

                                     <TomaRazaoSocial><%= cFormat.ASCII_Puro(Me.NFeDestinatario.Nome) %></TomaRazaoSocial>
                                     <TomatpLgr><%= "" %></TomatpLgr>
                                     <TomaEndereco><%= cFormat.ASCII_Puro(Me.NFeDestinatario.Logradouro) %></TomaEndereco>
                                     <TomaNumero><%= Me.NFeDestinatario.Numero %></TomaNumero>
                                     <TomaComplemento><%= cFormat.ASCII_Puro(Me.NFeDestinatario.LogradouroComplemento) %></TomaComplemento>
                                     <TomaBairro><%= cFormat.ASCII_Puro(Me.NFeDestinatario.Bairro) %></TomaBairro>
                                     <TomacMun><%= Me.NFeDestinatario.CodigoMunicipio %></TomacMun>
                                     <TomaxMun><%= cFormat.ASCII_Puro(Me.NFeDestinatario.Municipio) %></TomaxMun>
                                     <TomaUF><%= Me.NFeDestinatario.UF %></TomaUF>
                                     <TomaPais>BR</TomaPais>
                                     <TomaCEP><%= cFormat.Somente_Numero(Me.NFeDestinatario.CEP, "") %></TomaCEP>
                                     <TomaTelefone><%= cFormat.Somente_Numero(Me.NFeDestinatario.Telefone, "") %></TomaTelefone>
                                     <TomaEmail><%= Me.NFeDestinatario.E_mail %></TomaEmail>
                                 </Tomador>
                             </RPS>
                         </Envio>
        End With

        ' Save writes the file at the padded RPS path, replacing any earlier file with that name.
        ' True is returned only if saving does not throw.
        Me.Conector.Doc_PNxml.Save(varArquivoNFSe)
        Return True
    End Function

    ''' <summary>
    ''' Solicita o Retorno do PN-NFe (Solicitação de NFSe RPS)
    ''' </summary>
    ''' <param name="varNumeroRPS">Número do RPS</param>
    Public Sub Gera_Consulta_NFSeNum(ByVal varNumeroRPS As String)
        ' Uses the same separator rule as the issue method. Here "Entrada" is appended with no
        ' leading backslash.
        If Right(Me.Conector.Path_Conector, 1) <> "\" And Right(Me.Conector.Path_Conector, 1) <> "/" Then Me.Conector.Path_Conector &= "\"
        Dim varArquivoNFSeRet As String = Me.Conector.Path_Conector & "Entrada\PNXmls\Transmissao\"
        cFile.MKDirSub(varArquivoNFSeRet)
        ' The string number is multiplied by 1 and padded to six digits, so "7" gives
        ' Cons_NFSe-000007.xml. A non-numeric value throws before any file is touched.
        varArquivoNFSeRet = varArquivoNFSeRet & "Cons_NFSe-" & Format(varNumeroRPS * 1, "000000") & ".xml"

        With Me.Conector
            ' Both NumeroInicial and NumeroFinal are set to the same RPS, so the query covers
            ' exactly one document. The series is fixed at 1 no matter what RPSSerie holds. Every
            ' ParametrosConsulta flag is set to "S".
            .Doc_PNxml = <?xml version="1.0" encoding="utf-8"?>
                         <Consultar>
                             <%= <Consulta>
                                     <ModeloDocumento>NFSe</ModeloDocumento>
                                     <Versao>1.00</Versao>
                                     <tpAmb><%= Me.NFeIDE.TipoAmbiente %></tpAmb>
                                     <CnpjEmissor><%= cFormat.Somente_Numero(Me.NFeEmitente.CNPJ, "") %></CnpjEmissor>
                                     <NumeroInicial><%= varNumeroRPS %></NumeroInicial>
                                     <NumeroFinal><%= varNumeroRPS %></NumeroFinal>
                                     <Serie>1</Serie>
                                 </Consulta> %>

                             <ParametrosConsulta>
                                 <Situacao>S</Situacao>
                                 <XMLCompleto>S</XMLCompleto>
                                 <XMLLink>S</XMLLink>
                                 <PDFBase64>S</PDFBase64>
                                 <PDFLink>S</PDFLink>
                             </ParametrosConsulta>
                         </Consultar>
        End With

        ' No result is returned; any error while saving propagates to the caller.
        Me.Conector.Doc_PNxml.Save(varArquivoNFSeRet)
    End Sub

    ''' <summary>
    ''' Builds a cancellation event file for one RPS number, named Cancel_NFSe- plus the number
    ''' padded to six digits. It uses the same folder and path rules as the other builders.
    ''' </summary>
    Public Sub Gera_Cancel_NFSeNum(ByVal varNumeroRPS As String)
        If Right(Me.Conector.Path_Conector, 1) <> "\" And Right(Me.Conector.Path_Conector, 1) <> "/" Then Me.Conector.Path_Conector &= "\"
        Dim varArquivoNFSeRet As String = Me.Conector.Path_Conector & "Entrada\PNXmls\Transmissao\"
        cFile.MKDirSub(varArquivoNFSeRet)
        varArquivoNFSeRet = varArquivoNFSeRet & "Cancel_NFSe-" & Format(varNumeroRPS * 1, "000000") & ".xml"

        With Me.Conector
            ' Event type, event code, both series fields and the reason text are constants. Only
            ' the environment, the emitter CNPJ and the RPS number change between calls.
            .Doc_PNxml = <?xml version="1.0" encoding="utf-8"?>
                         <EnvioEvento>
                             <ModeloDocumento>NFSe</ModeloDocumento>
                             <Versao>1.00</Versao>
                             <tpAmb><%= Me.NFeIDE.TipoAmbiente %></tpAmb>

                             <Evento>
                                 <CnpjEmissor><%= cFormat.Somente_Numero(Me.NFeEmitente.CNPJ, "") %></CnpjEmissor>
                                 <RPSNumero><%= varNumeroRPS %></RPSNumero>
                                 <RPSSerie>1</RPSSerie>
                                 <Serie>1</Serie>
                                 <EveTp>110111</EveTp>
                                 <EveCodigo>1</EveCodigo>
                                 <EveMotivo>descrição do cancelamento</EveMotivo>
                             </Evento>
                         </EnvioEvento>
        End With

        ' Overwrites any earlier cancellation file for the same RPS number.
        Me.Conector.Doc_PNxml.Save(varArquivoNFSeRet)
    End Sub

#Region "Valida e Recupera Impostos"

    ''' <summary>
    ''' The tax and totalizer steps act on Me, while the field checks act on varNFSe. GeraXML_NFSe
    ''' passes Me, so both refer to the same object in that path.
    ''' </summary>
    Public Function Valide_NFSe(ByVal varNFSe As NFe_VeltaTia) As Boolean
        Valide_NFSe = True

        ' The order matters, because VerifiqueDados_NFSe reads totalizer fields such as
        ' ValorTotalLiquido that these two calls compute and format.
        CalculeImpostos_NFSe()
        Formata_Totalizadores_NFSe()

        Valide_NFSe = VerifiqueDados_NFSe(varNFSe)
    End Function

    ''' <summary>
    ''' Returns False if any service has an empty ValorServico, ISSQNValor or ISSQNBaseCalc, or if
    ''' the totalizer's ISSQNRetido or ValorTotalLiquido is empty. The loop does not stop at the
    ''' first failure, and a False result is never reset to True. With no services, only the two
    ''' totalizer checks decide the result.
    ''' </summary>
    Private Function VerifiqueDados_NFSe(ByVal varNFSe As NFe_VeltaTia) As Boolean
        VerifiqueDados_NFSe = True

        For Each NFeServ As NFeServico In varNFSe.NFeServicos
            If NFeServ.ValorServico.ToString = "" Then VerifiqueDados_NFSe = False
            If NFeServ.ISSQNValor.ToString = "" Then VerifiqueDados_NFSe = False
            If NFeServ.ISSQNBaseCalc.ToString = "" Then VerifiqueDados_NFSe = False
        Next

        If varNFSe.NFeTotalizador.ISSQNRetido.ToString = "" Then VerifiqueDados_NFSe = False
        If varNFSe.NFeTotalizador.ValorTotalLiquido.ToString = "" Then VerifiqueDados_NFSe = False
    End Function

#End Region

End Class
