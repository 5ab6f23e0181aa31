Imports System.IO
Imports System.Net
Imports HtmlAgilityPack

Public Class cHTML


    ''' <summary>
    ''' Returns the response body as text, or Nothing if getting or reading the response throws; an
    ''' invalid URL string throws from the Uri constructor, which sits outside the Try.
    ''' </summary>
    Public Shared Function GetHTMLFromURL(URLWSDL As String) As String

        Dim webr As WebRequest
        Dim wURI As New Uri(URLWSDL)

        webr = WebRequest.Create(wURI)

        Dim wHtml As String
        Try
            Using WResponse As Stream = webr.GetResponse.GetResponseStream()
                Using Reader As StreamReader = New StreamReader(WResponse)
                    wHtml = Reader.ReadToEnd()
                End Using
            End Using

        Catch ex As Exception
            Return Nothing
        End Try

        GetHTMLFromURL = wHtml

    End Function

    Public Shared Function CreateDocument(varTextoHTML As String) As HtmlAgilityPack.HtmlDocument

        Dim oDoc As New HtmlAgilityPack.HtmlDocument
        oDoc.LoadHtml(varTextoHTML)

        Return oDoc

    End Function

    Public Shared Function Get_HtmlNodebyId(vHtmlDoc As String, vNodeID As String) As String

        Dim oDoc As HtmlAgilityPack.HtmlDocument = CreateDocument(vHtmlDoc)

        Return Get_HtmlNodebyId(oDoc, vNodeID)

    End Function
    ''' <summary>
    ''' With a matching id, the node's inner HTML is returned. Otherwise the lowercased markup is
    ''' searched for the first 'id="' or 'name="' followed by the id (a prefix match). The whole
    ''' element is then returned in lowercase, from its "&lt;" to the first matching closing tag:
    ''' '&lt;div id="x" class="a"&gt;hi&lt;/div&gt;' yields "&lt;/div&gt;" and the full div.
    ''' </summary>
    Public Shared Function Get_HtmlNodebyId(vHtmlDoc As HtmlAgilityPack.HtmlDocument, vNodeID As String) As String

        Dim resultado As String = ""

        Dim nodo As HtmlNode = vHtmlDoc.GetElementbyId(vNodeID)

        If IsNothing(nodo) Then
            'buscar ID perdido
            Dim wHTML As String = vHtmlDoc.DocumentNode.InnerHtml.ToLower
            vNodeID = vNodeID.ToLower
            Dim I1 As Integer = 0
            If InStr(wHTML, "id=""" & vNodeID, CompareMethod.Binary) Then
                I1 = InStr(wHTML, "id=""" & vNodeID, CompareMethod.Binary)
            ElseIf InStr(wHTML, "name=""" & vNodeID, CompareMethod.Binary) Then
                I1 = InStr(wHTML, "name=""" & vNodeID, CompareMethod.Binary)
            End If
            If I1 = 0 Then Return Nothing

            Dim wStr As String = ""
            Dim wStr2 As String = ""
            Dim wReturn As String
            Dim I As Integer = 0
            ' Walks left from the attribute to the "<" that opens its tag.
            While True
                I += 1
                wReturn = Mid(wHTML, I1, 1)
                If wReturn = "<" Then Exit While
                I1 -= 1
            End While
            resultado = Mid(wHTML, I1, wHTML.Length)

            I = I1
            While True
                wReturn = Mid(wHTML, I, 1)
                ' The tag name ends at the first space, so "<div" becomes the closing tag
                ' "</div>".
                If wReturn = " " And wStr2 = "" Then wStr2 = wStr.Replace("<", "</") & ">"
                If wReturn = ">" Then
                    wStr += wReturn
                    Exit While
                End If
                wStr += wReturn
                I += 1
            End While
            If wStr2 = "" Then wStr2 = wStr.Replace("<", "</")

            resultado = Mid(resultado, 1, InStr(resultado, wStr2, CompareMethod.Binary) + wStr2.Length - 1)

        Else
            resultado = nodo.InnerHtml
        End If

        Return resultado

    End Function

    ''' <summary>
    ''' The tag may be given with or without angle brackets, and vPosicao closing tags are skipped
    ''' first: position 1 on "&lt;p&gt;a&lt;/p&gt;&lt;p&gt;b&lt;/p&gt;" returns
    ''' "&lt;p&gt;b&lt;/p&gt;". The match runs from the earliest "&lt;tag&gt;" or "&lt;tag " to the
    ''' first "&lt;/tag&gt;" after it, so a nested tag of the same name ends the match at its own
    ''' closing tag. Nothing is returned when any piece is missing.
    ''' </summary>
    Public Shared Function Get_HtmlNodebyTag(vHtmlNode As String, vTag As String, Optional vPosicao As Integer = 0) As String

        vTag = "<" & vTag.Replace("<", "").Replace(">", "") & ">"

        Dim vTagCLose As String = vTag.Replace("<", "</")

        Dim resultado As String = vHtmlNode.ToString
        Dim wHTML As String = resultado.ToString
        Dim wI As Integer
        For I = 1 To vPosicao
            wI = InStr(wHTML, vTagCLose, CompareMethod.Binary)
            If wI = 0 Then Return Nothing
            wHTML = Mid(wHTML, wI + vTagCLose.Length, wHTML.Length)
            resultado = wHTML
            wHTML = resultado.ToString
        Next

        Dim I1 As Integer = InStr(resultado.ToString, vTag, CompareMethod.Binary)
        Dim I2 As Integer = InStr(resultado.ToString, vTag.Replace(">", " "), CompareMethod.Binary)
        If I1 = 0 And I2 = 0 Then Return Nothing
        ' And binds tighter than Or, so the form with attributes is used when it comes first or
        ' the bare form is absent.
        If I2 > 0 And I2 < I1 Or I1 = 0 Then I1 = I2

        wHTML = Mid(resultado.ToString, I1, resultado.ToString.Length)

        wI = InStr(wHTML, vTagCLose, CompareMethod.Binary)
        If wI = 0 Then Return Nothing
        wHTML = Mid(wHTML, 1, wI + vTagCLose.Length - 1)

        resultado = wHTML

        Return resultado

    End Function

    ''' <summary>
    ''' XPath compares the whole class attribute with vClass, so an element with several classes
    ''' matches only on an identical string; the inner HTML of the first match is returned.
    ''' </summary>
    Public Shared Function Get_HtmlNodebyTagClass(vHtmlString As String, vTag As String, vClass As String, Optional vPosicao As Integer = 0) As String

        Dim oDoc As HtmlAgilityPack.HtmlDocument = CreateDocument(vHtmlString)
        Dim mynode As HtmlNode = oDoc.DocumentNode.SelectSingleNode("//" & vTag & "[@class='" & vClass & "']")

        If IsNothing(mynode) Then Return Nothing

        Get_HtmlNodebyTagClass = mynode.InnerHtml.ToString
        Return mynode.InnerHtml.ToString

    End Function

    ''' <summary>
    ''' Removes the opening tag up to its first "&gt;" and cuts the closing tag's length off the
    ''' end: "&lt;b&gt;hi&lt;/b&gt;" becomes "hi", and "&lt;b&gt;&lt;/b&gt;" becomes an empty
    ''' string.
    ''' </summary>
    Public Shared Function Get_InnerText(vHtmlNode As String, vTag As String) As String

        Dim wStringTAG As String = Get_HtmlNodebyTag(vHtmlNode, vTag)
        If IsNothing(wStringTAG) Then Return Nothing

        vHtmlNode = wStringTAG
        vTag = "<" & vTag.Replace("<", "").Replace(">", "") & ">"
        Dim vTagCLose As String = vTag.Replace("<", "</")

        Dim resultado As String = Mid(vHtmlNode, InStr(vHtmlNode, ">", CompareMethod.Binary) + 1, vHtmlNode.Length)
        If resultado.Length - vTagCLose.Length > 0 Then
            resultado = Mid(resultado, 1, resultado.Length - vTagCLose.Length)
        Else
            resultado = ""
        End If

        Return resultado

    End Function

End Class
