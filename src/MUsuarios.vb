''' <summary>
''' Declares one public cUsuario variable, reachable from any code in the project.
''' </summary>
Module MUsuarios
    Public vgUsuario As cUsuario
End Module
