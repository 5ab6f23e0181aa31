' Stand-in for WhatsApp Web (https://web.whatsapp.com/), an outside service that can't be had
' here: the page the program's WhatsApp panel reads, with the open conversation's name in
' #main > header > span. Whoever tries it opens a conversation with POST /_standin/whatsapp and the
' name as the body; an empty body closes it, and with none open the page has no #main.
Module Whatsapp

    Private vConversa As String = ""

    Public Function Atende(varMetodo As String, varUri As Uri, varCorpo As String) As Resposta
        If varUri.AbsolutePath = "/_standin/whatsapp" AndAlso varMetodo = "POST" Then
            vConversa = varCorpo.Trim()
            Return New Resposta("200 OK", "text/plain; charset=utf-8", vConversa)
        End If
        If varUri.Host <> "web.whatsapp.com" Then Return Nothing
        Dim varMain As String = ""
        If vConversa <> "" Then varMain = "<div id=""main""><header><span data-icon=""default-user""></span><span>" & vConversa.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;") & "</span></header><div>Mensagens</div></div>"
        Return New Resposta("200 OK", "text/html; charset=utf-8", "<html><body><div id=""side""><span>Conversas</span></div>" & varMain & "</body></html>")
    End Function

End Module
