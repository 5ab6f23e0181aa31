' Draws the product pages of a NF-e DANFE with PDFsharp, and builds a test NFC-e page. All drawing
' goes through shared class fields: esquadro draws lines and rectangles, caneta writes text, and
' posX/posY act as a moving cursor that each method reads and leaves changed.
' EscrevaEstruturaDadosProdutos_NFe walks the product list, breaks pages, alternates row
' backgrounds and calls EscrevaDadosProduto_NFe for each row. After the last product it stamps
' page numbers on every formatter in listaCanetas. The table frame, the additional-data box and
' the timestamp are drawn at fixed coordinates, and the table frame's height follows the same
' duplicate-count bands used for the first product row.
Imports TeltaLio.XML
Imports System.Data.Sql
Imports System.Xml

Imports System.Management
Imports System.IO
Imports System.Math
Imports System.Runtime.CompilerServices

Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports System.Drawing.Printing

Partial Public Class NFe_VeltaTia
    Implements IDisposable


#Region "DECLARAÇÕES PRIVADAS "

#End Region


#Region "NF-e"


    ''' <summary>
    ''' Draws the product table's outer frame, its column dividers and its column titles, starting
    ''' 21 points below the current posY.
    ''' </summary>
    Private Sub DesenheProdutos_NFe(ByVal duplicatas As List(Of NFeDuplicata), ByVal numeroPagina As Short)
        Dim varY As Short
        ' CShort rounds posY to a whole number, so the cursor restored later can differ from the
        ' incoming value by up to half a point.
        varY = CShort(posY)
        Dim varHeigth As Short = 327


        ' On page 1 the frame shrinks as the duplicate block above it grows. For example, 3
        ' duplicates give 260, 6 give 238 and 12 give 215. Nothing or an empty list keeps 327.
        If duplicatas IsNot Nothing Then
            If duplicatas.Count > 0 And duplicatas.Count < 5 And numeroPagina = 1 Then
                varHeigth = 260
            ElseIf duplicatas.Count > 4 And duplicatas.Count < 9 And numeroPagina = 1 Then
                varHeigth = 238
            ElseIf duplicatas.Count > 8 And numeroPagina = 1 Then
                varHeigth = 215
            End If
        End If
        ' Later pages have no invoice header blocks above the table, so the frame runs down to 623
        ' points regardless of duplicates.
        If numeroPagina <> 1 Then
            varHeigth = 623
        End If

        posY += 21
        posX = 14

        esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 564, varHeigth))


        ' The short vertical ticks only span the title row (posY+2 to posY+15). Cumulative offsets
        ' put them at x = 50, 195, 232, 260, 284, 304, 341, 382, 424, 460, 490, 518 and 547.
        posX += 36
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)

        posX += 145
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 37
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 28
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 24
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 20
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 37
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 41
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 42
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 36
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 30
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 28
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)
        posX += 29
        esquadro.DrawLine(XPens.Black, posX, posY + 2, posX, posY + 15)

        ' After the last tick posX is 547, so subtracting 533 returns to the frame's left edge at
        ' 14. The line then runs across the full 564-point width under the title row.
        posY += 17
        posX -= 533
        esquadro.DrawLine(XPens.Black, posX, posY, posX + 564, posY)
        posY -= 17
        posX += 540

        ' The title text is placed relative to the saved cursor, not the shifted one. Page 1 uses
        ' a 12-point offset and later pages 13.5.
        posY = varY
        If numeroPagina = 1 Then
            posY += 12
        Else
            posY += 13.5
        End If

        posX = 17
        caneta.DrawString("DADOS DO PRODUTO / SERVIÇO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY -= 1.5
        posY += 12

        caneta.DrawString("  CÓDIGO PRODUTO", timesB6, XBrushes.Black, New XRect(posX, posY - 1, 50, 16))
        posX += 44
        caneta.DrawString("  DESCRIÇÃO DO PRODUTO / SERVIÇO", timesB6, XBrushes.Black, New XRect(posX, posY + 2, pagina.Width, pagina.Height))
        posX += 140
        caneta.DrawString("NCM/SH", timesB6, XBrushes.Black, New XRect(posX, posY + 2, pagina.Width, pagina.Height))
        posX += 35
        caneta.DrawString("CSOSN", timesB6, XBrushes.Black, New XRect(posX, posY + 2, pagina.Width, pagina.Height))
        posX += 28
        caneta.DrawString("CFOP", timesB6, XBrushes.Black, New XRect(posX, posY + 2, pagina.Width, pagina.Height))
        posX += 25
        caneta.DrawString("UN", timesB6, XBrushes.Black, New XRect(posX, posY + 2, pagina.Width, pagina.Height))
        posX += 27
        caneta.DrawString("QTD", timesB6, XBrushes.Black, New XRect(posX, posY + 2, pagina.Width, pagina.Height))
        posX += 30
        caneta.DrawString("VALOR UNITÁRIO", timesB6, XBrushes.Black, New XRect(posX, posY - 1, 50, 16))
        posX += 46
        caneta.DrawString("VALOR TOTAL", timesB6, XBrushes.Black, New XRect(posX, posY - 1, 40, 16))


        posX += 36
        caneta.DrawString("B.C. ICMS", timesB6, XBrushes.Black, New XRect(posX, posY + 2, 40, 16))
        posX += 39
        caneta.DrawString("VLR ICMS", timesB6, XBrushes.Black, New XRect(posX, posY - 1, 20, 16))

        posX += 31
        caneta.DrawString("VLR IPI", timesB6, XBrushes.Black, New XRect(posX, posY - 1, 20, 16))

        posX += 26
        caneta.DrawString("ALIQ. ICMS", timesB6, XBrushes.Black, New XRect(posX, posY - 1, 25, 16))
        posX += 30
        caneta.DrawString("ALIQ. IPI", timesB6, XBrushes.Black, New XRect(posX, posY - 1, 25, 16))
        ' Net effect: posY leaves at the saved value plus 28.5 on page 1 or plus 30 on later
        ' pages, which is where product rows are expected to begin.
        posY += 6
    End Sub
    ''' <summary>
    ''' Draws the bottom "additional data" block at fixed page coordinates, independent of where the
    ''' product rows ended.
    ''' </summary>
    Private Sub DesenheDadosAdicionais_NFe()
        Dim varY As Short
        varY = CShort(posY)
        posY = 732
        posX = 14
        ' The 564-wide box is split at x = 409 into the complementary-information area on the left
        ' and the tax-authority area on the right.
        esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 564, 55))
        posX += 395

        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 55)

        posY = varY




        ' The saved cursor is overwritten here, so after this method posY is 740 and posX is 17.
        posY = 723
        posX = 18
        caneta.DrawString("DADOS ADICIONAIS", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 10
        caneta.DrawString("INFORMAÇÕES COMPLEMENTARES ", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 395
        caneta.DrawString("RESERVADO AO FISCO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))


        posY = 740
        posX = 17
        ' The 390×50 box keeps the complementary text left of the divider at 409. Text that does
        ' not fit the box is not placed beyond it.
        caneta.DrawString(NFeIDE.InformacoesComplementares, times8, XBrushes.Black, New XRect(posX, posY, 390, 50))

    End Sub
    ''' <summary>
    ''' Writes the print timestamp from the local clock at a fixed spot below the additional-data
    ''' block.
    ''' </summary>
    Private Sub EscrevaTextoDataHora_NFe()
        Dim vDataHora As Date = Date.Now
        posY = 788
        posX = 18

        ' Builds day/month/year and hour:minute:second by hand, zero-padding each part except the
        ' year. Date.Hour is 0–23, so the time is 24-hour.
        caneta.DrawString("DATA E HORA DA IMPRESSÃO:  " + vDataHora.Day.ToString.PadLeft(2, "0"c) + "/" + vDataHora.Month.ToString.PadLeft(2, "0"c) + "/" + CStr(vDataHora.Year) + "  " + vDataHora.Hour.ToString.PadLeft(2, "0"c) + ":" + vDataHora.Minute.ToString.PadLeft(2, "0"c) + ":" + vDataHora.Second.ToString.PadLeft(2, "0"c), timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
    End Sub
    ''' <summary>
    ''' Must run after every page has been created, because both the formatters in listaCanetas and
    ''' numeroTotalPaginas have to be complete. The first page's number sits at y = 143 and later
    ''' pages' at y = 96, matching their different header layouts.
    ''' </summary>
    Private Sub EscrevaDadosNumeracaoPaginas_NFe()
        For varX = 0 To listaCanetas.Count - 1
            If varX = 0 Then
                listaCanetas(varX).DrawString(varX + 1 & "  /  " & numeroTotalPaginas, times10, XBrushes.Black, New XRect(206, 143, 100, 100))
            End If
            If varX <> 0 Then
                listaCanetas(varX).DrawString(varX + 1 & "  /  " & numeroTotalPaginas, times10, XBrushes.Black, New XRect(206, 96, 100, 100))
            End If

        Next
    End Sub
    ''' <summary>
    ''' Lays out every product row across as many pages as needed. It tracks rows in contadorLinha
    ''' against numeroProdutosPaginaUm (page 1) or numeroProdutosPaginas (later pages).
    ''' </summary>
    Private Sub EscrevaEstruturaDadosProdutos_NFe(ByVal emitente As NFeEmitente, ByVal Destinatario As NFeDestinatario, ByVal transportador As NFeTransportador, ByVal produtos As List(Of NFeProduto), ByVal duplicatas As List(Of NFeDuplicata))
        Dim posXAux As Short = 0
        Dim contadorLinha As Short = 0
        Dim numeroPagina As Short = 1
        Dim varHeigth As Double = 0.0

        ' The first row's Y uses the same duplicate bands as the table frame: none gives 415, 1–4
        ' gives 485, 5–8 gives 510, and 9 or more gives 535.
        posY = 415 'POSIÇÃO INICIAL PARA IMPRIMIR O PRODUTO
        posX = 20
        If duplicatas IsNot Nothing Then
            If duplicatas.Count > 0 And duplicatas.Count < 5 Then
                posY = 485
            ElseIf duplicatas.Count > 4 And duplicatas.Count < 9 Then
                posY = 510
            ElseIf duplicatas.Count > 8 Then
                posY = 535 'POSICAO INICIAL PARA IMPRIMIR O PRODUTO
            End If
        End If
        For varX = 0 To produtos.Count - 1
            Dim varDesenhouRetangulo As Boolean = False
            ' A break happens only once the counter is already past the limit. It creates the
            ' page, redraws the page structure, moves the cursor to y = 184 and resets the counter
            ' to 0.
            If numeroPagina = 1 And contadorLinha > numeroProdutosPaginaUm Then
                numeroPagina += 1
                CrieNovaPagina_NFe()
                DesenheEstrutura_NFe(emitente, Destinatario, transportador, produtos, duplicatas, numeroPagina)
                posY = 184
                posX = 20
                contadorLinha = 0
            ElseIf numeroPagina > 1 And contadorLinha > numeroProdutosPaginas Then
                numeroPagina += 1
                CrieNovaPagina_NFe()
                DesenheEstrutura_NFe(emitente, Destinatario, transportador, produtos, duplicatas, numeroPagina)
                posY = 184
                posX = 20
                contadorLinha = 0
            End If

            ' Odd counter values get a light-gray background and even values white. Because every
            ' page resets the counter to 0, each page starts with a white row.
            If contadorLinha Mod 2 <> 0 Then
                If produtos(varX).ComplementoProduto = "" Then
                    varHeigth = 11
                    contadorLinha += 1
                    varDesenhouRetangulo = True
                    esquadro.DrawRectangle(XPens.LightGray, XBrushes.LightGray, New XRect(posX - 4.95, posY - 1, 561.9, 10))
                Else
                    ' A product with complement text occupies several counted lines, and its
                    ' background height is lines × 9.7.
                    varHeigth = CalculeAlturaLinha_NFe(produtos(varX), times7)

                    contadorLinha += varHeigth
                    varHeigth = varHeigth * 9.7
                    If numeroPagina = 1 And contadorLinha <= numeroProdutosPaginaUm Then
                        varDesenhouRetangulo = True
                        esquadro.DrawRectangle(XPens.LightGray, XBrushes.LightGray, New XRect(posX - 4.95, posY - 1, 561.9, varHeigth))
                    ElseIf numeroPagina > 1 And contadorLinha <= numeroProdutosPaginas Then
                        varDesenhouRetangulo = True
                        esquadro.DrawRectangle(XPens.LightGray, XBrushes.LightGray, New XRect(posX - 4.95, posY - 1, 561.9, varHeigth))
                    Else
                        ' When the multi-line row would overflow the page, the loop variable is
                        ' stepped back so that Next revisits the same product. The page-break test
                        ' at the top of the loop then runs before the retry.
                        varX -= 1
                        varDesenhouRetangulo = False
                    End If

                    ' The counter is forced back to even so the next row is white and the stripes
                    ' keep alternating. For example, counter 3 plus 2 lines gives 5, adjusted to
                    ' 4.
                    If contadorLinha Mod 2 <> 0 Then
                        contadorLinha -= 1
                    End If
                End If
            Else
                If produtos(varX).ComplementoProduto = "" Then
                    varHeigth = 11
                    contadorLinha += 1
                    varDesenhouRetangulo = True
                    esquadro.DrawRectangle(XPens.White, XBrushes.White, New XRect(posX - 4.95, posY - 1, 561.9, 10))
                Else
                    varHeigth = CalculeAlturaLinha_NFe(produtos(varX), times7)

                    contadorLinha += varHeigth
                    varHeigth = varHeigth * 9.7
                    If numeroPagina = 1 And contadorLinha <= numeroProdutosPaginaUm Then
                        varDesenhouRetangulo = True
                        esquadro.DrawRectangle(XPens.White, XBrushes.White, New XRect(posX - 4.95, posY - 1, 561.9, varHeigth))
                    ElseIf numeroPagina > 1 And (contadorLinha <= numeroProdutosPaginas Or posY = 184) Then
                        varDesenhouRetangulo = True
                        esquadro.DrawRectangle(XPens.White, XBrushes.White, New XRect(posX - 4.95, posY - 1, 561.9, varHeigth))
                    Else
                        varX -= 1
                        varDesenhouRetangulo = False
                    End If

                    ' Mirror of the gray branch: the counter is forced to odd so the next row is
                    ' gray. For example, counter 2 plus 2 lines gives 4, adjusted to 3.
                    If contadorLinha Mod 2 = 0 Then
                        contadorLinha -= 1
                    End If
                End If
            End If


            If varDesenhouRetangulo Then EscrevaDadosProduto_NFe(produtos(varX), posXAux)
            ' The cursor advances even when the row was not drawn. The retried product's page
            ' break then resets posY to 184.
            posY += varHeigth

            posX = 20
            ' EscrevaDadosProduto_NFe moves posX and posXAux by reference, so both are reset
            ' before the next row.
            posXAux = 0
            varDesenhouRetangulo = False
        Next


        EscrevaDadosNumeracaoPaginas_NFe()
    End Sub
    ''' <summary>
    ''' Applies the same striping and overflow rules as the loop body, with light steel blue for odd
    ''' rows. It returns its results through ByRef arguments instead of locals: the counter, the
    ''' loop index to step back, the row height and the drawn flag. It has no y = 184 exception.
    ''' </summary>
    Private Sub DesenheRetanguloProduto_NFe(ByVal paginaAtual As Short, ByRef contador As Short, ByRef i As Integer, ByVal produto As NFeProduto, ByRef varHeight As Double, ByRef desenhouRetangulo As Boolean)

        If contador Mod 2 <> 0 Then
            If produto.ComplementoProduto = "" Then
                varHeight = 11
                contador += 1
                desenhouRetangulo = True
                esquadro.DrawRectangle(XPens.LightSteelBlue, XBrushes.LightSteelBlue, New XRect(posX - 4.95, posY - 1, 561.9, 10))
            Else
                varHeight = CalculeAlturaLinha_NFe(produto, times7)

                contador += varHeight
                varHeight = varHeight * 9.7
                If paginaAtual = 1 And contador <= numeroProdutosPaginaUm Then
                    desenhouRetangulo = True
                    esquadro.DrawRectangle(XPens.LightSteelBlue, XBrushes.LightSteelBlue, New XRect(posX - 4.95, posY - 1, 561.9, varHeight))
                ElseIf paginaAtual > 1 And contador <= numeroProdutosPaginas Then
                    desenhouRetangulo = True
                    esquadro.DrawRectangle(XPens.LightSteelBlue, XBrushes.LightSteelBlue, New XRect(posX - 4.95, posY - 1, 561.9, varHeight))
                Else
                    i -= 1
                    desenhouRetangulo = False
                End If

                If contador Mod 2 <> 0 Then
                    contador -= 1
                End If
            End If
        Else
            If produto.ComplementoProduto = "" Then
                varHeight = 11
                contador += 1
                desenhouRetangulo = True
                esquadro.DrawRectangle(XPens.White, XBrushes.White, New XRect(posX - 4.95, posY - 1, 561.9, 10))
            Else
                varHeight = CalculeAlturaLinha_NFe(produto, times7)

                contador += varHeight
                varHeight = varHeight * 9.7
                If paginaAtual = 1 And contador <= numeroProdutosPaginaUm Then
                    desenhouRetangulo = True
                    esquadro.DrawRectangle(XPens.White, XBrushes.White, New XRect(posX - 4.95, posY - 1, 561.9, varHeight))
                ElseIf paginaAtual > 1 And contador <= numeroProdutosPaginas Then
                    desenhouRetangulo = True
                    esquadro.DrawRectangle(XPens.White, XBrushes.White, New XRect(posX - 4.95, posY - 1, 561.9, varHeight))
                Else
                    i -= 1
                    desenhouRetangulo = False
                End If

                If contador Mod 2 = 0 Then
                    contador -= 1
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes one product row at the current cursor. Text columns are left-aligned and advance
    ''' posX; numeric columns are right-aligned and use posXAux.
    ''' </summary>
    Private Sub EscrevaDadosProduto_NFe(ByVal produto As NFeProduto, ByRef posXAux As Short)
        caneta.Alignment = XParagraphAlignment.Left

        ' With posX starting at 20, the left-aligned columns begin at x = 20, 51, 197, 239, 263
        ' and 289.
        caneta.DrawString(produto.CodigoProduto, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 31
        caneta.DrawString(produto.Descricao, times8, XBrushes.Black, New XRect(posX, posY, 144, 5))
        posX += 146
        caneta.DrawString(produto.NCM, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 42
        caneta.DrawString(produto.CST, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 24
        caneta.DrawString(produto.CFOP, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 26
        caneta.DrawString(produto.Unidade, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        ' Each right-aligned rectangle is a full page width wide starting at a negative X. Its
        ' right edge therefore lands at the page width plus posXAux, placing the numeric columns
        ' 255, 215, 173, 137, 106, 78, 50 and 24 points left of the page's right edge.
        posXAux = -255
        caneta.Alignment = XParagraphAlignment.Right
        caneta.DrawString(produto.Quantidade, times8, XBrushes.Black, New XRect(posXAux, posY, pagina.Width, pagina.Height))

        posXAux += 40
        caneta.DrawString(produto.ValorUnitario, times8, XBrushes.Black, New XRect(posXAux, posY, pagina.Width, pagina.Height))

        posXAux += 42
        caneta.DrawString(produto.ValorTotal, times8, XBrushes.Black, New XRect(posXAux, posY, pagina.Width, pagina.Height))

        posXAux += 36
        caneta.DrawString(produto.ICMS_Normal_BaseValor, times8, XBrushes.Black, New XRect(posXAux, posY, pagina.Width, pagina.Height))

        posXAux += 31
        caneta.DrawString(produto.ICMS_Normal_ValorICMS, times8, XBrushes.Black, New XRect(posXAux, posY, pagina.Width, pagina.Height))


        posXAux += 28
        caneta.DrawString(produto.ValorIPI, times8, XBrushes.Black, New XRect(posXAux, posY, pagina.Width, pagina.Height))

        posXAux += 28
        caneta.DrawString(produto.ICMS_Normal_Perc, times8, XBrushes.Black, New XRect(posXAux, posY, pagina.Width, pagina.Height))

        posXAux += 26
        caneta.DrawString(produto.AliqIPI, times8, XBrushes.Black, New XRect(posXAux, posY, pagina.Width, pagina.Height))


        ' Leaves posX at 51 when a complement is printed; posY is restored, so the caller adds
        ' the whole row height.
        If produto.ComplementoProduto <> "" Then
            posY += 10
            posX = 51
            caneta.Alignment = XParagraphAlignment.Left
            caneta.DrawString(produto.ComplementoProduto,
                              times7, XBrushes.Black, New XRect(posX, posY, 130, pagina.Height))
            posY -= 10
        End If
    End Sub
    ''' <summary>
    ''' Estimates how many lines a row needs from the complement's character count, assuming about
    ''' 29 characters per line. The font argument does not affect the result.
    ''' </summary>
    Private Function CalculeAlturaLinha_NFe(ByVal produto As NFeProduto, ByVal tipoFonte As XFont) As Short
        Dim alturaComp As Integer = produto.ComplementoProduto.Length
        ' Integer counts divide as Double and are then truncated. For example, 60 characters gives
        ' Truncate(2.07) + 1 = 3 lines (29.1 points in the caller), and exactly 29 characters
        ' gives 2.
        Dim altura As Short = CShort((Truncate(alturaComp / 29)) + 1)
        Return altura
    End Function

#End Region

#Region "MODELO NFC-e 58mm "

    ''' <summary>
    ''' Produces a one-page NFC-e test PDF showing labelled boxes at a range of X offsets, so the
    ''' printable left margin of a narrow roll can be read off the printout.
    ''' </summary>
    Public Sub GeraNFCeTeste(Optional varModeloCab As TipoCabechalhoNFCe = TipoCabechalhoNFCe.LogoEsquerdo,
                                      Optional varContigencia As Boolean = False)

        ' Derives the PDF path from the XML path when none is set. Replace changes ".xml" in
        ' any casing anywhere in the path, not only the extension.
        If Conector.Path_DocumentoPDF = "" Then
            If Conector.Path_DocumentoXML <> "" Then
                Conector.Path_DocumentoPDF = System.Text.RegularExpressions.Regex.Replace(Conector.Path_DocumentoXML, "\.xml", ".pdf", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Else
                Conector.Path_DocumentoPDF = Conector.Path_Conector + "\Conector\Arquivos\PDF\NFC-e-Teste.pdf"
            End If
        End If

        ' Resets the page count and starts a fresh document; any earlier vPDFDocNFCe is replaced.
        numeroTotalPaginas = 0
        vPDFDocNFCe = New PdfDocument
        Dim path As String = Conector.Path_DocumentoPDF
        Try
            ' Removes a previous output file. Any failure, such as the file not existing, is
            ' swallowed so generation continues.
            Kill(path)
        Catch ex As Exception

        End Try

        '' Criar o cabechalho da Nota No Documento...
        If varModeloCab = TipoCabechalhoNFCe.LogoEsquerdo Then
            ' Only the three listed header styles draw a header; any other value leaves the
            ' document without one.
            CrieCabecalhoNFCe01()
        ElseIf varModeloCab = TipoCabechalhoNFCe.LogoCenter Then
            CrieCabecalhoNFCe02()
        ElseIf varModeloCab = TipoCabechalhoNFCe.SemLogo Then
            CrieCabecalhoNFCe03()
        End If

        vPDFDocNFCe.Info.Title = "NFC-e"
        pagina = vPDFDocNFCe.AddPage
        ' Sizes are PDF points (1/72 inch), giving a narrow 222 × 420 page for roll printers.
        pagina.Width = 222
        pagina.Height = 420
        esquadro = XGraphics.FromPdfPage(pagina)
        caneta = New XTextFormatter(esquadro)

        Dim vTextoEscrever As String = ""
        Dim varFontH As Long = 0

        Dim varRetangulo As XRect = New XRect(1, 1, 212, 15)

        ' Steps X from -10 to 30 by 2, producing 21 rows. Y starts at 1 and grows by 20, so the
        ' last row sits at 401 and ends at 416, inside the 420-point page.
        For varTeste As Integer = -10 To 30 Step 2
            varRetangulo.X = varTeste
            vTextoEscrever = "Margem : " & varTeste
            caneta.DrawString(vTextoEscrever, fonteNormal, XBrushes.Black, varRetangulo, XStringFormats.TopLeft)
            ' The outline is drawn with the same rectangle as the text, so the printout shows
            ' where each box edge is clipped at that offset.
            esquadro.DrawRectangle(varPen, varRetangulo)
            varRetangulo.Y = varRetangulo.Y + 20
        Next

        cFile.MKDirSub(path)
        ' Saves to the same path that was deleted at the start, replacing any earlier test output.
        vPDFDocNFCe.Save(path)
    End Sub


#End Region

End Class
