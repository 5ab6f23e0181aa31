' Stand-in for EO.WebBrowser / EO.WinForm (a browser engine is not rebuilt): WebView.Url names the
' page; GetDOMWindow() reads its HTML again with WebClient each time, as a browser's DOM is the page
' as it is now, and document.body.innerHTML hands it back ("" when it can't be read).
Namespace EO.WebBrowser

    Public Class WebView
        Public Property Title As String
        Public Property ObjectForScripting As Object
        Public Property InputMsgFilter As Object

        Public Property Url As String

        Public Function GetDOMWindow() As DOM.Window
            Try
                Using varWeb As New System.Net.WebClient
                    varWeb.Encoding = System.Text.Encoding.UTF8
                    Return New DOM.Window(varWeb.DownloadString(Url))
                End Using
            Catch ex As Exception
                Return New DOM.Window("")
            End Try
        End Function
    End Class

End Namespace

Namespace EO.WebBrowser.DOM

    Public Class Window
        Public ReadOnly document As Document

        Public Sub New(varHTML As String)
            document = New Document(varHTML)
        End Sub
    End Class

    Public Class Document
        Public ReadOnly body As Element

        Public Sub New(varHTML As String)
            Dim varBody As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(varHTML, "<body[^>]*>(.*)</body>",
                System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Singleline)
            body = New Element(If(varBody.Success, varBody.Groups(1).Value, varHTML))
        End Sub
    End Class

    Public Class Element
        Public ReadOnly innerHTML As String

        Public Sub New(varHTML As String)
            innerHTML = varHTML
        End Sub
    End Class

End Namespace

Namespace EO.WinForm

    Public Class WebControl
        Inherits Control

        Public Property WebView As EO.WebBrowser.WebView
    End Class

End Namespace
