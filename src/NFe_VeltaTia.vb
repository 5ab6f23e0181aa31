' Holds the data of a Brazilian electronic invoice (model 55 or 65), saves it to database tables
' and builds its 44-digit access key, while keeping PdfSharp fonts and pens ready for drawing. The
' constructor fills every public data object so callers can set fields directly. Grava_DFe then
' writes the header row and item rows, calling DFe_Gera_Chave once number, series and CodigoNF are
' settled. Grava_AtualizacaoSefaz later finds that header by number and CodigoNF to store the
' returned status. DFe_Quebra_Chave goes the other way, splitting an existing key into a new
' instance and a file path under Path_ACBr.
Imports System.Xml
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports BarcodeLib
Imports MessagingToolkit.QRCode.Codec

Partial Public Class NFe_VeltaTia
    Implements IDisposable
    Private varModoDesign As Boolean = False
    ''' <summary>
    ''' Each instance owns its own PdfDocument, created when the object is constructed.
    ''' </summary>
    Private vPDFDocNFCe As PdfDocument = New PdfDocument
    Private pagina As PdfPage
    Private pageC As PdfPage
    Private esquadro As XGraphics
    Private caneta As XTextFormatter
    Private listaCanetas As List(Of XTextFormatter)
    Private times5 As XFont = New XFont("Times New Roman", 5)
    Private timesB5 As XFont = New XFont("Times New Roman", 5, XFontStyle.Bold)
    Private times6 As XFont = New XFont("Times New Roman", 6)
    Private timesB6 As XFont = New XFont("Times New Roman", 6, XFontStyle.Bold)
    Private times7 As XFont = New XFont("Times New Roman", 7)
    Private timesB7 As XFont = New XFont("Times New Roman", 7, XFontStyle.Bold)
    Private times8 As XFont = New XFont("Times New Roman", 8)
    Private timesB8 As XFont = New XFont("Times New Roman", 8, XFontStyle.Bold)
    Private timesI8 As XFont = New XFont("Times New Roman", 8, XFontStyle.Italic)
    Private times9 As XFont = New XFont("Times New Roman", 9)
    Private timesB9 As XFont = New XFont("Times New Roman", 9, XFontStyle.Bold)
    Private times10 As XFont = New XFont("Times New Roman", 10)
    Private timesB10 As XFont = New XFont("Times New Roman", 10, XFontStyle.Bold)
    Private times11 As XFont = New XFont("Times New Roman", 11)
    Private timesB11 As XFont = New XFont("Times New Roman", 11, XFontStyle.Bold)
    Private times12 As XFont = New XFont("Times New Roman", 12)
    Private timesB12 As XFont = New XFont("Times New Roman", 12, XFontStyle.Bold)
    Private timesI12 As XFont = New XFont("Times New Roman", 12, XFontStyle.Italic)

    Private verdana5 As XFont = New XFont("Verdana", 5, XFontStyle.Regular)
    Private verdanaB5 As XFont = New XFont("Verdana", 5, XFontStyle.Bold)
    Private verdanaI5 As XFont = New XFont("Verdana", 5, XFontStyle.Italic)
    Private verdanaBI5 As XFont = New XFont("Verdana", 5, XFontStyle.BoldItalic)
    Private verdana6 As XFont = New XFont("Verdana", 6, XFontStyle.Regular)
    Private verdanaB6 As XFont = New XFont("Verdana", 6, XFontStyle.Bold)
    Private verdanaI6 As XFont = New XFont("Verdana", 6, XFontStyle.Italic)
    Private verdanaBI6 As XFont = New XFont("Verdana", 6, XFontStyle.BoldItalic)
    Private verdana7 As XFont = New XFont("Verdana", 7, XFontStyle.Regular)
    Private verdanaB7 As XFont = New XFont("Verdana", 7, XFontStyle.Bold)
    Private verdanaI7 As XFont = New XFont("Verdana", 7, XFontStyle.Italic)
    Private verdanaBI7 As XFont = New XFont("Verdana", 7, XFontStyle.BoldItalic)
    Private verdana8 As XFont = New XFont("Verdana", 8, XFontStyle.Regular)
    Private verdanaB8 As XFont = New XFont("Verdana", 8, XFontStyle.Bold)
    Private verdanaI8 As XFont = New XFont("Verdana", 8, XFontStyle.Italic)
    Private verdanaBI8 As XFont = New XFont("Verdana", 8, XFontStyle.BoldItalic)
    Private verdana9 As XFont = New XFont("Verdana", 9, XFontStyle.Regular)
    Private verdanaB9 As XFont = New XFont("Verdana", 9, XFontStyle.Bold)
    Private verdanaI9 As XFont = New XFont("Verdana", 9, XFontStyle.Italic)
    Private verdanaBI9 As XFont = New XFont("Verdana", 9, XFontStyle.BoldItalic)
    Private verdana10 As XFont = New XFont("Verdana", 10, XFontStyle.Regular)
    Private verdanaB10 As XFont = New XFont("Verdana", 10, XFontStyle.Bold)
    Private verdanaI10 As XFont = New XFont("Verdana", 10, XFontStyle.Italic)
    Private verdanaBI10 As XFont = New XFont("Verdana", 10, XFontStyle.BoldItalic)
    Private verdana11 As XFont = New XFont("Verdana", 11, XFontStyle.Regular)
    Private verdanaB11 As XFont = New XFont("Verdana", 11, XFontStyle.Bold)
    Private verdanaI11 As XFont = New XFont("Verdana", 11, XFontStyle.Italic)
    Private verdanaBI11 As XFont = New XFont("Verdana", 11, XFontStyle.BoldItalic)
    Private verdana12 As XFont = New XFont("Verdana", 12, XFontStyle.Regular)
    Private verdanaB12 As XFont = New XFont("Verdana", 12, XFontStyle.Bold)
    Private verdanaI12 As XFont = New XFont("Verdana", 12, XFontStyle.Italic)
    Private verdanaBI12 As XFont = New XFont("Verdana", 12, XFontStyle.BoldItalic)

    ''' <summary>
    ''' Must stay declared above the Arial fonts, because field initializers run in declaration
    ''' order and the fonts below would otherwise receive Nothing. Fonts built with it are embedded
    ''' in the PDF with WinAnsi encoding, while the Times and Verdana fonts above use PdfSharp's
    ''' default options.
    ''' </summary>
    Private foptions As XPdfFontOptions = New XPdfFontOptions(PdfFontEncoding.WinAnsi, PdfFontEmbedding.Always)
    Private fonteNormal As XFont = New XFont("Arial", 8, XFontStyle.Regular, foptions)
    Private fonteTitulo As XFont = New XFont("Arial", 12, XFontStyle.Bold, foptions)
    Private fonteNormalP As XFont = New XFont("Arial", 7, XFontStyle.Regular, foptions)
    Private fonteNormalG As XFont = New XFont("Arial", 10, XFontStyle.Bold, foptions)
    Private fonteNormalB As XFont = New XFont("Arial", 8, XFontStyle.Bold, foptions)
    ''' <summary>
    ''' A 0.1-point hairline pen; varPenLine below draws the same black lines at full 1-point width.
    ''' </summary>
    Private varPen As XPen = New XPen(XColors.Black, 0.1)
    Private varPenLine As XPen = New XPen(XColors.Black, 1)

    Public Conector As Conector
    Public NFeConfig As NFeConfig
    Public NFeIDE As NFeIDE
    Public NFeDestinatario As NFeDestinatario
    Public NFeEmitente As NFeEmitente
    Public NFeTransportador As NFeTransportador
    Public NFeVolumes As List(Of NFeVolume)
    Public NFeProdutos As List(Of NFeProduto)
    Public NFeServicos As List(Of NFeServico)
    Public NFePagamento As NFePagamento
    Public NFeDuplicatas As List(Of NFeDuplicata)
    Public NFeEventos As List(Of NFeEventos)
    Public NFeTotalizador As NFeTotalizador

    Public PathLogoCliente As String = ""
    Public Path_ACBr As String = "D:\ACBrMonitorPLUS"
    Private PathImagemBarras As String = ""

    Private posX As Double = 0
    Private posY As Double = 0
    Private numeroTotalPaginas As Integer = 0
    Private numeroProdutosPaginaUm As Short = 27
    Private numeroProdutosPaginas As Short = 54

    Public MargemEsquerda As Integer = 0
    Private formatString As XStringFormat = New XStringFormat
    Private disposedValue As Boolean

    ''' <summary>
    ''' Searches only the direct children of varNode, not deeper descendants, and returns the first
    ''' whose Name matches exactly (prefix included), or Nothing when none does.
    ''' </summary>
    Public Shared Function xmlSelectSingleNode(ByRef varNode As XmlNode, ByVal varNome As String) As XmlNode
        For Each eNode As XmlNode In varNode
            If eNode.Name = varNome Then
                Return eNode
            End If
        Next
        Return Nothing
    End Function

    Public Sub New()
        CrieNovaEstruturaClasses()
    End Sub

    ''' <summary>
    ''' Runs once, before the first instance is built or a shared member is called, so
    ''' cFontesPDF.Instala has run before any instance's XFont fields are initialized.
    ''' </summary>
    Shared Sub New()
        cFontesPDF.Instala()
    End Sub
    ''' <summary>
    ''' Creating every data object and list here lets callers assign fields or Add items right after
    ''' construction without null checks.
    ''' </summary>
    Private Sub CrieNovaEstruturaClasses()
        Conector = New Conector
        NFeIDE = New NFeIDE
        NFeConfig = New NFeConfig
        NFeEmitente = New NFeEmitente
        NFeDestinatario = New NFeDestinatario
        NFeTransportador = New NFeTransportador
        NFeVolumes = New List(Of NFeVolume)
        NFeProdutos = New List(Of NFeProduto)
        NFeServicos = New List(Of NFeServico)
        NFePagamento = New NFePagamento
        NFeDuplicatas = New List(Of NFeDuplicata)
        NFeEventos = New List(Of NFeEventos)
        NFeTotalizador = New NFeTotalizador
        listaCanetas = New List(Of XTextFormatter)
    End Sub

#Region "Automação Comercial"
    ''' <summary>
    ''' Returns True whenever it completes, so failures reach the caller only as exceptions.
    ''' varIDDFeC is filled with the new header ID.
    ''' </summary>
    Public Function Grava_DFe(ByRef vADOComDFe As cBancoDados, ByRef varIDDFeC As String, varReferencia As String) As Boolean
        Dim varRowDFe As System.Data.DataRow
        Dim varIDRegistro As Integer
        Dim varRow As System.Data.DataRow

        Dim varTipo_DF As String = ""

        ' Any model other than 55 or 65 leaves varTipo_DF empty, so the lookups below then match
        ' TipoDFe = ''.
        If Me.NFeIDE.TipoDoc = "55" Then varTipo_DF = "NFe"
        If Me.NFeIDE.TipoDoc = "65" Then varTipo_DF = "NFCe"
        ' With no digits in NumeroNFe, the next number is taken from the highest stored one for
        ' this type. For example, a maximum of 000041 gives 41 + 1 = 42, which is then padded.
        If cFormat.Somente_Numero(Me.NFeIDE.NumeroNFe, "") = "" Then
            varRow = vADOComDFe.FindRow("Select Max(NumeroDFe) as 'MaxNumeroDFe' from dfec Where TipoDFe = '" & varTipo_DF & "'")

            Me.NFeIDE.NumeroNFe = cFormat.Digito6(CStr(CDbl(cFormat.Somente_Numero(varRow("MaxNumeroDFe").ToString, "0")) + 1))
            varRowDFe = vADOComDFe.FindRow("dfec", "Id = 'New'")
        Else
            ' An existing document is matched by type plus number and series padded to the stored
            ' widths, e.g. number "42" and series "1" become "000042" and "001". Non-numeric
            ' values make CDbl throw.
            varRowDFe = vADOComDFe.FindRow("dfec", "TipoDFe = '" & varTipo_DF & "' and NumeroDFe = '" & Format(CDbl(Me.NFeIDE.NumeroNFe) * 1, "000000") & "' and SerieDFe = '" & Format(CDbl(Me.NFeIDE.SerieNFe) * 1, "000") & "' ")
        End If
        ' Normalizing after the lookup keeps the stored NumeroDFe and SerieDFe in the same padded
        ' form used for matching. DFe_Gera_Chave pads the number again, to nine digits.
        Me.NFeIDE.NumeroNFe = Format(CDbl(Me.NFeIDE.NumeroNFe) * 1, "000000")
        Me.NFeIDE.SerieNFe = Format(CDbl(Me.NFeIDE.SerieNFe) * 1, "000")

        If varReferencia <> "" Then varRowDFe("Id_Referencia") = varReferencia
        varRowDFe("CodigoOperacao") = Me.NFeIDE._CodigoOperacao
        varRowDFe("NaturezaOperacao") = Me.NFeIDE.NaturezaOp


        ' Both "0" and "E" map to entry, and any other value, including empty, maps to exit.
        If Me.NFeIDE.TipoES = "0" Or Me.NFeIDE.TipoES = "E" Then
            varRowDFe("TipoES") = "E"
        Else
            varRowDFe("TipoES") = "S"
        End If
        varRowDFe("ParticipanteId") = Me.NFeIDE._DestinatarioId
        varRowDFe("DataOperacao") = Date.Now
        varRowDFe("DataEmissao") = Date.Now
        varRowDFe("HoraEmissao") = Date.Now.TimeOfDay
        ' DataHoraSaida must be a string CDate can parse, or this line throws.
        varRowDFe("DataSaida") = Format(CDate(Me.NFeIDE.DataHoraSaida), "dd/MM/yyyy")
        varRowDFe("HoraSaida") = Format(CDate(Me.NFeIDE.DataHoraSaida), "HH:mm:ss")
        If Me.NFeIDE.TipoDoc = "55" Then varRowDFe("TipoDFe") = "NFe"
        If Me.NFeIDE.TipoDoc = "65" Then varRowDFe("TipoDFe") = "NFCe"

        varRowDFe("NumeroDFe") = Me.NFeIDE.NumeroNFe
        varRowDFe("SerieDFe") = Me.NFeIDE.SerieNFe
        varRowDFe("IndPagamento") = Me.NFeIDE.IndPagamento


        varRowDFe("FinalidadeDFe") = Me.NFeIDE.FinalidadeNFe
        varRowDFe("ReferenciamentoChave") = Me.NFeIDE.Referencia_Numero

        ' CodigoNF is part of the access key, so reusing the one already stored on the row keeps
        ' the key the same when a document is saved again. A fresh value is formatted to eight
        ' digits to fill its slot in the key.
        If varRowDFe("CodigoNF").ToString <> "" Then Me.NFeIDE.CodigoNF = varRowDFe("CodigoNF").ToString
        If Me.NFeIDE.CodigoNF = "" Then Me.NFeIDE.CodigoNF = Format(cFuncoes.Randomize(1, 99999999), "00000000")
        If varRowDFe("CodigoNF").ToString = "" Then varRowDFe("CodigoNF") = Me.NFeIDE.CodigoNF

        varRowDFe("ValorFrete") = cFormat.Moeda(Me.NFeTotalizador.ValorFrete, "0,00")
        varRowDFe("ValorProdutos") = cFormat.Moeda(Me.NFeTotalizador.ValorTotalProd, "0,00")
        varRowDFe("ValorDesconto") = cFormat.Moeda(Me.NFeTotalizador.ValorDesconto, "0,00")
        varRowDFe("TotalNotaFiscal") = cFormat.Moeda(Me.NFeTotalizador.ValorNFe, "0,00")

        ' Runs only after number, series and CodigoNF are final, since all three feed the key. An
        ' error text such as "Erro-UF" returned instead of a key is stored as is.
        Me.DFe_Gera_Chave()
        varRowDFe("ChaveDFe") = Me.NFeIDE.ChaveDocumento

        ' The header is saved first so its row ID can link each item through Id_Referencia
        ' "DFE-<id>".
        vADOComDFe.UpdateRow()
        varIDRegistro = vADOComDFe.GetRowID
        varIDDFeC = CStr(varIDRegistro)
        For N As Integer = 0 To Me.NFeProdutos.Count - 1
            Dim item As NFeProduto = Me.NFeProdutos(N)
            ' Items with an empty description are skipped, but Item still uses the list index. If
            ' the first product is skipped, the next one is stored as item 2.
            If item.Descricao = "" Then Continue For
            varRow = vADOComDFe.FindRow("dfei", "Id = 'New'")
            varRow("Id_Referencia") = "DFE-" & CStr(varIDRegistro)
            varRow("Item") = N + 1
            varRow("CodigoProduto") = item.CodigoProduto
            varRow("Descricao") = item.Descricao
            varRow("CST_ICMS") = item.CST
            varRow("CFOP") = item.CFOP
            varRow("Quantidade") = item.Quantidade
            varRow("Unidade") = item.Unidade
            varRow("ValorUnitario") = cFormat.Moeda(item.ValorUnitario, "0,00")
            varRow("NCM") = item.NCM
            varRow("Subtotal") = cFormat.Moeda(item.ValorTotal, "0,00")
            vADOComDFe.UpdateRow()
        Next
        Return True
    End Function

    ''' <summary>
    ''' Always returns Nothing; its work is the row update done as a side effect.
    ''' </summary>
    Public Function Grava_AtualizacaoSefaz(ByRef vADOComDFe As cBancoDados) As Object
        Dim varString As String = ""
        Dim varRow As DataRow

        If Me.NFeIDE.TipoDoc = "55" Then varString = "NFe"
        If Me.NFeIDE.TipoDoc = "65" Then varString = "NFCe"
        Me.NFeIDE.NumeroNFe = Format(CDbl(Me.NFeIDE.NumeroNFe) * 1, "000000")
        Me.NFeIDE.SerieNFe = Format(CDbl(Me.NFeIDE.SerieNFe) * 1, "000")

        ' The row is matched on number and CodigoNF only, with quotes in CodigoNF doubled for the
        ' SQL text. Type and series are not part of the filter.
        varRow = vADOComDFe.FindRow("Select * from dfec Where NumeroDFe = '" & Me.NFeIDE.NumeroNFe & "' and CodigoNF = '" & Replace(Me.NFeIDE.CodigoNF, "'", "''") & "'")

        ' Fields are written only when the lookup does not report vIDNew.
        If vADOComDFe.vIDNew = False Then
            varRow("ChaveDFe") = Me.NFeIDE.ChaveDocumento
            If Me.Conector.Retorno_Situacao_Codigo <> "" Then varRow("CodigoRetornoSEFAZ") = Me.Conector.Retorno_Situacao_Codigo
            If Me.Conector.Retorno_Situacao_Mensagem <> "" Then varRow("DescricaoRetornoSEFAZ") = Me.Conector.Retorno_Situacao_Mensagem
            ' When both texts are present, the web service message overwrites the situation
            ' message just written.
            If Me.Conector.Retorno_WS_Mensagem <> "" Then varRow("DescricaoRetornoSEFAZ") = Me.Conector.Retorno_WS_Mensagem
            varRow("DataRetornoSEFAZ") = Date.Now

            ' Only return code "100" marks the document as "00". Every other code, empty included,
            ' stores "NT".
            If Me.Conector.Retorno_Situacao_Codigo = "100" Then
                varRow("Situacao") = "00"
            Else
                varRow("Situacao") = "NT"
            End If
            vADOComDFe.UpdateRow()
        End If
        Return Nothing
    End Function

#End Region

#Region "Funções para verificação e uso de informações de e sem NFe"
    ''' <summary>
    ''' Returns Nothing unless the input holds exactly 44 digits. Any separators are dropped before
    ''' the fixed offsets are read.
    ''' </summary>
    Public Shared Function DFe_Quebra_Chave(ByVal varChave As String) As NFe_VeltaTia
        Dim varNFe As NFe_VeltaTia
        Dim varCNPJ As String
        Dim varAA As String
        Dim varTipoDF As String

        If cFormat.Somente_Numero(varChave, "").Length <> 44 Then Return Nothing
        varChave = cFormat.Somente_Numero(varChave, "")
        ' A fresh instance runs the constructor, so all its data objects exist before the fields
        ' below are set.
        varNFe = New NFe_VeltaTia()

        ' The offsets work on the bare 44 digits kept above, since the length check counts
        ' digits only. The character at offset 34 and the check digit at 43 are not read.
        varCNPJ = varChave.ToString.Substring(6, 14)
        varAA = varChave.ToString.Substring(2, 4)
        varTipoDF = varChave.ToString.Substring(20, 2)

        varNFe.NFeEmitente.CNPJ = varCNPJ
        varNFe.NFeIDE.SerieNFe = varChave.ToString.Substring(22, 3)
        ' The number keeps all nine digits from the key, unlike the six-digit form Grava_DFe
        ' stores.
        varNFe.NFeIDE.NumeroNFe = varChave.ToString.Substring(25, 9)
        varNFe.NFeIDE.CodigoNF = varChave.ToString.Substring(35, 8)
        varNFe.NFeIDE.TipoDoc = varTipoDF

        ' Other model codes stay as raw digits and appear that way in the path.
        If varTipoDF = "55" Then varTipoDF = "NFe"
        If varTipoDF = "65" Then varTipoDF = "NFCe"
        ' The result is Path_ACBr\Arqs\<CNPJ>\<type>\20<digits 2-5>\<type>\<key>-nfe.xml, appended
        ' to whatever Path_ACBr held.
        varNFe.Path_ACBr &= "\Arqs\" & varCNPJ & "\" & varTipoDF & "\20" & varAA & "\" & varTipoDF & "\" & varChave & "-nfe.xml"

        Return varNFe
    End Function
    ''' <summary>
    ''' Stores the result in NFeIDE.ChaveDocumento and also returns it. The result is either the
    ''' 44-digit key or one of the texts "Erro-UF", "Erro-Calculo" or "erro".
    ''' </summary>
    Public Function DFe_Gera_Chave() As String
        Dim varString As String
        Dim varDF_100 As String
        Dim varDF_UF As String
        Dim varDF_AAMM As String
        Dim varDF_CNPJ As String
        Dim varDF_MOD As String
        Dim varDF_SERIE As String
        Dim varDF_NUMERO As String
        Dim varDF_CODIGONF As String
        Dim varRetorno As String
        Dim varPeso As Integer
        Dim varSoma As Integer

        ' Cleared first so the check below can treat any non-empty value as an error set during
        ' this call.
        Me.NFeIDE.ChaveDocumento = ""


        varDF_100 = "1"
        varDF_UF = Me.NFeEmitente.UF
        ' Only "RS" is translated to its numeric code. Any other UF must already be numeric, or
        ' the result is "Erro-UF".
        If varDF_UF = "RS" Then varDF_UF = "43"
        varDF_AAMM = Format(CDate(Me.NFeIDE.DataHoraEmissao), "yyMM")
        varDF_CNPJ = cFormat.Somente_Numero(Me.NFeEmitente.CNPJ, "")
        varDF_SERIE = cFormat.Digito3(Me.NFeIDE.SerieNFe)
        varDF_NUMERO = Format(CDbl(Me.NFeIDE.NumeroNFe) * 1, "000000000")
        varDF_CODIGONF = Me.NFeIDE.CodigoNF
        varDF_MOD = Me.NFeIDE.TipoDoc


        If IsNumeric(varDF_UF) = False Then Me.NFeIDE.ChaveDocumento = "Erro-UF"
        ' Expected widths are UF 2 + yyMM 4 + CNPJ 14 + model 2 + series 3 + number 9 + "1" +
        ' CodigoNF 8 = 43 digits. Each character must be a digit for the CDbl call below, and
        ' CodigoNF is not filtered to digits here.
        varString = varDF_UF & varDF_AAMM & varDF_CNPJ &
            varDF_MOD & varDF_SERIE & varDF_NUMERO &
            varDF_100 & varDF_CODIGONF

        ' A wrong length overwrites an earlier "Erro-UF", so that text survives only when the
        ' length is correct.
        If varString.Length <> 43 Then Me.NFeIDE.ChaveDocumento = "Erro-Calculo"
        If Me.NFeIDE.ChaveDocumento <> "" Then Return Me.NFeIDE.ChaveDocumento

        'calcular o digito verificador'
        'Geração do dígito verificador'

        'O cálculo do dígito verificador das chaves de acesso da Nota Fiscal, da Conhecimento'
        'de Transporte e de informações do manual de integração será efetuado com a'
        'aplicação do algoritmo módulo 11 (base 2,9), do seguinte modo:'

        'a) Mutiplicar cada algarismo pela sequência de multiplicadores 2,3,4,5,6,7,8,9,2,3,...,'
        'posicionados da direita para a esquerda.'

        'b) Somar os resultados da multiplicação de cada algarismo pelo respectivo multiplicador.'

        'c) Dividir o total apurado na soma acima por 11, achando o resto da divisão.'

        'd) Subtrair o resto da divisão de 11. Caso o resultado for 0, 1 ou 10, o dígito verificador(DV) será igual a 0 (zero).'


        varPeso = 2
        varSoma = 0
        ' Walks from the rightmost digit to the left, with weights cycling 2 through 9 and then
        ' back to 2.
        For Posicao As Integer = 43 To 1 Step -1
            varSoma = CInt(varSoma + CDbl(Mid(varString, Posicao, 1)) * varPeso)
            varPeso = varPeso + 1
            If varPeso > 9 Then varPeso = 2
        Next
        ' Repeated subtraction leaves a value from 1 to 11 for a positive sum. A sum of 150 ends
        ' at 7, giving check digit 11 - 7 = 4. A multiple of 11 ends at 11, giving 0.
        While (varSoma > 11)
            varSoma = varSoma - 11
        End While
        varSoma = 11 - varSoma
        ' A remainder of 1 gives 10 here, which becomes 0. Together with the multiple-of-11 case,
        ' this follows the rule in the comment above.
        If varSoma = 10 Then varSoma = 0
        varRetorno = varString & CStr(varSoma)
        ' A 45-character result, which a sum of 0 would produce (check digit "11"), is reported as
        ' "erro".
        If varRetorno.Length = 44 Then
            Me.NFeIDE.ChaveDocumento = varRetorno
        Else
            Me.NFeIDE.ChaveDocumento = "erro"
        End If

        Return Me.NFeIDE.ChaveDocumento
    End Function

#End Region

End Class
