' Usage: mono Danfe.exe nota.xml   -> writes nota.pdf beside the XML.
Module Program

    Function Main(args As String()) As Integer
        If args.Length <> 1 Then
            Console.WriteLine("uso: Danfe.exe <arquivo NF-e ou NFC-e .xml>")
            Return 2
        End If
        ' The invoice code reads decimals and dates as a Brazilian desktop does.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Dim varNota As New TeltaLio.NFe_VeltaTia
        If Not varNota.LeiaXML(IO.Path.GetFullPath(args(0))) Then
            Console.WriteLine("não é uma NF-e / NFC-e: " & args(0))
            Return 1
        End If
        If varNota.NFeIDE.TipoDoc = "65" Then varNota.GeraNFCePDF() Else varNota.GeraNFePDFAntiga()
        Console.WriteLine(varNota.Conector.Path_DocumentoPDF)
        Return 0
    End Function

End Module
