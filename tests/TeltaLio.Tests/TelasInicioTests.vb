''' <summary>
''' Home, WhatsApp, vendor panel and terminal identification, as the main window opens them; the
''' billing and licence answers come from the web stand-in.
''' </summary>
Public Class TelasInicioTests

    ''' <summary>
    ''' Typed as Object, so screens are reached late-bound by name.
    ''' </summary>
    Private ReadOnly Telas As Object = Global.TeltaLio.My.MyProject.Forms

    Public Sub New()
        Ambiente.Prepara()
        vgEmpresaDados.CNPJ = "11.222.333/0001-81"
        ' An admin user is built in memory; these tests do not log in through the database.
        vgUsuario = New cUsuario With {.ADM = True, .Codigo = "001"}
    End Sub

    ''' <summary>
    ''' Runs the forms' events until the condition holds or the seconds pass.
    ''' </summary>
    Private Function Espera(varCondicao As Func(Of Boolean), varSegundos As Double) As Boolean
        ' The deadline is fixed once. The loop runs events until the condition holds or the
        ' deadline passes.
        Dim varFim As Date = Date.Now.AddSeconds(varSegundos)
        Do Until varCondicao() OrElse Date.Now > varFim
            Processa()
        Loop
        ' Evaluated again after the loop, so a condition that became true during the last Processa
        ' still counts.
        Return varCondicao()
    End Function

    ''' <summary>
    ''' Opens the conversation on the WhatsApp Web stand-in ("" closes it), as a person trying it does.
    ''' </summary>
    Private Sub AbreConversa(varNome As String)
        Using varWeb As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
            varWeb.UploadString(Environment.GetEnvironmentVariable("http_proxy") & "/_standin/whatsapp", varNome)
        End Using
    End Sub

    <Fact>
    Sub Whats_lista_cada_conversa_aberta_uma_vez()
        Dim varPrincipal As fPrincipal = Telas.fPrincipal
        EntraAtendente("Maria")
        ' Cleared first, so the list holds only the conversations opened here.
        varPrincipal.lstContatos.Items.Clear()
        varPrincipal.btnMWhats.PerformClick()
        Processa()
        Dim varWhats As fBodyWhats = Telas.fBodyWhats
        ' "João Pereira" is opened twice, and "Ana" only shares a prefix with "Ana Lima". The
        ' expected list keeps three distinct names, in the order they were first opened.
        For Each varNome As String In {"João Pereira", "Ana Lima", "João Pereira", "Ana"}
            AbreConversa(varNome)
            ' Each conversation must reach the button text within 5 seconds before the next one is
            ' opened.
            Assert.True(Espera(Function() varWhats.btnContato.Text = "Whats - " & varNome, 5))
        Next
        AbreConversa("")
        ' Each list item carries an 11-character prefix before the contact name, which
        ' Substring(11) strips.
        Assert.Equal("João Pereira|Ana Lima|Ana", String.Join("|", varPrincipal.lstContatos.Items.Cast(Of String).Select(Function(varItem) varItem.Substring(11))))
        ' Three contacts stay under the threshold at which lblLancar appears.
        Assert.False(varPrincipal.lblLancar.Visible)
    End Sub

    <Fact>
    Sub Contatos_demais_mostram_lancar_cada_vez_mais_forte()
        Dim varPrincipal As fPrincipal = Telas.fPrincipal
        Dim varWhats As fBodyWhats = Telas.fBodyWhats
        varPrincipal.Show()
        varPrincipal.lstContatos.Items.Clear()
        For varN As Integer = 1 To 21
            ' Setting the contact label adds an entry. Two-digit numbers keep all 21 names
            ' distinct.
            varWhats.lblContato.Text = "Contato " & varN.ToString("00")
            ' The label is hidden for contacts 1 to 10 and visible from the 11th on. Its font size
            ' is 11 at that point, and its text turns yellow by the 16th.
            Assert.Equal(varN > 10, varPrincipal.lblLancar.Visible)
            If varN = 11 Then Assert.Equal(11, varPrincipal.lblLancar.Font.Size)
            If varN = 16 Then Assert.Equal(Color.Yellow, varPrincipal.lblLancar.ForeColor)
        Next
        ' By the 21st contact the colours have swapped, giving a yellow background with FireBrick
        ' text.
        Assert.Equal(Color.Yellow, varPrincipal.lblLancar.BackColor)
        Assert.Equal(Color.FireBrick, varPrincipal.lblLancar.ForeColor)
    End Sub

    <Fact>
    Sub Logout_automatico_uma_vez()
        ' The scenario runs in a second process, which must exit with code 0 within 30 seconds.
        Dim varProcesso As Process = Filho.Inicia("deslogar", "12:24:58")
        Assert.True(varProcesso.WaitForExit(30000))
        Assert.Equal(0, varProcesso.ExitCode)
    End Sub

    <Fact>
    Sub Painel_mostra_a_conta_vencida_e_o_pix()
        Dim varPainel As fBodyVeltatia = Telas.fBodyVeltatia
        cForms.openChildForm(varPainel)
        Processa()
        ' Both sides are compared in the short date format, so only the date itself matters: five
        ' days before today.
        Assert.Equal(Date.Today.AddDays(-5).ToString("d"), CDate(varPainel.lblVencimento.Text).ToString("d"))
        Assert.Equal("Vencido", varPainel.LblVencendo.Text)
        Assert.True(varPainel.btnManutencao.Enabled)
        varPainel.btnPIX.PerformClick()
        Assert.NotNull(varPainel.picPIX.Image)
    End Sub

    <Fact>
    Sub Painel_abre_o_terminal_que_so_se_esconde()
        Dim varPainel As fBodyVeltatia = Telas.fBodyVeltatia
        cForms.openChildForm(varPainel)
        Processa()
        varPainel.btnTerminal.PerformClick()
        Processa()
        Dim varTerminal As fTerminal = Telas.fTerminal
        Assert.True(varTerminal.Visible)
        ' Opened from the panel, the terminal hides its Encerrar button and closes by hiding, not
        ' disposing.
        Assert.False(varTerminal.btnAEncerrar.Visible)
        varTerminal.btnFechar.PerformClick()
        Assert.False(varTerminal.Visible)
    End Sub

    <Fact>
    Sub Encerrar_pergunta_e_no_sim_termina()
        Dim varProcesso As Process = Filho.Inicia("encerrar")
        Assert.True(varProcesso.WaitForExit(20000))
        Assert.Equal(0, varProcesso.ExitCode)
    End Sub

    <Fact>
    Sub Aviso_de_conta_e_pagar_depois()
        ' Emptying configpn removes any AvisoVencimento record left by an earlier run.
        Executa("Delete from configpn")
        vgNTerminal = "001"
        Dim varTerminal As fTerminal = Telas.fTerminal
        Dim varAberturas As Integer = 0
        ' This timer's ticks run only while BuscaContaAPI pumps messages. Each tick answers a
        ' visible terminal once by pressing Pagar depois.
        Dim varTimer As New Timer With {.Interval = 200}
        AddHandler varTimer.Tick, Sub()
                                      If Not varTerminal.Visible Then Exit Sub
                                      varAberturas += 1
                                      Assert.Equal("Vencido", varTerminal.lblVencendo.Text)
                                      Assert.Equal(varTerminal.TabPage3, varTerminal.tabAbas.SelectedTab)
                                      varTerminal.btnPagarDepois.PerformClick()
                                  End Sub
        varTimer.Start()
        varTerminal.BuscaContaAPI()
        varTerminal.BuscaContaAPI()
        varTimer.Stop()
        ' Of the two calls, only the first showed the notice. The record it saved kept the second
        ' call from showing it again.
        Assert.Equal(1, varAberturas)
        ' The saved value begins with the digits of the due date shown, followed by "-".
        Assert.StartsWith(cFormat.Somente_Numero(varTerminal.lblVencimento.Text, "") & "-",
                          Valor("Select Valor from configpn Where N_Terminal = '001' and Codigo = 'AvisoVencimento'"))
    End Sub

    <Fact>
    Sub Inicio_sem_cnpj_pede_e_fechar_termina()
        Dim varProcesso As Process = Filho.Inicia("identificar")
        Assert.True(varProcesso.WaitForExit(20000))
        Assert.Equal(0, varProcesso.ExitCode)
    End Sub

    <Fact>
    Sub Registro_recusado_e_cnpj_errado()
        Dim varIni As String = App_Path() & "\Veltatia.ini"
        ' The ini holds "-" as its CNPJ, so any successful registration would have replaced it.
        ConfigSet(varIni, "Veltatia", "CNPJ", "-")
        vgEmpresaDados.CNPJ = ""
        Dim varTerminal As fTerminal = Telas.fTerminal
        ' This CNPJ differs from the accepted one only in its last digit and is refused as an
        ' error. The valid one is then not found, and the ini keeps "-".
        varTerminal.txtCNPJ.Text = "11.222.333/0001-80"
        varTerminal.Registra_Terminal()
        Assert.True(Alertou("Erro no CNPJ"))
        varTerminal.txtCNPJ.Text = "11.222.333/0001-81"
        varTerminal.Registra_Terminal()
        Assert.True(Alertou("CNPJ não encontrado."))
        Assert.Equal("-", ConfigGet(varIni, "Veltatia", "CNPJ", ""))
    End Sub

    <Fact>
    Sub Instalar_servidor_sem_download_avisa()
        Dim varTerminal As fTerminal = Telas.fTerminal
        varTerminal.Show()
        varTerminal.tabAbas.SelectedTab = varTerminal.TabPage2
        Assert.False(varTerminal.btnServidor.Visible)
        ' OnDoubleClick is protected, so it is reached through reflection to double-click Label14,
        ' which reveals btnServidor.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTerminal.Label14, {EventArgs.Empty})
        Assert.True(varTerminal.btnServidor.Visible)
        ' The confirmation is answered Yes and the notice OK. Each must appear exactly once before
        ' the status shows the install failed.
        Dim varConfirma As Func(Of Integer) = Responde("Confirmação IMPORTANTE", "Yes")
        Dim varAviso As Func(Of Integer) = Responde("Aviso", "OK")
        varTerminal.btnServidor.PerformClick()
        Assert.Equal(1, varConfirma())
        Assert.Equal(1, varAviso())
        Assert.Equal("**Erro : servidor NÃO instalado.", varTerminal.lblStatus.Text)
    End Sub

    <Fact>
    Sub Salvar_grava_servidor_e_banco_no_ini()
        ' Salvar ends the program, so Filho presses it in a second process on this folder's ini.
        Dim varIni As String = App_Path() & "\Veltatia.ini"
        ' Saving ends the program, so the child process runs it with this IP and test database
        ' while the parent closes its "Aviso" window.
        Dim varProcesso As Process = Filho.Inicia("salvar 127.0.0.1 " & BancoTeste)
        Assert.True(FechaJanela("Aviso"))
        Assert.True(varProcesso.WaitForExit(15000))
        Assert.Equal(0, varProcesso.ExitCode)
        Assert.Equal("127.0.0.1", ConfigGet(varIni, "Veltatia", "IPServidor", ""))
        Assert.Equal(BancoTeste, ConfigGet(varIni, "Veltatia", "BDCliente", ""))
        ' The saved settings must let a new connection open the database.
        Assert.True(New cBancoDados(Nothing).OpenBD(""))
    End Sub

End Class
