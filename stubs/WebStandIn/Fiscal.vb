' Stand-in for the fiscal connector's SOAP service (/wspnacbr.asmx on both hosts Conector names):
' authorises an NF-e / NFC-e whose access key has 44 digits and the right check digit, answers
' queries and cancels, and keeps what it authorised while it runs.
Imports System.Xml

Module Fiscal

    Private ReadOnly vSituacoes As New Dictionary(Of String, String)
    Private vProtocolo As Long = 0

    Public Function Atende(varEnvelope As String) As Resposta
        Dim varDoc As New XmlDocument
        varDoc.LoadXml(varEnvelope)
        Dim varOperacao As XmlNode = varDoc.SelectSingleNode("//*[local-name()='Body']/*")
        Dim varChave As String = If(varOperacao.SelectSingleNode(".//*[local-name()='varChave']")?.InnerText, "").Trim()
        Dim varResultado As String
        SyncLock vSituacoes
            Select Case varOperacao.LocalName
                Case "EnviaDocXMLPNACBr" : varResultado = Autoriza(varOperacao)
                Case "ConsultaNFe_Chave" : varResultado = Consulta(varChave)
                Case "CancelaNFe_Chave" : varResultado = Cancela(varChave)
                Case Else : Return New Resposta("500 Internal Server Error", "text/plain", "operacao desconhecida")
            End Select
        End SyncLock
        Return New Resposta("200 OK", "text/xml; charset=utf-8",
            "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
            "<" & varOperacao.LocalName & "Response xmlns=""http://tempuri.org/""><" & varOperacao.LocalName & "Result>" & varResultado &
            "</" & varOperacao.LocalName & "Result></" & varOperacao.LocalName & "Response></soap:Body></soap:Envelope>")
    End Function

    ''' <summary>
    ''' 44 digits whose last is the modulo-11 digit of the first 43 (weights 2 to 9 from the right).
    ''' </summary>
    Public Function ChaveValida(varChave As String) As Boolean
        If Not Text.RegularExpressions.Regex.IsMatch(varChave, "^\d{44}$") Then Return False
        Dim varSoma As Integer = 0
        For varI As Integer = 0 To 42
            varSoma += CInt(varChave.Substring(42 - varI, 1)) * (2 + (varI Mod 8))
        Next
        Dim varDigito As Integer = 11 - (varSoma Mod 11)
        If varDigito >= 10 Then varDigito = 0
        Return varChave.Substring(43) = CStr(varDigito)
    End Function

    Private Function Autoriza(varOperacao As XmlNode) As String
        Dim varNFe As XmlNode = varOperacao.SelectSingleNode(".//*[local-name()='NFe']")
        Dim varInf As XmlNode = varOperacao.SelectSingleNode(".//*[local-name()='infNFe']")
        Dim varChave As String = If(varInf?.Attributes("Id")?.Value, "").Replace("NFe", "")
        If IsNothing(varNFe) OrElse Not ChaveValida(varChave) Then
            Return "<Codigo>104</Codigo><Retorno><![CDATA[<SitCodigo>236</SitCodigo><SitDescricao>Rejeicao: Chave de Acesso com digito verificador invalido</SitDescricao>]]></Retorno>"
        End If
        vProtocolo += 1
        Dim varNProt As String = "1" & Date.Now.ToString("yy") & vProtocolo.ToString("000000000000")
        vSituacoes(varChave) = "100"
        ' The protocol always says tpAmb 2, the test environment, whatever the sent note's tpAmb
        ' holds, while SEFAZ answers in the note's own environment.
        Dim varProc As String = "<?xml version=""1.0"" encoding=""utf-8""?><nfeProc versao=""4.00"" xmlns=""http://www.portalfiscal.inf.br/nfe"">" &
            varNFe.OuterXml & "<protNFe versao=""4.00""><infProt><tpAmb>2</tpAmb><verAplic>WebStandIn</verAplic><chNFe>" & varChave &
            "</chNFe><dhRecbto>" & Date.Now.ToString("yyyy-MM-ddTHH:mm:sszzz") & "</dhRecbto><nProt>" & varNProt &
            "</nProt><cStat>100</cStat><xMotivo>Autorizado o uso da NF-e</xMotivo></infProt></protNFe></nfeProc>"
        Return "<Codigo>104</Codigo><Retorno><![CDATA[<SitCodigo>100</SitCodigo><SitDescricao>Autorizado o uso da NF-e</SitDescricao><nProt>" &
            varNProt & "</nProt><DocXMLBase64>" & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(varProc)) & "</DocXMLBase64>]]></Retorno>"
    End Function

    Private Function Consulta(varChave As String) As String
        If Not vSituacoes.ContainsKey(varChave) Then Return "<retConsSitNFe><cStat>217</cStat><xMotivo>NF-e nao consta na base de dados da SEFAZ</xMotivo></retConsSitNFe>"
        If vSituacoes(varChave) = "101" Then Return "<retConsSitNFe><cStat>101</cStat><xMotivo>Cancelamento de NF-e homologado</xMotivo></retConsSitNFe>"
        Return "<retConsSitNFe><cStat>100</cStat><xMotivo>Autorizado o uso da NF-e</xMotivo></retConsSitNFe>"
    End Function

    Private Function Cancela(varChave As String) As String
        If Not vSituacoes.ContainsKey(varChave) Then Return "<Codigo>217</Codigo><SitCodigo>217</SitCodigo><SitDescricao>NF-e nao consta na base de dados da SEFAZ</SitDescricao>"
        If vSituacoes(varChave) = "101" Then Return "<Codigo>573</Codigo><SitCodigo>573</SitCodigo><SitDescricao>Rejeicao: Duplicidade de evento</SitDescricao>"
        vSituacoes(varChave) = "101"
        Return "<Codigo>135</Codigo><SitCodigo>135</SitCodigo><SitDescricao>Evento registrado e vinculado a NF-e</SitDescricao>"
    End Function

End Module
