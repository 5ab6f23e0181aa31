''' <summary>
''' Holds a user's profile and session key, and provides shared lookups against the usuarios table
''' through a cBancoDados object. A login by code or email compares the stored password text with
''' the one given. On a match it writes a new 100-letter random keystring and copies the row into a
''' new object, and later calls can find the user by id or by that key. Usuario_Acesso decides
''' permission for each function and creates missing screen, function and access rows with a default
''' value. Each UpdateRow follows the FindRow of the row it changes, with no other FindRow in
''' between.
''' </summary>
Public Class cUsuario

    Public Id As String = ""
    Public TipoEC As String = ""
    Public EmpresaOrigem As String = ""
    Public EmpresaDestino As String = ""

    Public Codigo As String = ""
    Public Nome As String = ""
    Public Setor As String = ""
    Public ADM As Boolean = False
    Public Grupo As String = ""

    Public Senha As String = ""         ' Serve para o login local
    Public ContraSenha As String = ""   ' Serve para o login local
    Public KeyString As String = ""
    Public Logado As Boolean = False
    Public UsoTimeOut As Date

    ''' <summary>
    ''' Doubles backslashes and single quotes so values can sit inside quoted SQL literals, and
    ''' turns Nothing into an empty string; for example it's becomes it''s.
    ''' </summary>
    Private Shared Function SqlTexto(varTexto As String) As String
        If varTexto Is Nothing Then Return ""
        Return varTexto.Replace("\", "\\").Replace("'", "''")
    End Function

    Public Shared Function LoginCodigo(varLogin As String, varSenha As String, ByRef vlADOCom As cBancoDados) As cUsuario

        Dim wUsuario As DataRow = vlADOCom.FindRow("usuarios", "Codigo = '" & SqlTexto(varLogin) & "'")

        ' A positive GetRowID after FindRow counts as a found user. The key is generated before
        ' the password check but stored only on a match, and it replaces any earlier key, so a
        ' previous value no longer matches in Procura_UsuarioKey.
        If vlADOCom.GetRowID > 0 Then
            Dim wLoginKey As String = cFuncoes.GeraBigKeyString(100, False)
            If varSenha = wUsuario("Senha").ToString Then
                wUsuario.Item("keystring") = wLoginKey
                vlADOCom.UpdateRow()
                Dim Usuario = Preenche_Usuario(wUsuario)
                Return Usuario
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If

    End Function

    Public Shared Function LoginEmail(varEmail As String, varSenha As String, ByRef vlADOCom As cBancoDados) As cUsuario

        Dim wUsuario As DataRow = vlADOCom.FindRow("usuarios", "Email = '" & SqlTexto(varEmail) & "'")
        ' Same flow as LoginCodigo, with the row found by Email.
        If vlADOCom.GetRowID > 0 Then
            Dim wLoginKey As String = cFuncoes.GeraBigKeyString(100, False)
            If varSenha = wUsuario("Senha").ToString Then
                wUsuario.Item("keystring") = wLoginKey
                vlADOCom.UpdateRow()
                Dim Usuario = Preenche_Usuario(wUsuario)
                Return Usuario
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If

    End Function

    Public Shared Function Procura_UsuarioID(varLoginID As String, ByRef vlADOCom As cBancoDados) As cUsuario

        Dim wUsuario As DataRow = vlADOCom.FindRow("usuarios", "id = '" & SqlTexto(varLoginID) & "'")

        ' vIDNew set after FindRow means no existing row; a found user with an empty keystring is
        ' given one and saved before the copy.
        If Not vlADOCom.vIDNew Then
            If wUsuario("keystring").ToString = "" Then
                Dim wLoginKey As String = cFuncoes.GeraBigKeyString(100, False)
                wUsuario("keystring") = wLoginKey
                vlADOCom.UpdateRow()
            End If
            Dim Usuario = Preenche_Usuario(wUsuario)
            Return Usuario
        Else
            Return Nothing
        End If

    End Function

    Public Shared Function Procura_UsuarioKey(varKey As String, ByRef vlADOCom As cBancoDados) As cUsuario

        ' An empty key returns at once, so users whose keystring is blank are never matched here.
        If varKey = "" Then Return Nothing
        Dim wUsuario As DataRow = vlADOCom.FindRow("usuarios", "keystring = '" & SqlTexto(varKey) & "'")

        If Not vlADOCom.vIDNew Then
            Dim Usuario = Preenche_Usuario(wUsuario)
            Return Usuario
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Senha, ContraSenha, Logado and UsoTimeOut keep their defaults. ADM is set only when
    ''' Administrador has text, which CBool converts ("1" or "True" gives True).
    ''' </summary>
    Private Shared Function Preenche_Usuario(varRowUsuario As DataRow) As cUsuario

        Dim User As New cUsuario

        With varRowUsuario
            User.Id = "" & .Item("Id").ToString
            User.TipoEC = "" & .Item("TipoEC").ToString
            User.EmpresaOrigem = "" & .Item("EmpresaOrigem").ToString
            User.EmpresaDestino = "" & .Item("EmpresaDestino").ToString
            User.Codigo = "" & .Item("Codigo").ToString
            User.Nome = "" & .Item("Nome").ToString
            User.Setor = "" & .Item("Setor").ToString
            If .Item("Administrador").ToString <> "" Then User.ADM = CBool(.Item("Administrador").ToString)
            User.Grupo = "" & .Item("Grupo").ToString
            User.KeyString = "" & .Item("keystring").ToString
        End With

        Return User

    End Function

    Public Shared Function Usuario_Acesso(varEmpresaDestino As String, varNomeTela As String, varCodigoFuncao As String, varUsuario As cUsuario, ByRef vlADOCom As cBancoDados) As Boolean

        'Retorna False - Bloquear / Retorna True - Liberar

        Dim permissao As Boolean
        ' Administrators are allowed every function without any lookup, and an empty screen name
        ' is refused.
        If varUsuario.ADM = CBool("1") Then Return True
        If varNomeTela = "" Then Return False

        ' Only EmpresaDestino is passed as parameter @p0; the other values are embedded through
        ' SqlTexto.
        Dim wRow As DataRow = vlADOCom.FindRow("usuarios_acessos", "EmpresaDestino = @p0 and UsuarioId = '" & SqlTexto(varUsuario.Id) & "' and Funcao = '" & SqlTexto(varCodigoFuncao) & "'", varEmpresaDestino)

        ' An existing access row decides directly through TipoAcesso. A new, non-null row means no
        ' access is recorded yet, so the missing setup is created below.
        If Not vlADOCom.vIDNew And Not IsNothing(wRow) Then
            permissao = CBool(wRow.Item("TipoAcesso").ToString)
            Return permissao
        ElseIf Not IsNothing(wRow) Then
            'verificar se o cadastro da tela esta ok
            Dim wRowTela As DataRow = vlADOCom.FindRow("usu_telas", "NomeTela = '" & SqlTexto(varNomeTela) & "'")
            If vlADOCom.vIDNew Then
                wRowTela.Item("NomeTela") = varNomeTela
                vlADOCom.UpdateRow()
            End If
            ' GetRowID after the screen lookup or insert supplies the screen id for the function
            ' lookup.
            Dim wTelaId As Integer = vlADOCom.GetRowID
            Dim wAcessoPadrao As Integer = CInt("0")
            'verificar se o cadastro da funcao na tela esta ok
            Dim wRowFuncao As DataRow = vlADOCom.FindRow("usu_funcoes", "TelaId = '" & wTelaId & "' and CodigoFuncao = '" & SqlTexto(varCodigoFuncao) & "'")
            If vlADOCom.vIDNew Then
                wRowFuncao.Item("TelaId") = wTelaId
                wRowFuncao.Item("CodigoFuncao") = varCodigoFuncao
                wRowFuncao.Item("Descricao") = "-- " & varCodigoFuncao & " --"
                wRowFuncao.Item("ValorPadrao") = wAcessoPadrao
                vlADOCom.UpdateRow()
            Else
                ' A function's ValorPadrao, when present, becomes the default. A newly registered
                ' function gets 0, which CBool turns into False, so unknown functions start
                ' blocked.
                If wRowFuncao.Item("ValorPadrao").ToString <> "" Then wAcessoPadrao = wRowFuncao.Item("ValorPadrao").ToString
            End If

            ' The access row is looked up again after the screen and function writes, filled with
            ' the default and saved, and that same default is returned.
            wRow = vlADOCom.FindRow("usuarios_acessos", "EmpresaDestino = '" & SqlTexto(varEmpresaDestino) & "' and UsuarioId = '" & SqlTexto(varUsuario.Id) & "' and Funcao = '" & SqlTexto(varCodigoFuncao) & "'")
            wRow.Item("EmpresaDestino") = varEmpresaDestino
            wRow.Item("UsuarioId") = varUsuario.Id
            wRow.Item("Funcao") = varCodigoFuncao
            wRow.Item("TipoAcesso") = wAcessoPadrao
            vlADOCom.UpdateRow()

            permissao = CBool(wAcessoPadrao)

            Return permissao
        Else
            Return False
        End If

    End Function

    Public Shared Sub Grava_Log_US(varModulo As String, varTela As String, varEvento As String, Optional varHistorico As String = "")
    End Sub

End Class
