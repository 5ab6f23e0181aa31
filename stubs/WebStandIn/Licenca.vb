' Stand-in for the maker's licence, registration and billing services (ws.example,
' wsi.softhouse.example). The licence server always refuses; billing answers unpaid, with one
' open bill already past due for the CNPJ asked about, and serves that bill's PIX image. Only a
' test's own call (POST /_standin/pago/<cnpj>) marks a CNPJ's bill paid.
Imports System.Text.RegularExpressions

Module Licenca

    Private ReadOnly vPagos As New HashSet(Of String)

    Public Function Atende(varMetodo As String, varUri As Uri, varCorpo As String) As Resposta
        Dim varCaminho As String = varUri.AbsolutePath
        If varUri.Host = "ws.example" AndAlso varCaminho.StartsWith("/Terminal/") Then
            If varMetodo = "POST" Then Return Json("""Terminal nao registrado""")
            If varCaminho.Substring(10).Trim("/"c).Contains("/") Then Return Json("{""Terminal"":"""",""KeyString"":""CNPJ nao encontrado""}")
            Return Json("{""Terminal"":""KEY nao encontrada"",""IPServidor"":"""",""BDCliente"":""""}")
        End If
        If varCaminho.StartsWith("/_standin/pago/") AndAlso varMetodo = "POST" Then
            SyncLock vPagos
                vPagos.Add(SoNumeros(varCaminho))
            End SyncLock
            Return Json("""pago""")
        End If
        If varCaminho.EndsWith("/Api/Contas/ContasGet") AndAlso varMetodo = "POST" Then
            Dim varCNPJ As String = Regex.Match(varCorpo, "Participante'\s*:\s*'([^']*)'").Groups(1).Value
            SyncLock vPagos
                If vPagos.Contains(SoNumeros(varCNPJ)) Then Return Json("[]")
            End SyncLock
            Return Json("[{""Id"":""1"",""CodigoParticipante"":""" & varCNPJ & """,""NomeParticipante"":""Cliente"",""Situacao"":""00"",""Parcela"":1," &
                        """ValorParcela"":150.0,""Vencimento"":""" & Date.Today.AddDays(-5).ToString("yyyy-MM-dd") & "T00:00:00"",""IdPay"":""PIX-" & IdPay(varCNPJ) & """}]")
        End If
        Dim varPix As Match = Regex.Match(varCaminho, "/PIX/pix_(\d+)\.png$")
        If varPix.Success Then
            ' The QR holds a plain PIX|id|amount text, not the EMV BR Code payload that a real PIX
            ' charge carries, so bank apps won't read it as a payment.
            Dim varImagem As Bitmap = New MessagingToolkit.QRCode.Codec.QRCodeEncoder().Encode("PIX|" & varPix.Groups(1).Value & "|150.00")
            Using varMemoria As New IO.MemoryStream
                varImagem.Save(varMemoria, Imaging.ImageFormat.Png)
                Return New Resposta("image/png", varMemoria.ToArray())
            End Using
        End If
        Return Nothing
    End Function

    Private Function IdPay(varCNPJ As String) As String
        Return (SoNumeros(varCNPJ) & "00000000").Substring(0, 8)
    End Function

    Private Function SoNumeros(varTexto As String) As String
        Return Regex.Replace(varTexto, "\D", "")
    End Function

    Private Function Json(varTexto As String) As Resposta
        Return New Resposta("200 OK", "application/json; charset=utf-8", varTexto)
    End Function

End Module
