Module Funcoes
    ''' <summary>
    ''' Returns only the folder of the executing assembly's file; GetDirectoryName drops the file
    ''' name and the trailing separator.
    ''' </summary>
    Public Function App_Path() As String
        ' Get the full path and file name of the executing assembly.
        Dim PathAndExeName As String = System.Reflection.Assembly.GetExecutingAssembly().Location
        ' Extract the App path from the PathAndExeName.
        Dim AppPath As String = System.IO.Path.GetDirectoryName(PathAndExeName)
        ' Extract the filename from the PathAndExeName.
        Dim FileName As String = System.IO.Path.GetFileName(PathAndExeName)
        Return AppPath
    End Function

    ''' <summary>
    ''' Reads key=value from the [section] of an INI file; varDefault when the file, section or key
    ''' is missing.
    ''' </summary>
    Public Function ConfigGet(varArquivo As String, varSecao As String, varChave As String, varDefault As String) As String
        If Not System.IO.File.Exists(varArquivo) Then Return varDefault
        Dim varNaSecao As Boolean = False
        For Each varLinha As String In System.IO.File.ReadAllLines(varArquivo)
            Dim varTexto As String = varLinha.Trim()
            If varTexto.StartsWith("[") Then
                varNaSecao = String.Equals(varTexto.Trim("["c, "]"c), varSecao, StringComparison.OrdinalIgnoreCase)
            ElseIf varNaSecao AndAlso varTexto.Contains("=") Then
                If String.Equals(varTexto.Substring(0, varTexto.IndexOf("=")).Trim(), varChave, StringComparison.OrdinalIgnoreCase) Then
                    Return varTexto.Substring(varTexto.IndexOf("=") + 1)
                End If
            End If
        Next
        Return varDefault
    End Function

    ''' <summary>
    ''' Writes key=value into the [section] of an INI file, keeping the other keys and sections.
    ''' </summary>
    Public Sub ConfigSet(varArquivo As String, varSecao As String, varChave As String, varValor As String)
        Dim varLinhas As New List(Of String)
        If System.IO.File.Exists(varArquivo) Then varLinhas.AddRange(System.IO.File.ReadAllLines(varArquivo))
        Dim varFimSecao As Integer = -1
        Dim varNaSecao As Boolean = False
        For varI As Integer = 0 To varLinhas.Count - 1
            Dim varTexto As String = varLinhas(varI).Trim()
            If varTexto.StartsWith("[") Then
                varNaSecao = String.Equals(varTexto.Trim("["c, "]"c), varSecao, StringComparison.OrdinalIgnoreCase)
                If varNaSecao Then varFimSecao = varI + 1
            ElseIf varNaSecao AndAlso varTexto.Contains("=") Then
                If String.Equals(varTexto.Substring(0, varTexto.IndexOf("=")).Trim(), varChave, StringComparison.OrdinalIgnoreCase) Then
                    varLinhas(varI) = varChave & "=" & varValor
                    System.IO.File.WriteAllLines(varArquivo, varLinhas)
                    Exit Sub
                End If
                varFimSecao = varI + 1
            End If
        Next
        If varFimSecao = -1 Then
            varLinhas.Add("[" & varSecao & "]")
            varFimSecao = varLinhas.Count
        End If
        varLinhas.Insert(varFimSecao, varChave & "=" & varValor)
        System.IO.File.WriteAllLines(varArquivo, varLinhas)
    End Sub

End Module
