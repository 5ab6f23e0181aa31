' Renders electronic-invoice PDFs in two ways: GeraCCe_PDF fills a correction-letter PDF template
' with the first entry of NFeEventos, and GeraNFePDFAntiga draws an invoice layout on a blank
' document from the class-level NFe* data. Both resolve the output path with the same rule on
' Conector.Path_DocumentoPDF and then delete the file named by PathImagemBarras. The drawing
' helpers share class-level state: the document vPDFDocNFCe, the current page (pagina), its
' graphics (esquadro) and text formatter (caneta), and a posX/posY cursor. Each helper moves that
' cursor by relative steps, so the order of calls fixes where each block lands.
Imports System.Management
Imports System.ServiceModel
Imports System.Xml
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports PdfSharp.Drawing

Partial Public Class NFe_VeltaTia

    Implements IDisposable

    ''' <summary>
    ''' varModPDF is the template path. Every field is placed at fixed coordinates on the template's
    ''' first page. All values come from NFeEventos(0), so an empty event list throws at the first
    ''' field.
    ''' </summary>
    Public Sub GeraCCe_PDF(varModPDF As String)

        ' A value of 1 gives page index 0 in PDFSetPage, so the wrapper's page numbering starts at
        ' zero.
        Dim varPaginaAtual As Integer = 1
        Dim varNumeroLinhas As Integer = 1
        Dim varAlturaEspacamentoLinha As Integer = CInt(0)
        Dim varAlturaInicio As Integer = CInt(23)
        Dim varAlturaProduto As Integer = CInt(43)
        Dim varTamanhoFonte As Integer = CInt(0)

        Dim estePDF As Veltatia_PDF
        ' Header font sizes are offsets from this configured size: +10 for the title and +5 for
        ' the correction line.
        Dim vFonteTamPadrao As Integer = NFeConfig.NFe_TamanhoFontePadrao
        Dim vFontePadrao As XFont = New XFont("", CInt(NFeConfig.NFe_TamanhoFontePadrao))

        ' The template is loaded and saved once under a "-tmp" name, and that copy is loaded again
        ' for drawing. The template path itself only goes to PDFLoad.
        estePDF = New Veltatia_PDF
        estePDF.PDFLoad(varModPDF)
        estePDF.DocTitulo = "www.documentos.example"
        If NFeConfig.NFe_ProdQuebraLinha Then
        End If
        ' The whole path is lowercased before ".pdf" is replaced. "C:\Modelos\CCe.PDF" becomes
        ' "c:\modelos\cce-tmp.pdf". A folder name containing ".pdf" would also be altered.
        estePDF.PDFSave(varModPDF.ToLower.Replace(".pdf", "-tmp.pdf"))

        ' A new instance reads the temporary copy, so all drawing below goes onto that copy.
        estePDF = New Veltatia_PDF
        estePDF.PDFLoad(varModPDF.ToLower.Replace(".pdf", "-tmp.pdf"))
        estePDF._ModoDesign = False

        Dim vTopPosCab As Integer = CInt(0)
        ' Each field's top is vAlturaCabQ plus row steps of 22 or 23. The protocol row is
        ' 23+23+22+45+23+23 = 159, and vEsqCabQ (14) is the left margin of the left column.
        Dim vAlturaCabQ As Integer = CInt(23)
        Dim vEsqCabQ As Integer = CInt(14)

        estePDF.PDFSetPage(varPaginaAtual - 1)

        ' The title is centred in a 288-point band starting at x 14, with its top at 25.
        estePDF._PosTop = vAlturaCabQ + 2
        estePDF.PDFText._Width = 200 + 88
        estePDF.PDFText._Left = vEsqCabQ
        estePDF.PDFText._FontSize = vFonteTamPadrao + 10
        estePDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Center
        ' Imprime_Texto uses the _PosTop and PDFText settings assigned just before it. Each block
        ' sets all five values, so none of them is inherited from the previous field.
        estePDF.Imprime_Texto(NFeEventos(0).DescricaoEvento.ToString)

        estePDF._PosTop = vAlturaCabQ
        estePDF.PDFText._Width = 200
        estePDF.PDFText._Left = 313
        estePDF.PDFText._FontSize = vFonteTamPadrao
        estePDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
        ' The formatted CNPJ and, below it, the key go in a right-hand column at x 313 with width
        ' 200.
        estePDF.Imprime_Texto(cFormat.Format_CPFCNPJ(NFeEventos(0).CNPJEmitente.ToString))

        estePDF._PosTop = vAlturaCabQ + 22
        estePDF.PDFText._Width = 200
        estePDF.PDFText._Left = 313
        estePDF.PDFText._FontSize = vFonteTamPadrao
        estePDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
        estePDF.Imprime_Texto(NFeEventos(0).Chave.ToString)

        ' Top 68 is shared with the series field below. The correction text starts at x 146 with
        ' width 350, and the series spans x 14 to 134, so the two do not overlap.
        estePDF._PosTop = vAlturaCabQ + 22 + 23
        estePDF.PDFText._Width = 200 + 150
        estePDF.PDFText._Left = vEsqCabQ + 132
        estePDF.PDFText._FontSize = vFonteTamPadrao + 5
        estePDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
        estePDF.Imprime_Texto(NFeEventos(0).DescricaoEvento.ToString + " " + NFeEventos(0).DescricaoCorrecao.ToString)

        estePDF._PosTop = vAlturaCabQ + 23 + 22
        estePDF.PDFText._Width = 120
        estePDF.PDFText._Left = vEsqCabQ
        estePDF.PDFText._FontSize = vFonteTamPadrao
        estePDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
        estePDF.Imprime_Texto(NFeEventos(0).Serie.ToString)

        ' The left column stacks series (68), organ (90), NF-e number (113), event date (136) and
        ' protocol (159), each 120 wide.
        estePDF._PosTop = vAlturaCabQ + 45 + 22
        estePDF.PDFText._Width = 120
        estePDF.PDFText._Left = vEsqCabQ
        estePDF.PDFText._FontSize = vFonteTamPadrao
        estePDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
        estePDF.Imprime_Texto(NFeEventos(0).Orgao.ToString)

        estePDF._PosTop = vAlturaCabQ + 23 + 22 + 45
        estePDF.PDFText._Width = 120
        estePDF.PDFText._Left = vEsqCabQ
        estePDF.PDFText._FontSize = vFonteTamPadrao
        estePDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
        estePDF.Imprime_Texto(NFeEventos(0).NumeroNFe.ToString)

        estePDF._PosTop = vAlturaCabQ + 23 + 22 + 45 + 23
        estePDF.PDFText._Width = 120
        estePDF.PDFText._Left = vEsqCabQ
        estePDF.PDFText._FontSize = vFonteTamPadrao
        estePDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
        estePDF.Imprime_Texto(NFeEventos(0).DataEvento.ToString)

        estePDF._PosTop = vAlturaCabQ + 23 + 22 + 45 + 23 + 23
        estePDF.PDFText._Width = 120
        estePDF.PDFText._Left = vEsqCabQ
        estePDF.PDFText._FontSize = vFonteTamPadrao
        estePDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
        estePDF.Imprime_Texto(NFeEventos(0).Protocolo.ToString)

        ' The output path is derived only when none was set, and it is stored on Conector, so
        ' later calls reuse it. With an XML path, every ".xml" match is replaced
        ' case-insensitively: "D:\notas\123.XML" becomes "D:\notas\123.pdf".
        If Conector.Path_DocumentoPDF = "" Then

            If Conector.Path_DocumentoXML <> "" Then
                Conector.Path_DocumentoPDF = System.Text.RegularExpressions.Regex.Replace(Conector.Path_DocumentoXML, "\.xml", ".pdf", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Else
                ' Without an XML path, the file goes under Path_Conector\Conector\Arquivos\<CNPJ
                ' through Somente_Numero>\<current yyyy-MM>\XML\NFe\. Number 15 with series 1
                ' gives the file name "NFe-15-1.pdf".
                Conector.Path_DocumentoPDF = Conector.Path_Conector + "\Conector\Arquivos\" + cFormat.Somente_Numero(NFeEventos(0).CNPJEmitente, "")
                Conector.Path_DocumentoPDF += "\" + Format(DateTime.Now, "yyyy-MM") + "\XML\NFe\NFe-" + NFeEventos(0).NumeroNFe + "-" + NFeEventos(0).Serie + ".pdf"
            End If

        End If

        ' MKDirSub gets the full file path, not only its folder, before the save.
        cFile.MKDirSub(Conector.Path_DocumentoPDF)
        estePDF.PDFSave(Conector.Path_DocumentoPDF)

        ' This method never assigns PathImagemBarras, so whatever path was left there is deleted.
        ' My.Computer.FileSystem.DeleteFile throws if that file no longer exists.
        If PathImagemBarras <> "" Then
            My.Computer.FileSystem.DeleteFile(PathImagemBarras)
        End If

    End Sub

    ''' <summary>
    ''' The call order is required. The document must exist before CrieNovaPagina_NFe adds a page,
    ''' and that page's esquadro and caneta must exist before any drawing. All content comes from
    ''' class-level fields such as NFeIDE and NFeEmitente.
    ''' </summary>
    Public Sub GeraNFePDFAntiga()

        ' Replaces any document left from an earlier run. The page counter and formatter list kept
        ' by CrieNovaPagina_NFe are not reset here.
        vPDFDocNFCe = New PdfSharp.Pdf.PdfDocument

        GereCodigoBarras_NFe(NFeIDE.ChaveDocumento)
        CrieNovaPagina_NFe()
        DesenheEstrutura_NFe(NFeEmitente, NFeDestinatario, NFeTransportador, NFeProdutos, NFeDuplicatas, 1)
        EscrevaEstruturaDadosProdutos_NFe(NFeEmitente, NFeDestinatario, NFeTransportador, NFeProdutos, NFeDuplicatas)

        If Conector.Path_DocumentoPDF = "" Then

            If Conector.Path_DocumentoXML <> "" Then
                Conector.Path_DocumentoPDF = System.Text.RegularExpressions.Regex.Replace(Conector.Path_DocumentoXML, "\.xml", ".pdf", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Else
                Conector.Path_DocumentoPDF = Conector.Path_Conector + "\Conector\Arquivos\" + cFormat.Somente_Numero(NFeEmitente.CNPJ, "")
                Conector.Path_DocumentoPDF += "\" + Format(DateTime.Now, "yyyy-MM") + "\XML\NFe\NFe-" + NFeIDE.NumeroNFe + "-" + NFeIDE.SerieNFe + ".pdf"
            End If

        End If

        cFile.MKDirSub(Conector.Path_DocumentoPDF)
        ' The document is saved before Close.
        vPDFDocNFCe.Save(Conector.Path_DocumentoPDF)
        vPDFDocNFCe.Close()

        If PathImagemBarras <> "" Then
            My.Computer.FileSystem.DeleteFile(PathImagemBarras)
        End If

    End Sub

    ''' <summary>
    ''' Appends a page and rebinds esquadro (lines and boxes) and caneta (text) to it. Every later
    ''' draw call targets this newest page. Each formatter is kept in listaCanetas, and
    ''' numeroTotalPaginas goes up by one per page.
    ''' </summary>
    Private Sub CrieNovaPagina_NFe()

        ' Create an empty page
        pagina = vPDFDocNFCe.AddPage()
        esquadro = PdfSharp.Drawing.XGraphics.FromPdfPage(pagina)

        caneta = New PdfSharp.Drawing.Layout.XTextFormatter(esquadro)
        listaCanetas.Add(caneta)

        numeroTotalPaginas += 1

    End Sub

    ''' <summary>
    ''' Sets the first-page product capacity from the number of duplicates. Nothing or 0 gives 27,
    ''' 1–4 gives 21, 5–8 gives 19, and 9 or more gives 17. For example, 6 duplicates leave room for
    ''' 19 products.
    ''' </summary>
    Private Sub ConfigureNumeroProdutosPagina01_NFe(duplicatas As List(Of NFeDuplicata))

        'Número de produtos que serão listados por página, padrão = 27
        numeroProdutosPaginaUm = 27

        If Not (duplicatas Is Nothing) Then

            If duplicatas.Count > 0 And duplicatas.Count < 5 Then
                numeroProdutosPaginaUm = 21

            ElseIf duplicatas.Count > 4 And duplicatas.Count < 9 Then
                numeroProdutosPaginaUm = 19

            ElseIf duplicatas.Count > 8 Then
                numeroProdutosPaginaUm = 17

            End If

        End If

    End Sub

    ''' <summary>
    ''' Page 1 gets the receipt stub, emitter, recipient, duplicates, taxes, carrier, products,
    ''' additional data and the date/time text. Any other page gets only emitter, products and the
    ''' date/time text.
    ''' </summary>
    Private Sub DesenheEstrutura_NFe(emitente As NFeEmitente, Destinatario As NFeDestinatario, transportador As NFeTransportador, produtos As List(Of NFeProduto), duplicatas As List(Of NFeDuplicata), numeroPagina As Short)

        If numeroPagina = 1 Then

            posY = 11
            posX = 14

            ' The stub box is 564×31 at (14,11), with a row divider at y 24 that is 490 wide.
            ' Verticals at x 94, 268 and 431 split the lower row. A full-height line at x 504
            ' (14+490) closes off the NF-e number box.
            esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 564, 31))

            posY += 13
            esquadro.DrawLine(XPens.Black, posX, posY, posX + 490, posY)

            posX += 80
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 18)

            posX += 174
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 18)

            posX += 163
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 18)

            posY -= 13
            posX += 73
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 31)

            posY = 15
            posX = 17

            ' Labels start at x 17 and step by the same 80, 174 and 163 as the dividers, so each
            ' label sits 3 points right of its line.
            caneta.DrawString("RECEBEMOS DE", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 285
            caneta.DrawString("OS PRODUTOS CONSTANTES DA NOTA FISCAL INDICADA AO LADO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posY = 26
            posX -= 285
            caneta.DrawString("DATA DE RECEBIMENTO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 80
            caneta.DrawString("IDENTIFICAÇÃO E ASSINATURA DO RECEBEDOR", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 174
            caneta.DrawString("DESTINATÁRIO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 163
            caneta.DrawString("VALOR TOTAL NOTA", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            ' The cursor is at x 434 here. "NF-e" lands at x 530, y 13, and "N°"/"Série" land at x
            ' 507, y 22 and 31.
            posY -= 13
            posX += 96
            caneta.DrawString("NF-e", timesB9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posY += 9
            posX -= 23
            caneta.DrawString("N°", timesB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posY += 9
            caneta.DrawString("Série", timesB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posY = 14.5
            posX = 67
            caneta.DrawString(emitente.Nome, times7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posY += 18.5
            posX = 271
            caneta.DrawString(Destinatario.Nome, times7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posY -= 1
            ' Right alignment inside a rectangle that starts at −95 and is one page wide puts the
            ' text's right edge at page width −95. On a 595-point A4 page that is x 500, just left
            ' of the line at 504.
            posX = -95
            caneta.Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Right
            caneta.DrawString(NFeTotalizador.ValorNFe, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posY = 22
            posX = 528
            ' The alignment stays on caneta for every later DrawString on this page, so it is set
            ' back to Left here.
            caneta.Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
            ' The number is zero-padded to nine digits: "123" prints as "000000123".
            caneta.DrawString(NFeIDE.NumeroNFe.PadLeft(9, "0"c), times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posY = 31
            caneta.DrawString(NFeIDE.SerieNFe, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posY = 42
            posX = 14

            ' A dashed rule at y 42 separates the stub from the body.
            caneta.DrawString("- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -", times12, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            ' The emitter block sits between the stub and the recipient box at y 212.
            DesenheEmitente_NFe(emitente, Destinatario, numeroPagina)

            posY = 212
            posX = 14
            ' The recipient box is 564×62 with rows of 22, 20 and 20. Row 1 is split at x 355 and
            ' 482, and the x 482 line runs the full height. Row 2 is split at 258, 407 and 482.
            ' Row 3 is split at 258, 335, 360, 434 and 482.
            esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 564, 62))
            posX += 341
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 22)
            posX += 127
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 62)

            posY += 22
            posX -= 468
            esquadro.DrawLine(XPens.Black, posX, posY, posX + 564, posY)
            posY += 20
            esquadro.DrawLine(XPens.Black, posX, posY, posX + 564, posY)
            posY -= 20
            posX += 244
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 40)
            posX += 149
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 20)
            posY += 20
            posX -= 72
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 20)
            posX += 25
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 20)
            posX += 74
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 20)

            ' Label x positions follow the box dividers. Row 1 uses 17, 359 and 484. Row 2 uses
            ' 17, 261, 411 and 484. Row 3 uses 17, 261, 338, 363, 437, 484 and 531, so each label
            ' sits just right of a line.
            posY = 204
            posX = 17
            caneta.DrawString("DESTINATÁRIO / Destinatario", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posY += 11
            caneta.DrawString("NOME / RAZÃO SOCIAL", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 342
            caneta.DrawString("CNPJ / CPF", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 125
            caneta.DrawString("DATA DA EMISSÃO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posY += 21
            posX -= 467
            caneta.DrawString("ENDEREÇO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 244
            caneta.DrawString("BAIRRO / DISTRITO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 150
            caneta.DrawString("COMPLEMENTO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 73
            caneta.DrawString("DATA DA ENTRADA/SAÍDA", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posY += 20
            posX -= 467
            caneta.DrawString("MUNICÍPIO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 244
            caneta.DrawString("FONE / FAX", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 77
            caneta.DrawString("UF", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 25
            caneta.DrawString("INSC. ESTADUAL", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 74
            caneta.DrawString("CEP", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 47
            caneta.DrawString("HORA DE ENTRADA/SAÍDA", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            ' Values print 8 points below their labels, in the same columns, using the larger
            ' times9 font.
            posY = 223
            posX = 17
            caneta.DrawString(Destinatario.Nome, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 342
            caneta.DrawString(Destinatario.CPF, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 130
            caneta.DrawString(NFeIDE.DataHoraEmissao, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posY += 21
            posX = 17
            caneta.DrawString(Destinatario.Logradouro & ", " & Destinatario.Numero, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX = 261
            caneta.DrawString(Destinatario.Bairro, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX = 410
            caneta.DrawString(Destinatario.LogradouroComplemento, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX = 489
            ' DataHoraSaida is read as "dd/MM/yyyy HH:mm:ss"; its first 10 characters are the date.
            ' An empty value draws nothing. A non-empty value shorter than 10 characters throws.
            If NFeIDE.DataHoraSaida <> "" Then caneta.DrawString(NFeIDE.DataHoraSaida.Substring(0, 10), times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posY += 20
            posX = 17
            caneta.DrawString(Destinatario.Municipio, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 244
            caneta.DrawString(Destinatario.Telefone, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 77
            caneta.DrawString(Destinatario.UF, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 25
            caneta.DrawString(Destinatario.InscricaoEstadual, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 74
            caneta.DrawString(Destinatario.CEP, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 52
            ' Characters 11–18 are the "HH:mm:ss" time, so a non-empty value needs at least 19
            ' characters or Substring throws.
            If NFeIDE.DataHoraSaida <> "" Then caneta.DrawString(NFeIDE.DataHoraSaida.Substring(11, 8), times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            ' The duplicate block is drawn only for a non-empty list. DesenheImposto_NFe is always
            ' called, even when duplicatas is Nothing.
            If Not (duplicatas Is Nothing) Then
                If duplicatas.Count > 0 Then
                    DesenheDuplicata_NFe(duplicatas)
                End If
            End If
            ' Taxes, carrier, products, additional data and then the date/time text follow in
            ' fixed order, each placed by its own helper.
            DesenheImposto_NFe(duplicatas, 1)

            DesenheTransportador_NFe(transportador)

            DesenheProdutos_NFe(duplicatas, numeroPagina)
            DesenheDadosAdicionais_NFe()

            EscrevaTextoDataHora_NFe()

        Else

            ' Continuation pages repeat the emitter header and continue the product list under it.
            DesenheEmitente_NFe(emitente, Destinatario, numeroPagina)

            DesenheProdutos_NFe(duplicatas, numeroPagina)

            EscrevaTextoDataHora_NFe()

        End If

    End Sub

End Class
