' Reads sections of an electronic invoice XML into the model held by the partial class
' NFe_VeltaTia, and formats the document key, state registration and postal code for printing.
' Each PegueDados routine receives a node already located by its caller and does nothing when that
' node is Nothing. It writes into the object passed to it, or into NFeIDE, NFeTotalizador and
' NFeVolumes. Lookups pass a counter starting at 1 to cXML.XML_SelectNode, and repeating elements
' (vol, dup) are read by raising that counter until no node comes back. Money text has its "."
' turned into "," before cFormat.Moeda. GereCodigoBarras_NFe saves a PNG beside the XML, and
' Dispose releases the model objects and resets the layout state.
Imports System.Xml

Partial Public Class NFe_VeltaTia
    Implements IDisposable


    'Para pagina de produtos


    Public Enum TipoCabechalhoNFCe
        LogoEsquerdo
        LogoCenter
        SemLogo
    End Enum

    ''' <summary>
    ''' Every field except CPF is optional: a missing tag leaves the current value, and a missing
    ''' xNome is swallowed by the Try. CPF comes from the first child by position, so the node must
    ''' have at least one child or the call throws.
    ''' </summary>
    Private Sub PegueDadosDestinatario(ByRef node As XmlNode, Destinatario As NFeDestinatario)
        If node IsNot Nothing Then
            Destinatario.CPF = cFormat.Format_CPFCNPJ(node.ChildNodes(0).InnerText)

            Try : Destinatario.Nome = cXML.XML_SelectNode(node, "xNome", 1).InnerText : Catch ex As Exception : End Try
            'ENDEREÇO DESTINATARIO
            Dim nodeEnderDest As XmlNode = cXML.XML_SelectNode(node, "enderDest", 1)

            Dim n As XmlNode = cXML.XML_SelectNode(node, "xLgr", 1)
            If Not IsNothing(n) Then
                Destinatario.Logradouro = n.InnerText
            End If

            n = cXML.XML_SelectNode(node, "nro", 1)
            If Not IsNothing(n) Then Destinatario.Numero = n.InnerText
            n = cXML.XML_SelectNode(node, "xCpl", 1)
            If Not IsNothing(n) Then Destinatario.LogradouroComplemento = n.InnerText
            n = cXML.XML_SelectNode(node, "xBairro", 1)
            If Not IsNothing(n) Then Destinatario.Bairro = n.InnerText
            n = cXML.XML_SelectNode(node, "cMun", 1)
            If Not IsNothing(n) Then Destinatario.CodigoMunicipio = n.InnerText
            n = cXML.XML_SelectNode(node, "xMun", 1)
            If Not IsNothing(n) Then Destinatario.Municipio = n.InnerText
            n = cXML.XML_SelectNode(node, "UF", 1)
            If Not IsNothing(n) Then Destinatario.UF = n.InnerText
            n = cXML.XML_SelectNode(node, "CEP", 1)
            If Not IsNothing(n) Then Destinatario.CEP = n.InnerText
            ' The country is fixed here, whatever the XML contains.
            Destinatario.CodigoPais = "1058"
            Destinatario.Pais = "BRASIL"
            n = cXML.XML_SelectNode(node, "fone", 1)
            If Not IsNothing(n) Then Destinatario.Telefone = n.InnerText

            Dim nodInscEstadual As XmlNode = xmlSelectSingleNode(node, "IE")
            If Not IsNothing(nodInscEstadual) Then Destinatario.InscricaoEstadual = nodInscEstadual.InnerText


        End If
    End Sub
    ''' <summary>
    ''' ModoFrete is the first child and the carrier block is taken as the second child, by position
    ''' rather than by tag name. If the node has only one child, the XmlNodeList indexer returns
    ''' Nothing and the carrier block is skipped.
    ''' </summary>
    Private Sub PegueDadosTransportador(ByRef node As XmlNode, ByRef transportador As NFeTransportador, oXML As XmlDocument, varNfeProc As String, nameSpaceNF As XmlNamespaceManager)

        If node IsNot Nothing Then
            transportador.ModoFrete = node.ChildNodes(0).InnerText
            'Transportadora
            Dim varTransporta As XmlNode = node.ChildNodes(1)
            If varTransporta IsNot Nothing Then
                Dim t As XmlNode = cXML.XML_SelectNode(varTransporta, "CNPJ", 1)
                If Not IsNothing(t) Then
                    transportador.CNPJ = t.InnerText
                End If
                t = cXML.XML_SelectNode(varTransporta, "xNome", 1)
                If Not IsNothing(t) Then
                    transportador.Nome = t.InnerText
                End If

                ' Has its own Try, so a missing xEnder does not stop the fields that follow.
                Try
                    transportador.Endereco = cXML.XML_SelectNode(varTransporta, "xEnder", 1).InnerText
                Catch ex As Exception
                End Try

                ' Both reads share one Try: a missing xMun also leaves UFTransportador unread.
                Try
                    transportador.Municipio = cXML.XML_SelectNode(varTransporta, "xMun", 1).InnerText
                    transportador.UFTransportador = cXML.XML_SelectNode(varTransporta, "UF", 1).InnerText
                Catch ex As Exception
                End Try
            End If

            'Dados do veiculo
            varTransporta = cXML.XML_SelectNode(node, "veicTransp", 1)
            If varTransporta IsNot Nothing Then
                ' Plate and state are read by position, outside any Try, so a veicTransp element
                ' with fewer than two children throws out of the method. RNTC, the third child, is
                ' optional.
                transportador.Placa = varTransporta.ChildNodes(0).InnerText
                transportador.UFVeiculo = varTransporta.ChildNodes(1).InnerText
                Try
                    transportador.RNTC = varTransporta.ChildNodes(2).InnerText
                Catch ex As Exception
                End Try
            End If
            ' Example: with two vol elements, indexes 1 and 2 each add an NFeVolume and index 3
            ' returns Nothing and ends the loop. The list is not cleared first, so each call adds
            ' to what earlier calls stored.
            Dim varNumeroVol As Integer = 1
            Do While (True)
                Dim varVolumes As XmlNode = cXML.XML_SelectNode(node, "vol", varNumeroVol)
                If varVolumes IsNot Nothing Then
                    Dim eVolume As New NFeVolume
                    Dim qVol As XmlNode = cXML.XML_SelectNode(varVolumes, "qVol", 1)
                    If Not IsNothing(qVol) Then eVolume.qVol = qVol.InnerText
                    Dim esp As XmlNode = cXML.XML_SelectNode(varVolumes, "esp", 1)
                    If Not IsNothing(esp) Then eVolume.Especie = esp.InnerText

                    ' pesol is read before pesob in one Try, so a missing pesol leaves both
                    ' weights at "".
                    Try
                        eVolume.PesoL = cXML.XML_SelectNode(varVolumes, "pesol", 1).InnerText
                        eVolume.PesoB = cXML.XML_SelectNode(varVolumes, "pesob", 1).InnerText
                    Catch ex As Exception
                    End Try

                    NFeVolumes.Add(eVolume)
                Else
                    Exit Do
                End If
                varNumeroVol += 1
            Loop

        End If
    End Sub

    Private Sub PegueDadosDuplicatas(ByRef node As XmlNode, ByRef duplicatas As List(Of NFeDuplicata))
        If node IsNot Nothing Then
            'Numero da Fatura
            Dim varFat As XmlNode = cXML.XML_SelectNode(node, "fat", 1)
            ' If there is no fat element, varFat is Nothing and each Try below swallows the
            ' failure, so the three fatura values keep what they held.
            Try
                Me.NFeIDE.NumeroFatura = cXML.XML_SelectNode(varFat, "nFat", 1).InnerText
            Catch ex As Exception
            End Try

            Try
                ' Example: "1500.50" becomes "1500,50" before cFormat.Moeda formats it.
                Me.NFeTotalizador.ValorOriginalFatura = cFormat.Moeda(cXML.XML_SelectNode(varFat, "vOrig", 1).InnerText.Replace(".", ","), "")
            Catch ex As Exception
            End Try

            Try
                Me.NFeTotalizador.ValorLiquidoFatura = cFormat.Moeda(cXML.XML_SelectNode(varFat, "vLiq", 1).InnerText.Replace(".", ","), "")
            Catch ex As Exception
            End Try

            ' Return leaves the whole routine at the first index with no dup; a document with no
            ' dup adds nothing.
            Dim varNumeroDupli As Integer = 1
            Do While (True)
                Dim varDuplicata As XmlNode = cXML.XML_SelectNode(node, "dup", varNumeroDupli)
                If IsNothing(varDuplicata) Then
                    Return
                End If
                Dim varNewDupli As New NFeDuplicata
                ' No Try here: a dup lacking nDup, dVenc or vDup throws out of the method, and the
                ' earlier installments stay in the list.
                varNewDupli.NumeroDupli = cXML.XML_SelectNode(varDuplicata, "nDup", 1).InnerText
                varNewDupli.DataVenc = cFormat.Data(cXML.XML_SelectNode(varDuplicata, "dVenc", 1).InnerText)
                varNewDupli.ValorDupli = cFormat.Moeda(cXML.XML_SelectNode(varDuplicata, "vDup", 1).InnerText.Replace(".", ","), "")
                duplicatas.Add(varNewDupli)
                varNumeroDupli += 1
            Loop

        End If
    End Sub


    ''' <summary>
    ''' Pegue os dados de totais e impostos
    ''' </summary>
    ''' <param name="node"></param>
    Private Sub PegueDadosImpostos(ByRef node As XmlNode)
        ' Each total is set independently. A missing tag keeps the value NFeTotalizador already
        ' had, because nothing here resets it first.
        If node IsNot Nothing Then
            'IPI
            Dim n As XmlNode
            n = cXML.XML_SelectNode(node, "vIPI", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorIPI = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'Base ST 
            n = cXML.XML_SelectNode(node, "vBCST", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.BaseICMSSubs = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'Valor ICMS-ST
            n = cXML.XML_SelectNode(node, "vST", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorICMSSubs = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'Valor Total Nota
            n = cXML.XML_SelectNode(node, "vNF", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorTotalNota = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'Valor do desconto
            n = cXML.XML_SelectNode(node, "vDesc", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorDesconto = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'vProd
            n = cXML.XML_SelectNode(node, "vProd", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorTotalProd = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'Base ICMS 
            n = cXML.XML_SelectNode(node, "vBC", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.BaseICMS = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'Valor ICMS
            n = cXML.XML_SelectNode(node, "vICMS", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorICMS = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'Valor Frete 
            n = cXML.XML_SelectNode(node, "vFrete", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorFrete = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'Valor Seguro 
            n = cXML.XML_SelectNode(node, "vSeg", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorSeguro = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'Outras Despesas
            n = cXML.XML_SelectNode(node, "vOutro", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorOutrasDespesas = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

            'vFCPST
            n = cXML.XML_SelectNode(node, "vFCPST", 1)
            If Not IsNothing(n) Then
                Me.NFeTotalizador.ValorFCPST = cFormat.Moeda(n.InnerText.Replace(".", ","), "")
            End If

        End If
    End Sub


    ''' <summary>
    ''' Returns the folder of the running assembly; for example, C:\app\lib.dll gives C:\app.
    ''' </summary>
    Public Function App_Path() As String
        Dim assembly = Reflection.Assembly.GetExecutingAssembly.Location
        Dim localPath = IO.Path.GetDirectoryName(assembly)
        Dim locaFile = IO.Path.GetFileName(assembly)

        Return localPath
    End Function
    ''' <summary>
    ''' Example: "0123456789" gives "0123 4567 89". A key whose length is a multiple of four ends
    ''' with a space, and an empty key gives "".
    ''' </summary>
    Private Function FormateChave_NFe() As String
        Dim varChave_FORMT As String
        Dim n As Short = 1
        Dim varChave As String
        varChave_FORMT = ""
        varChave = Me.NFeIDE.ChaveDocumento
        For Each c As Char In varChave
            ' n counts 1 to 4 within each group; on the fourth character a space is appended and n
            ' goes to 0, so the increment below starts the next group at 1.
            If n = 4 Then
                varChave_FORMT = varChave_FORMT & c & " "
                n = 0
            Else
                varChave_FORMT = varChave_FORMT & c
            End If
            n += 1
        Next
        Return varChave_FORMT
    End Function

    ''' <summary>
    ''' Gives three digits, a slash, then up to the next seven. For example, 1234567890 and the
    ''' 123/4567890 that LeiaXML stores both become 123/4567890. Input with five digits or fewer
    ''' comes back unchanged.
    ''' </summary>
    Private Function FormataInscEstadual(varInscEstadual As String) As String
        Dim varRetorno As String
        varRetorno = varInscEstadual
        Dim varNumeros As String = cFormat.Somente_Numero(varInscEstadual, "")
        ' Example: the six digits 123456 give 123/456, because Math.Min keeps Substring inside the
        ' digits that remain.
        If varNumeros.Length > 5 Then
            varRetorno = varNumeros.Substring(0, 3) & "/" & varNumeros.Substring(3, Math.Min(7, varNumeros.Length - 3))
        End If
        Return varRetorno
    End Function

    Private Function FormataCEP(varCEP As String) As String
        Dim varRetorno As String = varCEP
        ' Only the digits are counted, but the slices come from the original text. Example:
        ' 12345678 becomes 12.345-678; with any other digit count the input is returned unchanged.
        If cFormat.Somente_Numero(varCEP, "").ToString.Length = 8 Then
            varRetorno = varCEP.Substring(0, 2) & "." & varCEP.Substring(2, 3) & "-" & varCEP.Substring(5, 3)
        End If
        Return varRetorno
    End Function

    ''' <summary>
    ''' Draws the key as Code 128 without a text label and saves it beside the XML, with its
    ''' extension replaced by .png. An empty key writes nothing and leaves PathImagemBarras as it was.
    ''' </summary>
    Private Sub GereCodigoBarras_NFe(chaveNFE As String)

        ' Black bars on white at 300 by 50, centered, with the text label turned off.
        Dim varCodeBarra As New BarcodeLib.Barcode
        varCodeBarra.IncludeLabel = False
        varCodeBarra.Alignment = BarcodeLib.AlignmentPositions.CENTER
        varCodeBarra.Width = 300
        varCodeBarra.Height = 50
        varCodeBarra.BackColor = Color.White
        varCodeBarra.ForeColor = Color.Black
        If chaveNFE <> "" Then
            Dim i As Image = varCodeBarra.Encode(BarcodeLib.TYPE.CODE128, chaveNFE)
            ' The file path is the XML path with its extension swapped, so a second call for the
            ' same XML overwrites the earlier image.
            PathImagemBarras = IO.Path.ChangeExtension(Me.Conector.Path_DocumentoXML, ".png")
            i.Save(PathImagemBarras)
            ' The image is disposed right after saving; only its path is kept, in
            ' PathImagemBarras.
            i.Dispose()
        End If
    End Sub
#Region "IDisposable Support"

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' On the first call with disposing True, this disposes the PDF document, each model
        ' object, and every product and duplicate. The page counters, coordinates and image paths
        ' are reset on that first call either way.
        If Not Me.disposedValue Then
            If disposing Then
                vPDFDocNFCe.Dispose()
                Me.NFeIDE.Dispose()
                Me.NFeDestinatario.Dispose()
                Me.NFeEmitente.Dispose()
                Me.NFeTransportador.Dispose()
                Me.NFeTotalizador.Dispose()
                For Each p As NFeProduto In Me.NFeProdutos
                    p.Dispose()
                Next
                For Each d As NFeDuplicata In Me.NFeDuplicatas
                    d.Dispose()
                Next
            End If
            Me.posX = 0
            Me.posY = 0
            Me.numeroTotalPaginas = Nothing
            Me.numeroProdutosPaginaUm = Nothing
            Me.numeroProdutosPaginas = Nothing
            Me.PathLogoCliente = ""
            Me.PathImagemBarras = ""


        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Não altere este código. Coloque o código de limpeza no Dispose(disposing As Boolean).
        Dispose(True)
        ' SuppressFinalize after Dispose(True) tells the runtime not to run a finalizer for this
        ' object later.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
