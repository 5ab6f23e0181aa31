' Renders an NFC-e consumer receipt (DANFE NFC-e) as a narrow PDF with PdfSharp. GeraNFCePDF works
' out the output path, starts a new PdfDocument and deletes any old file. It then calls one of
' three header builders, the body and the footer, adds the complementary block when there is
' customer or operator data, and saves. Each header builder first calls CrieNovaPaginaNFCe, which
' adds a page 222 points wide and replaces the shared pagina, esquadro and caneta fields, so every
' later draw lands on the newest page. The headers place text with one XRect whose Y moves down
' row by row, and they leave the shared formatString set to Center.
Imports TeltaLio.cFunctions
Imports System.Data.SqlClient
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Partial Public Class NFe_VeltaTia
    Implements IDisposable

    'VARIAVEIS PRIVADAS

    Public Sub GeraNFCePDF(Optional varModeloCab As TipoCabechalhoNFCe = TipoCabechalhoNFCe.LogoEsquerdo, Optional varContigencia As Boolean = False)

        ' A path is derived only when the caller set none; a path that is already set is used as
        ' given.
        If Me.Conector.Path_DocumentoPDF = "" Then
            If Me.Conector.Path_DocumentoXML <> "" Then
                ' The PDF takes the XML's name. This is a text replace of every ".xml" in the
                ' path, in any casing.
                Me.Conector.Path_DocumentoPDF = System.Text.RegularExpressions.Regex.Replace(Me.Conector.Path_DocumentoXML, "\.xml", ".pdf", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Else
                ' With no XML path either, the PDF goes under Path_Conector\Conector\Arquivos\,
                ' into a folder from cFormat.Somente_Numero applied to the issuer CNPJ, then a
                ' yyyy-MM folder taken from the current clock; for note 15 of series 1 the name
                ' ends in \XML\NFCe\NFCe-15-1.pdf.
                Me.Conector.Path_DocumentoPDF = Me.Conector.Path_Conector & "\Conector\Arquivos\" & cFormat.Somente_Numero(Me.NFeEmitente.CNPJ, "")
                Me.Conector.Path_DocumentoPDF &= "\" & Format(DateTime.Now, "yyyy-MM") & "\XML\NFCe\NFCe-" & Me.NFeIDE.NumeroNFe & "-" & Me.NFeIDE.SerieNFe & ".pdf"
            End If
        End If

        ' MKDirSub receives the full file path, file name included.
        cFile.MKDirSub(Me.Conector.Path_DocumentoPDF)

        ' The page counter and the document are reset on every call, so a second call on the same
        ' instance starts a new document and does not append pages.
        Me.numeroTotalPaginas = 0
        Me.vPDFDocNFCe = New PdfSharp.Pdf.PdfDocument
        ' The path is captured once here; the delete, the second MKDirSub and Save all use this
        ' copy.
        Dim varPathPDFOther As String = Me.Conector.Path_DocumentoPDF
        'EFETUA O KILL DO ARQUIVO CASO JÁ EXISTA
        Try
            ' Any error from Kill, including the file not existing, is swallowed so generation
            ' carries on.
            Kill(varPathPDFOther)
        Catch ex As Exception
        End Try

        ' The header choice sets both the layout and the first page height; a value outside the
        ' three cases runs no header builder, so no page is added at this point.
        If varModeloCab = TipoCabechalhoNFCe.LogoEsquerdo Then
            Me.CrieCabecalhoNFCe01()
        ElseIf varModeloCab = TipoCabechalhoNFCe.LogoCenter Then
            Me.CrieCabecalhoNFCe02()
        ElseIf varModeloCab = TipoCabechalhoNFCe.SemLogo Then
            Me.CrieCabecalhoNFCe03()
        End If
        ' Body and footer run after the header and draw through the page fields the header set up.
        Me.CrieCorpoNFCe()
        Me.CrieRodapeNFCe()

        ' Or evaluates every operand; the complementary block is drawn when at least one of these
        ' seven fields is non-empty, and skipped when all are empty strings.
        If Me.NFeDestinatario.CPF <> "" Or Me.NFeDestinatario.Nome <> "" Or Me.NFeDestinatario._CreditoUtilizado <> "" Or Me.NFeDestinatario._CreditoDisponivel <> "" Or Me.NFeIDE._OperadorNome <> "" Or Me.NFeIDE._VendedorNome <> "" Or Me.NFeIDE.InformacoesComplementares <> "" Then
            Me.CrieDadosComplementaresNFCe(-1L)
        End If

        cFile.MKDirSub(varPathPDFOther)
        ' Nothing is written to disk before this Save, so an exception in any builder above leaves
        ' no PDF at this path.
        vPDFDocNFCe.Save(varPathPDFOther)

    End Sub

    ''' <summary>
    ''' Adds a page to vPDFDocNFCe and points the shared drawing fields at it. Width is fixed at 222
    ''' points, about 78 mm at 72 points per inch; the caller passes the height, since each header
    ''' picks its own.
    ''' </summary>
    Private Sub CrieNovaPaginaNFCe(varHeight As Integer)

        Me.vPDFDocNFCe.Info.Title = "NFC-e"

        Me.pagina = vPDFDocNFCe.AddPage()
        Me.pagina.Width = 222
        Me.pagina.Height = varHeight
        ' esquadro draws lines, images and aligned single-line text. caneta lays text out inside a
        ' rectangle and in PdfSharp supports only the TopLeft format, so centered or right-aligned
        ' text goes through esquadro.
        Me.esquadro = XGraphics.FromPdfPage(pagina)
        Me.caneta = New XTextFormatter(esquadro)

    End Sub

    ''' <summary>
    ''' Header with the logo on the left and the issuer details beside it. Page height is 152, or
    ''' 162 when an e-mail row is added; the Y values traced below are for the case without e-mail.
    ''' </summary>
    Private Sub CrieCabecalhoNFCe01()

        ' The ElseIf is the exact opposite test, so one of the two heights is always chosen.
        If Me.NFeEmitente.E_mail = "" Then
            Me.CrieNovaPaginaNFCe(152)
        ElseIf Me.NFeEmitente.E_mail <> "" Then
            Me.CrieNovaPaginaNFCe(162)
        End If

        Dim varTexto As String = ""

        ' Only the Y of this placeholder matters, because the next rectangle is built from
        ' varRect.Y plus an offset, which puts the logo box at Y 13.
        Dim varRect As New XRect(1, 1, 1, 1)

        ' The logo box is 50 by 50 at the left margin, and DrawImage scales the image to that box
        ' whatever its own size.
        varRect = New XRect(1 + Me.MargemEsquerda, varRect.Y + 12, 50, 50)
        'IMPRIME LOGO DA EMPRESA
        If System.IO.File.Exists(Me.PathLogoCliente) Then
            Dim logo As XImage = XImage.FromFile(Me.PathLogoCliente) : Me.esquadro.DrawImage(logo, varRect) : logo.Dispose()
        End If

        ' The text column starts 55 points right of the logo, at Y 25 (logo top 13 plus 12);
        ' caneta lays the name out with wrapping inside the 148-point width.
        varRect = New XRect(varRect.X + 55, varRect.Y + 12, 148, 10)
        varTexto = Me.NFeEmitente.Nome
        caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' The address row is at Y 35, then the city at 44 and the phone at 53; each step equals
        ' the previous row's height.
        varRect = New XRect(varRect.X, varRect.Y + 10, 148, 9)
        varTexto = (Me.NFeEmitente.End_Rua & ", " & Me.NFeEmitente.End_Bairro & ", " & Me.NFeEmitente.End_Numero)
        caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X, varRect.Y + 9, 148, 9)
        ' The CEP goes through FormataCEP, and the three parts are joined with spaced hyphens.
        varTexto = (Me.NFeEmitente.Municipio & "  -  " & Me.NFeEmitente.UF & "  -  " & FormataCEP(Me.NFeEmitente.CEP))
        caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X, varRect.Y + 9, 148, 10)
        varTexto = ("Tel. : " & cFormat.Format_Telefone(Me.NFeEmitente.Telefone))
        caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' The e-mail row spans the full 208-point width at Y 67.
        If Me.NFeEmitente.E_mail <> "" Then

            varRect = New XRect(1 + Me.MargemEsquerda, varRect.Y + 14, 208, 10)
            varTexto = ("E-mail : " & Me.NFeEmitente.E_mail)
            caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
            If varModoDesign = True Then
                Me.esquadro.DrawRectangle(varPen, varRect)
            End If

            ' After the e-mail row, Y is pulled back 4 points, so the CNPJ row below moves down 10
            ' in all (Y 77 instead of 67), matching the 10 extra points of page height. Only Y
            ' carries forward; X is set again on the next row.
            varRect = New XRect(14, varRect.Y - 4, 208, 10)
        End If

        ' CNPJ and state registration share one row: the CNPJ on the left in 100 points, the
        ' registration right-aligned in a 94-point box that starts at the margin plus 100.
        varRect = New XRect(1 + Me.MargemEsquerda, varRect.Y + 14, 100, 10)
        varTexto = ("CNPJ : " & cFormat.Format_CPFCNPJ(Me.NFeEmitente.CNPJ))
        caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' formatString is a shared field. Its alignment is changed here, later set to Center, and
        ' stays Center after this method returns.
        formatString.Alignment = XStringAlignment.Far
        varRect = New XRect(100 + Me.MargemEsquerda, varRect.Y, 94, 10)
        ' Only this header passes the registration through FormataInscEstadual; the other two
        ' print it as stored.
        varTexto = ("Insc. Est. : " & FormataInscEstadual(Me.NFeEmitente.InscricaoEstadual))
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' The first separator is 16 points below the CNPJ row, at Y 83 without e-mail, and runs to
        ' X 212.
        Me.esquadro.DrawLine(varPenLine, 1 + Me.MargemEsquerda, varRect.Y + 16, 212, varRect.Y + 16)

        formatString.Alignment = XStringAlignment.Center
        ' The three title rows sit at Y 89, 99 and 109, centered in a 208-point box; the last uses
        ' the bold font.
        varRect = New XRect(7 + Me.MargemEsquerda, varRect.Y + 22, 208, 10)
        varTexto = "DANFE NFC-e Documento Auxiliar da Nota Fiscal"
        esquadro.DrawString(varTexto, fonteNormalP, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(7 + Me.MargemEsquerda, varRect.Y + 10, 208, 10)
        varTexto = "de Consumidor Eletrônica - Via Consumidor"
        esquadro.DrawString(varTexto, fonteNormalP, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(7 + Me.MargemEsquerda, varRect.Y + 10, 208, 10)
        varTexto = "Não permite aproveitamento de crédito de ICMS"
        esquadro.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' The second separator is at Y 124 and closes the title block.
        Me.esquadro.DrawLine(varPenLine, 1 + Me.MargemEsquerda, varRect.Y + 15, 212, varRect.Y + 15)

        ' Item column headings come in two rows, at Y 131 and 141 without e-mail; the second row
        ' ends at 151, one point above the page height of 152. Seq., Código and Produto start at
        ' the margin plus 1, 36 and 76.
        varRect = New XRect(1 + Me.MargemEsquerda, varRect.Y + 22, 35, 10)
        varTexto = "Seq."
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 35, varRect.Y, 40, 10)
        varTexto = "Código"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 40, varRect.Y, 121, 10)
        varTexto = "Produto"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' The second heading row starts again at the margin plus 20, indented under the first; UN
        ' follows at plus 44.
        varRect = New XRect(20 + Me.MargemEsquerda, varRect.Y + 10, 24, 10)
        varTexto = "Qtd"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 24, varRect.Y, 26, 10)
        varTexto = "UN"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' The step of 46 is wider than the 26-point UN box and puts Vlr.Unit. at the margin plus
        ' 90; after a step of 75, Subtotal lands at the margin plus 165.
        varRect = New XRect(varRect.X + 46, varRect.Y, 60, 10)
        varTexto = "Vlr.Unit."
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 75, varRect.Y, 36, 10)
        varTexto = "Subtotal"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

    End Sub

    ''' <summary>
    ''' Header with the logo centered across the top and the issuer details centered below it. Page
    ''' height is 187, or 197 with an e-mail row. X positions here are fixed numbers, and
    ''' MargemEsquerda is not used.
    ''' </summary>
    Private Sub CrieCabecalhoNFCe02()

        If Me.NFeEmitente.E_mail = "" Then
            Me.CrieNovaPaginaNFCe(187)
        ElseIf Me.NFeEmitente.E_mail <> "" Then
            Me.CrieNovaPaginaNFCe(197)
        End If

        Dim varTexto As String = ""

        Dim varRect As New XRect(1, 1, 1, 1)

        ' The logo box is 208 by 50 at Y 6, and the image is stretched to fill it, so its aspect
        ' ratio is not kept.
        varRect = New XRect(10, varRect.Y + 5, 208, 50)
        If System.IO.File.Exists(Me.PathLogoCliente) Then
            Dim logo As XImage = XImage.FromFile(Me.PathLogoCliente) : Me.esquadro.DrawImage(logo, varRect) : logo.Dispose()
        End If

        ' The name row is 56 points below the logo top, at Y 62; XStringFormats.Center centers the
        ' text both across the box and within its 10-point height.
        varRect = New XRect(7, varRect.Y + 56, 208, 10)
        varTexto = Me.NFeEmitente.Nome
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.Center)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' Address, city and phone follow at Y 72, 81 and 91; here the phone has no "Tel." label.
        varRect = New XRect(7, varRect.Y + 10, 208, 9)
        varTexto = (Me.NFeEmitente.End_Rua & ", " & Me.NFeEmitente.End_Bairro & ", " & Me.NFeEmitente.End_Numero)
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.Center)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X, varRect.Y + 9, 208, 9)
        varTexto = (Me.NFeEmitente.Municipio & "  -  " & Me.NFeEmitente.UF & "  -  " & FormataCEP(Me.NFeEmitente.CEP))
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.Center)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X, varRect.Y + 9, 208, 10)
        varTexto = (cFormat.Format_Telefone(Me.NFeEmitente.Telefone))
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.Center)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' The e-mail row at Y 105 is laid out top-left through caneta; the 4-point pullback
        ' afterward puts the CNPJ at Y 115 instead of 105, matching the 10 extra points of page
        ' height.
        If Me.NFeEmitente.E_mail <> "" Then

            varRect = New XRect(14, varRect.Y + 14, 208, 10)
            varTexto = ("E-mail : " & Me.NFeEmitente.E_mail)
            caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
            If varModoDesign = True Then
                Me.esquadro.DrawRectangle(varPen, varRect)
            End If

            varRect = New XRect(14, varRect.Y - 4, 208, 10)
        End If

        varRect = New XRect(14, varRect.Y + 14, 100, 10)
        varTexto = ("CNPJ : " & cFormat.Format_CPFCNPJ(Me.NFeEmitente.CNPJ))
        caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        formatString.Alignment = XStringAlignment.Far
        ' The registration box runs from X 115 to 210 with right alignment, and the number is
        ' printed without reformatting.
        varRect = New XRect(115, varRect.Y, 95, 10)
        varTexto = ("Insc. Est. : " & Me.NFeEmitente.InscricaoEstadual)
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' Separators here run from X 11 to 212; the first lies at Y 121 without e-mail.
        Me.esquadro.DrawLine(varPenLine, 11, varRect.Y + 16, 212, varRect.Y + 16)

        formatString.Alignment = XStringAlignment.Center
        ' The title rows sit at Y 127, 137 and 147, and the second separator follows at 162.
        varRect = New XRect(7, varRect.Y + 22, 208, 10)
        varTexto = "DANFE NFC-e Documento Auxiliar da Nota Fiscal"
        esquadro.DrawString(varTexto, fonteNormalP, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(7, varRect.Y + 10, 208, 10)
        varTexto = "de Consumidor Eletrônica - Via Consumidor"
        esquadro.DrawString(varTexto, fonteNormalP, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(7, varRect.Y + 10, 208, 10)
        varTexto = "Não permite aproveitamento de crédito de ICMS"
        esquadro.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        Me.esquadro.DrawLine(varPenLine, 11, varRect.Y + 15, 212, varRect.Y + 15)

        ' Column headings are at Y 169 and 179 without e-mail; Produto is 131 points wide here,
        ' against 121 in the left-logo header.
        varRect = New XRect(14, varRect.Y + 22, 35, 10)
        varTexto = "Seq."
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 35, varRect.Y, 40, 10)
        varTexto = "Código"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 40, varRect.Y, 131, 10)
        varTexto = "Produto"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' The second heading row starts at X 34; with the steps of 24, 46 and 75 below, UN,
        ' Vlr.Unit. and Subtotal land at X 58, 104 and 179.
        varRect = New XRect(34, varRect.Y + 10, 24, 10)
        varTexto = "Qtd"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 24, varRect.Y, 26, 10)
        varTexto = "UN"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 46, varRect.Y, 60, 10)
        varTexto = "Vlr.Unit."
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 75, varRect.Y, 36, 10)
        varTexto = "Subtotal"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

    End Sub

    ''' <summary>
    ''' Text-only header: no image is drawn, and the trade name in fonteTitulo heads the block above
    ''' the legal name. Page height is 152, or 162 with e-mail, the same as the left-logo header.
    ''' </summary>
    Private Sub CrieCabecalhoNFCe03()

        If Me.NFeEmitente.E_mail = "" Then
            Me.CrieNovaPaginaNFCe(152)
        ElseIf Me.NFeEmitente.E_mail <> "" Then
            Me.CrieNovaPaginaNFCe(162)
        End If

        Dim varTexto As String = ""

        Dim varRect As New XRect(1, 1, 1, 1)

        ' The trade name is at Y 13 and the legal name at 27, a 14-point step against the 10-point
        ' steps used below.
        varRect = New XRect(7, varRect.Y + 12, 208, 10)
        varTexto = Me.NFeEmitente.NomeFantasia
        esquadro.DrawString(varTexto, fonteTitulo, XBrushes.Black, varRect, XStringFormats.Center)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(7, varRect.Y + 14, 208, 10)
        varTexto = Me.NFeEmitente.Nome
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.Center)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' Address, city and phone sit at Y 37, 46 and 55, each centered across 208 points.
        varRect = New XRect(7, varRect.Y + 10, 208, 9)
        varTexto = (Me.NFeEmitente.End_Rua & ", " & Me.NFeEmitente.End_Bairro & ", " & Me.NFeEmitente.End_Numero)
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.Center)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X, varRect.Y + 9, 208, 9)
        varTexto = (Me.NFeEmitente.Municipio & "  -  " & Me.NFeEmitente.UF & "  -  " & FormataCEP(Me.NFeEmitente.CEP))
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.Center)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X, varRect.Y + 9, 208, 10)
        varTexto = (cFormat.Format_Telefone(Me.NFeEmitente.Telefone))
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.Center)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' With e-mail, the row sits at Y 69, and the 4-point pullback sends the CNPJ to 79 instead
        ' of 69.
        If Me.NFeEmitente.E_mail <> "" Then

            varRect = New XRect(14, varRect.Y + 14, 208, 10)
            varTexto = ("E-mail : " & Me.NFeEmitente.E_mail)
            caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
            If varModoDesign = True Then
                Me.esquadro.DrawRectangle(varPen, varRect)
            End If

            varRect = New XRect(14, varRect.Y - 4, 208, 10)
        End If

        varRect = New XRect(14, varRect.Y + 14, 100, 10)
        varTexto = ("CNPJ : " & cFormat.Format_CPFCNPJ(Me.NFeEmitente.CNPJ))
        caneta.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        formatString.Alignment = XStringAlignment.Far
        ' The registration is right-aligned between X 115 and 210 on the CNPJ row and is printed
        ' unformatted.
        varRect = New XRect(115, varRect.Y, 95, 10)
        varTexto = ("Insc. Est. : " & Me.NFeEmitente.InscricaoEstadual)
        esquadro.DrawString(varTexto, fonteNormal, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        ' The first separator is at Y 85 without e-mail; the title rows follow at 91, 101 and 111,
        ' and the second separator at 126.
        Me.esquadro.DrawLine(varPenLine, 11, varRect.Y + 16, 212, varRect.Y + 16)

        formatString.Alignment = XStringAlignment.Center
        varRect = New XRect(7, varRect.Y + 22, 208, 10)
        varTexto = "DANFE NFC-e Documento Auxiliar da Nota Fiscal"
        esquadro.DrawString(varTexto, fonteNormalP, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(7, varRect.Y + 10, 208, 10)
        varTexto = "de Consumidor Eletrônica - Via Consumidor"
        esquadro.DrawString(varTexto, fonteNormalP, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(7, varRect.Y + 10, 208, 10)
        varTexto = "Não permite aproveitamento de crédito de ICMS"
        esquadro.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, formatString)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        Me.esquadro.DrawLine(varPenLine, 11, varRect.Y + 15, 212, varRect.Y + 15)

        ' Column headings are at Y 133 and 143 without e-mail, with the same X positions as the
        ' centered-logo header.
        varRect = New XRect(14, varRect.Y + 22, 35, 10)
        varTexto = "Seq."
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 35, varRect.Y, 40, 10)
        varTexto = "Código"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 40, varRect.Y, 131, 10)
        varTexto = "Produto"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(34, varRect.Y + 10, 24, 10)
        varTexto = "Qtd"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 24, varRect.Y, 26, 10)
        varTexto = "UN"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 46, varRect.Y, 60, 10)
        varTexto = "Vlr.Unit."
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

        varRect = New XRect(varRect.X + 75, varRect.Y, 36, 10)
        varTexto = "Subtotal"
        caneta.DrawString(varTexto, fonteNormalB, XBrushes.Black, varRect, XStringFormats.TopLeft)
        If varModoDesign = True Then
            Me.esquadro.DrawRectangle(varPen, varRect)
        End If

    End Sub


End Class
