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

End Module
