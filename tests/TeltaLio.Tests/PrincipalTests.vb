''' <summary>
''' Drives the login window, the main menu and a backdated copy of the program through their own
''' controls, sharing the global user vgUsuario between steps. The constructor prepares the
''' environment and makes sure user 001 exists, so that each test can log in. The menu test skips
''' the login window and logs in directly with LoginCodigo. Screens come from the My.Forms default
''' instances, which are the ones the program's own code opens. The age test runs a separate copy
''' under mono and watches its windows from outside.
''' </summary>
Public Class PrincipalTests

    Public Sub New()
        Ambiente.Prepara()
        ' Inserting only when the count is "0" lets the constructor run before every test without
        ' adding a second 001 row.
        If Valor("Select count(*) from usuarios Where Codigo = '001'") = "0" Then
            Executa("Insert into usuarios (Codigo, Nome, Senha, Administrador, Ativo) values ('001', 'Administrador', '6428', 1, 1)")
        End If
    End Sub

    <Fact>
    Sub Login_aceita_a_senha_certa_e_recusa_a_errada()
        ' Cleared first, so the Null check after the wrong password proves that this attempt set
        ' no user.
        vgUsuario = Nothing
        Using varLogin As New fLogin
            ' Shown before the clicks because PerformClick does nothing on a control that cannot
            ' be selected.
            varLogin.Show()
            varLogin.txtCodigo.Text = "001"
            varLogin.txtSenha.Text = "9999"
            varLogin.btnEntrar.PerformClick()
            Assert.Null(vgUsuario)
            Assert.Equal("Usuário ou senha inválidos.", varLogin.lblMensagem.Text)
            varLogin.txtSenha.Text = "1234"
            varLogin.btnEntrar.PerformClick()
            Assert.Equal(DialogResult.OK, varLogin.DialogResult)
        End Using
        Assert.Equal("Administrador", vgUsuario.Nome)
        Assert.True(vgUsuario.ADM)
        ' The row was inserted without a keystring, so a non-empty value here was written by the
        ' successful login.
        Assert.NotEqual("", Valor("Select keystring from usuarios Where Codigo = '001'"))
    End Sub

    <Fact>
    Sub Menu_abre_cada_tela_e_login_do_atendente_libera_whats()
        vgUsuario = cUsuario.LoginCodigo("001", cFuncoes.Cripto("1234"), vgADOComLoc)
        Dim varPrincipal As fPrincipal = Global.TeltaLio.My.MyProject.Forms.fPrincipal
        varPrincipal.Show()
        varPrincipal.btnMHome.PerformClick()
        Processa()
        Dim varInicio As fBodyAInicio = Global.TeltaLio.My.MyProject.Forms.fBodyAInicio
        Assert.True(varInicio.Visible)
        Assert.False(varPrincipal.btnMWhats.Enabled)
        Assert.False(varPrincipal.btnMSIWeb.Enabled)

        ' Entering with no attendant chosen leaves WhatsApp locked. Only after an attendant is
        ' selected does the menu enable both buttons and switch to the WhatsApp screen.
        varInicio.btnEntrar.PerformClick()
        Assert.False(varPrincipal.btnMWhats.Enabled)
        varInicio.cboAtendente.Items.Add("Maria")
        varInicio.cboAtendente.SelectedIndex = varInicio.cboAtendente.Items.Count - 1
        varInicio.btnEntrar.PerformClick()
        Processa()
        Assert.True(varPrincipal.btnMWhats.Enabled)
        Assert.True(varPrincipal.btnMSIWeb.Enabled)
        Assert.Equal("Maria", varPrincipal.btnUser.Text)
        Assert.True(Global.TeltaLio.My.MyProject.Forms.fBodyWhats.Visible)
        Assert.False(varInicio.Visible)

        ' The buttons are clicked in this order, so Produtos comes last. Its screen fCorAzul stays
        ' visible, the Usuarios screen opened earlier has been replaced, and Grupos has left the
        ' simple register set to usu_grupos.
        For Each varPar In {Tuple.Create(Of Button, Form)(varPrincipal.btnMSIWeb, Nothing), Tuple.Create(Of Button, Form)(varPrincipal.btnMConfig, Nothing),
                            Tuple.Create(Of Button, Form)(varPrincipal.btnMUsuarios, Nothing), Tuple.Create(Of Button, Form)(varPrincipal.btnMGrupos, Nothing),
                            Tuple.Create(Of Button, Form)(varPrincipal.btnMProdutos, Nothing)}
            varPar.Item1.PerformClick()
            Processa()
        Next
        Assert.True(Global.TeltaLio.My.MyProject.Forms.fCorAzul.Visible)
        Assert.False(Global.TeltaLio.My.MyProject.Forms.fUsuarios.Visible)
        Assert.Equal("usu_grupos", Global.TeltaLio.My.MyProject.Forms.fCadastroSimples.vTabela)
        ' Clicking Usuarios again reverses the pair: opening one menu screen hides the one shown
        ' before.
        varPrincipal.btnMUsuarios.PerformClick()
        Processa()
        Assert.True(Global.TeltaLio.My.MyProject.Forms.fUsuarios.Visible)
        Assert.False(Global.TeltaLio.My.MyProject.Forms.fCorAzul.Visible)
    End Sub

    <Fact>
    Sub Exe_vencido_encerra_o_programa()
        ' A copy of the program whose .exe is dated 60 days ago: the age check shows its message and ends it.
        Dim varPasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "teltalio-idade")
        ' The folder from an earlier run is removed first, because File.Copy without overwrite
        ' throws on a file that already exists.
        If IO.Directory.Exists(varPasta) Then IO.Directory.Delete(varPasta, True)
        IO.Directory.CreateDirectory(varPasta)
        For Each varArquivo As String In IO.Directory.GetFiles(App_Path())
            IO.File.Copy(varArquivo, IO.Path.Combine(varPasta, IO.Path.GetFileName(varArquivo)))
        Next
        ' Only the .exe is backdated, to 60 days before now.
        IO.File.SetLastWriteTime(IO.Path.Combine(varPasta, "TeltaLio.exe"), Date.Now.AddDays(-60))
        Dim varProcesso As Process = Process.Start(New ProcessStartInfo("bash", "-c ""mono TeltaLio.exe > saida.txt 2>&1""") With {.WorkingDirectory = varPasta, .UseShellExecute = False})
        ' If no "Aviso" window gets closed, the captured console output of the copy becomes the
        ' failure message.
        Assert.True(FechaJanela("Aviso"), IO.File.ReadAllText(IO.Path.Combine(varPasta, "saida.txt")))
        Assert.True(varProcesso.WaitForExit(15000))
        ' An empty search result means no window matching "Identifica" was left open after the
        ' exit.
        Assert.Equal("", Xdotool("search --name ""Identifica""").Trim())
    End Sub

End Class
