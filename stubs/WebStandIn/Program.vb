' Stand-in for the outside web services the program names (fiscal connector, licence and
' registration, billing, WhatsApp Web). A small HTTP server on 127.0.0.1 only; the program reaches
' it as its HTTP proxy (http_proxy), so each request carries the full URL of the fixed host it
' names. web.whatsapp.com is reached through CONNECT and answered over TLS with the certificate
' whatsapp.pfx beside this program, which build.sh makes and has the machine trust.
' Usage: mono WebStandIn.exe [port]   (default 18080)
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Program

    Sub Main(args As String())
        Dim varPorta As Integer = If(args.Length > 0, CInt(args(0)), 18080)
        Dim varServidor As New TcpListener(IPAddress.Loopback, varPorta)
        varServidor.Start()
        Console.WriteLine("WebStandIn on 127.0.0.1:" & varPorta)
        Do
            Dim varCliente As TcpClient = varServidor.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Atende(varCliente))
        Loop
    End Sub

    Private Sub Atende(varCliente As TcpClient)
        Using varCliente
            Try
                Responde(varCliente.GetStream(), "http://localhost")
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Reads one request from the stream and answers it; a path without a host is taken under
    ''' varBase.
    ''' </summary>
    Private Sub Responde(varStream As IO.Stream, varBase As String)
        Dim varLinha As String = LeLinha(varStream)
        If String.IsNullOrEmpty(varLinha) Then Exit Sub
        Dim varPartes() As String = varLinha.Split(" "c)
        Dim varTamanho As Integer = 0
        Do
            Dim varCabecalho As String = LeLinha(varStream)
            If String.IsNullOrEmpty(varCabecalho) Then Exit Do
            If varCabecalho.ToLower().StartsWith("content-length:") Then varTamanho = CInt(varCabecalho.Substring(15).Trim())
        Loop
        If varPartes(0) = "CONNECT" AndAlso varPartes(1) = "web.whatsapp.com:443" Then
            Dim varAceito As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
            varStream.Write(varAceito, 0, varAceito.Length)
            Using varTLS As New Net.Security.SslStream(varStream)
                varTLS.AuthenticateAsServer(New System.Security.Cryptography.X509Certificates.X509Certificate2(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "whatsapp.pfx"), ""))
                Responde(varTLS, "https://web.whatsapp.com")
            End Using
            Exit Sub
        End If
        Dim varCorpo(varTamanho - 1) As Byte
        Dim varLidos As Integer = 0
        Do While varLidos < varTamanho
            Dim varN As Integer = varStream.Read(varCorpo, varLidos, varTamanho - varLidos)
            If varN <= 0 Then Exit Do
            varLidos += varN
        Loop
        Dim varResposta As Resposta = Roteia(varPartes(0), If(varPartes.Length > 1, varPartes(1), ""), Encoding.UTF8.GetString(varCorpo, 0, varLidos), varBase)
        ' Mono takes a proxy's Proxy-Connection, not Connection, so both say close: else it may reuse the closed socket.
        Dim varTopo As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & varResposta.Status & vbCrLf &
            "Content-Type: " & varResposta.Tipo & vbCrLf & "Content-Length: " & varResposta.Corpo.Length & vbCrLf &
            "Connection: close" & vbCrLf & "Proxy-Connection: close" & vbCrLf & vbCrLf)
        varStream.Write(varTopo, 0, varTopo.Length)
        varStream.Write(varResposta.Corpo, 0, varResposta.Corpo.Length)
    End Sub

    Private Function LeLinha(varStream As IO.Stream) As String
        Dim varTexto As New StringBuilder
        Do
            Dim varByte As Integer = varStream.ReadByte()
            If varByte < 0 OrElse varByte = 10 Then Exit Do
            If varByte <> 13 Then varTexto.Append(ChrW(varByte))
        Loop
        Return varTexto.ToString()
    End Function

    Public Class Resposta
        Public Status As String = "200 OK"
        Public Tipo As String = "application/json; charset=utf-8"
        Public Corpo As Byte() = {}

        Public Sub New(varStatus As String, varTipo As String, varCorpo As String)
            Status = varStatus : Tipo = varTipo : Corpo = Encoding.UTF8.GetBytes(varCorpo)
        End Sub

        Public Sub New(varTipo As String, varCorpo As Byte())
            Tipo = varTipo : Corpo = varCorpo
        End Sub
    End Class

    Private Function Roteia(varMetodo As String, varURL As String, varCorpo As String, varBase As String) As Resposta
        Console.WriteLine(varMetodo & " " & varURL)
        If varMetodo = "CONNECT" Then Return New Resposta("502 Bad Gateway", "text/plain", "")
        Dim varUri As Uri = Nothing
        If Not Uri.TryCreate(varURL, UriKind.Absolute, varUri) Then Uri.TryCreate(varBase & varURL, UriKind.Absolute, varUri)
        Dim varCaminho As String = varUri.AbsolutePath
        If varCaminho.ToLower().EndsWith("/wspnacbr.asmx") AndAlso varMetodo = "POST" Then Return Fiscal.Atende(varCorpo)
        Dim varResposta As Resposta = If(Licenca.Atende(varMetodo, varUri, varCorpo), Whatsapp.Atende(varMetodo, varUri, varCorpo))
        If Not IsNothing(varResposta) Then Return varResposta
        Return New Resposta("404 Not Found", "text/plain", "")
    End Function

End Module
