Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Pdf

Partial Public Class NFe_VeltaTia
    Implements IDisposable

    'DESENHA OS CAMPOS DO IMPOSTO DA DANFE USADOS EM NOTAS MODELO 55
    Private Sub DesenheImposto_NFe(duplicatas As List(Of NFeDuplicata), numeroPagina As Short)
        ' The box and text positions come from fixed values picked by installment count, so the
        ' posY held on entry does not move this block.
        Dim nfeY As Short = CShort(posY)
        posY = 287 'DECRECIMO DO PONTO DE REFERENCIA Y PARA O BLOCO DE IMPOSTOS
        If Not duplicatas Is Nothing Then
            ' A null or empty list keeps the top at 287. More installments push the block down: 1
            ' to 4 gives 358, 5 to 8 gives 384, 9 or more gives 409.
            If duplicatas.Count > 0 And duplicatas.Count < 5 Then : posY = 358
            ElseIf duplicatas.Count > 4 And duplicatas.Count < 9 Then : posY = 384
            ElseIf duplicatas.Count > 8 Then : posY = 409
            End If
        End If
        posX = 14 'POSICAO DO PRIMEIRO CAMPO DO BLOCO DE IMPOSTOS

        'DESENHE O RETANGULO DE IMPOSTOS
        esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 564, 41))

        'desenhe o primeiro ângulo entre os eixos
        posX += 83
        ' Column dividers fall at x 97, 189, 283, 383 and 475. The label and amount offsets below
        ' must stay in step with these.
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 41)

        'desenhe o segundo ângulo entre os eixos
        posX += 92
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 41)

        'desenhe o terceiro ângulo entre os eixos
        posX += 94
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 41)

        'desenhe o quarto ângulo entre os eixos
        posX += 100
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 41)

        'desenhe o quinto ângulo entre os eixos
        posX += 92
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 41)

        'SEGUNDA LINHA
        posY += 21

        ' This returns x to 14, the box's left edge, so the divider spans the full 564 width.
        posX = posX - 461 'LEMBRETE: (FOI CALCULADO 461 PORQUE A POSICAO X ACUMULADA TOTALIZOU ESSE MONTANTE)

        'DESENHE A LINHA DIVISORIA
        esquadro.DrawLine(XPens.Black, posX, posY, posX + 564, posY)

        posY = nfeY
        posY = 278 'DECRECIMO DO PONTO DE REFERENCIA Y PARA O BLOCO DE IMPOSTOS : REFORCO DO POINT REFERENCIA APOS ALTERACOES DO DESENHO DOS RETANGULOS
        'SE ESTA NOTA TIVER UMA CONTA A RECEBER SIGNIFICA QUE DEVE TER PARCELAS
        If Not duplicatas Is Nothing Then
            ' Text starts 9 to 10 points above the box top (349 vs 358, 374 vs 384, 400 vs 409),
            ' so the title sits above the border. The 9-or-more case applies only when
            ' numeroPagina is 1.
            If duplicatas.Count > 0 And duplicatas.Count < 5 Then : posY = 349
            ElseIf duplicatas.Count > 4 And duplicatas.Count < 9 Then : posY = 374
            ElseIf duplicatas.Count > 8 And numeroPagina = 1 Then : posY = 400
            End If
        End If

        posX = 17           'POSICAO DO PRIMEIRO CAMPO DO BLOCO DE IMPOSTOS

        'DESENHA A PRIMEIRA LINHA DE CAMPOS DO BLOCO DE IMPOSTOS
        caneta.DrawString("CÁLCULO DO IMPOSTO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' Labels start 2 points under the box top (289 vs 287). The second row, 21 lower, lands
        ' just under the divider at 308.
        posY += 11 'BUSCA A SEGUNDA LINHA DE BLOCO DE IMPOSTOS
        caneta.DrawString("BC ICMS", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 83
        caneta.DrawString("VALOR ICMS", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 93
        caneta.DrawString("BC ICMS SUBSTITUIÇÃO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 92
        caneta.DrawString("VALOR ICMS SUBS", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 101
        caneta.DrawString("VLR IMP. IMPORTAÇÃO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 92
        caneta.DrawString("VLR TOTAL DOS PRODUTOS", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        'PASSA UMA LINHA
        posY += 21

        posX = posX - 461
        caneta.DrawString("VALOR FRETE", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 83
        caneta.DrawString("VALOR SEGURO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 93
        caneta.DrawString("VALOR DESCONTO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 92
        caneta.DrawString("OUTRAS DESP. ACESSÓRIAS", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 101
        caneta.DrawString("VALOR IPI", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 92
        caneta.DrawString("VALOR TOTAL DA NOTA", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        'IMPRIME OS VALORES DO BLOCO DE IMPOSTOS
        posY -= 12.5 'SOBE Y PARA ALINHAR OS VALORES DOS IMPOSTOS NA LINHA
        Dim xValor As Integer
        ' With right alignment each amount ends at xValor + pagina.Width. On a 595-point page the
        ' right edges are 93, 185, 279, 379, 471 and 573, each 4 to 5 points left of its divider
        ' or the box edge.
        xValor = -502

        caneta.Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Right
        caneta.DrawString(NFeTotalizador.BaseICMS, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 92
        caneta.DrawString(NFeTotalizador.ValorICMS, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 94
        caneta.DrawString(NFeTotalizador.BaseICMSSubs, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 100
        caneta.DrawString(NFeTotalizador.ValorICMSSubs, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 92
        caneta.DrawString(NFeTotalizador.ValorImpImp, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 102
        caneta.DrawString(NFeTotalizador.ValorTotalProd, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        'PASSA UMA LINHA
        posY += 20
        xValor = -502

        caneta.DrawString(NFeTotalizador.ValorFrete, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 92
        caneta.DrawString(NFeTotalizador.ValorSeguro, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 94
        caneta.DrawString(NFeTotalizador.ValorDesconto, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 100
        caneta.DrawString(NFeTotalizador.ValorOutrasDespesas, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 92
        caneta.DrawString(NFeTotalizador.ValorIPI, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))

        xValor += 102
        caneta.DrawString(NFeTotalizador.ValorTotalNota, times9, XBrushes.Black, New XRect(xValor, posY, pagina.Width, pagina.Height))
        ' caneta is a shared field, so its alignment carries over to later DrawString calls. It is
        ' put back to left here.
        caneta.Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
    End Sub

    'DESENHA OS CAMPOS DO TRANSPORTADOR DA DANFE USADOS EM NOTAS MODELO 55
    Private Sub DesenheTransportador_NFe(transportador As NFeTransportador)
        ' The transport block hangs off whatever posY the previous drawing left. CShort drops the
        ' fraction by rounding halves to even. For example, 317.5 becomes 318, giving a box top of
        ' 342 and a title at 332.
        Dim nfeY As Short = CShort(posY)
        posY += 24.5 'DECRECIMO DO PONTO DE REFERENCIA Y PARA O BLOCO DE TRANSPORTADORES DA DANFE
        posX = 14 'POSICAO DO PRIMEIRO CAMPO DO BLOCO DE TRANSPORTADOR

        'DESENHE O RETANGULO DE TRANSPORTADOR
        esquadro.DrawRectangle(XPens.Black, New XRect(posX, posY, 564, 41))

        'desenhe o primeiro ângulo entre os eixos
        posX += 216
        ' Dividers at 230 and 469 span both rows. Those at 338, 414 and 449 close only the top
        ' row, which is 23 high.
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 41)

        posX += 108
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 23)

        posX += 76
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 23)

        posX += 35
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 23)

        posX += 20
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 41)

        posY += 23

        posX -= 25
        ' 444 (469 − 25) splits the lower row before its UF column.
        esquadro.DrawLine(XPens.Black, posX, posY, posX, posY + 18)

        ' 444 − 430 brings x back to 14 for the full-width divider.
        posX = posX - 430
        esquadro.DrawLine(XPens.Black, posX, posY, posX + 564, posY)

        posY = nfeY
        posY += 14

        posX = 17           'POSICAO DO PRIMEIRO CAMPO DO BLOCO DE TRANSPORTADOR

        'DESENHA A PRIMEIRA LINHA DE CAMPOS DO BLOCO DE TRANSPORTADOR
        caneta.DrawString("TRANSPORTADOR / VOLUMES TRANSPORTADOS", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 11 'BUSCA A SEGUNDA LINHA DE BLOCO DE TRANSPORTADOR
        caneta.DrawString("RAZÃO SOCIAL", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 216
        caneta.DrawString("FRETE POR CONTA", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 108
        caneta.DrawString("CÓDIGO RNTC", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 76
        caneta.DrawString("PLACA", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 35
        caneta.DrawString("UF", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 21
        caneta.DrawString("CNPJ / CPF", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        'PASSA UMA LINHA
        posY += 22

        ' 473 − 456 returns to the first column at 17.
        posX = posX - 456
        caneta.DrawString("ENDEREÇO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 216
        caneta.DrawString("MUNICÍPIO", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 214
        caneta.DrawString("UF", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posX += 26
        caneta.DrawString("INSCRIÇÃO ESTADUAL", timesB7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' Values sit 11 points below their labels. The labels are at nfeY+25 and nfeY+47, and the
        ' values at nfeY+36 and, after the += 20, nfeY+56.
        posY -= 11
        ' With no transportador, only the box and labels are drawn.
        If Not transportador Is Nothing Then
            posX = 17
            caneta.DrawString(transportador.Nome, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posX = 233
            ' Only codes 0 to 4 and 9 print. Any other ModoFrete leaves the freight column blank.
            If transportador.ModoFrete = "0" Then : caneta.DrawString(transportador.ModoFrete & " - Por conta do emitente", times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            End If
            If transportador.ModoFrete = "1" Then : caneta.DrawString(transportador.ModoFrete & " - Por conta do destinatário", times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            End If
            If transportador.ModoFrete = "2" Then : caneta.DrawString(transportador.ModoFrete & " - Por conta de terceiros", times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            End If
            If transportador.ModoFrete = "3" Then : caneta.DrawString(transportador.ModoFrete & " - Transporte Próprio - emitente", times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            End If
            If transportador.ModoFrete = "4" Then : caneta.DrawString(transportador.ModoFrete & " - Transporte Próprio - destinatário", times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            End If
            If transportador.ModoFrete = "9" Then : caneta.DrawString(transportador.ModoFrete & " - Sem frete", times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
            End If
            ' These absolute x values track the label columns (341, 417, 452, 473) within a point.
            ' Moving a label means moving its value too.
            posX = 342
            caneta.DrawString(transportador.RNTC, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posX = 416
            caneta.DrawString(transportador.Placa, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posX = 452
            caneta.DrawString(transportador.UFTransportador, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posX = 474
            caneta.DrawString(transportador.CNPJ, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posX = 17
            posY += 20
            caneta.DrawString(transportador.Endereco, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posX = 233
            caneta.DrawString(transportador.Municipio, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

            posX = 448
            caneta.DrawString(transportador.UFTransportador, times8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        End If

        If NFeVolumes.Count > 0 Then
        End If
    End Sub

End Class
