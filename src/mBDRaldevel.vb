''' <summary>
''' Loads company data into vgEmpresaDados, identifies this workstation as a numbered terminal,
''' starts a login call on a web service, and reads or writes configuration values, all through the
''' shared vgADOComLoc object. PNNumeroTerminal caches the terminal number in vgNTerminal.
''' LoginVeltatia uses it, and so does Config_VeltaTia2 when a terminal-specific setting is
''' requested. Each lookup goes through FindRow, whose vIDNew flag tells whether the row holds
''' stored values or must be filled in, and UpdateRow then saves the row.
''' </summary>
Module mBDRaldevel

    Sub Empresa_Dados(Optional varCodigo As String = "")

        ' The object is replaced before the query, so if no company is found it stays a fresh
        ' NFeEmitente rather than keeping earlier data.
        vgEmpresaDados = New NFeEmitente

        vgADOComLoc.OpenBD("")
        ' The municipality code comes from a left join on UF concatenated with the municipality
        ' name, so a company without a matching municipality still loads.
        Dim vSql As String = "Select empresas.*, nfe_municipios.codigo as CodigoMunicipio from empresas Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(empresas.uf, empresas.municipio) " & _
                             " Where "
        ' Without a code, the company with Id 1 is loaded; a given code is escaped and matched
        ' against empresas.Codigo instead.
        Dim vWhere As String = "empresas.Id = '1'"
        If varCodigo <> "" Then
            vWhere = "empresas.Codigo = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(varCodigo) & "'"
        End If

        vSql &= vWhere
        Dim vRow As DataRow = vgADOComLoc.FindRow(vSql)
        ' A new (unsaved) row or no row leaves the object's defaults and vgEmpresaCodigo
        ' unchanged.
        If vgADOComLoc.vIDNew = True Or IsNothing(vRow) Then
            Exit Sub
        End If

        ' CNPJ is read from the CPF column.
        vgEmpresaDados.CNPJ = vRow("CPF").ToString
        vgEmpresaDados.Nome = vRow("Nome").ToString
        vgEmpresaDados.NomeFantasia = vRow("NomeFantasia").ToString
        vgEmpresaDados.CEP = vRow("CEP").ToString
        vgEmpresaDados.CRT = vRow("CRT").ToString
        vgEmpresaDados.End_Bairro = vRow("Bairro").ToString
        vgEmpresaDados.End_Complemento = vRow("Complemento").ToString
        vgEmpresaDados.End_Numero = vRow("Numero").ToString
        vgEmpresaDados.End_Rua = vRow("Endereco").ToString
        vgEmpresaDados.E_mail = vRow("E_mail").ToString
        vgEmpresaDados.InscricaoEstadual = vRow("InscricaoEstadual").ToString
        vgEmpresaDados.InscricaoMunicipal = vRow("InscricaoMunicipal").ToString
        ' Seven characters starting at index 4 are passed to cFuncoes.DesCripto, so the column
        ' value must be at least 11 characters long or Substring throws.
        vgEmpresaDados.CodigoMunicipio = cFuncoes.DesCripto(vRow("CodigoMunicipio").ToString.Substring(4, 7))
        vgEmpresaDados.Municipio = vRow("Municipio").ToString
        vgEmpresaDados.Pais = "Brasil"
        vgEmpresaDados.RegimeApuracao = vRow("RegimeApuracao").ToString
        vgEmpresaDados.Site = vRow("HTTP").ToString
        vgEmpresaDados.Telefone = vRow("Telefone").ToString
        vgEmpresaDados.UF = vRow("UF").ToString
        vgEmpresaDados._Apelido = vRow("ApelidoPasta").ToString
        vgEmpresaDados.RegimeICMSST = "1"

        vgEmpresaCodigo = vRow("Codigo").ToString
        vgEmpresaDados.CodigoLoja = vgEmpresaCodigo
    End Sub

    Class EmpresaDados

        Public _Apelido As String = ""
        Public Nome As String = ""
        Public NomeFantasia As String = ""
        Public CNPJ As String = ""
        Public Municipio As String = ""
        Public End_Rua As String = ""
        Public End_Numero As String = ""
        Public End_Bairro As String = ""
        Public End_Complemento As String = ""
        Public UF As String = ""
        Public Pais As String = ""
        Public Telefone As String = ""
        Public CRT As String = ""
        Public RegimeApuracao As String
        Public InscricaoEstadual As String = ""
        Public InscricaoMunicipal As String = ""
        Public CEP As String = ""
        Public Fax As String = ""
        Public E_mail As String = ""
        Public Site As String = ""
    End Class

    Sub LoginVeltatia()
        Dim vNTerminal As String = PNNumeroTerminal(False)
        Dim vChave As String = cWinInfo.GetWindowsInstalCryptography()
        Dim vCNPJ As String = vgEmpresaDados.CNPJ
        Dim vUsuario As String = vgUsuario.Codigo
        Try
            Dim vPont As New pWSVersao.WSVersaoSoapClient
            ' LoginAsync is started but not awaited. Exceptions raised while creating the client
            ' or starting the call are discarded, so the caller continues regardless.
            vPont.LoginAsync(vCNPJ, vNTerminal, vUsuario, vgVersaoNome, vgVersaoBuild, vChave, "")
        Catch ex As Exception

        End Try
    End Sub
    Function PNNumeroTerminal(varSet As Boolean) As String
        ' The cached number is returned unless it is empty or varSet is True.
        If vgNTerminal <> "" And varSet = False Then
            Return vgNTerminal
        Else
            If IsNothing(vgADOComLoc) Then
                vgADOComLoc = New cBancoDados(Nothing)
            End If
            vgADOComLoc.OpenBD("")

            ' Terminal rows are matched on the Windows installation value returned by cWinInfo.
            Dim vNumTerminal As DataRow = vgADOComLoc.FindRow("terminais", "WinCrypto = '" & cWinInfo.GetWindowsInstalCryptography & "'")
            If IsNothing(vNumTerminal) Then
                Return Nothing
            End If

            If vgADOComLoc.vIDNew Then
                ' A new row is numbered as GetRowID plus one and formatted by cFormat.Digito3;
                ' multiplying by 1 makes the addition numeric.
                vNumTerminal("N_Terminal") = cFormat.Digito3((vgADOComLoc.GetRowID * 1) + 1)
                vNumTerminal("WinCrypto") = cWinInfo.GetWindowsInstalCryptography
                vgADOComLoc.UpdateRow()
            Else
                ' With varSet, the number already held in vgNTerminal is written to the existing
                ' row, reformatted through Digito3.
                If vgNTerminal <> "" And varSet = True Then
                    vNumTerminal("N_Terminal") = cFormat.Digito3(vgNTerminal)
                    vgADOComLoc.UpdateRow()
                End If

            End If
            ' The cache is refreshed from the row on every path that reaches this line.
            vgNTerminal = vNumTerminal("N_Terminal").ToString
            Return vgNTerminal
        End If

    End Function

    Public Function Config_VeltaTia2(varCodigo As String, ByVal ValorDefault As String, Optional varCfgLocal As Boolean = False, Optional varSET As Boolean = False)

        ' Global settings use the terminal key "*"; varCfgLocal scopes the lookup to this
        ' terminal's number instead.
        Dim vTerminalCFG As String = ""
        Dim vReturno As String = ""
        If varCfgLocal Then
            vTerminalCFG = PNNumeroTerminal(False)
        Else
            vTerminalCFG = "*"
        End If

        vgADOComLoc.OpenBD("")
        Dim vConfigPN As DataRow = vgADOComLoc.FindRow("configpn", "N_Terminal = '" & vTerminalCFG & "' and Codigo = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(varCodigo, "")) & "'")

        ' A missing row shows a message and returns the default without writing anything.
        If IsNothing(vConfigPN) Then
            MsgBox("Problemas com configuração." & vbNewLine & varCodigo, vbCritical, "Aviso")
            Return ValorDefault
        Else
            If vgADOComLoc.vIDNew = False Then
                vReturno = vConfigPN("Valor").ToString
            Else
                ' A new row is filled with the default, so later calls read that value back.
                vReturno = ValorDefault
                vConfigPN("N_Terminal") = vTerminalCFG
                vConfigPN("Codigo") = varCodigo
                vConfigPN("Valor") = ValorDefault
            End If

            ' Every successful call stamps DataUsuIND with the current date as an eight-digit
            ' yyyyMMdd string, so each read also writes to the database.
            vConfigPN("DataUsuIND") = Format(Date.Now, "yyyyMMdd")
            ' varSET overwrites the stored value with ValorDefault and returns that default.
            If varSET Then
                vReturno = ValorDefault
                vConfigPN("Valor") = ValorDefault
            End If
            vgADOComLoc.UpdateRow()
            Return vReturno
        End If

    End Function

End Module
