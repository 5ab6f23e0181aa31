' Draws the fixed layout of a one-page NFS-e onto a PdfSharp page: an optional logo, horizontal
' separators, a header, the provider and taker blocks, the service lists, federal retentions,
' totals and closing notes. The single method reads its data from the class's NFeIDE, NFeEmitente,
' NFeDestinatario, NFeServicos and NFeTotalizador members. It writes through two drawing objects
' held by the class: esquadro draws lines, the image and the right-aligned values, and caneta
' draws the rest of the text. Position is kept in the shared posX and posY fields. These are moved
' by relative steps within a section and by absolute jumps at some section starts. The fonts,
' pagina, formatString and both drawing objects must already exist before the method runs.
Imports System.IO
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing.Layout

Partial Public Class NFe_VeltaTia
    Implements IDisposable
#Region "Desenha Estrutura DANFSE"

    ''' <summary>
    ''' Lays out the whole page in one pass from top to bottom and returns nothing. It leaves posX,
    ''' posY and formatString.Alignment changed for any later code. Each text call passes a
    ''' rectangle that starts at (posX, posY) and is as large as the page, so those two fields set
    ''' where the text is anchored.
    ''' </summary>
    Private Sub DesenheEstruturaNFSe()

        ' Both coordinates are zeroed so the logo rectangle below is measured from the page
        ' origin, whatever an earlier call left in these shared fields.
        posY = 0
        posX = 0

        '////////// LOGO DA PREFEITURA ou CLIENTE/////////////
        Dim retangulo As New XRect(posX + 35, posY + 27, 43, 47)

        ' The logo is optional: if no file exists at PathLogoCliente, nothing is drawn and the box
        ' stays blank. An image that exists is scaled into the fixed 43 by 47 box at (35, 27), so
        ' a logo with another aspect ratio is stretched to fit.
        If System.IO.File.Exists(PathLogoCliente) Then
            Dim img As XImage = XImage.FromFile(PathLogoCliente)
            esquadro.DrawImage(img, retangulo)
            ' The image's resources are released as soon as it has been drawn, rather than being
            ' kept alive with this object.
            img.Dispose()
        End If
        '//////////FIM LOGO DA PREFEITURA ou CLIENTE////////////

        '//////////////////LINHAS RETANGULARES//////////

        ' LINHA ABAIXO DO MUNICÍPIO DE BAGÉ e LOGO
        posY = 85
        ' Every separator starts at x = 26. The two upper ones are 413 long and end at x = 439;
        ' the ones from y = 291 down are 543 long and end at x = 569. Their y values are absolute
        ' and must stay in step with the absolute section starts further down: the headings at 433
        ' and 624 sit just below the lines at 430 and 622.
        posX = 26
        esquadro.DrawLine(XPens.DimGray, posX, posY, posX + 413, posY)

        ' LINHA ABAIXO DE RPS e RAZÃO SOCIAL
        posY = 181
        posX = 26
        esquadro.DrawLine(XPens.DimGray, posX, posY, posX + 413, posY)

        ' LINHA ABAIXO DE RAZO SOCIAL INSCRIÇÃO MUNICIPAL ETC
        posY = 291
        posX = 26
        esquadro.DrawLine(XPens.DimGray, posX, posY, posX + 543, posY)

        ' LINHA ABAIXO DE TOMADOR DE SERVIÇOS, CPF/CNPJ E ENDEREÇO
        posY = 380
        posX = 26
        esquadro.DrawLine(XPens.DimGray, posX, posY, posX + 543, posY)

        ' LINHA ABAIXO DE DESCRIÇÃO DOS SERVIÇOS
        posY = 430
        posX = 26
        esquadro.DrawLine(XPens.DimGray, posX, posY, posX + 543, posY)

        ' LINHA ABAIXO DE RETENÇÕES FEDERAIS E VALORES
        posY = 622
        posX = 26
        esquadro.DrawLine(XPens.DimGray, posX, posY, posX + 543, posY)

        ' LINHA ABAIXO DE VALORES
        posY = 663
        posX = 26
        esquadro.DrawLine(XPens.DimGray, posX, posY, posX + 543, posY)

        ' LINHA ABAIXO VALOR TOTAL DA NOTA
        posY = 732
        posX = 26
        esquadro.DrawLine(XPens.DimGray, posX, posY, posX + 543, posY)

        ' LINHA ABAIXO DE OUTRAS INFORMAÇÕES
        posY = 774
        posX = 26
        esquadro.DrawLine(XPens.DimGray, posX, posY, posX + 543, posY)

        '/////////////////////// FIM LINHAS RETANGULARES/////////////////

        'Inicio TEXTOS

        '//////////////////INICIO CABEÇALHO//////////////////////////////
        posY = 26
        posX = 94
        ' Header text starts at x = 94, to the right of the logo box, which ends at x = 78. Each
        ' following header line moves down by a relative posY step.
        caneta.DrawString("MUNICÍPIO DE BAGÉ", verdanaB11, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 20
        caneta.DrawString("Secretaria de Economia, Finanças e Recursos Humanos", verdana10, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 15
        caneta.DrawString("Setor de Fiscalização Tributária Rua Caetano Gonçalves, n° 1151 - Centro - ", verdana8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        caneta.DrawString("CEP: 96.400-040 - Bagé - RS", verdana8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 18
        caneta.DrawString("NOTA FISCAL DE SERVIÇOS ELETRÔNICA - NFS-e", verdanaB10, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 15
        posX += 28
        ' DataHoraEmissao is read as an ISO-style "yyyy-MM-ddTHH:mm:ss" string. Substring(8,2)
        ' gives the day, Substring(4,4) gives "-MM-" with both hyphens, and Substring(0,4) gives
        ' the year. Joined, they form "dd-MM-yyyy", and the Replace turns that into "dd/MM/yyyy".
        ' A string shorter than ten characters throws ArgumentOutOfRangeException. posX was moved
        ' 28 further right to indent this line under the title.
        caneta.DrawString("RPS número " & NFeIDE.RPSNumero & " " & "Série " & NFeIDE.RPSSerie & " " & "emitido em " & String.Concat(NFeIDE.DataHoraEmissao.Substring(8, 2), NFeIDE.DataHoraEmissao.Substring(4, 4), NFeIDE.DataHoraEmissao.Substring(0, 4)).Replace("-", "/"), verdana8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' EMISSÃO
        posY += 24
        posX = 26
        ' The three label columns in this row sit at x = 26, 173 and 287. The value row below
        ' repeats the same steps, so each value lines up under its label.
        caneta.DrawString("Emissão (Horário de Brasília)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' PERÍODO DE COMPETÊNCIA
        posX += 147
        caneta.DrawString("Período de Competência", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' MUNICIPIO DE PRESTAÇÃO DO SERVIÇO
        posX += 114
        caneta.DrawString("Município de Prestação do Serviço", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' DATA E HORA EMISSÃO
        posY += 11
        posX = 26
        ' Rebuilds day/month/year the same way as the RPS line, then appends Substring(11,8), the
        ' "HH:mm:ss" part after the "T" separator. This call needs a string of at least 19
        ' characters.
        caneta.DrawString(String.Concat(String.Concat(NFeIDE.DataHoraEmissao.Substring(8, 2), NFeIDE.DataHoraEmissao.Substring(4, 4), NFeIDE.DataHoraEmissao.Substring(0, 4)).Replace("-", "/"), " ", NFeIDE.DataHoraEmissao.Substring(11, 8)), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' PERÍODO EMISSÃO
        posX += 147
        ' Substring(5,3) yields "MM-", the month plus the hyphen after it, and Substring(0,4)
        ' yields the year. The resulting "MM-yyyy" becomes "MM/yyyy" after the Replace.
        caneta.DrawString(String.Concat(NFeIDE.DataHoraEmissao.Substring(5, 3), NFeIDE.DataHoraEmissao.Substring(0, 4)).Replace("-", "/"), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' MUNICIPIO DE PRESTAÇÃO DO SERVIÇO
        posX += 114
        ' The place of service comes from the provider's own municipality and state, not from any
        ' service item.
        caneta.DrawString(String.Concat(NFeEmitente.Municipio, " - ", NFeEmitente.UF, " (BRASIL)"), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' TRIBUTAÇÃO E EXIGIBILIDADE
        posY += 15
        posX = 26
        ' The special tax regime and ISS enforceability are printed as fixed texts, not read from
        ' the invoice data.
        caneta.DrawString("Reg. Especial Tributação", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 147
        caneta.DrawString("Exigibilidade do ISS", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        posX = 26
        caneta.DrawString("Nenhum", verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 147
        caneta.DrawString("Exigível em Bagé", verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' DADOS DO PRESTADOR
        posY += 20
        posX = 26
        ' In the provider block, labels use verdana6 and values use verdanaB8 about 10 or 11 below
        ' their label. Rows are 14 apart.
        caneta.DrawString("PRESTADOR DE SERVIÇOS", verdana8, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 12
        caneta.DrawString("Razão Social", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        caneta.DrawString(NFeEmitente.Nome, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 14
        caneta.DrawString("Nome Fantasia", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        ' The email column sits 350 right of the margin, at x = 376, and the value row repeats the
        ' same offset.
        posX += 350
        caneta.DrawString("Email", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        posX = 26
        caneta.DrawString(NFeEmitente.NomeFantasia, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 350
        caneta.DrawString(NFeEmitente.E_mail, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 14
        posX = 26
        ' The six columns sit at x = 26, 155, 232, 307, 376 and 463, built from cumulative steps.
        ' After posX is reset to 26, the value row repeats exactly the same steps, so changing one
        ' step means changing it in both rows.
        caneta.DrawString("CPF/CNPJ ", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 129
        caneta.DrawString("Inscrição Municipal", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 77
        caneta.DrawString("Inscrição Estadual", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 75
        caneta.DrawString("Simples Nacional", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 69
        caneta.DrawString("Incentivador Cultural", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 87
        caneta.DrawString("Fone/Fax", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 11
        posX = 26
        caneta.DrawString(NFeEmitente.CNPJ, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 129
        caneta.DrawString(NFeEmitente.InscricaoMunicipal, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 77
        caneta.DrawString(NFeEmitente.InscricaoEstadual, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 75
        caneta.DrawString(String.Concat(NFeEmitente.FaixaSimplesNac, "Falta"), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 69
        caneta.DrawString("Falta Inc. cultural", verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 87
        caneta.DrawString(NFeEmitente.Telefone, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 14
        posX = 26
        caneta.DrawString("Endereço", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        ' Street, number, district, postal code, city and state are joined into one line. Its only
        ' room is the space up to the page's right edge.
        caneta.DrawString(String.Concat(NFeEmitente.End_Rua, ", ", NFeEmitente.End_Numero, " , ", NFeEmitente.End_Bairro, " - CEP: ", NFeEmitente.CEP, " - ", NFeEmitente.Municipio, " - ", NFeEmitente.UF), verdanaBI8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' DADOS DO TOMADOR  DE SERVIÇOS

        posY += 14
        posX = 26
        ' The taker block mirrors the provider layout with five columns at x = 26, 155, 232, 307
        ' and 376. Here the fourth column holds the phone and the fifth the email.
        caneta.DrawString("TOMADOR DE SERVIÇOS", verdana8, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 16
        caneta.DrawString("Nome/Razão Social", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 11
        caneta.DrawString(NFeDestinatario.Nome, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 14
        posX = 26
        caneta.DrawString("CPF/CNPJ ", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 129
        caneta.DrawString("Inscrição Municipal", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 77
        caneta.DrawString("Inscrição Estadual", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 75
        caneta.DrawString("Fone/Fax", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 69
        caneta.DrawString("Email", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 11
        posX = 26
        caneta.DrawString(NFeDestinatario.CPF, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 129
        caneta.DrawString(NFeDestinatario.InscricaoMunicipal, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 77
        caneta.DrawString(NFeDestinatario.InscricaoEstadual, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 75
        caneta.DrawString(NFeDestinatario.Telefone, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 69
        caneta.DrawString(NFeDestinatario.E_mail, verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 14
        posX = 26
        caneta.DrawString("Endereço", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 10
        ' The taker's address is built from Logradouro, Numero and Bairro with the same separators
        ' as the provider line.
        caneta.DrawString(String.Concat(NFeDestinatario.Logradouro, ", ", NFeDestinatario.Numero, " , ", NFeDestinatario.Bairro, " - CEP: ", NFeDestinatario.CEP, " - ", NFeDestinatario.Municipio, " - ", NFeDestinatario.UF), verdanaBI8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))


        ' SERVIÇO PRESTADO
        posY += 13
        posX = 26
        caneta.DrawString("SERVIÇO PRESTADO", verdana8, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))
        For Each servico As NFeServico In NFeServicos
            posY += 13
            caneta.DrawString(servico.CodigoServicoMun & " - " & servico.Descricao & " CNAE: " & servico.CNAE, verdanaB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        Next
        ' DESCRIÇÃO DOS SERVIÇOS
        posY = 433
        ' The description section starts at the absolute y = 433 instead of continuing from the
        ' service list, so the number of services above does not move it.
        posX = 26
        caneta.DrawString("DESCRIÇÃO DOS SERVIÇOS", verdana8, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))
        For Each item As NFeServico In NFeServicos
            posY += 12
            caneta.DrawString(item.DescricaoComplemento & "  " & "VALOR PIS (R$) = " & Format(item.PisValor, "0.00") & "  " & "VALOR COFINS (R$) = " & Format(item.CofinsValor, "0.00"), verdana7, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        Next


        ' RETENÇÕES FEDERAIS
        posY = 624
        posX = 26
        ' The retention heading starts at the absolute y = 624, just below the separator at 622.
        ' The six labels sit at x = 63, 148, 233, 298, 366 and 499.
        caneta.DrawString("RETENÇÕES FEDERAIS", verdana8, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 15
        posX += 37
        caneta.DrawString("PIS (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 85
        caneta.DrawString("COFINS (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 85
        caneta.DrawString("INSS (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 65
        caneta.DrawString("IR (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 68
        caneta.DrawString("CSLL (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 133
        caneta.DrawString("Outras Retenções (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        ' formatString now aligns right. Because it is a shared field, the setting stays for every
        ' later use until something sets it back. The value calls below go through esquadro
        ' because they are the calls that take this format.
        formatString.Alignment = XStringAlignment.Far
        posY += 11
        ' With right alignment, text ends at the rectangle's right edge, which is posX +
        ' pagina.Width. A negative posX therefore counts back from the page's right edge: -27 ends
        ' the text 27 units inside it, and -506 ends it 506 units inside.
        posX = -506
        ' ToString follows the current culture, then any "." is swapped for ",", so under a
        ' dot-decimal culture 12.5 prints as "12,5". No fixed number of decimals is forced here,
        ' unlike the "0.00" format used in the description lines.
        esquadro.DrawString(NFeTotalizador.ValorTotalPIS.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -408
        esquadro.DrawString(NFeTotalizador.ValorTotalCOFINS.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -331
        esquadro.DrawString(NFeTotalizador.ValorTotalINSS.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -274
        esquadro.DrawString(NFeTotalizador.ValorTotalIR.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -198
        esquadro.DrawString(NFeTotalizador.ValorTotalCSLL.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -27
        esquadro.DrawString("0,00", verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        'VALORES TOTAIS
        posY += 15
        posX = 26
        ' The values section continues relatively, 15 below the retention values. Its labels sit
        ' at x = 61, 160, 252, 377 and 529.
        caneta.DrawString("VALORES", verdana8, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 16
        posX += 35
        caneta.DrawString("Valor dos Serviços (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 99
        caneta.DrawString("Deduções (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 92
        caneta.DrawString("Desconto Incondicionado (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 125
        caneta.DrawString("Base de Cálculo (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 152
        caneta.DrawString("Alíquota (%)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))


        posY += 11
        ' Right edges for this row work the same way: -462, -390, -252, -154 and -27 end each
        ' value that many units left of the page's right edge, under its label.
        posX = -462
        esquadro.DrawString(NFeTotalizador.ValorTotalServicos.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -390
        esquadro.DrawString(NFeTotalizador.ValorTotalDeducoes.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -252
        esquadro.DrawString(NFeTotalizador.ValorDescIncond.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -154
        esquadro.DrawString(NFeTotalizador.ValorBaseCalculo.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -27
        esquadro.DrawString(NFeTotalizador.ValorAliquotaISSQN.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posY += 14
        ' The second totals row starts at x = 106 and steps to 158, 257, 385 and 485.
        posX = 106
        caneta.DrawString("ISS (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 52
        caneta.DrawString("ISS Retido (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 99
        caneta.DrawString("Desconto Condicionado (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 128
        caneta.DrawString("Valor Líquido (R$)", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posX += 100
        caneta.DrawString("Valor Total da Nota (R$)", verdanaB6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

        posY += 11
        ' The values in this row reuse the right-edge offsets of the row above, so each one lines
        ' up in the same column. The invoice total alone is drawn in verdanaB10.
        posX = -462
        esquadro.DrawString(NFeTotalizador.ValorTotalISSQN.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -390
        esquadro.DrawString(NFeTotalizador.ISSQNValorRetido.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -252
        esquadro.DrawString(NFeTotalizador.ValorDescCond.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -154
        esquadro.DrawString(NFeTotalizador.ValorTotalLiquido.ToString().Replace(".", ","), verdanaB8, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        posX = -27
        esquadro.DrawString(NFeTotalizador.ValorTotalNota.ToString().Replace(".", ","), verdanaB10, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height), formatString)

        'OUTRAS INFORMAÇÕES
        posY += 17
        posX = 26
        ' The first closing note is placed 42 below the heading, leaving blank space between them,
        ' and each following line moves 8 down.
        caneta.DrawString("OUTRAS INFORMAÇÕES", verdana8, XBrushes.DimGray, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 42
        ' The viewing timestamp is the local clock at drawing time, formatted by the current
        ' culture, so the same invoice drawn twice shows different times.
        caneta.DrawString("Visualizado em: " & Date.Now.ToString(), verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 8
        caneta.DrawString("Para validação desta NFSe acesse: https://bagers.webiss.com.br/externo/nfse/validar", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))
        posY += 8
        caneta.DrawString("Esta NFS-e foi emitida com respaldo no Decreto nº 098 de 14 de Abril de 2011.", verdana6, XBrushes.Black, New XRect(posX, posY, pagina.Width, pagina.Height))

    End Sub

#End Region

End Class
