' Lays out the NFC-e receipt's item list, payment footer and complementary customer data as PDF
' pages with PdfSharp. Each section opens its own page through CrieNovaPaginaNFCe, sized to the
' content it is about to draw. The sections share the drawing fields esquadro, caneta, pagina and
' formatString, and each element's position is chained from the previous rect. PDFMeasureHeight
' estimates wrapped text heights, and the same estimates size both the pages and the drawing
' boxes. formatString's alignment is shared state: each Far or Center assignment stays in force
' for every later draw that passes formatString, until it is set again.
Imports System.IO
Imports System.Math
Imports BarcodeLib
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing.Layout
Imports MessagingToolkit.QRCode.Codec
Partial Class NFe_VeltaTia
    Implements IDisposable

#Region "Funções DANFE NFCe"

    ''' <summary>
    ''' Estimates the height of text wrapped into width points by filling each line greedily with
    ''' words, measured by gfx. Blank or empty text returns 0. Example: a single word "AB" that fits
    ''' consumes itself, leaving an empty remainder. The next pass adds 2 for the empty word, then
    ''' the line height, so the result is one line height plus 2.
    ''' </summary>
    Public Function PDFMeasureHeight(ByVal gfx As XGraphics, ByVal text As String, ByVal font As XFont, ByVal width As Integer) As Double
        Dim tam() As String = text.Split(New Char() {" "c})
        Dim varLeng As Double = 0
        Dim varWord2 As String = text
        Dim varLine As String = ""
        Dim Quebrou As Boolean = False

        ' Each pass builds and counts one output line, consuming words from the front of varWord2
        ' until only blanks remain.
        Do Until Trim(varWord2) = ""

            ' This Do has no condition and ends only by Exit Do. Inside the For Each, Exit Do
            ' leaves this innermost Do, not the outer one. Each run re-splits whatever text
            ' remains.
            Do
                tam = varWord2.Split(New Char() {" "c})
                varLine = ""
                Quebrou = False

                For Each word As String In tam
                    varLine += word + " "
                    Dim size As XSize = gfx.MeasureString(varLine, font)

                    Dim varLenght = size.Width
                    ' A line feed forces a break by treating the width as exceeded. It also drops
                    ' two characters from the remaining text, since Mid starts at 3.
                    If InStr(varLine, vbLf) Then
                        varLenght = 999999
                        varWord2 = Mid(varWord2, 3, varWord2.Length)
                    End If

                    ' Quebrou still False means the overflowing word is the first on the line. It
                    ' is consumed anyway, as its length plus the space, so an over-wide word takes
                    ' a line of its own and the loop still advances. Otherwise the word stays in
                    ' varWord2 and starts the next line.
                    If (varLenght > width) Then
                        If Quebrou = False Then
                            If InStr(varLine, vbLf) Then
                                varWord2 = Mid(varWord2, InStr(varLine, vbLf) + 2, varWord2.Length)
                            Else
                                varWord2 = Mid(varWord2, word.Length + 2, varWord2.Length)
                            End If
                        End If
                        Exit Do
                    End If

                    ' Nothing is left to place. An empty word comes from splitting an empty
                    ' remainder, which yields a single "" element, and counts as 2 instead of a
                    ' line height.
                    If Trim(varWord2) = "" Then
                        If word <> "" Then
                            varLeng += size.Height
                        Else
                            varLeng += 2
                        End If
                        Exit Do
                    End If

                    ' Removes the word and its following space. Once the start is past the end,
                    ' Mid returns "", which ends the text.
                    varWord2 = Mid(varWord2, word.Length + 2, varWord2.Length)
                    Quebrou = True
                Next
            Loop

            ' The line just built is counted at its measured height.
            Dim size0 = gfx.MeasureString(varLine, font, XStringFormats.TopLeft)
            Dim varLenght0 = size0.Height
            varLeng += varLenght0

            ' With no space left, the remainder is one word. A non-empty remainder counts as one
            ' more line plus 2, and measuring stops.
            If (InStr(varWord2, " ") = 0) Then
                If varWord2 <> "" Then
                    varLeng += varLenght0
                    varLeng += 2
                End If
                Exit Do
            End If

        Loop

        Return varLeng
    End Function

    ''' <summary>
    ''' Prints the item rows. The first page is sized for up to 15 products from the start. Before
    ''' each product is drawn, it is checked against the current page, and if it doesn't fit a new
    ''' page is opened, sized from that product on. Each product takes a row of number, code and
    ''' description, then the complement, then a row of quantity, unit, unit price and total.
    ''' </summary>
    Private Sub CrieCorpoNFCe()

        CrieNovaPaginaNFCe(CalculeTamanhoPagina(NFeProdutos, 0))

        Dim texto As String = ""
        Dim index As Long = 0
        Dim rect As New XRect(1, 1, 1, 1)

        For varIndexProd = 0 To NFeProdutos.Count - 1

            ' The rect passed is the last one drawn, the previous product's total. After a page
            ' break, index 0 and the reset rect put the next product at Y 3.
            If VerifiqueCabeProduto(NFeProdutos.Item(varIndexProd), rect) = False Then
                CrieNovaPaginaNFCe(CalculeTamanhoPagina(NFeProdutos, varIndexProd))
                index = 0
                rect = New XRect(1, 1, 0, 1)
            End If
            ' Two-digit sequence number, e.g. the 7th product prints "07"; from 100 up all digits
            ' print.
            texto = Format(varIndexProd + 1, "00")
            If index = 0 Then
                ' Later products start 2 below the bottom of the previous total box, which sits on
                ' the previous product's last row.
                rect = New XRect(14, rect.Y + 2, 30, PDFMeasureHeight(esquadro, texto, fonteNormal, 30))
            Else
                rect = New XRect(14, rect.Y + rect.Height + 2, 30, PDFMeasureHeight(esquadro, texto, fonteNormal, 30))
            End If
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            '-------------------------
            texto = NFeProdutos.Item(varIndexProd).CodigoProduto
            ' The code column sits at x 49 (14 + 35), on the same top as the number.
            rect = New XRect(rect.X + 35, rect.Y, 40, PDFMeasureHeight(esquadro, texto, fonteNormal, 40))
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            '-------------------------
            texto = NFeProdutos.Item(varIndexProd).Descricao
            ' The description wraps at width 121, and its measured height decides where the
            ' complement starts.
            rect = New XRect(rect.X + 40, rect.Y, 121, PDFMeasureHeight(esquadro, texto, fonteNormal, 121))
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            'novo
            rect.Y += rect.Height

            '-------------------------
            Me.formatString.Alignment = XStringAlignment.Far
            ' The complement goes directly under the description, in the same column. The Far
            ' alignment set just above serves the quantity draw that follows, because this draw
            ' uses TopLeft.
            texto = NFeProdutos.Item(varIndexProd).ComplementoProduto
            rect = New XRect(rect.X, rect.Y, 121, PDFMeasureHeight(esquadro, texto, fonteNormal, 121))
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            'novo
            rect.Y += rect.Height

            '---------------------------
            texto = NFeProdutos.Item(varIndexProd).Quantidade.Replace(".", ",")
            ' The quantity, with its dot turned into a comma, is right-aligned in the 35-wide box
            ' at x 14 through formatString. Its height sets the row's height.
            rect = New XRect(14, rect.Y, 35, PDFMeasureHeight(esquadro, texto, fonteNormal, 35))
            esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            '-------------------------
            texto = NFeProdutos.Item(varIndexProd).Unidade
            ' The unit is drawn left-aligned at x 58, on the quantity row.
            rect = New XRect(58, rect.Y, 24, PDFMeasureHeight(esquadro, texto, fonteNormal, 26))
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            '-------------------------
            Me.formatString.Alignment = XStringAlignment.Far
            texto = NFeProdutos.Item(varIndexProd).ValorUnitario.Replace(".", ",")
            ' The unit price is right-aligned in the box from x 82 to x 142.
            rect = New XRect(82, rect.Y, 60, PDFMeasureHeight(esquadro, texto, fonteNormal, 80))
            esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            '-------------------------
            Me.formatString.Alignment = XStringAlignment.Far
            texto = NFeProdutos.Item(varIndexProd).ValorTotal.Replace(".", ",")
            ' The total is right-aligned from x 142 to x 200 after passing through cFormat.Moeda.
            ' This rect becomes the base for the next product's position and for its fit check.
            rect = New XRect(142, rect.Y, 58, PDFMeasureHeight(esquadro, texto, fonteNormal, 45))
            esquadro.DrawString(cFormat.Moeda(texto, ""), fonteNormal, XBrushes.Black, rect, Me.formatString)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            ' Only whether index is zero matters, since it picks how the next row's Y is derived.
            index += 1

        Next

    End Sub

    ''' <summary>
    ''' Sums the heights of at most 15 products starting at index. Each product adds the same three
    ''' measurements used to draw it (description, complement, quantity) plus a 2-point gap.
    ''' Example: with 12 products and index 10, only products 10 and 11 are summed.
    ''' </summary>
    Private Function CalculeTamanhoPagina(ByVal NFeProdutos As List(Of NFeProduto), ByVal index As Short) As Double

        Dim varHeight As Double = 0
        Dim varTamanho As Double = 0

        ' varEnd is exclusive and capped at the list size.
        Dim varEnd As Long = index + 15
        If varEnd > NFeProdutos.Count Then
            varEnd = NFeProdutos.Count
        End If


        For t = index To varEnd - 1
            varTamanho = PDFMeasureHeight(esquadro, NFeProdutos.Item(t).Descricao, fonteNormal, 121)
            varHeight += varTamanho

            varTamanho = PDFMeasureHeight(esquadro, NFeProdutos.Item(t).ComplementoProduto, fonteNormal, 121)
            varHeight += varTamanho

            varTamanho = PDFMeasureHeight(esquadro, NFeProdutos.Item(t).Quantidade, fonteNormal, 35)
            varHeight += varTamanho
            varHeight += 2
        Next

        Return varHeight

    End Function

    ''' <summary>
    ''' Returns True when the product's description, complement and quantity heights, added to
    ''' rect.Y, stay within pagina.Height. The 2-point gap is not included.
    ''' </summary>
    Private Function VerifiqueCabeProduto(ByVal NFeProduto As NFeProduto, ByVal rect As XRect) As Boolean

        Dim varHeight As Double = 0
        Dim varTamanho As Double = 0

        varTamanho = PDFMeasureHeight(esquadro, NFeProduto.Descricao, fonteNormal, 121)
        varHeight += varTamanho

        varTamanho = PDFMeasureHeight(esquadro, NFeProduto.ComplementoProduto, fonteNormal, 121)
        varHeight += varTamanho

        varTamanho = PDFMeasureHeight(esquadro, NFeProduto.Quantidade, fonteNormal, 35)
        varHeight += varTamanho

        Return rect.Y + varHeight <= pagina.Height
    End Function

    ''' <summary>
    ''' Draws the footer on a page of 230 plus 10 per payment, plus 10 more when there is change.
    ''' For example, 2 payments with change give 260. Below the totals and payments come the receipt
    ''' number, the consultation text, the access key, the QR code and the optional tax line.
    ''' </summary>
    Private Sub CrieRodapeNFCe()

        If NFePagamento.Troco = "" Then
            CrieNovaPaginaNFCe(230 + (NFePagamento.ListaPagamentos.Count * 10))
        Else
            CrieNovaPaginaNFCe(230 + (NFePagamento.ListaPagamentos.Count * 10) + 10)
        End If

        Dim texto As String = ""
        Dim rect As New XRect(1, 1, 1, 1)

        ' The separator is drawn at y 5, across x 11 to x 212.
        esquadro.DrawLine(varPenLine, 11, rect.Y + 4, 212, rect.Y + 4)

        '----------------------
        rect = New XRect(14, rect.Y + 9, 113, 10)
        texto = "Valor Total das Mercadorias : "
        caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        '---------------------------
        Me.formatString.Alignment = XStringAlignment.Far
        ' Right-aligned through formatString, whose alignment was just set to Far.
        rect = New XRect(110, rect.Y, 90, 10)
        texto = NFeTotalizador.ValorTotalNota
        esquadro.DrawString(texto, fonteNormalG, XBrushes.Black, rect, Me.formatString)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        ' The headers still use the Far alignment, so they are right-aligned within their boxes.
        rect = New XRect(7, rect.Y + 20, 113, 10)
        texto = "Forma de Pagamento"
        esquadro.DrawString(texto, fonteNormalB, XBrushes.Black, rect, Me.formatString)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        rect = New XRect(110, rect.Y, 90, 10)
        texto = "Valor Pago"
        esquadro.DrawString(texto, fonteNormalB, XBrushes.Black, rect, Me.formatString)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        ' One row per payment, 12 points apart. Both the description and the value are
        ' right-aligned.
        For Each pag As NFeFormasPagamentos In NFePagamento.ListaPagamentos

            rect = New XRect(7, rect.Y + 12, 113, 10)
            texto = pag._Descricao
            esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            rect = New XRect(110, rect.Y, 90, 10)
            texto = pag.Valor
            esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        Next

        ' The change row appears only when Troco is non-empty, matching the extra 10 in the page
        ' height.
        If NFePagamento.Troco <> "" Then
            rect = New XRect(7, rect.Y + 12, 113, 10)
            texto = "Troco"
            esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            rect = New XRect(110, rect.Y, 90, 10)
            texto = NFePagamento.Troco
            esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)
        End If

        esquadro.DrawLine(varPenLine, 11, rect.Y + 13, 212, rect.Y + 13)

        ' Center alignment applies to every remaining formatString draw in this routine.
        Me.formatString.Alignment = XStringAlignment.Center
        rect = New XRect(7, rect.Y + 18, 208, 10)
        ' Multiplying NumeroNFe by 1 makes it numeric, so Format pads it to six digits. For
        ' example, "123" becomes "000123", followed by "." and the series.
        texto = "NFC-e : " + Format((Me.NFeIDE.NumeroNFe * 1), "000000") + "." + Me.NFeIDE.SerieNFe + _
            "     Emissão : " + Me.NFeIDE.DataHoraEmissao
        esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        rect = New XRect(7, rect.Y + 15, 208, 10)
        texto = "Consulte pela chave de acesso em"
        esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        rect = New XRect(7, rect.Y + 10, 208, 10)
        texto = "https://www.sefaz.rs.gov.br/nfce/nfce-com.aspx"
        esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        rect = New XRect(7, rect.Y + 15, 208, 10)
        texto = "Chave de Acesso"
        esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        rect = New XRect(7, rect.Y + 10, 208, 10)
        texto = Me.NFeIDE.ChaveDocumento
        esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        ' When no PDF path is set, one is derived and written back to the Conector, so later users
        ' of Conector see this path. The ".xml" extension is swapped in any casing.
        If Me.Conector.Path_DocumentoPDF = "" Then
            If Me.Conector.Path_DocumentoXML <> "" Then
                Me.Conector.Path_DocumentoPDF = System.Text.RegularExpressions.Regex.Replace(Me.Conector.Path_DocumentoXML, "\.xml", ".pdf", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Else
                ' Builds a folder under Path_Conector named by the digits of the emitter CNPJ,
                ' then a current year-month subfolder. The file inside is named
                ' NFCe-number-series.pdf.
                Me.Conector.Path_DocumentoPDF = Me.Conector.Path_Conector + "\Conector\Arquivos\" + cFormat.Somente_Numero(Me.NFeEmitente.CNPJ, "")
                Me.Conector.Path_DocumentoPDF += "\" + Format(DateTime.Now, "yyyy-MM") + "\XML\NFCe\NFCe-" + Me.NFeIDE.NumeroNFe + "-" + Me.NFeIDE.SerieNFe + ".pdf"
            End If
        End If
        ' The QR code holds the NFC-e's consultation URL read from the XML. Its PNG path is the PDF
        ' path lowercased, with every "pdf" in it replaced by "png", directory names included. The URL
        ' is put back afterwards, so a receipt made again holds it too.
        Dim varQRCode As String = Me.PathImagemBarras
        Me.PathImagemBarras = Me.Conector.Path_DocumentoPDF.ToLower.Replace("pdf", "png")

        ' The saved URL is encoded into a bitmap and written to the PNG path. It is drawn from
        ' that file, not from the bitmap in memory.
        Dim qrcodeEncoder As New QRCodeEncoder()
        Dim bm As Bitmap = qrcodeEncoder.Encode(varQRCode)
        bm.Save(PathImagemBarras)
        ' The 80x80 QR box starts at x 72, 14 below the access key line.
        rect = New XRect(72, rect.Y + 14, 80, 80)
        If File.Exists(PathImagemBarras) Then
            Dim varImage As XImage = XImage.FromFile(PathImagemBarras)
            esquadro.DrawImage(varImage, rect)
            ' The XImage is disposed before Kill deletes the PNG, which only serves to carry the
            ' QR code into the PDF.
            varImage.Dispose()
            FileSystem.Kill(PathImagemBarras)
        End If
        Me.PathImagemBarras = varQRCode


        ' IsNumeric guards the multiplication by 1, which would raise on non-numeric text. The tax
        ' block then prints only for a positive value, 85 below the QR top, which is 5 under its
        ' 80-high box.
        If IsNumeric(NFeTotalizador.ValorTributoAproximado) Then
            If NFeTotalizador.ValorTributoAproximado * 1 > 0 Then
                rect = New XRect(14, rect.Y + 85, 208, 10)
                texto = "Informação dos Tributos Totais Incidentes (Lei Federal"
                esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
                If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

                rect = New XRect(14, rect.Y + 10, 208, 10)
                texto = "12.741 /2012)  " + NFeTotalizador.ValorTributoAproximado
                esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
                If varModoDesign Then esquadro.DrawRectangle(varPen, rect)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs in two passes when varTamanho is -1. It draws everything on a placeholder page,
    ''' measures the bottom of the content, then calls itself with that height to draw again on a
    ''' page that fits. Any other varTamanho is taken as the final height, and no measuring pass
    ''' follows.
    ''' </summary>
    Private Sub CrieDadosComplementaresNFCe(ByVal varTamanho As Long)

        If varTamanho = -1 Then
            CrieNovaPaginaNFCe(750) 'Apenas um despiste, pode usar qualquer valor que o calculo é feito depois
        Else
            ' Removes the page held in pagina from vPDFDocNFCe before creating the sized page, so
            ' the placeholder page is not kept in the document.
            Me.vPDFDocNFCe.Pages.Remove(pagina)
            CrieNovaPaginaNFCe(varTamanho)
        End If

        Dim texto As String = ""
        Dim rect As New XRect(1, 1, 1, 1)

        ' The consumer block is drawn only when the CPF or the name is present.
        If NFeDestinatario.CPF <> "" Or NFeDestinatario.Nome <> "" Then

            esquadro.DrawLine(varPenLine, 11, rect.Y + 4, 212, rect.Y + 4)

            '----------------------
            rect = New XRect(14, rect.Y + 12, 86, 10)
            texto = "Consumidor : " + NFeDestinatario._Codigo
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            '----------------------
            Me.formatString.Alignment = XStringAlignment.Far
            rect = New XRect(90, rect.Y, 120, 10)
            ' The CPF or CNPJ is formatted by cFormat.Format_CPFCNPJ and right-aligned to end at x
            ' 210.
            texto = "CPF/CNPJ : " + cFormat.Format_CPFCNPJ(NFeDestinatario.CPF)
            esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            rect = New XRect(14, rect.Y + 12, 208, 10)
            texto = "Nome :  " + NFeDestinatario.Nome
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            '----------------------
            rect = New XRect(14, rect.Y + 12, 208, 10)
            texto = "End : " + NFeDestinatario.Logradouro + ", " + NFeDestinatario.Numero
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            '----------------------
            rect = New XRect(14, rect.Y + 12, 110, 10)
            texto = "Bairro : " + NFeDestinatario.Bairro
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            '----------------------
            Me.formatString.Alignment = XStringAlignment.Far
            rect = New XRect(120, rect.Y, 90, 10)
            texto = "Mun. : " + NFeDestinatario.Municipio
            esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

            ' The phone prints only when NFCe_ClienteTelefone is "1" and a phone number exists.
            If NFeConfig.NFCe_ClienteTelefone = "1" Then
                If NFeDestinatario.Telefone <> "" Then
                    '----------------------
                    rect = New XRect(14, rect.Y + 12, 110, 10)
                    texto = "Fone : " + NFeDestinatario.Telefone
                    caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
                    If varModoDesign Then esquadro.DrawRectangle(varPen, rect)
                End If
            End If

        End If

        ' The credit block sits between two lines. Available credit shares the row of used credit,
        ' so if used credit is empty, available credit is drawn at the current Y without
        ' advancing.
        If NFeDestinatario._CreditoUtilizado <> "" Or NFeDestinatario._CreditoDisponivel <> "" Then

            esquadro.DrawLine(varPenLine, 11, rect.Y + 15, 212, rect.Y + 15)

            '----------------------
            If NFeDestinatario._CreditoUtilizado <> "" Then
                rect = New XRect(14, rect.Y + 21, 104, 10)
                texto = "Créd. utilizado :  R$" + NFeDestinatario._CreditoUtilizado
                caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
                If varModoDesign Then esquadro.DrawRectangle(varPen, rect)
            End If

            '----------------------
            If NFeDestinatario._CreditoDisponivel <> "" Then
                Me.formatString.Alignment = XStringAlignment.Far
                rect = New XRect(111, rect.Y, 104, 10)
                texto = "Créd. disp. :  R$" + NFeDestinatario._CreditoDisponivel
                esquadro.DrawString(texto, fonteNormal, XBrushes.Black, rect, Me.formatString)
                If varModoDesign Then esquadro.DrawRectangle(varPen, rect)
            End If

            esquadro.DrawLine(varPenLine, 11, rect.Y + 15, 212, rect.Y + 15)

        End If

        '----------------------
        If NFeIDE._OperadorNome <> "" Then
            ' The operator line is placed 21 below, clearing the credit line drawn at +15.
            rect = New XRect(14, rect.Y + 21, 208, 10)
            texto = "Operador :  " + NFeIDE._OperadorNome
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)
        End If

        '----------------------
        If NFeIDE._VendedorNome <> "" Then
            rect = New XRect(14, rect.Y + 12, 208, 10)
            texto = "Vendedor :  " + NFeIDE._VendedorNome
            caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
            If varModoDesign Then esquadro.DrawRectangle(varPen, rect)
        End If

        texto = Me.NFeIDE.InformacoesComplementares
        ' The complementary text wraps at 195 points. Its measured bottom is the lowest point on
        ' the page.
        rect = New XRect(14, rect.Y + 12, 195, Me.PDFMeasureHeight(esquadro, texto, fonteNormal, 195))
        caneta.DrawString(texto, fonteNormal, XBrushes.Black, rect, XStringFormats.TopLeft)
        If varModoDesign Then esquadro.DrawRectangle(varPen, rect)

        '------------------------'
        esquadro.DrawLine(New XPen(XColors.LightGray, 0.75), 11, rect.Y + rect.Height + 5, 212, rect.Y + rect.Height + 5)

        ' The bottom of the text plus a 10-point margin becomes the page height, rounded into the
        ' Long parameter. For example, a text box at Y 120 that is 30 high gives 160. The
        ' recursive call passes a value other than -1, so recursion stops after one level.
        If varTamanho = -1 Then
            CrieDadosComplementaresNFCe(rect.Y + rect.Height + 10)
        End If

    End Sub

#End Region

End Class
