' Sends fiscal-document requests to one of two SOAP web service endpoints and exposes the results
' through public fields. Each operation builds a SOAP body, picks the endpoint from varDestinoWS
' (loaded by TestaWS on first use), runs the call, then fills Retorno_WS, Retorno_WS_Codigo and
' the situation fields, which callers read after the Boolean return. A failed call, and in
' EnviaXML and Cancela_DFe an unexpected reply, switches to the other endpoint through
' SetProximoWS, so the next call goes there. EnviaXML also decodes a returned document, saves it
' under Path_Conector and exposes it as Retorno_DocumentoXML.
Imports System.IO
Imports System.Xml.Linq
Imports System.Web
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Public Class Conector

    ' OPERACOES

    Public Doc_PNxml As xDocument

    Public ChaveMigrateComunicacao As String

    Public Path_Conector As String = "C:\PNConector"
    Public varDestinoWS As String = ""

    ''' <summary>
    ''' Set to 99 before each call and to 00 when a reply parses; EnviaXML and Cancela_DFe then
    ''' change it to 01 when the reply lacks their expected code.
    ''' </summary>
    Public Retorno_WS_Codigo As String
    Public Retorno_Situacao_Codigo As String
    Public Retorno_Situacao_Mensagem As String
    Public Retorno_WS As xDocument
    Public Retorno_WS_Mensagem As String


    Public Retorno_DocumentoXML As xDocument
    ''' <summary>
    ''' Set by EnviaXML to the saved copy of the returned document; it is not cleared at the start
    ''' of a call, so it keeps an earlier value when no document is saved.
    ''' </summary>
    Public Path_DocumentoXML As String = ""
    Public Path_DocumentoPDF As String = ""

    Public Sub TestaWS()
        ' Reads the ConectorWS setting, with ACBr2 as the default, only while the shared
        ' vgConectorDestino is still empty.
        If vgConectorDestino = "" Then vgConectorDestino = CStr(Config_VeltaTia2("ConectorWS", "ACBr2", False, False))

        varDestinoWS = vgConectorDestino

    End Sub

    ''' <summary>
    ''' Flips vgConectorDestino between ACBr and ACBr2; any other value is kept as is, but is still
    ''' passed to Config_VeltaTia2 and copied to varDestinoWS.
    ''' </summary>
    Public Sub SetProximoWS()
        If vgConectorDestino = "ACBr2" Then
            vgConectorDestino = "ACBr"
        ElseIf vgConectorDestino = "ACBr" Then
            vgConectorDestino = "ACBr2"
        End If

        Config_VeltaTia2("ConectorWS", vgConectorDestino, False, True)
        varDestinoWS = vgConectorDestino
    End Sub


    Public Function EnviaXML() As Boolean

        Retorno_WS_Codigo = "99"

        Dim varWS As New cConsomeWSAPI

        varWS.ConteudoBody = "<EnviaDocXMLPNACBr xmlns='http://tempuri.org/'>" _
        & "<varXMLMigr>" & Doc_PNxml.ToString & "</varXMLMigr>" _
        & "</EnviaDocXMLPNACBr>"

        ' When varDestinoWS holds neither known name, no URL is assigned here.
        If varDestinoWS = "" Then TestaWS()

        If varDestinoWS = "ACBr" Then varWS.URLWSDL = "http://bh2.fiscal-hub.example/wspnacbr.asmx?WSDL"
        If varDestinoWS = "ACBr2" Then varWS.URLWSDL = "http://acbr2.fiscal-hub.example:81/wspnacbr.asmx?WSDL"

        ' True is returned whenever the call completes and the reply parses, even when the reply
        ' carries another code; only a failed call or an unparseable reply gives False.
        If varWS.ExecutaWSe(10000) Then

            Retorno_WS = cXML.XmlDocument2XDocument(varWS.SoapRetXML)
            If IsNothing(Retorno_WS) Then Return False

            Dim varCodigoInt As String = Retorno_WS.ToString

            Retorno_WS_Codigo = "00"

            ' Code 104 with a CDATA section carries the situation, and situation 100 also carries
            ' the document in Base64.
            If InStr(varCodigoInt, "<Codigo>104</Codigo>") <> 0 Then
                If InStr(varCodigoInt, "CDATA") <> 0 Then
                    Retorno_Situacao_Codigo = cHTML.Get_InnerText(varCodigoInt, "<SitCodigo>")
                    Retorno_Situacao_Mensagem = cHTML.Get_InnerText(varCodigoInt, "<SitDescricao>")
                    If Retorno_Situacao_Codigo = "100" Then
                        Dim varDocumentoConverte As String
                        varDocumentoConverte = cHTML.Get_InnerText(varCodigoInt, "<DocXMLBase64>")

                        Dim varEntityNamebase64 As Byte() = System.Convert.FromBase64String(varDocumentoConverte)
                        ' The bytes go through a uniquely named file so cXML can load them, and
                        ' the file is deleted once read.
                        Path_DocumentoXML = Path_Conector & "\" & cFuncoes.GeraBigKey(False) & ".xml"
                        cFile.MKDirSub(Path_DocumentoXML)
                        File.WriteAllBytes(Path_DocumentoXML, varEntityNamebase64)

                        Dim oXMLDeserializado As New cXML

                        oXMLDeserializado.LeXMLfromFile(Path_DocumentoXML)

                        Kill(Path_DocumentoXML)

                        Retorno_DocumentoXML = cXML.XmlDocument2XDocument(oXMLDeserializado.vDocXML)

                        Dim vCNPJ, vModelo, vNumero, vSerie As String
                        vCNPJ = cHTML.Get_InnerText(Retorno_DocumentoXML.ToString, "<CNPJ>")
                        vModelo = cHTML.Get_InnerText(Retorno_DocumentoXML.ToString, "<mod>")
                        vNumero = cFormat.Digito6(cHTML.Get_InnerText(Retorno_DocumentoXML.ToString, "<nNF>"))
                        vSerie = cFormat.Digito3(cHTML.Get_InnerText(Retorno_DocumentoXML.ToString, "<serie>"))

                        ' Models other than 55 and 65 keep their raw value as folder name and file
                        ' prefix.
                        If vModelo = "55" Then vModelo = "NFe"
                        If vModelo = "65" Then vModelo = "NFCe"

                        ' Example: model 55, number 123 and series 1 give
                        ' ...\Conector\Arquivos\<CNPJ>\<yyyy-MM>\XML\NFe\NFe-<number>-<series>.xml,
                        ' with number and series as formatted by cFormat.Digito6 and Digito3.
                        Path_DocumentoXML = Path_Conector & "\" & "Conector\Arquivos" & "\" & vCNPJ & "\" & Format(Date.Now, "yyyy-MM") & "\" & "XML" & "\" & vModelo & "\" & vModelo & "-" & vNumero & "-" & vSerie & ".xml"
                        ' CNPJ, model, number and series come from the returned document, so the
                        ' file is written only when the path stays under Conector\Arquivos;
                        ' otherwise Path_DocumentoXML is cleared while Retorno_DocumentoXML still
                        ' holds the document.
                        If CaminhoDentroDaPasta(Path_Conector & "\" & "Conector\Arquivos", Path_DocumentoXML) Then
                            cFile.MKDirSub(Path_DocumentoXML)
                            File.WriteAllBytes(Path_DocumentoXML, varEntityNamebase64)
                        Else
                            Path_DocumentoXML = ""
                        End If

                    End If
                End If
            Else
                Retorno_WS_Codigo = "01"
                SetProximoWS()
            End If

            Return True
        Else
            SetProximoWS()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Resolves both paths to full form and compares prefixes. The base gets exactly one trailing
    ''' separator so a sibling such as Arquivos2 does not match Arquivos. The test ignores case, and
    ''' any exception from path resolution counts as outside.
    ''' </summary>
    Private Shared Function CaminhoDentroDaPasta(vPasta As String, vCaminho As String) As Boolean
        Try
            Dim vBase As String = Path.GetFullPath(vPasta).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
            Dim vCompleto As String = Path.GetFullPath(vCaminho)
            Return vCompleto.StartsWith(vBase, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Cancela_DFe(varChave As String) As Boolean
        Retorno_WS_Codigo = "99"

        Dim varWS As New cConsomeWSAPI

        varWS.ConteudoBody = "<CancelaNFe_Chave xmlns='http://tempuri.org/'>" _
        & "<varChave>" & varChave & "</varChave>" _
        & "</CancelaNFe_Chave>"

        If varDestinoWS = "" Then TestaWS()

        If varDestinoWS = "ACBr" Then varWS.URLWSDL = "http://bh2.fiscal-hub.example/wspnacbr.asmx?WSDL"
        If varDestinoWS = "ACBr2" Then varWS.URLWSDL = "http://acbr2.fiscal-hub.example:81/wspnacbr.asmx?WSDL"

        If varWS.ExecutaWSe(10000) Then

            Retorno_WS = cXML.XmlDocument2XDocument(varWS.SoapRetXML)
            If IsNothing(Retorno_WS) Then Return False

            Dim varCodigoInt As String = Retorno_WS.ToString

            Retorno_WS_Codigo = "00"

            ' Only code 135 fills the situation fields; any other reply marks 01 and switches
            ' endpoint.
            If InStr(varCodigoInt, "<Codigo>135</Codigo>") <> 0 Then

                Retorno_Situacao_Codigo = cHTML.Get_InnerText(varCodigoInt, "<SitCodigo>")
                Retorno_Situacao_Mensagem = cHTML.Get_InnerText(varCodigoInt, "<SitDescricao>")

            Else
                Retorno_WS_Codigo = "01"
                SetProximoWS()
            End If

            Return True
        Else
            SetProximoWS()
            Return False
        End If

    End Function

    Public Function Consulta_DFe(varChave As String) As Boolean
        Retorno_WS_Codigo = "99"

        Dim varWS As New cConsomeWSAPI

        varWS.ConteudoBody = "<ConsultaNFe_Chave xmlns='http://tempuri.org/'>" _
        & "<varChave>" & varChave & "</varChave>" _
        & "</ConsultaNFe_Chave>"

        If varDestinoWS = "" Then TestaWS()

        If varDestinoWS = "ACBr" Then varWS.URLWSDL = "http://bh2.fiscal-hub.example/wspnacbr.asmx?WSDL"
        If varDestinoWS = "ACBr2" Then varWS.URLWSDL = "http://acbr2.fiscal-hub.example:81/wspnacbr.asmx?WSDL"

        If varWS.ExecutaWSe(10000) Then

            Retorno_WS = cXML.XmlDocument2XDocument(varWS.SoapRetXML)
            If IsNothing(Retorno_WS) Then Return False

            Dim varCodigoInt As String = Retorno_WS.ToString

            Retorno_WS_Codigo = "00"
            ' The cStat values are tested in the order 217, 101, 100 and the first one found wins;
            ' the messages are fixed texts, not read from the reply.
            If InStr(varCodigoInt, "<cStat>217</cStat>") <> 0 Then

                Retorno_Situacao_Codigo = "217"
                Retorno_Situacao_Mensagem = "NF-e nao consta na base de dados da SEFAZ"
                Return True

            ElseIf InStr(varCodigoInt, "<cStat>101</cStat>") <> 0 Then

                Retorno_Situacao_Codigo = "101"
                Retorno_Situacao_Mensagem = "Cancelamento de NF-e homologado"
                Return True

            ElseIf InStr(varCodigoInt, "<cStat>100</cStat>") <> 0 Then

                Retorno_Situacao_Codigo = "100"
                Retorno_Situacao_Mensagem = "Autorizado o uso da NF-e"
                Return True

            ElseIf InStr(varCodigoInt, "<xMotivo>") <> 0 Then

                Retorno_Situacao_Codigo = "999"
                Dim vString As String
                ' Skips the 9 characters of the opening xMotivo tag, takes up to 999 characters
                ' and cuts before the closing tag.
                vString = Mid(varCodigoInt, InStr(varCodigoInt, "<xMotivo>") + 9, 999)
                vString = Mid(vString, 1, InStr(vString, "</xMotivo>") - 1)

                Retorno_Situacao_Mensagem = vString
                Return True

            Else
                ' With no known code and no xMotivo, the situation fields keep their values from
                ' the previous call, and no endpoint switch happens.
                Return True
            End If


        Else
            SetProximoWS()
            Return False
        End If
    End Function

End Class
