' Builds PDF reports with PDFsharp by drawing positioned labels, images, rectangles and DataTable
' grids onto the pages of one document held in varDocument. PDFNew, PDFLoad or PDFAddPage must run
' first, because they set the current page and the gfx and tf drawing objects that the drawing
' methods use; PDFSetPage and the page-break code replace both. Callers fill the shared PDFText or
' PDFImg structure and then call Imprime_Texto or Imprime_Imagem. These draw the structure, clear
' it and leave cursor fields that a later call can fall back on. Imprime_DataTable lays out rows
' and columns through Imprime_Texto and adds pages when the vertical cursor passes _varHeight, and
' PDFSave writes the result.
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports System.Drawing.Imaging
Imports System.IO
Imports PdfSharp
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Annotations
Imports PdfSharp.Pdf.Content
Imports PdfSharp.Pdf.Content.Objects
Imports PdfSharp.Pdf.IO

Partial Public Class Veltatia_PDF

    ''' <summary>
    ''' Runs once, before the first instance or shared member of the class is used, so
    ''' cFontesPDF.Instala is called before any XFont here is built.
    ''' </summary>
    Shared Sub New()
        cFontesPDF.Instala()
    End Sub


    ''' <summary>
    ''' The document that the page, save and title members work on. PDFNew and PDFLoad replace it
    ''' rather than add to it, and so do the measuring methods when gfx is still Nothing.
    ''' </summary>
    Public varDocument As PdfDocument
    Private page As PdfPage
    Private gfx As XGraphics
    Private tf As XTextFormatter

    ''' <summary>
    ''' Horizontal cursor despite its name: Seta_Posicao writes the style's left into it and
    ''' Imprime_DataTable advances it by column width. Imprime_Texto also reads it as a fallback top
    ''' and resets it to 0 after drawing.
    ''' </summary>
    Public _PosTop As Int32
    ''' <summary>
    ''' Vertical cursor despite its name: it receives the style's top, grows by the row spacing in
    ''' Imprime_DataTable and is compared with _varHeight to decide page breaks.
    ''' </summary>
    Public _PosLeft As Int32
    ''' <summary>
    ''' Bottom and right edge of the last text block drawn by Imprime_Texto. A later label with no
    ''' top falls back to _PosTopf, so texts stack downward.
    ''' </summary>
    Public _PosTopf As Int32
    Public _PosLeftf As Int32
    Private varPaginaAtual As Integer = 0
    Private varTotalPaginas As Integer = 0
    Public _ModoDesign As Boolean = False
    Private _TipoPapel As String = "A4"
    ''' <summary>
    ''' Usable height in points. Standard pages are made 740 + 102 = 842 tall and bobina pages 740 +
    ''' 30 = 770, and in the grid code a cursor below 740 starts a new page.
    ''' </summary>
    Private _varHeight As Long = 740
    ''' <summary>
    ''' Image placement read by Imprime_Imagem; a zero height or width means the image's pixel size
    ''' is used.
    ''' </summary>
    Structure PN_PDF_Imagem
        Public _Top As Long
        Public _Left As Long
        Public _Height As Long
        Public _Width As Long
        Public _Path As String
    End Structure

    ''' <summary>
    ''' Text box read by Imprime_Texto. Zero top, height, width or font size are filled with
    ''' defaults there, and style and color are matched only as exact lowercase names such as bold
    ''' or red.
    ''' </summary>
    Structure PN_PDF_Label
        Public _Top As Long
        Public _Left As Long
        Public _Height As Long
        Public _Width As Long
        Public _FontName As String
        Public _FontSize As Int32
        Public _FontStyle As String
        Public _FontColor As String
        Public Text As String
        Public _Alignment As XParagraphAlignment

    End Structure
    Structure PN_PDF_Quadrado
        Public _Top As Long
        Public _Left As Long
        Public _Height As Long
        Public _Width As Long

    End Structure
    ''' <summary>
    ''' Grid column. _Width is the horizontal step to the next column, _Margemright is subtracted
    ''' from it for the cell's text box, and _QuebraLinha sends the next column to a new line. The
    ''' font fields are used only for the header titles.
    ''' </summary>
    Structure PN_Grd_Coluna
        Public _Nome As String
        Public _Titulo As String
        Public _Width As Long
        Public _Margemright As Long
        Public _Alignment As String
        Public _QuebraLinha As Boolean
        Public _FontName As String
        Public _FontSize As Int32
        Public _FontStyle As String
        Public _FontColor As String
    End Structure

    ''' <summary>
    ''' Shared input for Imprime_Texto; it is cleared after each draw except for the font size,
    ''' which carries over to the next label.
    ''' </summary>
    Public PDFText As New PN_PDF_Label
    Public PDFImg As PN_PDF_Imagem

    ''' <summary>
    ''' Starts a fresh document with one page and binds gfx and tf to it; any document already held
    ''' in varDocument is dropped without saving.
    ''' </summary>
    Public Sub PDFNew()
        varDocument = New PdfDocument
        ' Create an empty page
        page = varDocument.AddPage
        ' 842 points tall; the width keeps the library default unless the bobina branch below
        ' narrows it to 220 points.
        page.Height = _varHeight + 102
        'BOBINA PDF WIDTH = 58mm, break page
        If _TipoPapel = "bobina" Then
            page.Height = _varHeight + 30
            page.Width = 220
        End If

        ' Get an XGraphics object for drawing
        gfx = XGraphics.FromPdfPage(page)
        tf = New XTextFormatter(gfx)
        varPaginaAtual = 0
        varTotalPaginas = varDocument.PageCount
    End Sub
    ''' <summary>
    ''' Switches drawing to an existing page by zero-based index. gfx must already exist because it
    ''' is disposed first, and the index must be below the page count.
    ''' </summary>
    Public Sub PDFSetPage(ByVal varPagina As Integer)
        gfx.Dispose()
        page = varDocument.Pages(varPagina)
        gfx = XGraphics.FromPdfPage(page)
        tf = New XTextFormatter(gfx)
    End Sub
    ''' <summary>
    ''' Opens an existing file for modification and draws on its last page. If the path does not
    ''' exist, builds a new one-page document the same way PDFNew does.
    ''' </summary>
    Public Sub PDFLoad(ByVal varMap As String)

        If System.IO.File.Exists(varMap) Then
            varDocument = PdfReader.Open(varMap, PdfDocumentOpenMode.Modify)
            page = varDocument.Pages(varDocument.Pages.Count - 1)
            gfx = XGraphics.FromPdfPage(page)
            tf = New XTextFormatter(gfx)
            varPaginaAtual = 0
            varTotalPaginas = varDocument.PageCount
        Else
            varDocument = New PdfDocument
            ' Create an empty page
            page = varDocument.AddPage
            page.Height = _varHeight + 102

            'BOBINA PDF WIDTH = 58mm, break page
            If _TipoPapel = "bobina" Then
                page.Height = _varHeight + 30
                page.Width = 220
            End If

            ' Get an XGraphics object for drawing
            gfx = XGraphics.FromPdfPage(page)
            tf = New XTextFormatter(gfx)
            varPaginaAtual = 0
            varTotalPaginas = varDocument.PageCount
        End If

    End Sub
    ''' <summary>
    ''' Reads and writes the document's title metadata; a document must have been created or loaded
    ''' first.
    ''' </summary>
    Public Property DocTitulo As String
        Get
            Return varDocument.Info.Title
        End Get
        Set(value As String)
            varDocument.Info.Title = value
        End Set
    End Property
    ''' <summary>
    ''' Appends a page with the same sizing rules and moves gfx and tf to it, so later drawing goes
    ''' to the new page.
    ''' </summary>
    Public Sub PDFAddPage()
        'BOBINA PDF WIDTH = 58mm, break page
        page = varDocument.AddPage
        page.Height = _varHeight + 102
        If _TipoPapel = "bobina" Then
            page.Height = _varHeight + 30
            page.Width = 220
        End If

        ' Get an XGraphics object for drawing
        gfx = XGraphics.FromPdfPage(page)
        tf = New XTextFormatter(gfx)
        varPaginaAtual = 0
        varTotalPaginas = varDocument.PageCount
    End Sub
    ''' <summary>
    ''' Writes the whole document to the given path; gfx must exist, so a document must have been
    ''' created or loaded before saving.
    ''' </summary>
    Public Sub PDFSave(ByVal varPatch As String)
        gfx.Save()
        varDocument.Save(varPatch)
    End Sub
    ''' <summary>
    ''' Breaks to a new page once the vertical cursor passes _varHeight and restarts the cursor at
    ''' 0. The old gfx is disposed before the drawing objects are rebound to the new page.
    ''' </summary>
    Private Sub Confere_Limite_Pagina()
        If Convert.ToDouble(_PosLeft) > _varHeight Then
            page = varDocument.AddPage
            page.Height = _varHeight + 102
            _PosLeft = 0
            page.Height = _varHeight + 102

            'BOBINA PDF WIDTH = 58mm, break page
            If _TipoPapel = "bobina" Then
                page.Height = _varHeight + 30
                page.Width = 220
            End If
            gfx.Dispose()
            gfx = XGraphics.FromPdfPage(page)
            tf = New XTextFormatter(gfx)

        End If
    End Sub

    ''' <summary>
    ''' Estimated height the text needs when wrapped at the given width, in the units of the font
    ''' measurements.
    ''' </summary>
    Public Function PDFTextHeight(ByVal varTexto As String, ByVal varFont As XFont, ByVal varWidth As Int32) As Double

        Return PDFMeasureHeight(varTexto, varFont, varWidth)

    End Function
    ''' <summary>
    ''' Walks the text one line at a time. Each pass packs words until the next one would overflow,
    ''' adds the measured height of that line and removes the packed words from varTemp. Example:
    ''' for "ab cd" at a width where both words fit, the first pass consumes both words. A pass over
    ''' the emptied text then adds 2, and one line height is added, giving line height + 2.
    ''' </summary>
    Private Function PDFMeasureHeight(ByVal text As String,
                                     ByVal font As XFont, ByVal width As Int32) As Double

        Dim words() As String = text.Split(New Char() {" "c})
        Dim alturaTotal As Double = 0
        Dim varTemp As String = text
        Dim varHeightTemp As String = ""
        Dim varFullPrinter As Boolean
        Do Until Trim(varTemp) = ""

            Dim varHeightSimbol As Double

            Do
                words = varTemp.Split(New Char() {" "c})
                varHeightTemp = ""
                varFullPrinter = False
                For Each Word In words
                    varHeightTemp = varHeightTemp & Word & " "
                    ' Measuring needs a graphics object, so calling this before any document
                    ' exists creates one through PDFNew, which replaces varDocument.
                    If IsNothing(gfx) Then PDFNew()

                    Dim sizetmp As XSize = gfx.MeasureString(varHeightTemp, font)

                    Dim Larguratmp As Double = sizetmp.Width
                    ' A line feed forces an overflow, so the line ends at it.
                    If InStr(varHeightTemp, vbLf) Then
                        Larguratmp = 999999
                        varTemp = Mid(varTemp, 3, varTemp.Length)
                    End If
                    If Larguratmp > width Then
                        ' If no word has fitted yet, the overflowing word is consumed on its own
                        ' so the loop always moves on; otherwise it stays in varTemp to start the
                        ' next line.
                        If Not varFullPrinter Then
                            If InStr(varHeightTemp, vbLf) Then
                                varTemp = Mid(varTemp, InStr(varHeightTemp, vbLf) + 2, varTemp.Length)
                            Else
                                varTemp = Mid(varTemp, Word.Length + 2, varTemp.Length)
                            End If

                        End If

                        Exit Do
                    Else
                        ' When the word just added empties the remaining text, the line's height
                        ' is added, or 2 for the empty pass that follows a fully consumed text,
                        ' and the inner loop ends.
                        If Trim(varTemp) = "" Then
                            If Word <> "" Then
                                alturaTotal += sizetmp.Height
                            Else
                                alturaTotal += 2

                            End If

                            Exit Do

                        End If

                        varTemp = Mid(varTemp, Word.Length + 2, varTemp.Length)
                        varFullPrinter = True

                    End If
                Next
            Loop

            ' Added once per pass; varHeightTemp here still includes the word that caused the
            ' overflow.
            Dim size As XSize = gfx.MeasureString(varHeightTemp, font, XStringFormats.TopLeft)
            varHeightSimbol = size.Height
            alturaTotal += varHeightSimbol

            ' With no space left, the remainder is a single word. If anything remains, it counts
            ' as one more line plus 2 and measuring stops.
            If InStr(varTemp, " ") = 0 Then

                If varTemp <> "" Then
                    alturaTotal += varHeightSimbol
                    alturaTotal += 2
                End If
                Exit Do
            End If
        Loop
        Return alturaTotal

    End Function
    Public Function PDFFontSize(ByVal varTexto As String, ByVal varFont As XFont, ByVal varWidth As Int32) As Double

        Return PDFMeasureFont(varTexto, varFont, varWidth)

    End Function
    ''' <summary>
    ''' The largest size, from the font's own size down by half points, at which the text fits the
    ''' width on one line.
    ''' </summary>
    Private Function PDFMeasureFont(ByVal text As String, ByVal font As XFont, ByVal width As Int32) As Double
        ' Example: text that fits only at 8.5 points in a size 10 font is tried at 10, 9.5 and 9,
        ' and 8.5 is returned. The loop stops at 1 even if the text still does not fit, and a font
        ' of size 1 or less is returned unchanged.
        If IsNothing(gfx) Then PDFNew()
        Dim varSize As Double = font.Size
        Do While varSize > 1 AndAlso gfx.MeasureString(text, New XFont(font.Name, varSize, font.Style)).Width > width
            varSize -= 0.5
        Loop
        Return varSize
    End Function


    ''' <summary>
    ''' Inserts spaces into words wider than the width so the text formatter can wrap them. Other
    ''' words and their spacing are kept, since splitting and rejoining on single spaces preserves
    ''' empty entries. gfx must already exist here.
    ''' </summary>
    Public Function PDFBreakWord(ByVal varTexto As String, Optional ByVal varFonte As XFont = Nothing, Optional ByVal varWidth As Int32 = -1) As String
        ' Quebra Linha de forma correta
        If varWidth = -1 Then varWidth = PDFText._Width
        ' Defaults come from the shared PDFText label, in regular style.
        If IsNothing(varFonte) Then varFonte = New XFont(If(PDFText._FontName, ""), PDFText._FontSize)
        Dim varMedidas() As String = varTexto.Split(New Char() {" "c})
        For varItemRow As Integer = 0 To varMedidas.Length - 1

            If gfx.MeasureString(varMedidas(varItemRow), varFonte).Width > varWidth Then
                varMedidas(varItemRow) = PDFBreakWordWidth(varMedidas(varItemRow), varFonte, varWidth)
            End If

        Next

        varTexto = varMedidas(0)
        For varItemRow As Integer = 1 To varMedidas.Length - 1
            varTexto = varTexto & " " & varMedidas(varItemRow)
        Next
        Return varTexto

    End Function
    ''' <summary>
    ''' Removes characters from the end one at a time until the rest fits, collecting them in
    ''' reverse. The tail is then reversed back and, if still too wide, broken again recursively.
    ''' Example: if only the first five letters of ABCDEFGH fit, the result is ABCDE FGH.
    ''' </summary>
    Private Function PDFBreakWordWidth(ByVal text As String, ByVal font As XFont, ByVal width As Int32) As String
        Dim varTextoFixed As String = text
        Dim varReverso As String = ""
        Dim varTam As Integer = varTextoFixed.Length
        For varItemRow As Integer = varTam To 0 Step -1
            varReverso = varReverso & text.Substring(varItemRow - 1, 1)
            text = text.Remove(varItemRow - 1, 1)
            Dim tam As Double = gfx.MeasureString(text, font).Width
            If tam <= width Then
                varReverso = StrReverse(varReverso)
                If gfx.MeasureString(varReverso, font).Width > width Then varReverso = PDFBreakWordWidth(varReverso, font, width)
                Exit For
            End If
        Next
        text = text & " " & varReverso
        Return text

    End Function
    ''' <summary>
    ''' Reads a style string. absolute sets both cursors, relative adds to both, relativet adds to
    ''' the vertical one and sets the horizontal one, and relativel does the reverse. The top value
    ''' goes to _PosLeft and left to _PosTop, converted from strings after px is stripped. Example:
    ''' position:relative;top:10px with _PosLeft at 100 gives 110.
    ''' </summary>
    Private Sub Seta_Posicao(ByVal varStyle As String)
        ''Muda o Top e Left (Absolute) ou se Relative(Incrementa Top e Left)
        Dim varPosicao As String = HTML_GetStyleValue(varStyle, "position", "absolute").ToLower
        If varPosicao = "absolute" Then
            _PosLeft = HTML_GetStyleValue(varStyle, "top", 0).ToLower.Replace("px", "")
            _PosTop = HTML_GetStyleValue(varStyle, "left", 0).ToLower.Replace("px", "")

        ElseIf varPosicao = "relative" Then
            _PosLeft = _PosLeft + HTML_GetStyleValue(varStyle, "top", 0).ToLower.Replace("px", "")
            _PosTop = _PosTop + HTML_GetStyleValue(varStyle, "left", 0).ToLower.Replace("px", "")

        ElseIf varPosicao = "relativet" Then
            _PosLeft = _PosLeft + HTML_GetStyleValue(varStyle, "top", 0).ToLower.Replace("px", "")
            _PosTop = HTML_GetStyleValue(varStyle, "left", 0).ToLower.Replace("px", "")

        ElseIf varPosicao = "relativel" Then
            _PosLeft = HTML_GetStyleValue(varStyle, "top", 0).ToLower.Replace("px", "")
            _PosTop = _PosTop + HTML_GetStyleValue(varStyle, "left", 0).ToLower.Replace("px", "")

        End If
    End Sub
    ''' <summary>
    ''' Returns the text after the colon of the first occurrence of propName, up to the next
    ''' semicolon, or the default when the name is absent. The appended semicolon ends the last
    ''' property, and matching is case-sensitive. Example: top in position:absolute;top:15px gives
    ''' 15px.
    ''' </summary>
    Private Function HTML_GetStyleValue(ByVal tagStyle As String, ByVal propName As String, Optional ByVal varValorDefault As String = "") As String
        Dim varValor As String = varValorDefault
        tagStyle = tagStyle & ";"

        If tagStyle.Contains(propName) Then
            Dim varValorV2 As String = tagStyle.Substring(tagStyle.IndexOf(propName), tagStyle.Length - tagStyle.IndexOf(propName))
            varValor = Left(varValorV2, InStr(varValorV2, ";") - 1)
            varValor = Trim(Mid(varValor, InStr(varValorV2, ":") + 1, 999))
        End If
        Return varValor
    End Function
    ''' <summary>
    ''' Outline drawn in design mode around images and text boxes; a thin black pen is used unless
    ''' one is given.
    ''' </summary>
    Private Sub Imprime_Retangulo(ByVal varRetangulo As XRect, Optional ByVal varCaneta As XPen = Nothing)
        If varCaneta Is Nothing Then varCaneta = New XPen(XColors.Black, 0.1)
        gfx.DrawRectangle(varCaneta, varRetangulo)

    End Sub
    ''' <summary>
    ''' Draws PDFImg, optionally from another path and scaled by a percentage; a missing file draws
    ''' nothing and leaves PDFImg as it was. Example: a 200 by 100 image at 50 percent is drawn 100
    ''' by 50.
    ''' </summary>
    Sub Imprime_Imagem(Optional ByVal varPatch As String = "", Optional ByVal varResizePerc As Integer = 0)
        If varPatch <> "" Then PDFImg._Path = varPatch
        If System.IO.File.Exists(PDFImg._Path) Then
            Dim varImagem As XImage = XImage.FromFile(PDFImg._Path)

            ' Pixel dimensions are used directly as page units when no size was set.
            If PDFImg._Height = 0 Then PDFImg._Height = varImagem.PixelHeight
            If PDFImg._Width = 0 Then PDFImg._Width = varImagem.PixelWidth
            If varResizePerc <> 0 Then
                PDFImg._Height = PDFImg._Height * (varResizePerc / 100)
                PDFImg._Width = PDFImg._Width * (varResizePerc / 100)
            End If

            Dim pagina As XRect = New XRect(PDFImg._Left, PDFImg._Top, PDFImg._Width, PDFImg._Height)

            gfx.DrawImage(varImagem, pagina)
            If _ModoDesign Then Imprime_Retangulo(pagina)

            varImagem.Dispose()
            ' Clears all PDFImg fields so the next image starts from defaults.
            PDFImg = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same as the other overload, except that a non-empty rectangle replaces PDFImg's position and
    ''' size. Nothing gives an empty rectangle, which keeps PDFImg's values.
    ''' </summary>
    Sub Imprime_Imagem(Optional ByVal varPatch As String = "", Optional ByVal varRect As Rectangle = Nothing)
        If varPatch <> "" Then PDFImg._Path = varPatch
        If System.IO.File.Exists(PDFImg._Path) Then
            Dim varImagem As XImage = XImage.FromFile(PDFImg._Path)

            If PDFImg._Height = 0 Then PDFImg._Height = varImagem.PixelHeight
            If PDFImg._Width = 0 Then PDFImg._Width = varImagem.PixelWidth
            Dim pagina As XRect = New XRect(PDFImg._Left, PDFImg._Top, PDFImg._Width, PDFImg._Height)
            If Not varRect.IsEmpty Then pagina = New XRect(varRect.X, varRect.Y, varRect.Width, varRect.Height)

            gfx.DrawImage(varImagem, pagina)

            If _ModoDesign Then Imprime_Retangulo(pagina)

            varImagem.Dispose()
            PDFImg = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Draws PDFText wrapped inside its box, then records where it ended and clears the label.
    ''' </summary>
    Sub Imprime_Texto(Optional ByVal varTexto As String = "")
        If varTexto <> "" Then PDFText.Text = varTexto
        If PDFText._FontSize = 0 Then PDFText._FontSize = 10

        ' Create an font
        Dim font As XFont = New XFont(If(PDFText._FontName, ""), PDFText._FontSize)
        ' Default height is one line of the font and default width is the full page width; _Left
        ' is not defaulted, so 0 means the page edge.
        If PDFText._Height = 0 Then PDFText._Height = font.Height
        If PDFText._Width = 0 Then PDFText._Width = page.Width

        ' A zero top falls back to _PosTop when that is set, otherwise to _PosTopf, the bottom of
        ' the previous text.
        If PDFText._Top = 0 Then
            If _PosTop <> 0 Then
                PDFText._Top = _PosTop
            Else
                PDFText._Top = _PosTopf
            End If

        End If

        ' Any other style value leaves the regular font built above.
        If PDFText._FontStyle = "bold" Then font = New XFont(If(PDFText._FontName, ""), PDFText._FontSize, XFontStyle.Bold)
        If PDFText._FontStyle = "italic" Then font = New XFont(If(PDFText._FontName, ""), PDFText._FontSize, XFontStyle.Italic)
        If PDFText._FontStyle = "bolditalic" Then font = New XFont(If(PDFText._FontName, ""), PDFText._FontSize, XFontStyle.BoldItalic)

        ' Colors not listed here, black included, draw black.
        Dim brush As XSolidBrush = New XSolidBrush(XBrushes.Black)
        If PDFText._FontColor = "blue" Then brush = New XSolidBrush(XBrushes.Blue)
        If PDFText._FontColor = "red" Then brush = New XSolidBrush(XBrushes.Red)
        If PDFText._FontColor = "green" Then brush = New XSolidBrush(XBrushes.Green)
        If PDFText._FontColor = "gray" Then brush = New XSolidBrush(XBrushes.Gray)
        If PDFText._FontColor = "yellow" Then brush = New XSolidBrush(XBrushes.Yellow)
        If PDFText._FontColor = "gold" Then brush = New XSolidBrush(XBrushes.Gold)

        ' Justify and the enum's zero value are not copied, so they draw left-aligned.
        tf.Alignment = XParagraphAlignment.Left
        If PDFText._Alignment = XParagraphAlignment.Left Then tf.Alignment = XParagraphAlignment.Left
        If PDFText._Alignment = XParagraphAlignment.Right Then tf.Alignment = XParagraphAlignment.Right
        If PDFText._Alignment = XParagraphAlignment.Center Then tf.Alignment = XParagraphAlignment.Center
        If IsNothing(PDFText.Text) Then PDFText.Text = ""
        ' Draw the text
        tf.DrawString(PDFText.Text, font, brush,
                      New XRect(PDFText._Left, PDFText._Top, PDFText._Width, PDFText._Height))

        If _ModoDesign Then Imprime_Retangulo(New XRect(PDFText._Left, PDFText._Top, PDFText._Width, PDFText._Height), New XPen(XColors.Red, 0.1))

        ' Example: a label at top 250 with height 15 leaves _PosTopf at 265, where the next label
        ' with no top is placed.
        _PosTopf = PDFText._Top + PDFText._Height
        _PosLeftf = PDFText._Left + PDFText._Width

        _PosTop = 0
        _PosLeft = 0

        ' The font size survives the reset, so consecutive labels keep it.
        Dim varFontSize As Int32 = PDFText._FontSize
        PDFText = Nothing
        PDFText._FontSize = varFontSize
    End Sub
    ''' <summary>
    ''' Prints one text box per cell, row by row, starting at labelBase's left and top and moving
    ''' down by espacamentoRows for each row. GRDColunas needs an entry for each DataTable column,
    ''' matched by position.
    ''' </summary>
    Sub Imprime_DataTable(ByVal varDataTable As DataTable, ByVal GRDColunas As List(Of PN_Grd_Coluna), ByVal labelBase As PN_PDF_Label, ByVal espacamentoRows As String)
        _PosTop = labelBase._Left
        _PosLeft = labelBase._Top
        Dim varImprimeCabecalho As Boolean = True
        For varPRow As Int32 = 0 To varDataTable.Rows.Count - 1
            ' Example: with top 250 and spacing 22, the header sits at 250 and the rows at 272,
            ' 294 and so on up to 734. The next row would be at 756, past 740, so it starts a new
            ' page with the header repeated.
            If Convert.ToDouble(_PosLeft) > _varHeight Then
                page = varDocument.AddPage
                page.Height = _varHeight + 102

                _PosLeft = labelBase._Top

                ' On bobina paper no header is repeated, the page height allows two row spacings
                ' beyond _varHeight, and rows restart at the very top.
                If _TipoPapel <> "bobina" Then
                    varImprimeCabecalho = True
                Else
                    page.Height = _varHeight + (CDbl(espacamentoRows) * 2)
                    page.Width = 220
                    _PosLeft = 0
                    labelBase._Top = 0
                End If
                gfx.Dispose()
                gfx = XGraphics.FromPdfPage(page)
                tf = New XTextFormatter(gfx)
            End If

            For varPColumn As Int32 = 0 To varDataTable.Columns.Count - 1

                Dim varColumn As PN_Grd_Coluna = GRDColunas(varPColumn)
                ' labelBase is a structure, so each cell works on its own copy; cell fonts come
                ' from labelBase, while the column's font fields serve only the header.
                Dim varLabel As PN_PDF_Label = labelBase
                varLabel._Left = _PosTop.ToString
                varLabel._Top = _PosLeft.ToString
                varLabel._Width = varColumn._Width - varColumn._Margemright
                varLabel._Alignment = Converte_Alinhamento(varColumn._Alignment)
                varLabel.Text = varDataTable.Rows(varPRow).Item(varPColumn).ToString

                ' Imprime_Texto resets both cursors to 0, so they are saved here and restored
                ' after the cell is drawn.
                Dim varCursorTop As Int32 = _PosTop
                Dim varCursorLeft As Int32 = _PosLeft

                ' Confere Cabeçalhos
                If varImprimeCabecalho Then
                    ' The header takes the current line and the cell moves one spacing down, which
                    ' also moves the rest of the row.
                    Imprime_CabecalhoGrid(GRDColunas, varLabel)
                    varCursorLeft += espacamentoRows
                    varLabel._Top = varCursorLeft
                    varImprimeCabecalho = False
                End If
                PDFText = varLabel
                Imprime_Texto()
                ' The next column starts a full column width to the right; the right margin only
                ' narrows the text box.
                _PosTop = varCursorTop + varColumn._Width
                _PosLeft = varCursorLeft

                ' A wrapping column sends the following columns back to the starting left, one
                ' spacing lower.
                If varColumn._QuebraLinha Then
                    _PosTop = labelBase._Left
                    _PosLeft += espacamentoRows
                End If
            Next

            _PosTop = labelBase._Left
            _PosLeft += espacamentoRows

        Next
    End Sub
    ''' <summary>
    ''' Draws each column title on the label's line, moving right by the previous column's full
    ''' width. Example: widths 80, 100 and 60 starting from left 20 put the titles at 20, 100 and
    ''' 200.
    ''' </summary>
    Private Sub Imprime_CabecalhoGrid(ByVal GRDColunas As List(Of PN_Grd_Coluna), ByVal varLabel As PN_PDF_Label)
        Dim varPColuna As Int16 = 0
        For Each varColuna As PN_Grd_Coluna In GRDColunas

            varLabel._Left += varPColuna
            varLabel._Alignment = Converte_Alinhamento(varColuna._Alignment)

            varLabel._Width = varColuna._Width
            varLabel._FontName = varColuna._FontName
            varLabel._FontSize = varColuna._FontSize
            varLabel._FontColor = varColuna._FontColor
            varLabel._FontStyle = varColuna._FontStyle

            varLabel.Text = varColuna._Titulo

            PDFText = varLabel
            Imprime_Texto()
            varPColuna = varColuna._Width

        Next
    End Sub
    ''' <summary>
    ''' Parses the name case-insensitively, so right gives Right; an empty name gives the enum's
    ''' zero value, and an unknown name throws.
    ''' </summary>
    Private Function Converte_Alinhamento(ByVal varAlinhamento As String) As XParagraphAlignment
        If String.IsNullOrEmpty(varAlinhamento) Then Return Nothing
        Return CType([Enum].Parse(GetType(XParagraphAlignment), varAlinhamento, True), XParagraphAlignment)
    End Function
    ''' <summary>
    ''' Sample grid call: italic size 10 labels at left 20 and top 250, 80 wide and 15 high, with
    ''' rows 22 apart.
    ''' </summary>
    Private Sub PDF_Desenvolvimento(ByVal dataTable02 As DataTable, ByVal GRDColunas As List(Of PN_Grd_Coluna))
        Dim dtDataTable01 As New DataTable
        dtDataTable01.Columns.Add("Nome", GetType(String))
        dtDataTable01.Columns.Add("Telefone", GetType(String))
        dtDataTable01.Columns.Add("Valor", GetType(String))

        For varP As Integer = 1 To 30
            dtDataTable01.Rows.Add("Fulano", "00 00000-0000", varP.ToString)
        Next


        ' Edições
        Dim varLabel As New PN_PDF_Label
        With varLabel
            ._Top = "250"
            ._Left = "20"
            ._Width = "80"
            ._Height = "15"
            ._FontName = "Candara"
            ._FontStyle = "italic"
            ._FontColor = "black"
            ._FontSize = "10"
            ._Alignment = "left"

        End With


        Imprime_DataTable(dataTable02, GRDColunas, varLabel, "22")
    End Sub
    ''' <summary>
    ''' Standalone PDFsharp drawing check that uses none of the class fields. It outlines two
    ''' rectangles, draws a string with an embedded WinAnsi font, clones the first page as a second
    ''' page 500 points tall and saves the document to a fixed path.
    ''' </summary>
    Private Sub PDF_Teste()
        Dim ADocument As New PdfDocument
        ADocument.Info.Title = "Relatório"
        Dim APage As PdfPage = ADocument.AddPage
        APage = ADocument.Pages(0)
        Dim gfx As XGraphics

        Dim pen As XPen = New XPen(XColors.Blue, 0.1)
        Dim rect As XRect = New XRect(2, 2, 100, 100)

        gfx = XGraphics.FromPdfPage(APage)
        gfx.DrawRectangle(pen, rect)

        Dim text As String = "Measure String Measure String Measure String Measure " +
                          "String Measure String"
        Dim opt As XPdfFontOptions =
      New XPdfFontOptions(PdfFontEncoding.WinAnsi, PdfFontEmbedding.Always)

        Dim font As XFont = New XFont("Arial", 16, XFontStyle.Regular, opt)

        'width constraint for wrapping text
        Dim maxWidth = 200
        Dim height As Double = 50
        rect = New XRect(0, 0, 100, height)

        pen = New XPen(XColors.Red, 0.1)
        gfx.DrawRectangle(pen, rect)
        'draw the string onto the sheet
        gfx.DrawString(text, font, XBrushes.Black, New XPoint())

        ADocument.AddPage(ADocument.Pages(0).Clone())
        APage = ADocument.Pages(1)
        gfx = XGraphics.FromPdfPage(APage)
        gfx.Save()

        APage.Height = 500

        Dim varTeste As String = "C:\TEste2.pdf"

        ADocument.Save(varTeste)
    End Sub

End Class
