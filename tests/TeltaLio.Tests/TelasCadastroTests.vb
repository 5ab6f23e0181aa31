''' <summary>
''' Users and permissions, the search pop-up, the simple register and the product register, opened
''' from the main window's menu on the test database.
''' </summary>
Public Class TelasCadastroTests

    ''' <summary>
    ''' Typed as Object, so each screen is reached late-bound by name and then assigned to a typed
    ''' local.
    ''' </summary>
    Private ReadOnly Telas As Object = Global.TeltaLio.My.MyProject.Forms

    Public Sub New()
        Ambiente.Prepara()
        ' A fixed CNPJ, because the access checks below are asked per company.
        vgEmpresaDados.CNPJ = "11.222.333/0001-81"
        ' Emptying every user and permission table means each test starts from only the rows
        ' inserted below. Their fixed Ids let later queries name UsuarioId 3 or 4 directly.
        For Each varTabela As String In {"usuarios", "usuarios_acessos", "usu_telas", "usu_funcoes", "usu_setor", "usu_grupos"}
            Executa("Truncate table " & varTabela)
        Next
        Executa("Insert into usuarios (Id, Codigo, Nome, Senha, Administrador, Ativo) values (1, '001', 'Administrador', '6428', 1, 1)")
        Executa("Insert into usu_telas (Id, NomeTela) values (1, 'Cadastro de Clientes')")
        ' Both functions belong to screen 1 and default to 0, so a non-admin has neither until
        ' access is granted.
        Executa("Insert into usu_funcoes (Id, TelaId, CodigoFuncao, Descricao, ValorPadrao) values (1, 1, 'Clientes.Incluir', 'Incluir clientes', 0), (2, 1, 'ClientesAtivo.Atualizar', 'Inativar clientes', 0)")
        Executa("Insert into usu_setor (Setor, TelaId) values ('Vendas', 1)")
        Executa("Insert into usu_grupos (Id, Codigo, Grupo) values (1, '001', 'Balcão')")
        ' Logs in as the administrator directly, without the login window.
        vgUsuario = cUsuario.LoginCodigo("001", cFuncoes.Cripto("1234"), vgADOComLoc)
    End Sub

    ''' <summary>
    ''' Opens the users screen through the main menu, as the program does, and returns the default
    ''' instance it showed.
    ''' </summary>
    Private Function AbreUsuarios() As fUsuarios
        Dim varPrincipal As fPrincipal = Telas.fPrincipal
        varPrincipal.Show()
        varPrincipal.btnMUsuarios.PerformClick()
        Processa()
        Return Telas.fUsuarios
    End Function

    <Fact>
    Sub Usuario_novo_alterado_e_nome_vazio_recusado()
        Dim varTela As fUsuarios = AbreUsuarios()
        ' A save with no name is tried first. It must alert and leave only the administrator row.
        btnGravarSemNome(varTela)
        Digita(varTela.txtNome, "João")
        Digita(varTela.txtSenha, "abc")
        Digita(varTela.txtGrupo, "1")
        varTela.btnGravar.PerformClick()
        ' The new user gets the next code after 001. The group typed as "1" is stored zero-padded
        ' as "001".
        Assert.Equal("002", Valor("Select Codigo from usuarios Where Nome = 'João'"))
        Assert.Equal(cFuncoes.Cripto("abc"), Valor("Select Senha from usuarios Where Nome = 'João'"))
        Assert.Equal("001", Valor("Select Grupo from usuarios Where Nome = 'João'"))

        ' Typing code "2" loads user 002 back into the fields, including the group name looked up
        ' from usu_grupos.
        Digita(varTela.txtCodUsuario, "2")
        Assert.Equal("João", varTela.txtNome.Text)
        Assert.Equal("abc", varTela.txtSenha.Text)
        Assert.Equal("Balcão", varTela.lblGrupo.Text)
        Digita(varTela.txtNome, "João Pedro")
        varTela.chkAtivo.Checked = False
        varTela.btnGravar.PerformClick()
        Assert.Equal("1", Valor("Select count(*) from usuarios Where Nome = 'João Pedro' and Codigo = '002' and Ativo = 0"))
        Assert.NotEqual(cFuncoes.Cripto("abc"), Valor("Select Senha from usuarios Where Codigo = '002'"))

        ' A new code typed after the administrator was shown starts as a plain user.
        Digita(varTela.txtCodUsuario, "1")
        Assert.True(varTela.chkAdmin.Checked)
        Digita(varTela.txtCodUsuario, "7")
        Digita(varTela.txtNome, "Lia")
        varTela.btnGravar.PerformClick()
        Assert.Equal("0", Valor("Select Administrador from usuarios Where Nome = 'Lia'"))
    End Sub

    ''' <summary>
    ''' The count of 1 is the administrator from the constructor, so the rejected save wrote
    ''' nothing.
    ''' </summary>
    Private Sub btnGravarSemNome(varTela As fUsuarios)
        varTela.btnGravar.PerformClick()
        Assert.True(Alertou("Digite um nome."))
        Assert.Equal("1", Valor("Select count(*) from usuarios"))
    End Sub

    <Fact>
    Sub Pesquisa_devolve_o_usuario_escolhido_e_esc_nada()
        ' Carla is the only name containing "Car", which is why the search grid below shows
        ' exactly one row.
        Executa("Insert into usuarios (Id, Codigo, Nome, Ativo) values (5, '005', 'Carla', 1)")
        Dim varTela As fUsuarios = AbreUsuarios()
        ' The steps for the search window are queued before the click at 166 that opens it. That
        ' click comes back with the chosen row copied into the form.
        NoModal(Telas.pGeral, Sub()
                                  Dim varPesquisa As pGeral = Telas.pGeral
                                  Digita(varPesquisa.txtPesquisa, "Car")
                                  Assert.Equal(1, varPesquisa.grdPesquisa.Rows.Count)
                                  varPesquisa.grdPesquisa.CurrentCell = varPesquisa.grdPesquisa.Rows(0).Cells(0)
                                  Processa()
                                  varPesquisa.btnSelecionar.PerformClick()
                              End Sub)
        varTela.btnFindUsuario.PerformClick()
        Assert.Equal("005", varTela.txtCodUsuario.Text)
        Assert.Equal("Carla", varTela.txtNome.Text)

        ' Closing the search with Fechar returns no choice, so the code field ends up empty rather
        ' than keeping 005.
        NoModal(Telas.pGeral, Sub()
                                  Dim varPesquisa As pGeral = Telas.pGeral
                                  Digita(varPesquisa.txtPesquisa, "Adm")
                                  varPesquisa.btnFechar.PerformClick()
                              End Sub)
        varTela.btnFindUsuario.PerformClick()
        Assert.Equal("", varTela.txtCodUsuario.Text)
    End Sub

    <Fact>
    Sub Acesso_concedido_e_o_que_a_permissao_responde()
        ' Bia is a non-admin with a known password, so LoginCodigo can build her user object.
        Executa("Insert into usuarios (Id, Codigo, Nome, Senha, Ativo, Administrador) values (3, '003', 'Bia', '" & cFuncoes.Cripto("x") & "', 1, 0)")
        Executa("Insert into usuarios (Id, Codigo, Nome, Ativo, Administrador) values (4, '004', 'Caio', 1, 0)")
        Dim varBia As cUsuario = cUsuario.LoginCodigo("003", cFuncoes.Cripto("x"), vgADOComLoc)
        Dim varTela As fUsuarios = AbreUsuarios()
        Digita(varTela.txtCodUsuario, "3")
        varTela.btnAAcessos.PerformClick()
        Processa()
        ' The grid has one row per function of the registered screens: two here.
        Assert.Equal(2, varTela.grdAcessos.Rows.Count)
        Dim varLinha As DataGridViewRow = varTela.grdAcessos.Rows.Cast(Of DataGridViewRow).First(Function(varL) varL.Cells("colbCodFuncao").Value.ToString() = "ClientesAtivo.Atualizar")
        varLinha.Cells("colbAcesso").Value = True
        varTela.btnASalvar.PerformClick()
        ' Only the function ticked for Bia answers True; the other keeps its default of 0.
        Assert.True(cUsuario.Usuario_Acesso(vgEmpresaDados.CNPJ, "Cadastro de Clientes", "ClientesAtivo.Atualizar", varBia, vgADOComLoc))
        Assert.False(cUsuario.Usuario_Acesso(vgEmpresaDados.CNPJ, "Cadastro de Clientes", "Clientes.Incluir", varBia, vgADOComLoc))

        ' For Caio, typing user 3 in the copy field shows Bia's name. Saving then copies her
        ' grant, which is checked as a TipoAcesso 1 row for UsuarioId 4.
        Digita(varTela.txtCodUsuario, "4")
        varTela.btnAAcessos.PerformClick()
        Digita(varTela.txtUsuarioC, "3")
        Assert.Equal("Bia", varTela.lblUsuarioC.Text)
        varTela.btnASalvar.PerformClick()
        Assert.Equal("1", Valor("Select count(*) from usuarios_acessos Where UsuarioId = 4 and Funcao = 'ClientesAtivo.Atualizar' and TipoAcesso = 1"))

        Digita(varTela.txtCodUsuario, "3")
        varTela.btnAAcessos.PerformClick()
        ' Reopening Bia's accesses shows the saved tick. Clearing it and saving leaves her no
        ' TipoAcesso 1 rows.
        varLinha = varTela.grdAcessos.Rows.Cast(Of DataGridViewRow).First(Function(varL) varL.Cells("colbCodFuncao").Value.ToString() = "ClientesAtivo.Atualizar")
        Assert.True(CBool(varLinha.Cells("colbAcesso").Value))
        varLinha.Cells("colbAcesso").Value = False
        varTela.btnASalvar.PerformClick()
        Assert.Equal("0", Valor("Select count(*) from usuarios_acessos Where UsuarioId = 3 and TipoAcesso = 1"))

        ' Caio's access in this company does not answer for another one.
        Dim varCaio As cUsuario = cUsuario.Procura_UsuarioID("4", vgADOComLoc)
        ' Caio's grant was saved under vgEmpresaDados.CNPJ, so the same function under another
        ' CNPJ answers False.
        Assert.False(cUsuario.Usuario_Acesso("45.997.418/0001-53", "Cadastro de Clientes", "ClientesAtivo.Atualizar", varCaio, vgADOComLoc))
        Assert.True(cUsuario.Usuario_Acesso(vgEmpresaDados.CNPJ, "Cadastro de Clientes", "ClientesAtivo.Atualizar", varCaio, vgADOComLoc))
    End Sub

    <Fact>
    Sub Cadastro_simples_de_grupos()
        Dim varPrincipal As fPrincipal = Telas.fPrincipal
        varPrincipal.Show()
        varPrincipal.btnMGrupos.PerformClick()
        Processa()
        Dim varTela As fCadastroSimples = Telas.fCadastroSimples
        ' Responde answers each "Aviso" box with OK and counts them. The count of 1 shows that the
        ' empty description was refused once, and no row was added.
        Dim varMensagem As Func(Of Integer) = Responde("Aviso", "OK")
        varTela.btnGravar.PerformClick()
        Assert.Equal(1, varMensagem())
        Assert.Equal("1", Valor("Select count(*) from usu_grupos"))

        Digita(varTela.txtDescricao, "Caixa")
        varTela.btnGravar.PerformClick()
        ' The new group takes the next code after the seeded 001.
        Assert.Equal("002", Valor("Select Codigo from usu_grupos Where Grupo = 'Caixa'"))

        Digita(varTela.txtCodigo, "2")
        ' The focus moves from the code to the description and pending events run before the
        ' record is looked up.
        varTela.txtCodigo.Select() : varTela.txtDescricao.Select() : Processa()
        ' Procura_Registro is called directly so that the fields hold row 002 before it is edited.
        varTela.GetType().GetMethod("Procura_Registro").Invoke(varTela, Nothing)
        Assert.Equal("Caixa", varTela.txtDescricao.Text)
        Digita(varTela.txtDescricao, "Caixa Central")
        varTela.btnGravar.PerformClick()
        Assert.Equal("Caixa Central", Valor("Select Grupo from usu_grupos Where Codigo = '002'"))
        Digita(varTela.txtDescricao, "Estoque")
        varTela.btnGravar.PerformClick()
        ' The rename of 002 changed its row in place, and "Estoque" was added as 003. The rows are
        ' listed in Id order.
        Assert.Equal("001 Balcão;002 Caixa Central;003 Estoque", Valor("Select group_concat(concat_ws(' ', Codigo, Grupo) order by Id separator ';') from usu_grupos"))

        ' A code that is not its row's id: the loaded row is the one saved.
        Executa("Insert into usu_grupos (Id, Codigo, Grupo) values (10, '005', 'Deposito')")
        Digita(varTela.txtCodigo, "5")
        varTela.GetType().GetMethod("Procura_Registro").Invoke(varTela, Nothing)
        Digita(varTela.txtDescricao, "Deposito Sul")
        varTela.btnGravar.PerformClick()
        ' Code 005 sits on Id 10. Four rows with Id 10 renamed show that the save updated the
        ' loaded row rather than adding a row or touching Id 5.
        Assert.Equal("4|Deposito Sul", Valor("Select concat(count(*), '|', max(if(Id = 10, Grupo, ''))) from usu_grupos"))
    End Sub

    <Fact>
    Sub Produtos_registra_as_funcoes_e_aplica_as_permissoes()
        Executa("Insert into usuarios (Id, Codigo, Nome, Senha, Ativo, Administrador) values (6, '006', 'Davi', '" & cFuncoes.Cripto("y") & "', 1, 0)")
        ' Davi is a non-admin with no granted functions, which is why chkAtivo is disabled on the
        ' products screen.
        vgUsuario = cUsuario.LoginCodigo("006", cFuncoes.Cripto("y"), vgADOComLoc)
        Dim varPrincipal As fPrincipal = Telas.fPrincipal
        varPrincipal.Show()
        varPrincipal.btnMProdutos.PerformClick()
        Processa()
        Dim varTela As fCorAzul = Telas.fCorAzul
        Assert.True(varTela.Visible)
        Assert.False(varTela.chkAtivo.Enabled)
        ' Opening the screen registers it once in usu_telas under its title, together with its
        ' four functions in usu_funcoes.
        Assert.Equal("1", Valor("Select count(*) from usu_telas Where NomeTela = '" & varTela.lblTitulo.Text & "'"))
        Assert.Equal("4", Valor("Select count(*) from usu_funcoes Where TelaId = (Select Id from usu_telas Where NomeTela = '" & varTela.lblTitulo.Text & "')"))
        varTela.btnFechar.PerformClick()
        Assert.False(varTela.Visible)
    End Sub

    <Fact>
    Sub Usuario_por_email_id_e_chave()
        Executa("Update usuarios Set Email = 'adm@loja.com' Where Id = 1")
        ' A separate cBancoDados is used for these lookups and disposed at the end.
        Dim varBD As New cBancoDados(Nothing)
        ' A wrong password and an unknown email both give Nothing. The unchanged count shows that
        ' neither attempt added a user.
        Assert.Null(cUsuario.LoginEmail("adm@loja.com", cFuncoes.Cripto("errada"), varBD))
        Assert.Null(cUsuario.LoginEmail("ninguem@loja.com", cFuncoes.Cripto("1234"), varBD))
        Assert.Equal("1", Valor("Select count(*) from usuarios"))
        Dim varUsuario As cUsuario = cUsuario.LoginEmail("adm@loja.com", cFuncoes.Cripto("1234"), varBD)
        Assert.Equal("001", varUsuario.Codigo)
        ' The KeyString of the logged-in user finds that same user again.
        Assert.Equal("Administrador", cUsuario.Procura_UsuarioKey(varUsuario.KeyString, varBD).Nome)
        Assert.Equal("001", cUsuario.Procura_UsuarioID("1", varBD).Codigo)
        Assert.Null(cUsuario.Procura_UsuarioID("99", varBD))
        Assert.Null(cUsuario.Procura_UsuarioKey("nada", varBD))
        ' A user stored with an empty keystring is still not found by an empty key.
        Executa("Insert into usuarios (Codigo, Nome, keystring) values ('002', 'Novo', '')")
        Assert.Null(cUsuario.Procura_UsuarioKey("", varBD))
        varBD.Dispose()
    End Sub

    <Fact>
    Sub Grupo_pela_pesquisa_desfazer_e_fechar()
        Dim varTela As fUsuarios = AbreUsuarios()
        NoModal(Telas.pGeral, Sub()
                                  Dim varPesquisa As pGeral = Telas.pGeral
                                  Processa()
                                  Digita(varPesquisa.txtPesquisa, "Balc")
                                  varPesquisa.grdPesquisa.CurrentCell = varPesquisa.grdPesquisa.Rows(0).Cells(0)
                                  Processa()
                                  varPesquisa.btnSelecionar.PerformClick()
                              End Sub)
        ' The group chosen in the search fills both the code, as 001, and the group name label.
        varTela.btnFindGrupo.PerformClick()
        Assert.Equal("001", varTela.txtGrupo.Text)
        Assert.Equal("Balcão", varTela.lblGrupo.Text)
        Digita(varTela.txtNome, "Rascunho")
        varTela.btnDesfazer.PerformClick()
        Assert.Equal("", varTela.txtNome.Text)
        varTela.btnFechar.PerformClick()
        Processa()
        ' Either outcome counts as closed, whether Fechar disposes the form or only hides it.
        Assert.True(varTela.IsDisposed OrElse Not varTela.Visible)
    End Sub

End Class
