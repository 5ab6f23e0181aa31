''' <summary>
''' Process-wide values shared by the update code: the program name builds URLs and file names,
''' vgVersaoBuild is compared with the server version, and vgADOComLoc holds the local connection.
''' </summary>
Module mVariaveisG
    Public vgVersaoNome As String = ""
    Public vgVersaoBuild As String = ""
    Public vgADOComLoc As cBancoDados
    Public vgADOComWeb As cBancoDados
    Public varServidorWebBool As Boolean
    Public vgNTerminal As String = ""
    Public vgEmpresaCodigo As String = "000001"
    Public vgEmpresaDados As NFeEmitente

    Public vgConectorDestino As String = ""

End Module
