' Builds a one-note consultation request file, checks an invoice's data before it is issued, and
' starts an A4 PDF for the note. Gera_Consulta_NFeNum writes the request XML into the connector's
' transmission folder and also changes the shared Conector.Path_Conector. Verifica_Dados stops at
' the first failed check and reports it in varMsg, but along the way it fills in missing recipient
' fields, the exit date and item tax values. GeraNFSePDF creates vPDFDocNFCe first, because
' CrieNovaPagina_NFSe adds its page to that document and sets the shared fields pagina, esquadro
' and caneta.
Partial Public Class NFe_VeltaTia
    Implements IDisposable

    'Nota fiscal - dados gerais

    'geracao do PDF

    '2 - "Rotinas - Geral da classe"

    Public Sub Gera_Consulta_NFeNum(varNumeroNFe As String)

        'Gera o XML do a tansmissao

        If Microsoft.VisualBasic.Right(Conector.Path_Conector, 1) <> "\" And Microsoft.VisualBasic.Right(Conector.Path_Conector, 1) <> "/" Then
            ' This changes the shared Conector.Path_Conector itself, so later uses get the
            ' trailing backslash too; a path that already ends in "\" or "/" is left as it is.
            Conector.Path_Conector &= "\"
        End If

        'Endereca do arquivo de enviado
        Dim varArquivoNFe As String =
            Conector.Path_Conector & "Entrada\PNXmls\Transmissao\"
        cFile.MKDirSub(varArquivoNFe)

        ' Multiplying by 1 turns the text into a number, so "123" becomes "Cons_NFe-000123.xml"; a
        ' number longer than six digits is written in full.
        varArquivoNFe = varArquivoNFe &
            "Cons_NFe-" & Format(varNumeroNFe * 1, "000000") & ".xml"

        ' The raw number goes into both NumeroInicial and NumeroFinal, so the range covers one
        ' note only; the series is always 1 and every return option is requested with "S".
        Conector.Doc_PNxml =
            <?xml version="1.0" encoding="utf-8"?>
            <Consultar>
                <Consulta>
                    <ModeloDocumento>NFe</ModeloDocumento>
                    <Versao>4.00</Versao>
                    <tpAmb><%= NFeIDE.TipoAmbiente %></tpAmb>
                    <CnpjEmissor><%= cFormat.Somente_Numero(NFeEmitente.CNPJ, "") %></CnpjEmissor>
                    <NumeroInicial><%= varNumeroNFe %></NumeroInicial>
                    <NumeroFinal><%= varNumeroNFe %></NumeroFinal>
                    <Serie>1</Serie>
                </Consulta>
                <ParametrosConsulta>
                    <Situacao>S</Situacao>
                    <XMLCompleto>S</XMLCompleto>
                    <XMLLink>S</XMLLink>
                    <PDFBase64>S</PDFBase64>
                    <PDFLink>S</PDFLink>
                </ParametrosConsulta>
            </Consultar>

        ' The file name depends only on the number, so a second query for the same note overwrites
        ' the earlier file.
        Conector.Doc_PNxml.Save(varArquivoNFe)

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes; varMsg is set only on failure, and the method
    ''' changes the recipient, the exit date and the items as it runs.
    ''' </summary>
    Public Function Verifica_Dados(ByRef varMsg As String,
                                Optional ByRef vADOComDFe As cBancoDados = Nothing) As Boolean

        If NFeIDE.TipoDoc = "" Then
            varMsg = "Erro no tipo documento"
            Return False
        End If

        ' For model 65, a recipient whose CPF/CNPJ passes the check but who has no name gets
        ' placeholder address values and the emitter's city, UF and CEP.
        If NFeIDE.TipoDoc = "65" Then
            If cFormat.Confere_CPF_CNPJ(NFeDestinatario.CPF) And
                    NFeDestinatario.Nome = "" Then
                NFeDestinatario.Nome = "Cliente sem cadastrado"
                NFeDestinatario.Logradouro = "nao informado"
                NFeDestinatario.Numero = "S/N"
                NFeDestinatario.Bairro = "nao informado"
                NFeDestinatario.CodigoMunicipio = NFeEmitente.CodigoMunicipio
                NFeDestinatario.Municipio = NFeEmitente.Municipio
                NFeDestinatario.UF = NFeEmitente.UF
                NFeDestinatario.CEP = NFeEmitente.CEP
            End If
        End If

        If NFeIDE.TipoDoc = "55" Then
            ' Model 55 needs a valid document, a name and a full address; the first blank field
            ' ends the check with a message naming that field.
            If Not cFormat.Confere_CPF_CNPJ(NFeDestinatario.CPF) Or NFeDestinatario.Nome = "" Then
                varMsg = "Erro no cadastro cliente : nome / CPF CNPJ"
                Return False
            End If

            If NFeDestinatario.CodigoMunicipio = "" Then
                varMsg = "Erro no cadastro cliente : Cód. Município"
                Return False
            End If

            If NFeDestinatario.Logradouro = "" Then
                varMsg = "Erro no cadastro cliente : Endereço"
                Return False
            End If

            If NFeDestinatario.Bairro = "" Then
                varMsg = "Erro no cadastro cliente : Bairro"
                Return False
            End If

            If NFeDestinatario.Numero = "" Then
                varMsg = "Erro no cadastro cliente : End, número"
                Return False
            End If

            If NFeDestinatario.Municipio = "" Then
                varMsg = "Erro no cadastro cliente : Município"
                Return False
            End If

            'Verifica no caso de devolucao
            If NFeIDE.FinalidadeNFe = "4" And
                    cFormat.Somente_Numero(NFeIDE.Referencia_Numero, "").Length <> 44 Then
                ' For a return (finality 4), the reference must contain exactly 44 digits once
                ' non-digits are removed.
                varMsg = "Falta referenciamento DF-e."
                Return False
            End If
        Else
            ' Other models are never rejected for a missing address; when the document is valid,
            ' blank parts get defaults or the emitter's values.
            If cFormat.Confere_CPF_CNPJ(NFeDestinatario.CPF) Then
                If NFeDestinatario.CodigoMunicipio = "" Then NFeDestinatario.CodigoMunicipio = NFeEmitente.CodigoMunicipio
                If NFeDestinatario.Logradouro = "" Then NFeDestinatario.Logradouro = "Desconhecido"
                If NFeDestinatario.Bairro = "" Then NFeDestinatario.Bairro = "Desconhecido"
                If NFeDestinatario.Numero = "" Then NFeDestinatario.Numero = "S/N"
                If NFeDestinatario.Municipio = "" Then NFeDestinatario.Municipio = NFeEmitente.Municipio
            End If
        End If

        If Not IsDate(NFeIDE.DataHoraEmissao) Then
            varMsg = "Erro data/hora emissão."
            Return False
        End If

        ' A blank exit date is set to the current time, but text that is not a valid date is
        ' rejected with the emission-date message.
        If Not IsDate(NFeIDE.DataHoraSaida) Then
            If NFeIDE.DataHoraSaida <> "" Then
                varMsg = "Erro data/hora emissão."
                Return False
            Else
                NFeIDE.DataHoraSaida = DateTime.Now
            End If
        End If

        ' A number of "+" is accepted even though it contains no digits.
        If cFormat.Somente_Numero(NFeIDE.NumeroNFe, "") = "" And NFeIDE.NumeroNFe <> "+" Then
            varMsg = "Erro no número do DF-e."
            Return False
        End If

        ' CodigoNF must have exactly eight digits once non-digits are removed, so "1234-5678"
        ' passes.
        If cFormat.Somente_Numero(NFeIDE.CodigoNF, "").Length <> 8 Then
            varMsg = "Erro no CódigoNF do DF-e."
            Return False
        End If

        ' Any model other than 55 with finality 4 needs at least one digit in the reference; model
        ' 55 has already required 44.
        If NFeIDE.FinalidadeNFe = "4" And
            cFormat.Somente_Numero(NFeIDE.Referencia_Numero, "") = "" Then
            varMsg = "Necessário referenciamento."
            Return False
        End If

        If Conector.ChaveMigrateComunicacao = "" Then
            varMsg = "Erro no chave migrate da nota fiscal."
            Return False
        End If
        If NFeEmitente.CRT = "" Then
            varMsg = "Informar CRT do Emitente."
            Return False
        End If
        If NFeEmitente.End_Bairro = "" Then
            varMsg = "Informar Bairro do Emitente."
            Return False
        End If
        If NFeEmitente.CEP = "" Then
            varMsg = "Informar CEP do Emitente."
            Return False
        End If
        If NFeEmitente.InscricaoEstadual = "" Then
            varMsg = "Informar I.E. do Emitente."
            Return False
        End If
        ' Only CRT "3" requires a regime of apuração.
        If NFeEmitente.CRT = "3" Then
            If NFeEmitente.RegimeApuracao = "" Then
                varMsg = "Empresa Geral, deve se informar o regime de apuração."
                Return False
            End If
        End If

        'Verificação dos dados dos produtos

        If NFeProdutos.Count <= 0 Then
            varMsg = "Falta produtos."
            Return False
        End If


        ' Items with TipoItem "09" or an empty description are skipped; for the others, blank ST
        ' values become "0" and messages use 1-based positions, so the third item is reported as
        ' "item : 3".
        For varRProd = 0 To NFeProdutos.Count - 1

            If NFeProdutos.Item(varRProd).TipoItem <> "09" And NFeProdutos.Item(varRProd).Descricao <> "" Then

                If NFeProdutos.Item(varRProd).ICMS_ST_BaseValor = "" Then NFeProdutos.Item(varRProd).ICMS_ST_BaseValor = "0"
                If NFeProdutos.Item(varRProd).ICMS_ST_ValorICMS = "" Then NFeProdutos.Item(varRProd).ICMS_ST_ValorICMS = "0"

                If NFeProdutos.Item(varRProd).NCM = "" Then
                    varMsg = "Erro NCM item : " & (varRProd + 1)
                    Return False
                End If

                If NFeProdutos.Item(varRProd).CST = "" Then
                    varMsg = "Erro CST item : " & (varRProd + 1)
                    Return False
                End If

                If NFeProdutos.Item(varRProd).CFOP = "" Then
                    varMsg = "Erro CFOP item : " & (varRProd + 1)
                    Return False
                End If
            End If
        Next

        Return True

    End Function

    Private Sub Procura_NCM(ByRef vADOComDFe As cBancoDados, ByVal varRProd As Integer)

    End Sub

    '3.2 - Ajustes PDF da Nota

    Public Sub GeraNFSePDF()

        ' Each call replaces the shared document, so the page and drawing fields made next belong
        ' to this new PDF.
        vPDFDocNFCe = New PdfSharp.Pdf.PdfDocument

        'Ajusta nota para A4
        CrieNovaPagina_NFSe()

        'Monta o comprovante de pagamento
        DesenheEstruturaNFSe()

        'grava o arquivo
        vPDFDocNFCe.Save(Conector.Path_DocumentoPDF)
        ' The file is saved to Conector.Path_DocumentoPDF before the document is closed.
        vPDFDocNFCe.Close()

    End Sub

    Private Sub CrieNovaPagina_NFSe()

        pagina = vPDFDocNFCe.AddPage()

        'Cria o "Esquadro" e o sistema de desenho
        esquadro = PdfSharp.Drawing.XGraphics.FromPdfPage(pagina)
        ' The formatter wraps esquadro, so text laid out with caneta is drawn on the page that was
        ' just added.
        caneta = New PdfSharp.Drawing.Layout.XTextFormatter(esquadro)

    End Sub

End Class
