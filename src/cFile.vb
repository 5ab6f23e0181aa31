' Small file helpers: appending a line to a text file, reading a whole file, creating a chain of
' folders one level at a time, and emptying a folder. Most failures are reported through the
' return value (False or Nothing) rather than by throwing, except in Apaga_ArquivosGeral.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.IO.Compression
Public Class cFile

    Public Shared Function GravaTXT(varArquivoTXT As String, varLinhaTXT As String, Optional varOutput As Boolean = False) As Boolean

        Dim varArquivoFull As String

        ' A name with neither "\\" nor ":" is treated as relative and placed under App_Path. With
        ' varOutput True the existing file is deleted first, so it ends up holding only this line.
        If InStr(varArquivoTXT, "\\") = 0 And InStr(varArquivoTXT, ":") = 0 Then
            varArquivoFull = Funcoes.App_Path & "\" & varArquivoTXT
        Else
            varArquivoFull = varArquivoTXT
        End If

        Try
            If varOutput = True AndAlso File.Exists(varArquivoFull) Then
                Kill(varArquivoFull)
            End If
            Dim vArq As StreamWriter = File.AppendText(varArquivoFull)
            vArq.Write(varLinhaTXT & vbNewLine)
            vArq.Flush()
            vArq.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    Public Shared Function ReadAll(varArquivoTXT As String) As String

        ' Returns Nothing when the file cannot be read.
        ReadAll = Nothing

        Try
            ReadAll = File.ReadAllText(varArquivoTXT)
        Catch ex As Exception

        End Try

    End Function
    Public Shared Function Exists(varArquivo As String) As Boolean
        Exists = File.Exists(varArquivo)
    End Function

    ''' <summary>
    ''' Walks the prefixes that end at each backslash, so "C:\a\b" becomes "C:\", "C:\a\" and then
    ''' "C:\a\b\", and creates each missing one. Returns False as soon as a MkDir fails.
    ''' </summary>
    Shared Function MKDirSub(varPathCriar As String) As Boolean

        If Directory.Exists(varPathCriar) Then Return True

        If Right(varPathCriar, 1) <> "\" Then varPathCriar = varPathCriar & "\"

        Dim varPath As String = ""

        Do While varPath <> varPathCriar

            varPath = Mid(varPathCriar, 1, InStr(Len(varPath) + 1, varPathCriar, "\"))

            ' For a path with no drive colon, prefixes such as "\", "\\" and "\\server\" are
            ' skipped.
            If InStr(varPath, ":") = 0 Then
                Dim varPath1 As String = varPath.Replace("\\", "")
                If InStr(varPath1, "\") <> 0 Then
                    varPath1 = Mid(varPath1, InStr(varPath1, "\") + 1, 999)
                    If varPath1 = "" Then
                        Continue Do
                    End If
                Else
                    Continue Do
                End If
            End If

            If Directory.Exists(varPath) Then Continue Do

            If varPath.Replace("\", "") = "" Then Continue Do

            Try
                ' A segment with a dot is taken for the file name and gets no folder. A folder
                ' whose name has a dot is made by MkDir of the next segment, with its parents.
                If InStr(Mid(varPath, InStrRev(varPath, "\", Len(varPath) - 1) + 1), ".") = 0 Then MkDir(varPath)
            Catch ex As Exception

                Return False
            End Try

        Loop
        Return True
    End Function
    ''' <summary>
    ''' Deletes every file and every subfolder with its contents but keeps varPath itself. An error
    ''' on any item stops the rest.
    ''' </summary>
    Public Shared Sub Apaga_ArquivosGeral(varPath As String)
        Dim di As New DirectoryInfo(varPath)

        For Each file As FileInfo In di.GetFiles
            file.Delete()
        Next
        For Each dir As DirectoryInfo In di.GetDirectories
            dir.Delete(True)
        Next
    End Sub
End Class
