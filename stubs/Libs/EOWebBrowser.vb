' Stand-in for EO.WebBrowser / EO.WinForm (a browser engine is not rebuilt): WebView.Url loads the
' page's HTML with WebClient where it can, and GetDOMWindow().document.body.innerHTML hands it back.
Namespace EO.WebBrowser

    Public Class WebView
        Private vUrl As String
        Private vHTML As String = ""

        Public Property Title As String
        Public Property ObjectForScripting As Object
        Public Property InputMsgFilter As Object

        Public Property Url As String
            Get
                Return vUrl
            End Get
            Set(value As String)
                vUrl = value
                Try
                    Using varWeb As New System.Net.WebClient
                        varWeb.Encoding = System.Text.Encoding.UTF8
                        vHTML = varWeb.DownloadString(value)
                    End Using
                Catch ex As Exception
                    vHTML = ""
                End Try
            End Set
        End Property

        Public Function GetDOMWindow() As DOM.Window
            Return New DOM.Window(vHTML)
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
