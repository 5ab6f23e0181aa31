Imports System.Data.SqlClient
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports System.IO
Imports MessagingToolkit.QRCode
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports HtmlAgilityPack
Imports PdfSharp.Drawing.Layout
Imports BarcodeLib
Imports System.Management
Partial Public Class NFe_VeltaTia
    Implements IDisposable

    ''' <summary>
    ''' Draws the issuer header of the DANFE: logo, barcode, box frame, fixed labels and then
    ''' the issuer and invoice values. Every position is relative to the last one drawn, so
    ''' moving one step shifts everything after it until posX or posY is set again.
    ''' </summary>
    Private Sub DesenheEmitente_NFe(emitente As NFeEmitente, Destinatario As NFeDestinatario, numeroPagina As Short)
        ' Explicação dos objetos da NFe:
        ' emitente representa o objeto do tipo Emitente da NFe (quem ta providenciado a nota)
        ' destinatario representa o objeto do tipo Destinatario da NFe (quem ta recebendo a Nota)
        ' numeroPagina é um registro pois os próximos registros posões ter mais de uma página

        '==============================================================================================='

        ' OBS: Toda vez que um objeto é desenhado na página, as variáveis posY e posX devem ser reajustadas para que não haja erro no layout do código, ou seja, na próxima linha de código as coordenadas do novo objeto vai depender do anterior
        ' Sempre com base na posição do anterior, utilizar as coordenadas x e y baseado na posição do último objeto desenhado

        ' Essa primeira verificação abaixo fica sendo a verificação para o número de páginas.

        ' ***Não é possível pensar em tudo antes de codar. É mais fácil pensar em alguns casos, até mesmo durante o processo de programação, e depois, corrigir os outros possíveis erros no decorrer da geração do PDF
        ' O termo 'Pensar e desenvolver' pode ser tratada como uma aprendizagem constante, pois no ato da construção vão aparecendo vários erros e configurações diversas

        ' Declaração das coordenada iniciais do documento pdf:

        posY = 57
        ' The first page starts the header at y 57; any other page number moves the whole
        ' header up to y 11.
        If numeroPagina <> 1 Then posY = 11
        ' 14 is the left margin. The outer frame is drawn with width posX + 550, which gives
        ' 564 only while posX is 14, matching the 564-wide lines below.
        posX = 14

        ' LEMBRANDO: Toda vez que for criar um objeto é necessário mudar o valor da posição a quem vem no lugar de 'posX OU posY'
        ' ao criar uma imagem somar ao X sua própria posição

        ' A seguir, será utilizado como princípio de distância de borda de margem para o objeto o valor do 'posX' que está valendo 14 

        ' INSERINDO O LOGO MARCA DO CLIENTE
        'Parametro 1 ==> Posição do inicio do objeto

        ' Parametro 2 ==> X = posição inicial no eixo X + largura
        '              ==> 108 = (550 de largura total de toda a ficha) * o valor em byte da largura da imagem(112 bytes) / a resolução utilizada para gerar nota(115)
        ' 108 = (550*112)/115
        '              ==> Y = altura = 63
        Dim imgLogo_Rectangle As New XRect(posX + 2, posY + 34, 108, 63)

        ' Without a logo file, only its 108x63 frame is drawn and the header stays the same.
        If File.Exists(PathLogoCliente) Then
            Dim imgLogoCliente As XImage = XImage.FromFile(PathLogoCliente)
            esquadro.DrawImage(imgLogoCliente, imgLogo_Rectangle)
            imgLogoCliente.Dispose()
        End If

        ' Parametro 2 ==> valor fixo, serve para determinar apenas o COMEÇO da imagem do código de barras, ou seja, vai somar a posição inicial em X acrescentando +x para liberar espaço para a imagem.
        If File.Exists(PathImagemBarras) Then
            Dim imgCode128_image As XImage = XImage.FromFile(PathImagemBarras)
            ' The barcode is drawn at its own pixel size. Only its top-left corner is fixed,
            ' at x 252 on the first page.
            esquadro.DrawImage(imgCode128_image, posX + 238, posY + 4)
            imgCode128_image.Dispose()
        End If

        ' BORDAS - CONTORNOS

        esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, posX + 550, 145))
        ' Divider at x 244 between the issuer block and the DANFE block.
        posX += 230
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 100)
        ' Small 23x17 box at (305, 97) on the first page. The operation type value is drawn
        ' inside it, then the position is put back.
        posY += 40
        posX += 61
        esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 23, 17))
        posY -= 40
        posX -= 61
        ' Second divider at x 331, full frame height of 145.
        posX += 87
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 145)
        posY += 50
        ' Lines at y 107 and 124 span x 331 to 578 and frame the access key row.
        esquadro.DrawLine(XPens.Black, posX, posY, posX + 247, posY)
        posY += 17
        esquadro.DrawLine(XPens.Black, posX, posY, posX + 247, posY)
        ' Ends at (16, 91), the same corner as imgLogo_Rectangle, so the logo frame matches
        ' the drawn logo.
        posY -= 33
        posX -= 315
        esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 108, 63))

        ' LEMBRETE: para inserir duas imagens na linha de uma instrução para qualquer tipo de objeto, sempre somar o X último objeto pelo X objeto atual que será gerado e sempre decrementar isso no X no objeto atual
        ' x + x = (só declarar o X do objeto atual)
        ' "y + y" no começo(Primeiro objeto)
        ' "x + x" no final
        posY += 20
        posX += 342
        posY += 46
        ' These steps cancel out to posX 14, posY 157. Rows at y 157 and 179 hold the
        ' operation nature and the state registration, and the lower row is split at x 178.
        posX -= 344
        esquadro.DrawLine(XPens.Black, posX, posY, posX + 564, posY)
        posY += 22
        esquadro.DrawLine(XPens.Black, posX, posY, posX + 564, posY)
        posX += 164
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 23)

        ' TEXTOS [FASE1]

        posY = 59
        If numeroPagina <> 1 Then posY = 12
        posX = 17

        ' Each text rect starts at its point and is as wide and tall as the page. Long values
        ' are not wrapped at the box borders and run past them.
        caneta.DrawString("IDENTIFICAÇÃO DO EMITENTE", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 251
        caneta.DrawString("DANFE", timesB11, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 14
        posX -= 15
        caneta.DrawString("Documento Auxiliar da", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 9
        posX += 2
        caneta.DrawString("Nota Fiscal Eletrônica", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 14
        posX -= 9
        caneta.DrawString("0 - ENTRADA", timesB9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        caneta.DrawString("1 - SAÍDA", timesB9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 12
        caneta.DrawString("N°", timesB10, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 12
        caneta.DrawString("SÉRIE", timesB10, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 13
        caneta.DrawString("FL", timesB10, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        ' Back up to y 108.5 at x 333, just below the access key line at y 107.
        posY -= 34.5
        posX += 87
        caneta.DrawString("CHAVE DE ACESSO", times6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 17
        posX += 42
        caneta.DrawString("Consulta de autenticidade no portal nacional da", timesB9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        posX += 3
        caneta.DrawString("NF-e www.nfe.fazenda.gov.br/portal ou no site", timesB9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        posX += 46
        caneta.DrawString("da Sefaz Autorizadora", timesB9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY -= 17
        ' Goes back to x 126 for the CEP, Fone and Fax labels at y 128.5, 137.5 and 146.5.
        posX -= 298
        caneta.DrawString("CEP:", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 9
        caneta.DrawString("Fone:", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 9
        caneta.DrawString("Fax:", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 13
        posX -= 109
        caneta.DrawString("NATUREZA DA OPERAÇÃO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 22
        caneta.DrawString("INSCRIÇÃO ESTADUAL", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 164
        caneta.DrawString("INSC. ESTADUAL DO SUBST. TRIBUTÁRIO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY -= 23
        posX += 154
        caneta.DrawString("PROTOCOLO DE AUTORIZAÇÃO DE USO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 23
        caneta.DrawString("CPF/CNPJ", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' TEXTOS [FASE2]

        posY = 68
        ' Values are drawn in a second pass, which starts again from fixed coordinates. This
        ' means the label pass can change without moving the values.
        If numeroPagina <> 1 Then posY = 22
        posX = 17
        caneta.DrawString(emitente.Nome, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 22
        ' Primeiramente posY + 22 para descer e pegar a próxima linha

        ' posX + 109 para pegar o próximo campo para texto - para segurar em suposta margem do objeto
        posX += 109
        ' obs: essa primeira alinha como a EmpresaNome não precisou ser decomentadas pois não é instrução do Sefaz o tamanho do campo, então permante livre pra não precisar alterar.
        caneta.DrawString(emitente.End_Rua & ", " & emitente.End_Numero, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        caneta.DrawString(emitente.End_Bairro, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 18

        caneta.DrawString(emitente.Municipio & " - " & emitente.UF, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 9
        ' Values start at x 144, just right of the CEP, Fone and Fax labels at x 126.
        posX += 18
        caneta.DrawString(emitente.CEP, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 9
        caneta.DrawString(emitente.Telefone, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 9
        caneta.DrawString(emitente.Fax, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        ' Net move lands at (314, 99), inside the small box drawn at (305, 97).
        posY -= 8
        posX += 71
        posY -= 38
        posX += 99
        caneta.DrawString(NFeIDE.TipoES, timesB11, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 20
        posX = 283
        ' Padded to nine digits; "123" prints as "000000123".
        caneta.DrawString(NFeIDE.NumeroNFe.PadLeft(9, "0"c), times10, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 11
        caneta.DrawString(NFeIDE.SerieNFe, times10, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        ' Access key goes to (357, 114.5), between the lines at y 107 and 124.
        posY -= 15.5
        posX += 74

        caneta.DrawString(FormateChave_NFe(), timesB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        ' Operation nature at y 167.5 and registration values at y 190.5. The right column
        ' sits at x 334.5 under the protocol and CPF/CNPJ labels.
        posY += 53
        posX = 17
        caneta.DrawString(NFeIDE.NaturezaOp, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 317.5
        caneta.DrawString(NFeIDE.NumeroProtocolo, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 23
        posX = 17
        caneta.DrawString(emitente.InscricaoEstadual, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 317.5
        caneta.DrawString(cFormat.Format_CPFCNPJ(emitente.CNPJ), times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
    End Sub

    ''' <summary>
    ''' Draws the invoice totals box and the instalment slips, four per row. The row count from
    ''' the first loop must agree with the wrap at the fourth slip in the last loop.
    ''' </summary>
    Private Sub DesenheDuplicata_NFe(duplicatas As List(Of NFeDuplicata))

        'A rotina para 5 duplicatas está funcionando da forma idêntica a 3 duplicatas (sempre 1 registro a mais que a real informada, para fechar o bloco)
        'Existem 2 rotinas onde houve uma posição-Y sempre aponta para a próxima linha
        'Variações da rotina de duplicata

        'variáveis específicas deste método
        Dim intPaginaDupli As Short = 1
        ' Counts rows of four: 4 slips give 1 row, 5 give 2, 9 give 3. An empty list still
        ' gives one empty row.
        Dim intIndice As Short = 0

        ' With Nothing, no frames or labels are drawn, but the totals below still are.
        If (Not (duplicatas Is Nothing)) Then

            For Each duplicata As NFeDuplicata In duplicatas

                intIndice = intIndice + 1

                'avalia se há quebra de página
                If intIndice = 5 Then
                    intPaginaDupli = intPaginaDupli + 1
                    intIndice = 1
                End If

            Next

            ' BORDAS, CONTORNOS

            'os 2 blocos seguintes são variações de pontualidade da impressao real da NFe pela SEFAZ
            posY = 284
            ' Invoice box at y 284 to 310. Columns split at x 152, 290 and 430, and the slip
            ' rows reuse the same split.
            posX = 14
            'comando básico sem impressão
            esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 564, 26))
            posX = (posX + 138)
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 26)
            posX = (posX + 138)
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 26)
            posX = (posX + 140)
            esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 26)
            ' The slip rows start at y 320; the 10-point gap holds the DUPLICATAS caption at y
            ' 311.
            posY = (posY + 36)

            'se houver duplicada usará o laço para reconstituição do bloco
            Dim Laco As Short

            For Laco = 0 To intPaginaDupli - 1
                posX = 14
                'comando basico sem impressao
                esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 564, 26))
                posX = (posX + 138)
                esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 26)
                posX = (posX + 138)
                esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 26)
                posX = (posX + 140)
                esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 26)
                ' Rows are stacked with no gap, 26 points each.
                posY = (posY + 26)
                posX = 14
            Next

            ' TEXTOS
            posY = 275
            posX = 17
            caneta.DrawString("FATURA", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posY += 11
            caneta.DrawString("NÚMERO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 138
            caneta.DrawString("VALOR ORIGINAL", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 138
            caneta.DrawString("VALOR DESCONTO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posX += 140
            caneta.DrawString("VALOR LÍQUIDO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posY += 25
            ' Back to x 17, since 433 - 416 = 17.
            posX -= 416
            caneta.DrawString("DUPLICATAS", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            posY += 11

            'monta o cabeçalho de tipo de fatura em vez do número da linha das faturas
            Dim auxiDupli As Short
            ' Column headers are repeated on every row at y 322 + 26 per row, including empty
            ' slots in the last row.
            For auxiDupli = 0 To intPaginaDupli - 1
                caneta.DrawString("NÚMERO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 55
                caneta.DrawString("VENC.", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 55
                caneta.DrawString("VALOR", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 28
                caneta.DrawString("NÚMERO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 55
                caneta.DrawString("VENC.", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 55
                caneta.DrawString("VALOR", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 29
                caneta.DrawString("NÚMERO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 55
                caneta.DrawString("VENC.", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 55
                caneta.DrawString("VALOR", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 31
                caneta.DrawString("NÚMERO", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 57
                caneta.DrawString("VENC.", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX += 57
                caneta.DrawString("VALOR", timesB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posY += 26
                posX = 17
            Next
        End If

        ' TEXTOS
        'números das faturas
        Dim offsetColuna As Short = -310

        'carrega o número da fatura
        posY = 299
        posX = 17
        ' Invoice number goes inside the invoice box at y 299.
        caneta.DrawString(NFeIDE.NumeroFatura, times9, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        'imprime os totais da fatura
        caneta.Alignment = XParagraphAlignment.Right
        caneta.DrawString(NFeTotalizador.ValorOriginalFatura, times9, XBrushes.Black, New XRect(offsetColuna, posY, pagina.Width, pagina.Height))
        offsetColuna = (offsetColuna + 140)
        caneta.DrawString(NFeTotalizador.ValorDescontoFatura, times9, XBrushes.Black, New XRect(offsetColuna, posY, pagina.Width, pagina.Height))
        offsetColuna = (offsetColuna + 149)
        caneta.DrawString(NFeTotalizador.ValorLiquidoFatura, times9, XBrushes.Black, New XRect(offsetColuna, posY, pagina.Width, pagina.Height))

        'inicio do monta duplicatas
        posY = 337
        posX = 17
        offsetColuna = -447
        ' Restart the slot counter for the drawing pass.
        intIndice = 0

        'monta e posiciona os pontos de picote das duplicatas
        If (Not duplicatas Is Nothing) Then
            For Each duplicata As NFeDuplicata In duplicatas
                ' The fourth column is wider, so the fourth slip moves 4 points right and its
                ' value edge moves 6 points right.
                If intIndice = 3 Then
                    posX = (posX + 4)
                    offsetColuna = (offsetColuna + 6)
                ElseIf intIndice = 4 Then
                    posY = (posY + 26)
                    posX = 17
                    offsetColuna = -447
                    intIndice = 0
                End If
                caneta.Alignment = XParagraphAlignment.Left
                caneta.DrawString(duplicata.NumeroDupli, times7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                posX = (posX + 55)
                ' DataVenc must be at least 10 characters in the form dd/MM/yyyy, and it
                ' prints as dd/MM/yy. A shorter string throws ArgumentOutOfRangeException.
                caneta.DrawString(duplicata.DataVenc.Substring(0, 6) & duplicata.DataVenc.Substring(8, 2), times7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
                caneta.Alignment = XParagraphAlignment.Right
                caneta.DrawString(duplicata.ValorDupli, times7, XBrushes.Black, New XRect(offsetColuna, posY, pagina.Width, pagina.Height))
                ' 55 + 83 = 138, which is one slip column.
                posX = posX + 83
                caneta.Alignment = XParagraphAlignment.Left
                offsetColuna = (offsetColuna + 138)
                intIndice = (intIndice + 1)
            Next
        End If

    End Sub


End Class
