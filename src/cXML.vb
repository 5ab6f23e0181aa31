' Handles XML documents in the nfe namespace. It loads them from text or files, searches child
' nodes depth-first by name, checks that a document has the expected nfe structure and extracts
' its key, converts between XmlDocument and LINQ to XML types, and builds documents in sequence.
' The builder writes through a StringBuilder and XmlWriter held in Shared fields, so every new
' instance replaces the writer all instances use. Elements are opened with XML_AddNode, filled
' with XML_ElementStr and closed with XML_EndNode, and then XML_Finalize parses the text into
' vDocXML.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Data.OleDb

Imports System.Data.SqlClient


Public Class cXML
    ''' <summary>
    ''' Holds the last loaded or built document; each LeXMLfrom call and XML_New replace it.
    ''' </summary>
    Public vDocXML As XmlDocument

    Private Shared vXMLStringBuilder As System.Text.StringBuilder
    Private Shared vXMLWriter As XmlWriter


    Sub New()
        XML_New()


    End Sub
    Public Sub LeXMLfromTXT(ByVal vXMLTXT As String)

        vDocXML = New XmlDocument()

        vDocXML.LoadXml(vXMLTXT)
    End Sub
    Public Sub LeXMLfromFile(ByVal vFile As String)

        vDocXML = New XmlDocument()

        vDocXML.Load(vFile)


    End Sub
    ''' <summary>
    ''' Returns the varPosicao-th direct child whose name matches varNome, ignoring case. A
    ''' non-matching child with children is searched first, always for its first match, and that
    ''' result returns at once.
    ''' </summary>
    Public Shared Function XML_SelectNode(ByVal varNode As XmlNode, ByVal varNome As String, Optional ByVal varPosicao As Integer = 1) As XmlNode
        If IsNothing(varNode) Then
            Return Nothing
        End If

        Dim varNumOcorrencia As Integer = 0
        ' Example: varPosicao 2 with children a, b(a), a returns the a inside b, because the
        ' recursion runs before the second direct a is reached.
        For i As Integer = 0 To varNode.ChildNodes.Count - 1

            If varNode.ChildNodes(i).Name.ToLower = varNome.ToLower Then

                varNumOcorrencia = varNumOcorrencia + 1
                If varNumOcorrencia = varPosicao Then
                    Return varNode.ChildNodes(i)
                End If
            Else

                If varNode.ChildNodes(i).HasChildNodes Then

                    Dim varNodeFInal As XmlNode = XML_SelectNode(varNode.ChildNodes(i), varNome, 1)
                    If Not IsNothing(varNodeFInal) Then
                        Return varNodeFInal
                    End If
                End If

            End If

        Next

        Return Nothing

    End Function
    Public Shared Function Confere_DFe(ByVal vPath As String, Optional ByRef varChave As String = "") As Boolean
        Dim vDocXML As XmlDocument = LeiaDFe(vPath)
        If IsNothing(vDocXML) Then
            Return False
        End If
        ' Loading failures from LeiaDFe give False before the document overload runs.
        Confere_DFe = Confere_DFe(vDocXML, varChave)

    End Function
    Public Shared Function Confere_DFe(ByVal vXMLDFe As XmlDocument, Optional ByRef varChave As String = "") As Boolean
        Dim vXML As New XmlDocument
        Dim vXMLnamespace As New XmlNamespaceManager(vXML.NameTable)
        vXMLnamespace.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")
        Dim vNode As XmlNode

        Try
            ' Copies through InnerXml so the namespace manager built on vXML's NameTable fits the
            ' document it queries. Unparsable input returns False.
            vXML.LoadXml(vXMLDFe.InnerXml)
        Catch ex As Exception
            Return False
        End Try

        Dim varEstrutura As String = "nfe:nfeProc/"
        ' Accepts both a document wrapped in nfeProc and a bare NFe root.
        vNode = vXML.SelectSingleNode(varEstrutura & "nfe:NFe/nfe:infNFe/nfe:ide", vXMLnamespace)
        If vNode Is Nothing Then
            varEstrutura = ""
            vNode = vXML.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", vXMLnamespace)
        End If

        If vNode Is Nothing Then
            Return False
        Else
            ' Prefers chNFe text, and otherwise takes the digits of the infNFe Id attribute
            ' through cFormat.Somente_Numero.
            vNode = XML_SelectNode(vXML, "chNFe", 1)
            If Not IsNothing(vNode) Then
                varChave = vNode.InnerText
            Else
                vNode = XML_SelectNode(vXML, "infNFe", 1)
                If Not IsNothing(vNode) Then
                    varChave = cFormat.Somente_Numero(vNode.Attributes("Id").InnerText, "")
                End If
            End If

            ' Returns True even when no key was found; varChave then keeps the value passed in.
            Return True
        End If
    End Function
    Public Shared Function Confere_CCe(ByVal vXMLDFe As XmlDocument, Optional ByRef varChave As String = "") As Boolean
        Dim vXML As New XmlDocument
        Dim vNode As XmlNode

        Try
            vXML.LoadXml(vXMLDFe.InnerXml)
        Catch ex As Exception
            Return False
        End Try

        ' Searching from the document node lets the root element itself match procEventoNFe.
        vNode = XML_SelectNode(vXML, "procEventoNFe", 1)

        If vNode Is Nothing Then
            Return False
        Else

            vNode = XML_SelectNode(vXML, "chNFe", 1)
            If Not IsNothing(vNode) Then
                varChave = vNode.InnerText
            Else
                vNode = XML_SelectNode(vXML, "infNFe", 1)
                If Not IsNothing(vNode) Then
                    varChave = cFormat.Somente_Numero(vNode.Attributes("Id").InnerText, "")
                End If
            End If

            Return True
        End If
    End Function


    Private Sub XML_New()
        vDocXML = New XmlDocument
        vXMLStringBuilder = New System.Text.StringBuilder
        Dim objXmlWriterSettings As New Xml.XmlWriterSettings()
        objXmlWriterSettings.Indent = True
        ' CloseOutput lets XML_Finalize's Close also close the StringBuilder target.
        objXmlWriterSettings.CloseOutput = True
        vXMLWriter = XmlWriter.Create(vXMLStringBuilder, objXmlWriterSettings)
    End Sub
    Public Sub XML_AddNode(ByVal vNode As String)
        vXMLWriter.WriteStartElement(vNode)
    End Sub
    Public Sub XML_ElementStr(ByVal vNode As String, ByVal vValor As String)
        vXMLWriter.WriteElementString(vNode, vValor)
    End Sub
    Public Sub XML_EndNode()
        vXMLWriter.WriteEndElement()
    End Sub
    Public Function XML_Finalize() As XmlDocument
        ' Closing flushes the pending text. After this the shared writer cannot be written to
        ' until a new cXML is constructed.
        vXMLWriter.Close()
        vDocXML.LoadXml(vXMLStringBuilder.ToString)
        Return vDocXML
    End Function

    ''' <summary>
    ''' Shows the call order, which yields a Root element holding TagTeste with text 454.
    ''' </summary>
    Private Sub TESTE_Modelo()
        Dim varXML As New cXML()
        varXML.XML_AddNode("Root")
        varXML.XML_ElementStr("TagTeste", "454")
        varXML.XML_EndNode()
        Dim vXML As XmlDocument
        vXML = varXML.XML_Finalize()
    End Sub
    Public Shared Function XmlDocument2XDocument(ByVal varXmlDocument As XmlDocument) As XDocument
        Dim xmlNodeReader As New XmlNodeReader(varXmlDocument)
        ' Moves past the declaration and comments to the root element before loading. A load
        ' failure returns Nothing.
        xmlNodeReader.MoveToContent()

        Try
            XmlDocument2XDocument = XDocument.Load(xmlNodeReader)
        Catch ex As Exception
            XmlDocument2XDocument = Nothing
        End Try


    End Function
    Public Shared Function XDocument2XmlDocument(ByVal varXDocument As XDocument) As XmlDocument
        Dim vXMLDocument As New XmlDocument()
        Dim xmlReader As XmlReader = varXDocument.CreateReader()
        vXMLDocument.Load(xmlReader)
        XDocument2XmlDocument = vXMLDocument
    End Function
    Public Shared Function XmlDocument2XElement(ByVal varXml As XmlDocument) As XElement
        Dim NodeX As XmlNode = varXml.DocumentElement
        ' Reparsing the outer XML text gives a tree independent of the source document.
        Dim vXElement As XElement = XElement.Parse(NodeX.OuterXml)
        XmlDocument2XElement = vXElement

    End Function
    Public Shared Function XmlNode2XElement(ByVal varNodeIDE As XmlNode) As XElement
        Dim vXElement As XElement = XElement.Parse(varNodeIDE.OuterXml)
        XmlNode2XElement = vXElement
    End Function
    Public Shared Function LeiaDFe(ByVal varPathXML As String) As XmlDocument
        Dim vXML As New XmlDocument
        Dim vXMLnamespace As New XmlNamespaceManager(vXML.NameTable)
        vXMLnamespace.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Try
            ' Any load or parse error returns Nothing instead of throwing.
            vXML.Load(varPathXML)
            LeiaDFe = vXML
        Catch ex As Exception
            LeiaDFe = Nothing
        End Try

    End Function
End Class
