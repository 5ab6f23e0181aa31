' Builds the printed invoice (DANFE) PDF for the invoice data held in this class. It loads a PDF
' template, sizes it to the number of pages the product list needs, and writes every field at
' fixed coordinates. GeraNFePDF2 first estimates line counts per product to decide the page total,
' clones the template's continuation page to match, and round-trips the document through a
' "-tmp.pdf" copy. A single While loop then draws one page per pass, carrying the next product
' index across passes and jumping back to the PULO5 label when a page fills. The finished PDF is
' saved to Conector.Path_DocumentoPDF, and the barcode image file is deleted when its path is set.
Imports System.IO
Imports System.IO.Compression
Imports MySql.Data.MySqlClient

Imports System.Xml
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates

Imports HtmlAgilityPack


Imports BarcodeLib

Imports EO.WebBrowser
Imports EO.WebBrowser.DOM
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Pdf


Partial Public Class NFe_VeltaTia
    Implements IDisposable

    ''' <summary>
    ''' Fills the template at varModPDF from NFeIDE, NFeEmitente, NFeDestinatario, NFeProdutos and
    ''' the related members. Header blocks are drawn on every page; recipient, installments, totals,
    ''' transport, volumes and additional information are drawn on page 1 only. GereCodigoBarras_NFe
    ''' is called with the access key before anything else, and the drawing later uses the image at
    ''' PathImagemBarras only if that file exists. Side effects: NFeVolumes item 0 can be rewritten,
    ''' Conector.Path_DocumentoPDF is filled in when empty, and a "-tmp.pdf" file is written next to
    ''' the template.
    ''' </summary>
    Public Sub GeraNFePDF2(varModPDF As String)
        '55 - NFe / 65 - NFCe
        'NFe: Mais de 2 volumes: Segunda folha a Esquerda pular informações complementares para Conta de recebimento

        Call GereCodigoBarras_NFe(NFeIDE.ChaveDocumento)


        ' Starts at 1 and grows in the estimation loop. It is printed as "current / total" on each
        ' page and decides how many template pages exist.
        Dim varPaginaTotal As Integer = 1
        ' One-based page being drawn, and PDFSetPage receives it minus one. It only ever
        ' increases, so the page-1-only blocks run once per call.
        Dim varPaginaAtual As Integer = 1
        Dim varNumProdCount As Integer = 0
        ' Product rows that fit on page 1 and on each later page. Both the page-count estimate and
        ' the real page breaks compare against these limits.
        Dim varNumProdMaxFolha1 As Integer = 23
        Dim varNumProdMaxFolha23 As Integer = 43
        ' Index of the next product to draw. It is declared outside the drawing loop, so after a
        ' GoTo PULO5 the For loop resumes at the first product not yet printed.
        Dim varNumProdContador As Integer = 0
        Dim varFontSize As Integer
        Dim varFontLarge As Integer
        varFontLarge = NFeConfig.NFe_TamanhoFontePadrao
        ' Used only to measure text heights and to move varTop down by whole line heights; the
        ' drawn text takes its size from PDFText._FontSize instead.
        Dim varXFont As New XFont("", NFeConfig.NFe_TamanhoFontePadrao)

        Dim varPDF As New Veltatia_PDF
        varPDF.PDFLoad(varModPDF)
        varPDF.DocTitulo = "www.MeuXML.com"

        ' Estimates total product lines. In wrap mode the description is measured at width 140 and
        ' the complement at width 135, and each height is divided by the measuring font's line
        ' height.
        Dim varNumProdLinhasNum As Integer = 0
        For varI = 0 To NFeProdutos.Count - 1
            Dim varNumProdLinhas As Integer = 0
            If NFeConfig.NFe_ProdQuebraLinha = True Then
                Dim varLinhas As Double = varPDF.PDFTextHeight(NFeProdutos.Item(varI).Descricao, varXFont, 140)
                ' The Double quotient is stored into an Integer, which rounds it to the nearest
                ' whole number with ties to even. For example, a height of 2.4 lines counts as 2
                ' and 2.6 counts as 3.
                varNumProdLinhas += varLinhas / (varXFont.Height)
            Else
                ' Without wrapping, each description counts as a single line regardless of its
                ' length.
                varNumProdLinhas += 1
            End If
            'se tiver complemento incrementa variavel de linhas
            If NFeProdutos.Item(varI).ComplementoProduto <> "" Then
                ' A non-empty complement adds its own measured lines even when wrapping is off,
                ' matching the extra lines the drawing loop adds later.
                Dim varLinhas As Double = varPDF.PDFTextHeight(NFeProdutos.Item(varI).ComplementoProduto, varXFont, 135)
                varNumProdLinhas += varLinhas / (varXFont.Height)
            End If
            varNumProdLinhasNum += varNumProdLinhas
        Next
        ' Page 1's 23 rows are taken off first, then 43 rows per extra page while lines remain.
        ' For example, 80 lines: 80-23=57 (still 1 page), 57-43=14 (2 pages), 14-43=-29 (3 pages).
        ' Anything up to 23 lines stays at one page.
        varNumProdLinhasNum -= varNumProdMaxFolha1
        While varNumProdLinhasNum > 0
            varNumProdLinhasNum -= varNumProdMaxFolha23
            varPaginaTotal += 1
        End While


        ' Page index 1 of the template serves as the continuation layout and is cloned total-2
        ' times and appended. Starting from two template pages this gives exactly varPaginaTotal
        ' pages; for example, a total of 3 adds one clone. For a single page, the last template
        ' page is removed instead.
        If varPaginaTotal > 1 Then
            'duplica pagina 2 quantidade de vezes
            For varJ = 1 To varPaginaTotal - 2
                varPDF.varDocument.Pages.Add(varPDF.varDocument.Pages.Item(1).Clone)
            Next
        Else
            'remove ultima pagina essa acima utilizada para imprimir duplicatas
            varPDF.varDocument.Pages.RemoveAt(varPDF.varDocument.Pages.Count - 1)
        End If
        ' Saves under a sibling name made by lowercasing the whole template path and replacing
        ' ".pdf" with "-tmp.pdf", so "C:\Modelos\Danfe.PDF" becomes "c:\modelos\danfe-tmp.pdf".
        ' That file is then reloaded into a new Veltatia_PDF, and all drawing happens on the
        ' resized copy.
        varPDF.PDFSave(varModPDF.ToLower.Replace(".pdf", "-tmp.pdf"))
        varPDF = New Veltatia_PDF
        varPDF.PDFLoad(varModPDF.ToLower.Replace(".pdf", "-tmp.pdf"))
        '29-10-2023
        varPDF._ModoDesign = False
        '/29-10-2023

PULO5:
        ' Each pass draws one page. A pass ends either with Exit While after the last product, or
        ' with GoTo PULO5 when the page is full. The GoTo leaves both the For and the While and
        ' re-enters the loop for the next page with varPaginaAtual already incremented.
        While True
            ' These initializers run again on every entry, including after GoTo PULO5. So the
            ' wrap-mode line counter and varTop restart at zero for each page, and varLeft
            ' restarts at 14.
            Dim varNumProdLinhas As Integer = 0
            Dim varTop As Integer = 0
            Dim varLeft As Integer = 14

            ' All following Imprime_Texto and Imprime_Imagem calls go to this page until the next
            ' pass selects another.
            varPDF.PDFSetPage(varPaginaAtual - 1)

            'Imprime comprovante
            varTop = 11
            ' The strip at the top of each page shows the emitter name at y 11, then the recipient
            ' name and the note total one row down at y 30. PDFText settings such as _FontSize,
            ' _Width and _Alignment stay as last assigned, so every field sets the ones it depends
            ' on.
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 300
            varPDF.PDFText._Left = 62
            varPDF.PDFText._FontSize = varFontLarge - 1
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(NFeEmitente.Nome.ToString)
            varTop += 19 '1 linha
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 150
            varPDF.PDFText._Left = 292
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(NFeDestinatario.Nome.ToString)
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 61
            varPDF.PDFText._Left = 450
            varPDF.PDFText._Alignment = XParagraphAlignment.Right
            ' The value's text has "." turned into "," before it reaches cFormat.Moeda; for
            ' example, "1500.5" is passed as "1500,5".
            varPDF.Imprime_Texto(cFormat.Moeda(NFeTotalizador.ValorTotalNota.ToString.Replace(".", ","), ""))

            ' Number and series sit at the right of the strip, offset from the y 30 row to y 21
            ' and y 29.5.
            varPDF._PosTop = varTop - 9
            varPDF.PDFText._Width = 40
            varPDF.PDFText._Left = 544
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(NFeIDE.NumeroNFe.ToString)

            varPDF._PosTop = varTop - 0.5
            varPDF.PDFText._Width = 40
            varPDF.PDFText._Left = 538
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(NFeIDE.SerieNFe.ToString)


            '///////////////////////// IMPRIME DADOS DO EMITENTE
            varTop = 70
            ' The emitter block begins at y 70, with the name one point larger than the base font.
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 225
            varPDF.PDFText._Left = 14
            varPDF.PDFText._FontSize = varFontLarge + 1
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(NFeEmitente.Nome.ToString)
            ' The logo is placed only when a path is set, with its top 19 below the name (y 89).
            If PathLogoCliente.ToString <> "" Then
                varPDF.PDFImg._Top = varTop + 19
                varPDF.PDFImg._Left = 15
                Dim varRect As Rectangle = New Rectangle(88, 14, 100, 58)
                varPDF.Imprime_Imagem(PathLogoCliente.ToString, varRect)
            End If

            varTop += 20
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 130
            varPDF.PDFText._Left = 120
            varPDF.PDFText._FontSize = varFontLarge
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            ' The address starts at y 90; neighbourhood, city/UF, CEP, phone and fax follow at y
            ' 100, 110, 120, 130 and 140.
            varPDF.Imprime_Texto((NFeEmitente.End_Rua + ", " + NFeEmitente.End_Numero).ToString)

            varTop += 10
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 130
            varPDF.PDFText._Left = 120
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto((NFeEmitente.End_Bairro).ToString)

            ' The entry/exit type is printed at y 98, two above the neighbourhood line, centred in
            ' the narrow box at x 313.
            varPDF._PosTop = varTop - 2
            varPDF.PDFText._Width = 10
            varPDF.PDFText._Left = 313
            varPDF.PDFText._FontSize = varFontLarge + 1
            varPDF.PDFText._Alignment = XParagraphAlignment.Center
            varPDF.Imprime_Texto((NFeIDE.TipoES).ToString)

            varTop += 10
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 130
            varPDF.PDFText._Left = 120
            varPDF.PDFText._FontSize = varFontLarge
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto((NFeEmitente.Municipio + " - " + NFeEmitente.UF).ToString)

            varTop += 10
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 130
            varPDF.PDFText._Left = 120
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(("CEP: " + NFeEmitente.CEP).ToString)

            ' Number, series and page counter are stacked in the box at x 299, at y 118, 129 and
            ' 140, keyed off the CEP row.
            varPDF._PosTop = varTop - 2
            varPDF.PDFText._Width = 40
            varPDF.PDFText._Left = 299
            varPDF.PDFText._FontSize = varFontLarge + 1
            varPDF.PDFText._Alignment = XParagraphAlignment.Center
            varPDF.Imprime_Texto(NFeIDE.NumeroNFe.ToString)

            varPDF._PosTop = varTop + 9
            varPDF.PDFText._Width = 40
            varPDF.PDFText._Left = 299
            varPDF.PDFText._Alignment = XParagraphAlignment.Center
            varPDF.Imprime_Texto(NFeIDE.SerieNFe.ToString)

            varPDF._PosTop = varTop + 20
            varPDF.PDFText._Width = 40
            varPDF.PDFText._Left = 299
            varPDF.PDFText._Alignment = XParagraphAlignment.Center
            ' Reads, for example, "2 / 3" on the second of three pages. varPaginaTotal is the
            ' count fixed before drawing began.
            varPDF.Imprime_Texto(varPaginaAtual & " / " & varPaginaTotal)

            varTop += 10
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 130
            varPDF.PDFText._Left = 120
            varPDF.PDFText._FontSize = varFontLarge
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(("Fone: " + NFeEmitente.Telefone).ToString)

            varTop += 10
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 130
            varPDF.PDFText._Left = 120
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            ' The fax line is printed only when the trimmed value is non-empty; the position is
            ' set either way.
            If Trim(NFeEmitente.Fax.ToString) <> "" Then
                varPDF.Imprime_Texto("Fax: " + NFeEmitente.Fax.ToString)
            End If
            '///////////////////////// /FIM IMPRIME DADOS DO EMITENTE

            '///////////////////////// IMPRIME CODIGO BARRA
            If System.IO.File.Exists(PathImagemBarras) Then
                ' With varTop at 140 after the fax row, the barcode goes at y 75 and x 355, with
                ' 75 as the size argument. The access key text follows under it at y 136.
                varPDF.PDFImg._Top = varTop - 65
                varPDF.PDFImg._Left = 355
                varPDF.Imprime_Imagem(PathImagemBarras.ToString, 75)
            End If

            varPDF._PosTop = varTop - 4
            varPDF.PDFText._Width = 230
            varPDF.PDFText._Left = 350
            varPDF.PDFText._FontSize = varFontLarge + 1
            varPDF.PDFText._Alignment = XParagraphAlignment.Center
            varPDF.Imprime_Texto(NFeIDE.ChaveDocumento.ToString)

            '/////////////////////////

            '///////////////////////// IMPRIME CABECALHO DANFE
            varTop += 24
            ' Header rows: the operation nature at y 164, then state registration, CNPJ and
            ' protocol number side by side at y 185.
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 320
            varPDF.PDFText._Left = 14
            varPDF.PDFText._FontSize = varFontLarge
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(NFeIDE.NaturezaOp.ToString)

            varTop += 21
            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 100
            varPDF.PDFText._Left = 14
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(NFeEmitente.InscricaoEstadual.ToString)

            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 105
            varPDF.PDFText._Left = 123
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto("")

            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 100
            varPDF.PDFText._Left = 238
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(NFeEmitente.CNPJ.ToString)

            varPDF._PosTop = varTop
            varPDF.PDFText._Width = 230
            varPDF.PDFText._Left = 350
            varPDF.PDFText._Alignment = XParagraphAlignment.Left
            varPDF.Imprime_Texto(NFeIDE.NumeroProtocolo.ToString)

            ' Only page 1 carries the recipient, installments, totals, transport and volume
            ' blocks; later pages go straight to the product rows.
            If varPaginaAtual = 1 Then
                '/////(Ver NFeVeltaTia.vb- IncluirEventoCancelamento)
                '///////////////////////// IMPRIME DESTINATARIO
                varTop = 163 + 52 'gambi para caber endereço mesmo sem numero
                ' Recipient rows sit at y 215, 235 and 255. The column at x 492 holds the emission
                ' date, the exit date and the emission time.
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 320
                varPDF.PDFText._Left = 14
                varPDF.PDFText._FontSize = varFontLarge
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeDestinatario.Nome.ToString)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 125
                varPDF.PDFText._Left = 350
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeDestinatario.CPF.ToString)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 90
                varPDF.PDFText._Left = 492
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeIDE.DataHoraEmissao.ToString)

                varTop += 20
                ' Builds "street, number". The street is trimmed and gets a comma only if it lacks
                ' one, so "Rua A" or "Rua A," with number "10" both give "Rua A, 10". An empty
                ' number leaves "Rua A, " with a trailing space.
                Dim varStrLogra As String = Trim(NFeDestinatario.Logradouro.ToString)
                If Right(varStrLogra, 1) <> "," Then
                    varStrLogra += ","
                End If
                varStrLogra += " " + NFeDestinatario.Numero
                varPDF._PosTop = varTop
                ' These widths are fractions of 320: about 176.8 for the street, 80 for the
                ' complement and about 181.8 for the neighbourhood.
                varPDF.PDFText._Width = 320 / 1.81
                varPDF.PDFText._Left = 14
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(varStrLogra)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 320 / 4
                varPDF.PDFText._Left = 200
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeDestinatario.LogradouroComplemento.ToString)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 320 / 1.76
                varPDF.PDFText._Left = 293
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeDestinatario.Bairro.ToString)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 90
                varPDF.PDFText._Left = 492
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeIDE.DataHoraSaida.ToString)

                varTop += 20
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 50
                varPDF.PDFText._Left = 14
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeDestinatario.CEP.ToString)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 115
                varPDF.PDFText._Left = 76
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeDestinatario.Municipio.ToString)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 95
                varPDF.PDFText._Left = 208
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeDestinatario.Telefone.ToString)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 25
                varPDF.PDFText._Left = 315
                varPDF.PDFText._Alignment = XParagraphAlignment.Center
                varPDF.Imprime_Texto(NFeDestinatario.UF.ToString)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 125
                varPDF.PDFText._Left = 350
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeDestinatario.InscricaoEstadual.ToString)

                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 90
                varPDF.PDFText._Left = 492
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                ' Takes characters 11 to 18 of the emission value's text, which is the HH:mm:ss
                ' part when the value is written as a ten-character date, one separator and the
                ' time. A string shorter than 19 characters makes Substring throw
                ' ArgumentOutOfRangeException.
                varPDF.Imprime_Texto(NFeIDE.DataHoraEmissao.ToString.Substring(11, 8))
                '///////////////////////// /FIM IMPRIME DESTINATARIO

                'IMPRIME DUPLICATAS
                varTop = 285
                ' Each installment label is the due date parsed with CDate (so parsing follows the
                ' current culture) and shown as dd/MM/yyyy. It is followed by "-> " and the value
                ' text as stored.
                For varI = 0 To NFeDuplicatas.Count - 1
                    'Vencimento de Data + Valor
                    Dim varStrDupli As String = Format(CDate(NFeDuplicatas.Item(varI).DataVenc.ToString), "dd/MM/yyyy") + "-> " + NFeDuplicatas.Item(varI).ValorDupli.ToString
                    ' Installments fill six per row, at y 285 and then at y 305 from index 6
                    ' onward. Indices 12 and up stay on the second row.
                    If varI = 6 Then
                        varTop += 20
                    End If
                    ' Column x values are 14, 105, 202, 299, 396 and 493: the second slot adds 91
                    ' and the others add 97. Indices 0 and 6 restart at 14, and indices past 11
                    ' keep moving right by 97.
                    If varI = 0 Or varI = 6 Then
                        varLeft = 14
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 96
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._FontSize = varFontLarge
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        varPDF.Imprime_Texto(varStrDupli)
                    ElseIf varI = 1 Or varI = 7 Then
                        varLeft += 91
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 96
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._FontSize = varFontLarge
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        varPDF.Imprime_Texto(varStrDupli)
                    Else
                        varLeft += 97
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 96
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._FontSize = varFontLarge
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        varPDF.Imprime_Texto(varStrDupli)
                    End If
                Next

                'IMPRIME TOTAL DA NOTA
                varTop = 335
                varLeft = 14
                ' Totals use two rows, at y 335 and y 355. Row 1 puts ICMS base, ICMS, ST base and
                ' ST value at x 14, 105, 202 and 299, then jumps 194 to x 493 for the products
                ' total, leaving the x 396 column empty. Row 2 fills all six columns from freight
                ' to the note total, so both totals share x 493.
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 80
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._FontSize = varFontLarge
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.BaseICMS)
                varLeft += 91
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 86
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.ValorICMS)
                varLeft += 97
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 86
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.BaseICMSSubs)
                varLeft += 97
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 86
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.ValorICMSSubs)
                varLeft += 194
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 86
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.ValorTotalProd)

                varTop += 20
                varLeft = 14
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 80
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.ValorFrete)
                varLeft += 91
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 86
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.ValorSeguro)
                varLeft += 97
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 86
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.ValorDesconto)
                varLeft += 97
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 86
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.ValorOutrasDespesas)
                varLeft += 97
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 86
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.ValorIPI)
                varLeft += 97
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 86
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeTotalizador.ValorTotalNota)

                'IMPRIME TRANSPORTE/VOLUMES TRANSPORTADOS
                varTop = 385
                ' Transport rows sit at y 385 and y 405, and the volume row follows at y 425.
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 195
                varPDF.PDFText._Left = 14
                varPDF.PDFText._FontSize = varFontLarge
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeTransportador.Nome)
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 200
                varPDF.PDFText._Left = 226
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                Dim varStr As String
                varStr = ""
                ' The freight mode is printed at size 7 and mapped from codes 0, 1, 2, 3, 4 and 9;
                ' any other code prints an empty string. The next field restores the base font
                ' size.
                varPDF.PDFText._FontSize = 7
                If NFeTransportador.ModoFrete = "0" Then varStr = "0 - Por conta do emitente"
                If NFeTransportador.ModoFrete = "1" Then varStr = "1 - Por conta do destinatário"
                If NFeTransportador.ModoFrete = "2" Then varStr = "2 - Por conta de terceiros"
                If NFeTransportador.ModoFrete = "3" Then varStr = "3 - Transp. próprio - emitente"
                If NFeTransportador.ModoFrete = "4" Then varStr = "4 - T. próprio - destinatário"
                If NFeTransportador.ModoFrete = "9" Then varStr = "9 - Sem frete"
                varPDF.Imprime_Texto(varStr)
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 50
                varPDF.PDFText._Left = 328
                varPDF.PDFText._FontSize = varFontLarge
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeTransportador.RNTC)
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 48
                varPDF.PDFText._Left = 396
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeTransportador.Placa)
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 25
                varPDF.PDFText._Left = 458
                varPDF.PDFText._Alignment = XParagraphAlignment.Center
                varPDF.Imprime_Texto(NFeTransportador.UFVeiculo)
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 85
                varPDF.PDFText._Left = 495
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeTransportador.CNPJ)

                varTop += 20
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 293
                varPDF.PDFText._Left = 14
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeTransportador.Endereco)
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 116
                varPDF.PDFText._Left = 328
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeTransportador.Municipio)
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 25
                varPDF.PDFText._Left = 458
                varPDF.PDFText._Alignment = XParagraphAlignment.Center
                varPDF.Imprime_Texto(NFeTransportador.UFTransportador)
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 85
                varPDF.PDFText._Left = 495
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto("")

                varTop += 20
                ' Only one or two volumes are printed. The second volume's quantity, species and
                ' weights are appended to the first's with " | " between them, so quantities "2"
                ' and "5" become "2 | 5". This writes into NFeVolumes.Item(0) itself, and the
                ' merged text stays in the collection after the call. With more than two volumes,
                ' nothing is drawn in this row.
                If NFeVolumes.Count <= 2 Then
                    For varI = 0 To NFeVolumes.Count - 1
                        If varI > 0 Then
                            NFeVolumes.Item(0).qVol += " | " + NFeVolumes.Item(varI).qVol
                            NFeVolumes.Item(0).Especie += " | " + NFeVolumes.Item(varI).Especie
                            NFeVolumes.Item(0).PesoB += " | " + NFeVolumes.Item(varI).PesoB
                            NFeVolumes.Item(0).PesoL += " | " + NFeVolumes.Item(varI).PesoL
                        End If
                    Next
                    ' Guards the empty collection, where Item(0) would not exist.
                    If NFeVolumes.Count > 0 Then
                        varLeft = 14
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 74
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        varPDF.Imprime_Texto(NFeVolumes.Item(0).qVol)
                        varLeft += 86
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 77
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        varPDF.Imprime_Texto(NFeVolumes.Item(0).Especie)
                        varLeft += 89
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 77
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        varPDF.Imprime_Texto("")
                        varLeft += 90
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 103
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        varPDF.Imprime_Texto("")
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 103
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        varPDF.Imprime_Texto("")
                        varLeft += 117
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 86
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        ' Weights have every "." replaced by "," for display, so "12.500" shows as
                        ' "12,500", and merged values are converted the same way.
                        varPDF.Imprime_Texto(NFeVolumes.Item(0).PesoB.Replace(".", ","))
                        varLeft += 99
                        varPDF._PosTop = varTop
                        varPDF.PDFText._Width = 85
                        varPDF.PDFText._Left = varLeft
                        varPDF.PDFText._Alignment = XParagraphAlignment.Left
                        varPDF.Imprime_Texto(NFeVolumes.Item(0).PesoL.Replace(".", ","))
                    End If
                End If
            End If

            '///////////////////////// IMPRIME INFORMACOES COMPLEMENTARES
            varTop = 760
            ' Additional information goes into a 338 by 39 box at y 760, on page 1 only. _Height
            ' is not reset afterwards, so later fields on the page run with 39 still in PDFText
            ' until something assigns it again.
            If varPaginaAtual = 1 Then
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 338
                varPDF.PDFText._Height = 39
                varPDF.PDFText._Left = 14
                varPDF.PDFText._FontSize = varFontLarge
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                varPDF.Imprime_Texto(NFeIDE.InformacoesComplementares)
            End If
            '///////////////////////// /FIM IMPRIME INFORMACOES COMPLEMENTARES

            '///////////////////////// IMPRIME PRODUTOS
            If varPaginaAtual = 1 Then
                ' Product rows start at y 462 on page 1 and at y 222 on continuation pages.
                varTop = 462
            Else
                varTop = 222
            End If
            ' The row counter for non-wrap breaks starts at 1. After 23 single-line products on
            ' page 1 it therefore reads 24, which exceeds the limit of 23.
            varNumProdCount = 1

            ' Starts at varNumProdContador, so each pass resumes with the first product not
            ' printed on an earlier page.
            For varJ = varNumProdContador To NFeProdutos.Count - 1
                Dim varNumLinhas As Integer = 1
                ' The shared index is advanced before drawing. When a page break jumps out, the
                ' product just drawn is already counted, and the next pass starts after it.
                Dim varNumProdContNew As Integer = varNumProdContador + 1
                varNumProdContador = varNumProdContNew
                varLeft = 10
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 36
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._FontSize = varFontLarge
                ' Codes longer than eight characters get the size PDFFontSize returns for this
                ' font, the code text and a 38-unit limit. The description below restores the base
                ' size.
                If NFeProdutos.Item(varJ).CodigoProduto.Length > 8 Then
                    Dim fntG As New XFont(If(varPDF.PDFText._FontName, ""), varPDF.PDFText._FontSize)
                    varPDF.PDFText._FontSize = varPDF.PDFFontSize(NFeProdutos.Item(varJ).CodigoProduto, fntG, 38)
                End If
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).CodigoProduto)
                varLeft += 41
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 141
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._FontSize = varFontLarge
                varPDF.PDFText._Alignment = XParagraphAlignment.Left
                ' The row height defaults to the font size plus 2. In wrap mode it becomes the
                ' measured height of the description at width 140, and varNumLinhas becomes that
                ' height divided by the line height, rounded into the Integer.
                Dim varAltura As Integer = varFontLarge + 2
                If NFeConfig.NFe_ProdQuebraLinha = True Then
                    varAltura = varPDF.PDFTextHeight(NFeProdutos.Item(varJ).Descricao, varXFont, 140)
                    varNumLinhas = varAltura / (varXFont.Height)
                    varPDF.PDFText._Height = varAltura
                End If
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).Descricao)

                ' The complement is drawn below the description, starting varAltura lower,
                ' indented 5 and 136 wide, after PDFBreakWord with Nothing and -1. Its measured
                ' lines are added to varNumLinhas, so a product with a complement uses more than
                ' one row even in non-wrap mode.
                If NFeProdutos.Item(varJ).ComplementoProduto <> "" Then
                    Dim varAtura As Double = varPDF.PDFTextHeight(NFeProdutos.Item(varJ).ComplementoProduto, varXFont, 135)
                    varNumLinhas += varAtura / (varXFont.Height)
                    varPDF.PDFText._Height = varAtura
                    varPDF._PosTop = varTop + varAltura
                    varPDF.PDFText._Width = 136
                    varPDF.PDFText._Left = varLeft + 5
                    varPDF.PDFText._FontSize = varFontLarge
                    varPDF.PDFText._Alignment = XParagraphAlignment.Left
                    varPDF.Imprime_Texto(varPDF.PDFBreakWord(NFeProdutos.Item(varJ).ComplementoProduto, Nothing, -1))
                End If

                ' The remaining columns share varTop and step right from x 51: NCM at 194, CST
                ' 239, CFOP 261, unit 288, quantity 307, unit price 336, total 379, ICMS base 429,
                ' ICMS 485, IPI 530, ICMS rate 549 and IPI rate 570.
                varLeft += 143
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 44
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Center
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).NCM)

                varLeft += 45
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 21
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Center
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).CST)

                varLeft += 22
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 25
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Center
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).CFOP)

                varLeft += 27
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 18
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Center
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).Unidade)

                varLeft += 19
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 24
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).Quantidade)

                varLeft += 29
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 44
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).ValorUnitario)

                varLeft += 43
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 54
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).ValorTotal)

                varLeft += 50
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 54
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).ICMS_Normal_BaseValor)

                varLeft += 56
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 44
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                varPDF.Imprime_Texto(NFeProdutos.Item(varJ).ICMS_Normal_ValorICMS)

                varLeft += 45
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 18
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                ' The IPI value is drawn only when IsNumeric accepts it. The font size is chosen
                ' from its currency-formatted form, with dots turned to commas, against an 18-unit
                ' limit, but the unformatted text is what gets printed. The base size is restored
                ' afterwards.
                If IsNumeric(NFeProdutos.Item(varJ).ValorIPI) Then
                    Dim fntG As New XFont(If(varPDF.PDFText._FontName, ""), varPDF.PDFText._FontSize)
                    varPDF.PDFText._FontSize = varPDF.PDFFontSize(cFormat.Moeda(NFeProdutos.Item(varJ).ValorIPI.Replace(".", ","), ""), fntG, 18)
                    varPDF.Imprime_Texto(NFeProdutos.Item(varJ).ValorIPI)
                    varPDF.PDFText._FontSize = varFontLarge
                End If

                varLeft += 19
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 18
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                ' Multiplying by 1 forces a numeric comparison, so a zero rate prints "-". The
                ' value must convert to a number; a non-numeric string throws InvalidCastException
                ' at the multiplication.
                If NFeProdutos.Item(varJ).ICMS_Normal_Perc * 1 = 0 Then
                    varPDF.Imprime_Texto("-")
                Else
                    varPDF.Imprime_Texto(NFeProdutos.Item(varJ).ICMS_Normal_Perc)
                End If

                varLeft += 21
                varPDF._PosTop = varTop
                varPDF.PDFText._Width = 17
                varPDF.PDFText._Left = varLeft
                varPDF.PDFText._Alignment = XParagraphAlignment.Right
                ' The IPI rate is turned to comma decimal, checked with IsNumeric and printed with
                ' format "0" as a whole number, so "7.00" prints "7". Both the check and the
                ' conversion follow the current culture's separators.
                If IsNumeric(NFeProdutos.Item(varJ).AliqIPI.Replace(".", ",")) Then
                    varPDF.Imprime_Texto(Format(((NFeProdutos.Item(varJ).AliqIPI.Replace(".", ",")) * 1), "0"))
                End If

                ' Moves down by whole line heights of the measuring font. For example, a product
                ' with one description line and two complement lines moves down three lines.
                varTop += (varXFont.Height * varNumLinhas)
                varNumProdLinhas += varNumLinhas
                varNumProdCount += 1 * varNumLinhas

                ' Without wrapping, the per-page row count must exceed 23 on page 1 or 43 on later
                ' pages to break. With wrapping, the summed line count must reach those limits;
                ' for example, with two-line descriptions page 1 breaks after the twelfth product
                ' (24 lines). The last product never triggers a break, so no empty page is started
                ' after it.
                If NFeConfig.NFe_ProdQuebraLinha = False Then
                    If varPaginaAtual = 1 Then
                        If varNumProdCount > varNumProdMaxFolha1 And Not (varJ = NFeProdutos.Count - 1) Then
                            varPaginaAtual += 1
                            GoTo PULO5
                        End If
                    Else
                        If varNumProdCount > varNumProdMaxFolha23 And Not (varJ = NFeProdutos.Count - 1) Then
                            varPaginaAtual += 1
                            GoTo PULO5
                        End If
                    End If
                Else
                    If varPaginaAtual = 1 Then
                        If varNumProdLinhas >= varNumProdMaxFolha1 And Not (varJ = NFeProdutos.Count - 1) Then
                            varPaginaAtual += 1
                            GoTo PULO5
                        End If
                    Else
                        If varNumProdLinhas >= varNumProdMaxFolha23 And Not (varJ = NFeProdutos.Count - 1) Then
                            varPaginaAtual += 1
                            GoTo PULO5
                        End If
                    End If
                End If
            Next
            ' Reached only after the For has gone past the last product, which ends the drawing.
            Exit While
        End While
        '///////////////////////// /FIM IMPRIME PRODUTOS

        'Valida se o objeto da propriedade e vazio ou nulo
        If Me.Conector.Path_DocumentoPDF = "" Then
            'Verifica se o caminho para salvar o arquivo XML fiscal foi passado corretamente
            If Me.Conector.Path_DocumentoXML <> "" Then
                ' ".xml" is replaced in any casing, and every occurrence in the path is replaced,
                ' not just the extension.
                Me.Conector.Path_DocumentoPDF = System.Text.RegularExpressions.Regex.Replace(Me.Conector.Path_DocumentoXML, "\.xml", ".pdf", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Else
                'Define um caminho padrao para salvamento do arquivo fiscal
                Me.Conector.Path_DocumentoPDF = Me.Conector.Path_Conector + "\Conector\Arquivos\" + cFormat.Somente_Numero(Me.NFeEmitente.CNPJ, "")
                ' When neither a PDF nor an XML path is given, the file goes under
                ' Path_Conector\Conector\Arquivos\, then the CNPJ digits, then the current
                ' yyyy-MM, then \XML\NFe\. It is named "NFe-number-series.pdf", so number 123 and
                ' series 1 give "NFe-123-1.pdf".
                Me.Conector.Path_DocumentoPDF += "\" + Format(Date.Now, "yyyy-MM") + "\XML\NFe\" + "NFe-" + Me.NFeIDE.NumeroNFe + "-" + Me.NFeIDE.SerieNFe + ".pdf"
            End If
        End If

        ' MKDirSub receives the full file path, and it runs before PDFSave writes the finished
        ' document there.
        cFile.MKDirSub(Me.Conector.Path_DocumentoPDF)
        varPDF.PDFSave(Me.Conector.Path_DocumentoPDF)
        '29-10-2023
        If PathImagemBarras <> "" Then
            ' Removal comes only after the save, once no more drawing reads the image. The
            ' condition checks only that the path is set.
            My.Computer.FileSystem.DeleteFile(PathImagemBarras)
        End If
        '/29-10-2023
    End Sub

End Class
