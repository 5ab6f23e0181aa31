Imports System.Net
Imports System.Text
Imports System.Xml

''' <summary>
''' HTTP client of the web services: GET and POST of ConteudoBody to URLWSDL, and SOAP calls
''' (ExecutaWSe). It goes through WebRequest, so the machine's proxy setting applies.
''' </summary>
Public Class cConsomeWSAPI

    Public URLWSDL As String = ""
    ''' <summary>
    ''' SendRequestPOST sends this text as it is. ExecutaWSe wraps it in the SOAP Body and reads its
    ''' first element name as the action.
    ''' </summary>
    Public ConteudoBody As String = ""
    ''' <summary>
    ''' Only ExecutaWSe sets this. It stays unchanged when no answer arrives.
    ''' </summary>
    Public SoapRetXML As XmlDocument

    ''' <summary>
    ''' The answer's body, or Nothing when the call fails.
    ''' </summary>
    Public Function SendRequestGET(Optional varTimeout As Integer = 10000) As String
        Return Envia("GET", URLWSDL, Nothing, Nothing, varTimeout)
    End Function

    Public Function SendRequestPOST(varContentType As String, Optional varTimeout As Integer = 10000) As String
        Return Envia("POST", URLWSDL, varContentType, ConteudoBody, varTimeout)
    End Function

    ''' <summary>
    ''' Posts ConteudoBody inside a SOAP envelope; SoapRetXML holds the reply. False only when the
    ''' call fails.
    ''' </summary>
    Public Function ExecutaWSe(Optional varTimeout As Integer = 10000) As Boolean
        Dim varEnvelope As String = "<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<soap:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"">" &
            "<soap:Body>" & ConteudoBody & "</soap:Body></soap:Envelope>"
        Dim varAcao As String = System.Text.RegularExpressions.Regex.Match(ConteudoBody, "^\s*<([A-Za-z0-9_]+)").Groups(1).Value
        Dim varURL As String = System.Text.RegularExpressions.Regex.Replace(URLWSDL, "\?WSDL$", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim varResposta As String = Envia("POST", varURL, "text/xml; charset=utf-8", varEnvelope, varTimeout, "http://tempuri.org/" & varAcao)
        If IsNothing(varResposta) Then Return False
        Try
            ' The new document is assigned before parsing, so a reply that is not XML leaves
            ' SoapRetXML empty instead of holding the previous reply.
            SoapRetXML = New XmlDocument
            SoapRetXML.LoadXml(varResposta)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function Envia(varMetodo As String, varURL As String, varContentType As String, varConteudo As String, varTimeout As Integer, Optional varSoapAction As String = Nothing) As String
        Try
            Dim varRequest As HttpWebRequest = CType(WebRequest.Create(varURL), HttpWebRequest)
            varRequest.Method = varMetodo
            varRequest.Timeout = varTimeout
            varRequest.ReadWriteTimeout = varTimeout
            ' The value is wrapped in double quotes, the form a SOAP 1.1 SOAPAction header takes.
            If Not IsNothing(varSoapAction) Then varRequest.Headers.Add("SOAPAction", """" & varSoapAction & """")
            If varMetodo = "POST" Then
                ' A Nothing body is posted as zero bytes. ContentLength is set from the same
                ' array, so the declared length matches what is written.
                Dim varBytes As Byte() = Encoding.UTF8.GetBytes(If(varConteudo, ""))
                varRequest.ContentType = varContentType
                varRequest.ContentLength = varBytes.Length
                Using varStream = varRequest.GetRequestStream()
                    varStream.Write(varBytes, 0, varBytes.Length)
                End Using
            End If
            ' GetResponse raises WebException on error statuses, and the catch below turns that
            ' into Nothing. Timeouts and network faults also give Nothing, never an error page's
            ' body.
            Using varResponse As WebResponse = varRequest.GetResponse()
                Using varReader As New IO.StreamReader(varResponse.GetResponseStream(), Encoding.UTF8)
                    Return varReader.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
