' Turns an HTML report template into a PDF with PdfSharp, and hands PDFs to a viewer for display
' or printing. GeraPDF parses the template with HtmlAgilityPack and reads page settings from the
' div with id 'config'. It draws the 'corpo' div onto pages that grow as tables overflow, then
' revisits every page to draw the 'cabecalho' div as header and footer. Labels, tables and
' conditions can pull values from controls on a given Form by id, and '#' ids pull company data,
' dates and page numbers. All drawing methods share one current page, XGraphics, text formatter
' and running X/Y cursor, so each element's placement depends on what was drawn before it.
Imports HtmlAgilityPack
Imports MySql.Data
Imports System.IO
Imports MySql.Data.MySqlClient
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports PdfSharp.Drawing.Layout

''' <summary>
''' Each instance holds one document in progress. GeraPDF replaces the document but does not reset
''' the cursor, paper type, usable height or design flag, so values left by one run carry into the
''' next run on the same instance.
''' </summary>
Public Class Veltatia_PDF_Form

    ''' <summary>
    ''' Shared constructor: runs cFontesPDF.Instala once, before the first instance is created or
    ''' any shared member is used, and so before any XFont is built here.
    ''' </summary>
    Shared Sub New()
        cFontesPDF.Instala()
    End Sub

#Region "variaveis"
    ''' <summary>
    ''' Drawing description of one text box. Positions and sizes are PDF points taken straight from
    ''' the template's 'px' values. The font style holds font-weight and font-style joined together,
    ''' e.g. 'bold' + 'italic' gives 'bolditalic'.
    ''' </summary>
    Public Structure PN_PDF_Label
        Dim _Top As Long
        Dim _Left As Long
        Dim _Height As Long
        Dim _Width As Long
        Dim _FontName As String
        Dim _FontSize As Integer
        Dim _FontStyle As String
        Dim _FontColor As String
        Dim _Text As String
        Dim _Alignment As String
    End Structure
    ''' <summary>
    ''' Outline of a rectangle, drawn with a thin black pen by Imprime_Retangulo.
    ''' </summary>
    Public Structure PN_PDF_Quadrado
        Dim _Top As Long
        Dim _Left As Long
        Dim _Height As Long
        Dim _Width As Long
    End Structure
    ''' <summary>
    ''' Image placement; _Path comes from the img src attribute and may be absolute or relative to
    ''' App_Path.
    ''' </summary>
    Public Structure PN_PDF_Imagem
        Dim _Top As Long
        Dim _Left As Long
        Dim _Height As Long
        Dim _Width As Long
        Dim _Path As String
    End Structure

    ''' <summary>
    ''' One printed grid column, read from a td of the 'ColunasImpressas' row. _Nome is the source
    ''' column name or a marker ('#NL' for a line break, '#quadro' for a box). _Width is the
    ''' horizontal advance, of which _Margemright is kept as a gap. _QuebraLinha starts a new line
    ''' after the column. _Style keeps the raw style for the '#quadro' geometry.
    ''' </summary>
    Public Structure PN_Grd_Coluna
        Dim _Nome As String
        Dim _Titulo As String
        Dim _Width As Long
        Dim _Margemright As Long
        Dim _Alignment As String
        Dim _QuebraLinha As Boolean
        Dim _FontName As String
        Dim _FontSize As Integer
        Dim _FontStyle As String
        Dim _FontColor As String
        Dim _Style As String
    End Structure

    ''' <summary>
    ''' Current PDF, its current page, and the graphics and text formatter bound to that page. They
    ''' are replaced together whenever a page is added or revisited, and tf keeps its last alignment
    ''' from one label to the next.
    ''' </summary>
    Dim document As PdfDocument
        Dim page As PdfPage
        Dim gfx As XGraphics
        Dim tf As XTextFormatter

        ''' <summary>
        ''' Running cursor. Each drawn label or image moves it to its own top-left corner, and
        ''' 'relative' styles are added to it, so the order of elements in the HTML decides
        ''' placement.
        ''' </summary>
        Dim _PosicaoX As Integer
        Dim _PosicaoY As Integer
        ''' <summary>
        ''' Page counters read by the '#Pagina' family of tags; they are set only in the
        ''' header/footer pass of GeraPDF.
        ''' </summary>
        Dim varPaginaAtual As Integer = 0
        Dim varTotalPaginas As Integer = 0

    ''' <summary>
    ''' When True, every label and image also gets a thin rectangle around its box, which shows the
    ''' layout while designing. Set from the '#ModoDesign' textarea.
    ''' </summary>
    Public _ModoDesign As Boolean = False

    ''' <summary>
    ''' Paper type, stored lowercase. Only 'bobina' changes behaviour: pages are 220 points wide and
    ''' shorter, and the header is drawn only once.
    ''' </summary>
    Dim _TipoPapel As String = "A4"

    ''' <summary>
    ''' Usable height; once _PosicaoY passes it, a new page is started. Normal pages are this value
    ''' plus 102 (740 gives 842). Bobina pages are this value plus 30, or plus twice the table row
    ''' spacing.
    ''' </summary>
    Dim _varHeight As Long = 740

    ''' <summary>
    ''' Issuer data read by Dados_PreDefinidos for the '#Empresa.' tags.
    ''' </summary>
    Dim varVG_EmpresaNFe As NFeEmitente
#End Region

    ''' <summary>
    ''' Fills the issuer data from vgEmpresaDados when the field holds nothing.
    ''' </summary>
    Sub New()

        If IsNothing(varVG_EmpresaNFe) Then
                varVG_EmpresaNFe = vgEmpresaDados
            End If
    End Sub

    ''' <summary>
    ''' Prints a PDF through the external viewer and does not wait for it to finish. A path ending
    ''' in 'html' is swapped for its '.pdf' sibling when that file exists. The file is copied to a
    ''' spool folder under a new name, and the viewer is started hidden with that copy and the
    ''' printer name in quotes. Quotes inside the printer name are removed so they can't split the
    ''' argument. Returns True as soon as the process starts, and False with a message on any
    ''' earlier failure.
    ''' </summary>
    Public Function PDF_Print(ByVal varArquivoPDF As String, Optional ByVal varImpressora As String = "") As Boolean
        If File.Exists("C:\VeltaTia\P.Auxiliares\SumatraPDF\PDFView.exe") = False Then
            MsgBox("Faltando sistema auxiliar PDFView.exe", MsgBoxStyle.Information, "Aviso")
            Return False
        End If
        ' Rigth with 4 compares the last four characters, so 'rel.html' becomes 'rel.pdf'. The
        ' whole replaced path is lowercased by this.
        If Rigth(varArquivoPDF.ToLower, 4) = "html" Then
            If File.Exists(varArquivoPDF.ToLower.Replace(".html", ".pdf")) = True Then
                varArquivoPDF = varArquivoPDF.ToLower.Replace(".html", ".pdf")
            End If
        End If
        If File.Exists(varArquivoPDF) = False Then
            MsgBox("PDF não localizado : " & vbNewLine & varArquivoPDF, MsgBoxStyle.Information, "Aviso")
            Return False
        End If
        Dim varPath As String = "C:\VeltaTia\Sistema\Relatorios\PDFs"
        ' Stops when MKDirSub returns False for the spool folder.
        If MKDirSub(varPath) = False Then
            Return False
        End If
        ' Clears earlier spool copies. A file that the viewer still holds raises an error, which
        ' is ignored, so that file stays until a later call.
        Dim dir As New DirectoryInfo(varPath)
        Dim Fi As FileInfo()
        Fi = dir.GetFiles("*.pdf")
        For Each ff As FileInfo In Fi
            Try
                Kill(ff.FullName)
            Catch ex As Exception
            End Try
        Next
        ' The copy name is a timestamp to the second with the result of Randomize(100, 999)
        ' appended, which keeps names apart when several prints happen in the same second.
        Dim varPdfName As String = Format(Now, "yyyyMMddHHmmss") & Randomize(100, 999)
        FileCopy(varArquivoPDF, varPath & "\" & "Imprimir-" & varPdfName & ".PDF")
        varPdfName = varPath & "\" & "Imprimir-" & varPdfName & ".PDF"
        Application.DoEvents()
        Try
            Dim startInfo As New ProcessStartInfo()
            startInfo.FileName = "C:\VeltaTia\P.Auxiliares\SumatraPDF\PDFView.exe"
            ' Argument layout: the spool path, then the printer name in double quotes. An empty
            ' printer name gives an empty quoted argument.
            startInfo.Arguments = " " & varPdfName & " " & Chr(34) & Replace(varImpressora, Chr(34), "") & Chr(34)
            startInfo.WindowStyle = ProcessWindowStyle.Hidden
            Dim exeProcess As Process = Process.Start(startInfo)
            Application.DoEvents()
            Return True
        Catch ex As Exception
            MsgBox("Problemas ao imprimir PDF." & vbNewLine & ex.Message & vbNewLine & varArquivoPDF, MsgBoxStyle.Information, "Aviso")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Opens the PDF with the shell's default handler for the file, after the same 'html' to '.pdf'
    ''' swap as PDF_Print. Returns False with a message when the start fails, e.g. when the file is
    ''' missing or no program is associated with it.
    ''' </summary>
    Public Function PDF_Open(ByVal varArquivoPDF As String) As Boolean
        If Rigth(varArquivoPDF.ToLower, 4) = "html" Then
            If File.Exists(varArquivoPDF.ToLower.Replace(".html", ".pdf")) = True Then
                varArquivoPDF = varArquivoPDF.ToLower.Replace(".html", ".pdf")
            End If
        End If
        Try
            Process.Start(varArquivoPDF)
            Return True
        Catch ex As Exception
            MsgBox("Problemas ao abrir PDF." & vbNewLine & ex.Message & vbNewLine & varArquivoPDF, MsgBoxStyle.Information, "Aviso")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes '&lt;name&gt;.pdf' next to the HTML template and returns True when it is saved. Order
    ''' matters. Config_Documento must run before the first page so that paper type and height
    ''' apply. The body is drawn next and may add pages. Only then is the header/footer drawn on
    ''' each page, so '#Paginas' knows the final count. Returns False when the template is missing
    ''' or the PDF can't be written.
    ''' </summary>
    Public Function GeraPDF(ByRef varForm As Form, ByVal varPathOrigem As String) As Boolean
        If File.Exists(varPathOrigem) = False Then Return False

        Dim webGet As New HtmlWeb

            Dim varCorpo As String = File.ReadAllText(varPathOrigem)
            Dim Webdoc As New HtmlDocument
            Webdoc.LoadHtml(varCorpo)

            document = New PdfDocument

            Config_Documento(Webdoc)
            page = document.AddPage()
            ' Page height comes from the usable height: by default 740 + 102 = 842. Bobina gives
            ' 740 + 30 = 770 by 220 wide.
            page.Height = _varHeight + 102
        If _TipoPapel = "bobina" Then
            page.Height = _varHeight + 30
            page.Width = 220
        End If

        gfx = XGraphics.FromPdfPage(page)
            tf = New XTextFormatter(gfx)

            ' The 'corpo' div is the body; its children are drawn in order from the top of the
            ' first page.
            Dim nodePrincipal As HtmlNode = Webdoc.DocumentNode.SelectSingleNode("//div[@id='corpo']")
            Imprime_Documento(varForm, nodePrincipal)

            ' Header/footer pass. Each page gets a fresh XGraphics, and the counters are set first
            ' so '#Pagina' resolves, e.g. page 2 of 3 gives '02' and '03'.
            varPaginaAtual = 0
            varTotalPaginas = document.PageCount
            For PagAtual As Integer = 0 To document.PageCount - 1
                varPaginaAtual = PagAtual + 1
                gfx.Dispose()
                Dim PagCabecalho As PdfPage = document.Pages(PagAtual)
                gfx = XGraphics.FromPdfPage(PagCabecalho)
                tf = New XTextFormatter(gfx)
            ' Bobina is one continuous roll, so the header goes only on the first page and the
            ' loop ends.
            If _TipoPapel = "bobina" Then
                Imprime_CabecalhoRodape(varForm, Webdoc)
                Exit For
            End If
                Imprime_CabecalhoRodape(varForm, Webdoc)
            Next

            gfx.Save()

            ' The output path is the template path lowercased, with '.html' replaced by '.pdf'.
            Dim VarPathDestino As String = varPathOrigem.ToLower.Replace(".html", ".pdf")
            Try
                document.Save(VarPathDestino)
                Return True
            Catch ex As Exception
                MsgBox("Não foi possível atualizar o relatório, feche o PDF para gerar novamente.", MsgBoxStyle.Information, "Aviso")
                Return False
            End Try
    End Function

    ''' <summary>
    ''' Draws the children of the 'cabecalho' div on the current page. Unlike the body, elements
    ''' here keep their own top/left instead of going through Seta_Posicao: 'absolute' uses the
    ''' values as given, and 'relative' adds them to the cursor. A label with any other position
    ''' value stays at 0,0. Only label, img and div 'quadro' nodes are drawn.
    ''' </summary>
    Private Sub Imprime_CabecalhoRodape(ByVal varForm As Form, ByVal Webdoc As HtmlDocument)
        Dim nodePrincipal As HtmlNode = Webdoc.DocumentNode.SelectSingleNode("//div[@id='cabecalho']")
        For Each nodeTag In nodePrincipal.ChildNodes
            If nodeTag.Name.ToString = "label" Then
                Dim _PDF_Label As New PN_PDF_Label
                Dim varStyle As String = nodeTag.GetAttributeValue("style", "")
                Dim varID As String = nodeTag.Id
                If HTML_GetStyleValue(varStyle, "position", "absolute") = "absolute" Then
                    ' Style values lose their 'px' and are converted to Long implicitly; a
                    ' non-numeric value such as 'auto' raises a conversion error.
                    _PDF_Label._Top = HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                    _PDF_Label._Left = HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
                ElseIf HTML_GetStyleValue(varStyle, "position", "absolute") = "relative" Then
                    _PDF_Label._Top = _PosicaoY + HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                    _PDF_Label._Left = _PosicaoX + HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
                End If
                _PDF_Label._Height = HTML_GetStyleValue(varStyle, "height", "0").ToLower.Replace("px", "")
                _PDF_Label._Width = HTML_GetStyleValue(varStyle, "width", "0").ToLower.Replace("px", "")
                _PDF_Label._FontName = HTML_GetStyleValue(varStyle, "font-family", "Arial").ToLower.Replace("px", "")
                _PDF_Label._FontSize = HTML_GetStyleValue(varStyle, "font-size", "8").ToLower.Replace("px", "")
                _PDF_Label._FontStyle = HTML_GetStyleValue(varStyle, "font-weight", "").ToLower.Replace("px", "")
                _PDF_Label._FontStyle += HTML_GetStyleValue(varStyle, "font-style", "").ToLower.Replace("px", "")
                _PDF_Label._FontColor = HTML_GetStyleValue(varStyle, "color", "Black").ToLower.Replace("px", "")
                _PDF_Label._Alignment = HTML_GetStyleValue(varStyle, "text-align", "Near").ToLower.Replace("px", "")

                ' The default text is the label's own text; ids starting with '&' or '#' replace
                ' it.
                Dim varText As String = nodeTag.InnerText
                ' An '&' id binds to a form control: '&txtNome' takes that control's text, and
                ' '&grade.Coluna' takes that column from the grid's current row. Everything from
                ' the '.' onward is dropped to find the control. When no control is found, the
                ' label keeps its own text.
                If Left(varID, 1) = "&" Then
                    Dim varObjeto As String = Mid(varID, 2, 99)
                    If InStr(varObjeto, ".") <> 0 Then varObjeto = Left(varObjeto, InStr(varObjeto, ".") - 1)
                    Dim varControl As Control = mForms.cForms.Procura_Control(varForm, varObjeto)
                    ' Dates: a custom format is honoured, otherwise Data formats the value, and an
                    ' unchecked picker prints '--/--/----'. If anything throws, the control name
                    ' is printed instead and a message is shown.
                    If TypeOf varControl Is DateTimePicker Then
                        Dim DTPicket As DateTimePicker = varControl
                        Try
                            If DTPicket.Checked = True Then
                                If DTPicket.Format = DateTimePickerFormat.Custom Then
                                    varText = Format(DTPicket.Value, DTPicket.CustomFormat)
                                Else
                                    varText = Data(DTPicket.Value)
                                End If
                            Else
                                varText = "--/--/----"
                            End If
                        Catch ex As Exception
                            varText = varObjeto
                            MsgBox("Objeto : " & varObjeto & " não encontrado na tela.", MsgBoxStyle.Information, "Aviso")
                        End Try

                    End If
                    If TypeOf varControl Is Label Or TypeOf varControl Is TextBox Or TypeOf varControl Is MaskedTextBox Or TypeOf varControl Is ComboBox Or TypeOf varControl Is PN_Text Then
                        Try
                            varText = varControl.Text
                        Catch ex As Exception
                            varText = varObjeto
                            MsgBox("Objeto : " & varObjeto & " não encontrado na tela.", MsgBoxStyle.Information, "Aviso")
                        End Try
                        ' Only the part before the first '◘' is printed, trimmed, e.g. 'Item ◘ 12'
                        ' prints 'Item'.
                        If InStr(varText, "◘") <> 0 Then varText = Trim(Mid(varText, 1, InStr(varText, "◘") - 1))

                    End If

                    If TypeOf varControl Is DataGridView Then
                        Try
                            ' The column name is everything after the first '.' of the id. A grid
                            ' with no current row, or without that column, raises an error, and
                            ' the column name is reported.
                            Dim verNomeColumn As String = Mid(varID, InStr(varID, ".") + 1, 99)
                            Dim varGrid As DataGridView = varControl
                            varText = varGrid.Rows(varGrid.CurrentRow.Index).Cells(verNomeColumn).FormattedValue
                        Catch ex As Exception
                            varText = varObjeto
                            MsgBox("Coluna : " & Mid(varID, InStr(varID, ".") + 1, 99) & " não encontrado na grade.", MsgBoxStyle.Information, "Aviso")
                        End Try
                    End If
                ElseIf Left(varID, 1) = "#" Then
                    ' '#' ids are replaced by predefined data; an unknown tag prints as empty.
                    varText = Dados_PreDefinidos(varID)

                End If
                _PDF_Label._Text = varText
                Imprime_Label(_PDF_Label)
            End If

            If nodeTag.Name.ToString = "img" Then
                Dim varStyle As String = nodeTag.GetAttributeValue("style", "")
                Dim _PDF_Imagem As PN_PDF_Imagem
                If HTML_GetStyleValue(varStyle, "position", "absolute") = "absolute" Then
                    _PDF_Imagem._Top = HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                    _PDF_Imagem._Left = HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
                ElseIf HTML_GetStyleValue(varStyle, "position", "absolute") = "relative" Then
                    _PDF_Imagem._Top = _PosicaoY + HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                    _PDF_Imagem._Left = _PosicaoX + HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
                End If
                _PDF_Imagem._Height = HTML_GetStyleValue(varStyle, "height", "0").ToLower.Replace("px", "")
                _PDF_Imagem._Width = HTML_GetStyleValue(varStyle, "width", "0").ToLower.Replace("px", "")
                _PDF_Imagem._Path = nodeTag.GetAttributeValue("src", "")
                Imprime_Imagem(_PDF_Imagem)
            End If

            If nodeTag.Name.ToString = "div" Then
                If nodeTag.Id = "quadro" Then
                    Dim varStyle As String = nodeTag.GetAttributeValue("style", "")
                    Dim _PDF_Quadro As PN_PDF_Quadrado
                    If HTML_GetStyleValue(varStyle, "position", "absolute") = "absolute" Then
                        _PDF_Quadro._Top = HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                        _PDF_Quadro._Left = HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
                    ElseIf HTML_GetStyleValue(varStyle, "position", "absolute") = "relative" Then
                        _PDF_Quadro._Top = _PosicaoY + HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                        _PDF_Quadro._Left = _PosicaoX + HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
                    End If
                    _PDF_Quadro._Height = HTML_GetStyleValue(varStyle, "height", "0").ToLower.Replace("px", "")
                    _PDF_Quadro._Width = HTML_GetStyleValue(varStyle, "width", "0").ToLower.Replace("px", "")

                    Imprime_Retangulo(New XRect(_PDF_Quadro._Left, _PDF_Quadro._Top, _PDF_Quadro._Width, _PDF_Quadro._Height))
                End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' Maps a '#' tag to its text. Company tags read varVG_EmpresaNFe, and date tags use the
    ''' current clock. Page tags use the counters set in GeraPDF's header pass and are formatted to
    ''' two digits (3 gives '03', 12 gives '12'). '#Pag+1' is the number after the current page.
    ''' Matching is exact and case sensitive, and any other tag returns an empty string.
    ''' </summary>
    Private Function Dados_PreDefinidos(ByVal varTag As String)
        Select Case Mid(varTag, 1, 99)
            Case "#Empresa.Nome" : Return varVG_EmpresaNFe.Nome
            Case "#Empresa.NomeFantasia" : Return varVG_EmpresaNFe.NomeFantasia
            Case "#Empresa.Endereco" : Return varVG_EmpresaNFe.End_Rua & ", " & varVG_EmpresaNFe.End_Numero
            Case "#Empresa.Bairro" : Return varVG_EmpresaNFe.End_Bairro
            Case "#Empresa.Municipio" : Return varVG_EmpresaNFe.Municipio & " / " & varVG_EmpresaNFe.UF
            Case "#Empresa.CNPJ" : Return varVG_EmpresaNFe.CNPJ
            Case "#Empresa.IE" : Return varVG_EmpresaNFe.InscricaoEstadual
            Case "#Empresa.Email" : Return varVG_EmpresaNFe.E_mail
            Case "#Empresa.Telefone" : Return varVG_EmpresaNFe.Telefone
            Case "#Empresa.Site" : Return varVG_EmpresaNFe.Site
            ' Uses the current culture's long date format.
            Case "#DataExtenso" : Return Date.Now.ToLongDateString
            Case "#Data" : Return Format(Date.Now, "dd/MM/yyyy")
            Case "#DataHora" : Return Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
            Case "#Hora" : Return Format(Date.Now, "HH:mm:ss")
            Case "#Pagina" : Return Format(varPaginaAtual, "00")
            Case "#Paginas" : Return Format(varTotalPaginas, "00")
            Case "#Pag+1" : Return Format(varPaginaAtual + 1, "00")
            Case "#PagExtenso" : Return "Página " & Format(varPaginaAtual, "00") & " de " & Format(varTotalPaginas, "00")
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Starts a new page once the cursor has gone below the usable height, using the same sizes as
    ''' GeraPDF's first page. It disposes the old XGraphics before binding a new one to the new
    ''' page, then puts the cursor back at the top (Y becomes 0; X is unchanged).
    ''' </summary>
    Private Sub Confere_Limite_Pagina()
        If _PosicaoY > _varHeight Then
            'cria uma nova página 
            page = document.AddPage()
            page.Height = _varHeight + 102
            If _TipoPapel = "bobina" Then
                page.Height = _varHeight + 30
                page.Width = 220
            End If
            gfx.Dispose()
            gfx = XGraphics.FromPdfPage(page)
            tf = New XTextFormatter(gfx)
            _PosicaoY = 0
        End If
    End Sub
    ''' <summary>
    ''' Reads page settings from textarea children of the 'config' div, by id. '#tipopapel' is
    ''' stored lowercased, '#paginaH' becomes the usable height as a number, and '#ModoDesign' is
    ''' converted to Boolean (e.g. 'True' or '1'). Other ids and tags are ignored. The div must
    ''' exist, because its children are read directly.
    ''' </summary>
    Private Sub Config_Documento(ByRef Webdoc As HtmlDocument)
        Dim nodeConfig As HtmlNode = Webdoc.DocumentNode.SelectSingleNode("//div[@id='config']")
        For Each nodeTag In nodeConfig.ChildNodes
            If nodeTag.Name.ToString = "textarea" Then
                Dim varModerno As String = nodeTag.Id
                Select Case varModerno
                    Case "#tipopapel" : _TipoPapel = nodeTag.InnerText.ToLower
                    Case "#paginaH" : _varHeight = nodeTag.InnerText
                    Case "#ModoDesign" : _ModoDesign = nodeTag.InnerText
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws the children of a node in document order, and calls itself for 'if' divs so nested
    ''' content follows the same rules. Labels and tables are placed through Seta_Posicao, which
    ''' moves the shared cursor; images and 'quadro' boxes compute their own position. New pages
    ''' start only in tables and at '&lt;p id="np"&gt;'.
    ''' </summary>
    Private Sub Imprime_Documento(ByVal varForm As Form, ByVal nodePrincipal As HtmlNode)
        For Each nodeTag In nodePrincipal.ChildNodes
            Dim varText As String = nodeTag.InnerText
            If nodeTag.Name.ToString = "label" Then
                Dim _PDF_Label As PN_PDF_Label
                Dim varStyle As String = nodeTag.GetAttributeValue("style", "")
                Dim varID As String = nodeTag.Id
                ' The label's position is the cursor after the style is applied, so later
                ' 'relative' elements measure from here.
                Seta_Posicao(varStyle)
                _PDF_Label._Top = _PosicaoY
                _PDF_Label._Left = _PosicaoX
                _PDF_Label._Height = HTML_GetStyleValue(varStyle, "height", "0").ToLower.Replace("px", "")
                _PDF_Label._Width = HTML_GetStyleValue(varStyle, "width", "0").ToLower.Replace("px", "")
                _PDF_Label._FontName = HTML_GetStyleValue(varStyle, "font-family", "Arial").ToLower.Replace("px", "")
                _PDF_Label._FontSize = HTML_GetStyleValue(varStyle, "font-size", "8").ToLower.Replace("px", "")
                _PDF_Label._FontStyle = HTML_GetStyleValue(varStyle, "font-weight", "").ToLower.Replace("px", "")
                _PDF_Label._FontStyle += HTML_GetStyleValue(varStyle, "font-style", "").ToLower.Replace("px", "")
                _PDF_Label._FontColor = HTML_GetStyleValue(varStyle, "color", "Black").ToLower.Replace("px", "")
                _PDF_Label._Alignment = HTML_GetStyleValue(varStyle, "text-align", "Near").ToLower.Replace("px", "")


                If Left(varID, 1) = "&" Then
                    Dim varObjeto As String = Mid(varID, 2, 99)
                    If InStr(varObjeto, ".") <> 0 Then varObjeto = Left(varObjeto, InStr(varObjeto, ".") - 1)
                    Dim varControl As Control = mForms.cForms.Procura_Control(varForm, varObjeto)
                    If TypeOf varControl Is DateTimePicker Then
                        Dim DTPicket As DateTimePicker = varControl
                        Try
                            If DTPicket.Checked = True Then
                                If DTPicket.Format = DateTimePickerFormat.Custom Then
                                    varText = Format(DTPicket.Value, DTPicket.CustomFormat)
                                Else
                                    varText = Data(DTPicket.Value)
                                End If
                            Else
                                varText = "--/--/----"
                            End If
                        Catch ex As Exception
                            varText = varObjeto
                            MsgBox("Objeto : " & varObjeto & " não encontrado na tela.", MsgBoxStyle.Information, "Aviso")
                        End Try
                    End If
                    If TypeOf varControl Is Label Or TypeOf varControl Is TextBox Or TypeOf varControl Is MaskedTextBox Or TypeOf varControl Is ComboBox Or TypeOf varControl Is PN_Text Then
                        Try
                            varText = varControl.Text
                        Catch ex As Exception
                            varText = varObjeto
                            MsgBox("Objeto : " & varObjeto & " não encontrado na tela.", MsgBoxStyle.Information, "Aviso")
                        End Try
                        If InStr(varText, "◘") <> 0 Then varText = Trim(Mid(varText, 1, InStr(varText, "◘") - 1))
                    End If
                    If TypeOf varControl Is DataGridView Then
                        Try
                            Dim verNomeColumn As String = Mid(varID, InStr(varID, ".") + 1, 99)
                            Dim varGrid As DataGridView = varControl
                            varText = varGrid.Rows(varGrid.CurrentRow.Index).Cells(verNomeColumn).FormattedValue
                        Catch ex As Exception
                            varText = varObjeto
                            MsgBox("Coluna : " & Mid(varID, InStr(varID, ".") + 1, 99) & " não encontrado na grade.", MsgBoxStyle.Information, "Aviso")
                        End Try
                    End If
                ElseIf Left(varID, 1) = "#" Then
                    varText = Dados_PreDefinidos(varID)
                End If
                _PDF_Label._Text = varText
                Imprime_Label(_PDF_Label)
            End If

            ' A table is a placeholder for the grid whose name equals the table id. The grid is
            ' copied to a string DataTable, reduced to the columns listed in the template, and
            ' drawn row by row from the table's style position. When no control with that id is
            ' found, the table is skipped.
            If nodeTag.Name.ToString = "table" Then
                Dim varID As String = nodeTag.Id
                Dim varControl As Control = mForms.cForms.Procura_Control(varForm, varID)
                Dim varDataGridView As DataGridView = varControl
                If Not varDataGridView Is Nothing Then
                    Dim varDataTable As DataTable
                    varDataTable = ConverteToDataTable(varDataGridView)

                    Dim varGridColunas As List(Of PN_Grd_Coluna)
                    ' ByRef: after this call varDataTable is the reduced table. Its columns match
                    ' varGridColunas one for one and in order, which Imprime_DataTable relies on.
                    varGridColunas = ConfigureColunasDataTable(varDataTable, nodeTag)

                    Dim varStyle As String = nodeTag.GetAttributeValue("style", "")
                    Dim varTagId As String = nodeTag.Id
                    Dim varLabelGrid As New PN_PDF_Label

                    Seta_Posicao(varStyle)
                    varLabelGrid._Top = _PosicaoY
                    varLabelGrid._Left = _PosicaoX
                    varLabelGrid._Height = HTML_GetStyleValue(varStyle, "height", "0").ToLower.Replace("px", "")
                    varLabelGrid._FontName = HTML_GetStyleValue(varStyle, "font-family", "Arial").ToLower.Replace("px", "")
                    varLabelGrid._FontSize = HTML_GetStyleValue(varStyle, "font-size", "8").ToLower.Replace("px", "")
                    varLabelGrid._FontStyle = HTML_GetStyleValue(varStyle, "font-weight", "").ToLower.Replace("px", "")
                    varLabelGrid._FontStyle += HTML_GetStyleValue(varStyle, "font-style", "").ToLower.Replace("px", "")
                    varLabelGrid._FontColor = HTML_GetStyleValue(varStyle, "color", "Black").ToLower.Replace("px", "")
                    ' The height here becomes the row spacing passed to Imprime_DataTable, e.g.
                    ' 'height: 15px' puts rows 15 points apart.
                    varLabelGrid._Alignment = HTML_GetStyleValue(varStyle, "text-align", "left").ToLower.Replace("px", "")

                    Imprime_DataTable(varDataTable, varGridColunas, varLabelGrid, varLabelGrid._Height)
                End If
            End If

            If nodeTag.Name.ToString = "img" Then
                Dim varStyle2 As String = nodeTag.GetAttributeValue("style", "")
                Dim _PDF_Imagem As PN_PDF_Imagem
                If HTML_GetStyleValue(varStyle2, "position", "absolute") = "absolute" Then
                    _PDF_Imagem._Top = HTML_GetStyleValue(varStyle2, "top", "0").ToLower.Replace("px", "")
                    _PDF_Imagem._Left = HTML_GetStyleValue(varStyle2, "left", "0").ToLower.Replace("px", "")
                ElseIf HTML_GetStyleValue(varStyle2, "position", "absolute") = "relative" Then
                    _PDF_Imagem._Top = _PosicaoY + HTML_GetStyleValue(varStyle2, "top", "0").ToLower.Replace("px", "")
                    _PDF_Imagem._Left = _PosicaoX + HTML_GetStyleValue(varStyle2, "left", "0").ToLower.Replace("px", "")
                End If
                _PDF_Imagem._Height = HTML_GetStyleValue(varStyle2, "height", "0").ToLower.Replace("px", "")
                _PDF_Imagem._Width = HTML_GetStyleValue(varStyle2, "width", "0").ToLower.Replace("px", "")
                _PDF_Imagem._Path = nodeTag.GetAttributeValue("src", "")
                Imprime_Imagem(_PDF_Imagem)
            End If

            If nodeTag.Name.ToString = "div" Then

                If nodeTag.Id = "quadro" Then

                    Dim varStyle2 As String = nodeTag.GetAttributeValue("style", "")
                    Dim _PDF_Quadro As PN_PDF_Quadrado
                    If HTML_GetStyleValue(varStyle2, "position", "absolute") = "absolute" Then
                        _PDF_Quadro._Top = HTML_GetStyleValue(varStyle2, "top", "0").ToLower.Replace("px", "")
                        _PDF_Quadro._Left = HTML_GetStyleValue(varStyle2, "left", "0").ToLower.Replace("px", "")
                    ElseIf HTML_GetStyleValue(varStyle2, "position", "absolute") = "relative" Then
                        _PDF_Quadro._Top = _PosicaoY + HTML_GetStyleValue(varStyle2, "top", "0").ToLower.Replace("px", "")
                        _PDF_Quadro._Left = _PosicaoX + HTML_GetStyleValue(varStyle2, "left", "0").ToLower.Replace("px", "")
                    End If
                    _PDF_Quadro._Height = HTML_GetStyleValue(varStyle2, "height", "0").ToLower.Replace("px", "")
                    _PDF_Quadro._Width = HTML_GetStyleValue(varStyle2, "width", "0").ToLower.Replace("px", "")

                    Imprime_Retangulo(New XRect(_PDF_Quadro._Left, _PDF_Quadro._Top, _PDF_Quadro._Width, _PDF_Quadro._Height))
                End If

                ' Conditional block. Its text starts with a test such as '&pnlTotais.visible=1' or
                ' '&txtObs.text=1'. The control name lies between '&' and the first '.', the
                ' property lies between that '.' and '=', and the single character after '=' is
                ' the expected Boolean. 'visible' prints the block's children when Visible equals
                ' that value. 'text' prints them when the control's text isn't blank, ignoring the
                ' value. Any other property prints nothing.
                If nodeTag.Id = "if" Then
                    ' InnerText includes the text of nested elements, so the test must come first
                    ' in the div for the '&', '.' and '=' searches to land in it.
                    Dim varObjeto As String = Mid(nodeTag.InnerText, InStr(nodeTag.InnerText, "&") + 1, 9999)
                    varObjeto = Mid(varObjeto, 1, InStr(varObjeto, ".") - 1)
                    Dim varControl As Control = mForms.cForms.Procura_Control(varForm, varObjeto)

                    'Verifica se classe encontrada ou existe no form....
                    If IsNothing(varControl) Then
                        MsgBox("<DIV 'if'> Objeto : " & varObjeto & vbNewLine & "não encontrado nesta tela.", MsgBoxStyle.Information, "Aviso")
                        Continue For
                    End If

                    Dim varResultado As Boolean
                    ' Only one character is read: '1' becomes True and '0' becomes False.
                    varResultado = Mid(nodeTag.InnerText, InStr(nodeTag.InnerText, "=") + 1, 1)

                    'Verifica qual variavel esta sendo verificado....
                    Dim varVerifica As String = Mid(nodeTag.InnerText, 1, InStr(nodeTag.InnerText, "=") - 1)
                    ' A position found in the full text is reused on the prefix, which works
                    ' because both start at character 1: '&p.visible=1' gives 'visible'.
                    varVerifica = Mid(varVerifica, InStr(nodeTag.InnerText, ".") + 1, 999).ToLower

                    'Imprimir variaval de Controle VISIBLE
                    If varVerifica = "visible" Then
                        If varControl.Visible = varResultado Then
                            Imprime_Documento(varForm, nodeTag)
                        End If
                        Continue For
                    End If

                    'Imprimir variaval de Texto de Controle
                    If varVerifica = "text" Then
                        If Trim(varControl.Text) <> "" Then
                            Imprime_Documento(varForm, nodeTag)
                        End If
                        Continue For
                    End If
                End If
            End If

            If nodeTag.Name.ToString = "p" Then
                If nodeTag.Id = "np" Then
                    ' Forces a page break by pushing the cursor past the limit; the next element
                    ' starts from Y 0 on the new page.
                    _PosicaoY = _varHeight + 1
                    Confere_Limite_Pagina()
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Moves the shared cursor according to a style. 'absolute' sets both X and Y. 'relative' adds
    ''' top and left to the cursor. 'relativet' adds to Y only and sets X. 'relativel' adds to X
    ''' only and sets Y. E.g. a cursor at 20,100 with 'position: relative; top: 15px; left: 0'
    ''' becomes 20,115. A missing position counts as absolute, and an unknown one leaves the cursor
    ''' as it was.
    ''' </summary>
    Private Sub Seta_Posicao(ByVal varStyle As String)
        'Procura a PosicaoX/PosicaoY and Left/Top baseando se o Position
        Select Case HTML_GetStyleValue(varStyle, "position", "absolute").ToLower
            Case "absolute"
                _PosicaoY = HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                _PosicaoX = HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
            Case "relative"
                _PosicaoY = _PosicaoY + HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                _PosicaoX = _PosicaoX + HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
            Case "relativet"
                _PosicaoY = _PosicaoY + HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                _PosicaoX = HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
            Case "relativel"
                _PosicaoY = HTML_GetStyleValue(varStyle, "top", "0").ToLower.Replace("px", "")
                _PosicaoX = _PosicaoX + HTML_GetStyleValue(varStyle, "left", "0").ToLower.Replace("px", "")
        End Select
    End Sub
    ''' <summary>
    ''' Extracts one property from an inline style string and returns the default when the name is
    ''' absent. A ';' is appended so the last property also ends with one. E.g. for 'top: 10px;
    ''' left: 5px' and 'left', it takes the text from 'left' to the next ';', which is 'left: 5px',
    ''' then the trimmed part after ':', which is '5px'. Matching is case sensitive, and values keep
    ''' their units for callers to strip.
    ''' </summary>
    Private Function HTML_GetStyleValue(ByVal tagStyle As String, ByVal propName As String, Optional ByVal varValorDefault As String = "") As String
        HTML_GetStyleValue = varValorDefault
        tagStyle = tagStyle & ";"
        If tagStyle.Contains(propName) Then
            Dim tagStyle2 As String = tagStyle.Substring(tagStyle.IndexOf(propName), tagStyle.Length - tagStyle.IndexOf(propName))
            HTML_GetStyleValue = Left(tagStyle2, InStr(tagStyle2, ";") - 1)
            HTML_GetStyleValue = Trim(Mid(HTML_GetStyleValue, InStr(tagStyle2, ":") + 1, 999))
        End If
    End Function

    ''' <summary>
    ''' Draws an outline with a 0.1-point black pen unless a pen is given. Used for 'quadro' boxes
    ''' and for design-mode frames.
    ''' </summary>
    Private Sub Imprime_Retangulo(ByVal varRetangulo As XRect, Optional ByVal varCaneta As XPen = Nothing)
        If varCaneta Is Nothing Then
            varCaneta = New XPen(XColors.Black, 0.1)
        End If
        gfx.DrawRectangle(varCaneta, varRetangulo)
    End Sub
    ''' <summary>
    ''' Draws an image stretched to its box and moves the cursor to its top-left corner. A path with
    ''' no ':' that doesn't exist as given is taken relative to App_Path; if the file still isn't
    ''' found, nothing is drawn. The parameter is ByRef, so the caller's _Path is updated too.
    ''' </summary>
    Private Sub Imprime_Imagem(ByRef varImg As PN_PDF_Imagem)
        _PosicaoX = varImg._Left
        _PosicaoY = varImg._Top
        Dim varBackground As New XRect(varImg._Left, varImg._Top, varImg._Width, varImg._Height)

        If InStr(varImg._Path, ":") = 0 And File.Exists(varImg._Path) = False Then
            varImg._Path = App_Path() & varImg._Path
        End If

        If File.Exists(varImg._Path) = True Then
            Dim varXImagem As XImage
            varXImagem = XImage.FromFile(varImg._Path)
            gfx.DrawImage(varXImagem, varBackground)
            If _ModoDesign = True Then Imprime_Retangulo(varBackground)
            varXImagem.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Draws wrapped text in the label's box and moves the cursor to its top-left corner. Font
    ''' style, colour and alignment are matched against fixed lowercase names. An unmatched style
    ''' gives regular text and an unmatched colour gives black. An unmatched alignment, such as the
    ''' default 'near', leaves tf with the alignment of the previous label.
    ''' </summary>
    Private Sub Imprime_Label(ByRef label As PN_PDF_Label)
        Dim varFonte As New XFont(label._FontName, label._FontSize)
        ' E.g. font-weight 'bold' with font-style 'italic' gives 'bolditalic'. Values such as
        ' 'normal' or '700' don't match, so the text stays regular.
        If label._FontStyle = "bold" Then varFonte = New XFont(label._FontName, label._FontSize, XFontStyle.Bold)
        If label._FontStyle = "italic" Then varFonte = New XFont(label._FontName, label._FontSize, XFontStyle.Italic)
        If label._FontStyle = "bolditalic" Then varFonte = New XFont(label._FontName, label._FontSize, XFontStyle.BoldItalic)

        Dim varCor As New XSolidBrush(XBrushes.Black)
        If label._FontColor = "blue" Then varCor = New XSolidBrush(XBrushes.Blue)
        If label._FontColor = "red" Then varCor = New XSolidBrush(XBrushes.Red)
        If label._FontColor = "green" Then varCor = New XSolidBrush(XBrushes.Green)
        If label._FontColor = "gray" Then varCor = New XSolidBrush(XBrushes.Gray)
        If label._FontColor = "yellow" Then varCor = New XSolidBrush(XBrushes.Yellow)
        If label._FontColor = "gold" Then varCor = New XSolidBrush(XBrushes.Gold)

        If label._Alignment = "left" Then tf.Alignment = XParagraphAlignment.Left
        If label._Alignment = "right" Then tf.Alignment = XParagraphAlignment.Right
        If label._Alignment = "center" Then tf.Alignment = XParagraphAlignment.Center

        _PosicaoX = label._Left
        _PosicaoY = label._Top
        tf.DrawString(label._Text, varFonte, varCor, New XRect(label._Left, label._Top, label._Width, label._Height))

        If _ModoDesign = True Then Imprime_Retangulo(New XRect(label._Left, label._Top, label._Width, label._Height))

    End Sub
    ''' <summary>
    ''' Draws a table from labelBase's top-left corner, one DataTable row at a time. Column i is
    ''' drawn with GRDColunas(i), so the list needs an entry for each table column. Titles are
    ''' printed before the first row and, on normal paper, again at the top of each new page; the
    ''' cursor then drops 1.5 row spacings. Each column advances X by its width, and after each row
    ''' X returns to the left and Y grows by one spacing. E.g. with left 20, widths 100 and 80 and
    ''' spacing 15, cells sit at X 20 and 120, and the next row is 15 points lower.
    ''' </summary>
    Sub Imprime_DataTable(ByVal varDataTable As DataTable, ByVal GRDColunas As List(Of PN_Grd_Coluna), ByVal labelBase As PN_PDF_Label, ByVal espacamentoRows As String)
        _PosicaoX = labelBase._Left
        _PosicaoY = labelBase._Top

        Dim imprimeCabecalho As Boolean = True

        For iRows As Integer = 0 To varDataTable.Rows.Count - 1
            'Confere a posição na area util da pagina // entrar em nova pagina....
            If _PosicaoY > _varHeight Then

                'cria uma nova página
                page = document.AddPage()
                page.Height = _varHeight + 102
                If _TipoPapel = "bobina" Then
                    ' A bobina page holds the usable height plus two row spacings, e.g. 740 + 2×15
                    ' = 770.
                    page.Height = _varHeight + (espacamentoRows * 2)
                    page.Width = 220
                End If
                gfx.Dispose()
                gfx = XGraphics.FromPdfPage(page)
                tf = New XTextFormatter(gfx)
                _PosicaoY = labelBase._Top

                If Not _TipoPapel = "bobina" Then
                    imprimeCabecalho = True
                Else
                    _PosicaoY = 0
                    labelBase._Top = 0
                End If
            End If

            'Imprimir Quadro da tabela...
            If imprimeCabecalho = False Then
                For iColunConfig As Integer = 0 To GRDColunas.Count - 1
                    Dim varColunaConfig As Veltatia_PDF_Form.PN_Grd_Coluna = GRDColunas(iColunConfig)
                    If cFormat.Left(varColunaConfig._Nome, 1) = "#" Then
                        If varColunaConfig._Nome = "#quadro" Then
                            Dim varStyle2 As String = varColunaConfig._Style
                            Dim _PDF_Quadro As PN_PDF_Quadrado
                            _PDF_Quadro._Top = _PosicaoY + HTML_GetStyleValue(varStyle2, "top", "0").ToLower.Replace("px", "")
                            _PDF_Quadro._Left = _PosicaoX + HTML_GetStyleValue(varStyle2, "left", "0").ToLower.Replace("px", "")
                            _PDF_Quadro._Height = HTML_GetStyleValue(varStyle2, "height", "0").ToLower.Replace("px", "")
                            _PDF_Quadro._Width = HTML_GetStyleValue(varStyle2, "width", "0").ToLower.Replace("px", "")

                            Imprime_Retangulo(New XRect(_PDF_Quadro._Left, _PDF_Quadro._Top, _PDF_Quadro._Width, _PDF_Quadro._Height))
                        End If
                    End If
                Next
            End If

            'Imprimir Linha....
            For iColunConfig As Integer = 0 To varDataTable.Columns.Count - 1
                Dim varColunaConfig As Veltatia_PDF_Form.PN_Grd_Coluna = GRDColunas(iColunConfig)
                ' Each cell starts from labelBase's font and height, with left, top, width,
                ' alignment and text replaced. Width minus margin-right leaves the gap, e.g. 100 −
                ' 5 = 95.
                Dim varColunaLabel As PN_PDF_Label = labelBase
                varColunaLabel._Left = _PosicaoX.ToString
                varColunaLabel._Top = _PosicaoY.ToString
                varColunaLabel._Width = varColunaConfig._Width - varColunaConfig._Margemright
                varColunaLabel._Alignment = varColunaConfig._Alignment
                varColunaLabel._Text = varDataTable.Rows(iRows).Item(iColunConfig).ToString

                ' '#NL' draws nothing: the next cell goes one spacing lower, indented by this
                ' column's width from the table's left edge.
                If varColunaConfig._Nome = "#NL" Then
                    _PosicaoX = labelBase._Left + varColunaConfig._Width
                    _PosicaoY += espacamentoRows
                Else
                    ' Titles are drawn at the first cell's position, then the cell itself moves
                    ' 1.5 spacings below them.
                    If imprimeCabecalho = True Then
                        Imprime_CabecalhoGrid(GRDColunas, varColunaLabel, espacamentoRows)
                        _PosicaoY += espacamentoRows * 1.5
                        varColunaLabel._Top = _PosicaoY
                        imprimeCabecalho = False
                    End If

                    Imprime_Label(varColunaLabel)
                    _PosicaoX += varColunaConfig._Width

                    ' 'word-wrap: break-word' ends the line after this cell; the following cells
                    ' restart at the table's left edge, one spacing lower.
                    If varColunaConfig._QuebraLinha = True Then
                        _PosicaoX = labelBase._Left
                        _PosicaoY += espacamentoRows
                    End If
                End If
            Next


            'defini Posicoes X & Y
            _PosicaoX = labelBase._Left
            ' The next row goes one spacing below, with X already back at the table's left edge.
            _PosicaoY += espacamentoRows

        Next 'Rows
    End Sub
    ''' <summary>
    ''' Prints the column titles starting at varLabel's left, using each column's font, colour,
    ''' width and alignment. Each title is placed at the previous title's left plus the previous
    ''' column's width, e.g. left 20 with widths 100 and 80 puts titles at 20 and 120. '#NL' moves
    ''' one spacing down, and the next title goes at the starting left plus the '#NL' width.
    ''' </summary>
    Private Sub Imprime_CabecalhoGrid(ByVal GRDColunas As List(Of PN_Grd_Coluna), ByVal varLabel As PN_PDF_Label, ByVal espacamentoRows As String)
        Dim ultimaPosicaoX As Integer = 0
        Dim PosicaoXDefault As Integer = varLabel._Left
        For Each colunaConfig As PN_Grd_Coluna In GRDColunas
            If colunaConfig._Nome = "#NL" Then
                ultimaPosicaoX = PosicaoXDefault + colunaConfig._Width
                varLabel._Left = 0
                varLabel._Top += espacamentoRows
            Else
                varLabel._Left += ultimaPosicaoX
                varLabel._Alignment = colunaConfig._Alignment
                varLabel._Width = colunaConfig._Width
                varLabel._FontName = colunaConfig._FontName
                varLabel._FontSize = colunaConfig._FontSize
                varLabel._FontColor = colunaConfig._FontColor
                varLabel._FontStyle = colunaConfig._FontStyle
                varLabel._Text = colunaConfig._Titulo
                Imprime_Label(varLabel)
                ultimaPosicaoX = colunaConfig._Width
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the printed columns, in order, from the td cells of rows with id 'ColunasImpressas'.
    ''' It then replaces varDataTable (ByRef) with a string table that has exactly those columns.
    ''' Values are copied by column name from the original table, row for row. Marker columns such
    ''' as '#NL' or '#quadro' have no source column and print as empty. Two td cells with the same
    ''' id make Columns.Add raise a duplicate-name error.
    ''' </summary>
    Public Function ConfigureColunasDataTable(ByRef varDataTable As DataTable, ByVal nodeTag As HtmlNode) As List(Of PN_Grd_Coluna)
        Dim GRDColunas As New List(Of PN_Grd_Coluna)
        For Each node1 In nodeTag.SelectNodes(".//tr")
            If node1.Id = "ColunasImpressas" Then
                For Each node2 In node1.SelectNodes(".//td")
                    Dim varStyle As String = node2.GetAttributeValue("style", "")
                    Dim varColuna As New PN_Grd_Coluna
                    varColuna._Nome = node2.Id
                    varColuna._Titulo = node2.InnerText
                    varColuna._Width = HTML_GetStyleValue(varStyle, "width", "0").ToLower.Replace("px", "")
                    varColuna._Alignment = HTML_GetStyleValue(varStyle, "text-align", "left").ToLower.Replace("px", "")
                    varColuna._FontName = HTML_GetStyleValue(varStyle, "font-family", "Arial").ToLower.Replace("px", "")
                    varColuna._FontSize = HTML_GetStyleValue(varStyle, "font-size", "8").ToLower.Replace("px", "")
                    varColuna._FontStyle = HTML_GetStyleValue(varStyle, "font-weight", "").ToLower.Replace("px", "")
                    varColuna._FontStyle += HTML_GetStyleValue(varStyle, "font-style", "").ToLower.Replace("px", "")
                    varColuna._FontColor = HTML_GetStyleValue(varStyle, "color", "Black").ToLower.Replace("px", "")
                    varColuna._Margemright = HTML_GetStyleValue(varStyle, "margin-right", "0").ToLower.Replace("px", "")
                    varColuna._Style = varStyle
                    ' Only 'word-wrap: break-word' turns on the line break after the column.
                    Dim varQuebraTelhado As String = HTML_GetStyleValue(varStyle, "word-wrap", "").ToLower
                    If varQuebraTelhado = "break-word" Then
                        varColuna._QuebraLinha = True
                    Else
                        varColuna._QuebraLinha = False
                    End If
                    
                    Dim varRetorno As DataColumn = varDataTable.Columns.Item(varColuna._Nome)

                    GRDColunas.Add(varColuna)
                Next
            End If
        Next

        Dim newDtable As New DataTable

        Dim varNovaColuna As PN_Grd_Coluna
        For Each varNovaColuna In GRDColunas
            newDtable.Columns.Add(varNovaColuna._Nome, GetType(String))
        Next

        For i As Integer = 0 To varDataTable.Rows.Count - 1
            newDtable.Rows.Add()
            For c As Integer = 0 To newDtable.Columns.Count - 1
                If varDataTable.Columns.Contains(newDtable.Columns(c).ToString) Then
                    Dim idxColumn As Int16 = varDataTable.Columns.IndexOf(newDtable.Columns(c).ToString)
                    newDtable.Rows(i)(c) = varDataTable.Rows(i)(idxColumn).ToString
                End If
            Next
        Next

        varDataTable = newDtable

        Return GRDColunas
    End Function

    ' Converte de Datagridview to DataTable to easy print by PDF
    Public Function ConverteToDataTable(ByVal varDataGridView As DataGridView) As DataTable
        Dim newDtable As New DataTable

        For Each col As DataGridViewColumn In varDataGridView.Columns
            newDtable.Columns.Add(col.Name.ToString, GetType(String))
        Next
        For i As Integer = 0 To varDataGridView.Rows.Count - 1
            newDtable.Rows.Add()
            For c As Integer = 0 To varDataGridView.ColumnCount - 1
                newDtable.Rows(i)(c) = varDataGridView.Rows(i).Cells(c).FormattedValue
            Next
        Next

        Return newDtable

    End Function

    ''' <summary>
    ''' Draws dataTable02 with a fixed base label (top 250, left 20, width 80, height 15, Candara
    ''' italic 10, left aligned) and rows 22 points apart. The string values go into the Long fields
    ''' by implicit conversion.
    ''' </summary>
    Private Sub PDF_Desenvolvimento(ByVal dataTable02 As DataTable, ByVal GRDColunas As List(Of PN_Grd_Coluna))


        Dim dataTable As New DataTable
        dataTable.Columns.Add("Nome", GetType(String))
        dataTable.Columns.Add("Telefone", GetType(String))
        dataTable.Columns.Add("Valor", GetType(String))
        For iLista As Integer = 1 To 30
            dataTable.Rows.Add({"Fulano", "00 00000-0000", iLista.ToString})
        Next

        Dim labelBase As New Veltatia_PDF_Form.PN_PDF_Label
        labelBase._Top = "250"
        labelBase._Left = "20"
        labelBase._Width = "80"
        labelBase._Height = "15"
        labelBase._FontName = "Candara"
        labelBase._FontStyle = "italic"
        labelBase._FontColor = "black"
        labelBase._FontSize = "10"
        labelBase._Alignment = "left"

        Imprime_DataTable(dataTable02, GRDColunas, labelBase, "22")

    End Sub

    ''' <summary>
    ''' Opens a PDF for modification and, on pages 0 to 5, draws a blue and a red rectangle and a
    ''' numbered line of text. On every pass but the last it appends a clone of the last page. It
    ''' then saves the result under a second name and opens it with the shell. The HtmlDocument
    ''' saved first has no content loaded.
    ''' </summary>
    Public Sub PDF_Teste()
        Dim document100 As New HtmlDocument


        document100.Save("Modelo2.html")


        Dim filename As String

    filename = "C:\Intel\TESTE.pdf"

        Dim doc As PdfDocument = PdfReader.Open(filename, PdfDocumentOpenMode.Modify)

        doc.Info.Title = "Relatório"
        Dim page As PdfPage
        Dim page2 As PdfPage
        Dim gfx2 As XGraphics
        For PagAtual As Integer = 0 To 5
                page = New PdfPage

            ' Appending a clone on each pass keeps the page count ahead of the loop index, so a
            ' source with one page is enough to reach index 5.
            page = CType(doc.Pages(doc.Pages.Count - 1), PdfDictionary).Clone()
            page2 = doc.Pages(PagAtual)
            Dim p As New XPen(XColors.Blue, 0.1)
        Dim r As New XRect(2, 2, 100, 100)
        gfx2 = XGraphics.FromPdfPage(page2)
        gfx2.DrawRectangle(p, r)
        Dim varText As String = PagAtual & "Measure String Measure String Measure String Measure String Measure String"
            ' The font is embedded in full with WinAnsi encoding.
            Dim options As XPdfFontOptions = New XPdfFontOptions(PdfFontEncoding.WinAnsi, PdfFontEmbedding.Always)
        Dim fonte As New XFont("Arial", 16, XFontStyle.Regular, options)

        Dim textPositionY As Integer = 200
        Dim textHeight As Double = 50
        Dim Posicao As XRect = New XRect(0, 0, 100, textHeight)
        Dim Cor As XPen = New XPen(XColors.Red, 0.1)
            gfx2.DrawRectangle(Cor, Posicao)
            gfx2.DrawString(varText, fonte, XBrushes.Black, New XPoint(20, 20))
            'cria uma nova página

        If PagAtual <> 5 Then doc.AddPage(page)
    Next

        Dim filename2 As String
        filename2 = "C:\Intel\TEste2.pdf"
        doc.Save(filename2)
        Process.Start(filename2)


        Return

    End Sub


End Class
