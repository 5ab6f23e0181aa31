''' <summary>
''' The tests' second process, for the jobs that end the program with End (mono
''' TeltaLio.Tests.exe job ...), on the tests' Veltatia.ini and database:
''' "salvar server database" shows the terminal form as a failed connection at the start leaves
''' it, types the server and database and presses Salvar;
''' "encerrar" presses the home's Encerrar twice, answering No and then Yes; it exits with 2 when
''' No did not keep the program and 1 when Yes did not end it;
''' "identificar" starts the terminal identification with no CNPJ registered and closes the form
''' it opens; it exits with 1 when closing did not end the program;
''' "deslogar", started by faketime before 12:25, signs an attendant in on the home and runs its
''' clock past 12:25; it exits with 0 when the clock shows the time and the attendant was logged
''' out once, and that signing in again within that minute keeps the attendant in.
''' </summary>
Module Filho

    Sub Main(varArgumentos As String())
        Ambiente.Prepara()
        Dim varTelas As Object = Global.TeltaLio.My.MyProject.Forms
        Select Case varArgumentos(0)
            Case "salvar"
                Dim varTela As fTerminal = varTelas.fTerminal
                varTela.Show()
                varTela.tabAbas.SelectedTab = varTela.TabPage2
                varTela.txtBancoDados.Enabled = True : varTela.txtIPServer.Enabled = True : varTela.btnSalvaINI.Visible = True
                varTela.txtIPServer.Text = varArgumentos(1)
                varTela.txtBancoDados.Text = varArgumentos(2)
                varTela.btnSalvaINI.PerformClick()
            Case "encerrar"
                Dim varPrincipal As fPrincipal = varTelas.fPrincipal
                varPrincipal.Show()
                varPrincipal.btnMHome.PerformClick()
                Dim varInicio As fBodyAInicio = varTelas.fBodyAInicio
                Dim varNao As Func(Of Integer) = Responde("Encerramento", "No")
                varInicio.btnEncerrar.PerformClick()
                If varNao() <> 1 OrElse Not varInicio.Visible Then Environment.Exit(2)
                Responde("Encerramento", "Yes")
                varInicio.btnEncerrar.PerformClick()
                Environment.Exit(1)
            Case "identificar"
                Dim varTerminal As fTerminal = varTelas.fTerminal
                ConfigSet(App_Path() & "\Veltatia.ini", "Veltatia", "CNPJ", cFuncoes.Cripto("*semcnpj*"))
                NoModal(varTerminal, Sub() varTerminal.btnFechar.PerformClick())
                varTerminal.Identifica_Terminal(New Label)
                Environment.Exit(1)
            Case "deslogar"
                Dim varPrincipal As fPrincipal = varTelas.fPrincipal
                Dim varInicio As fBodyAInicio = EntraAtendente("Maria")
                Dim varFim As Date = Date.Today.AddHours(12).AddMinutes(25).AddSeconds(3)
                Do While Date.Now < varFim
                    Processa()
                Loop
                Dim varLinhas As Func(Of Integer) = Function() varInicio.lstAtividades.Items.Cast(Of Object).Count(Function(varItem) varItem.ToString().EndsWith(" - Auto deslogado"))
                Dim varDeslogou As Boolean = varLinhas() = 1 AndAlso Not varPrincipal.btnMWhats.Enabled AndAlso Not varPrincipal.btnMSIWeb.Enabled AndAlso varInicio.Visible AndAlso CDate(varInicio.lblHora.Text) > varFim.AddSeconds(-3)
                EntraAtendente("Maria")
                varFim = varFim.AddSeconds(3)
                Do While Date.Now < varFim
                    Processa()
                Loop
                Environment.Exit(If(varDeslogou AndAlso varPrincipal.btnMWhats.Enabled AndAlso varLinhas() = 1, 0, 1))
        End Select
    End Sub

    ''' <summary>
    ''' Starts the second process; with varHora, its clock starts at that time today.
    ''' </summary>
    Public Function Inicia(varArgumentos As String, Optional varHora As String = Nothing) As Process
        Dim varComando As String = "mono TeltaLio.Tests.exe " & varArgumentos
        If varHora <> "" Then varComando = "faketime """ & Date.Today.ToString("yyyy-MM-dd ") & varHora & """ " & varComando
        Return Process.Start(New ProcessStartInfo("bash", "-c '" & varComando & "'") With {.WorkingDirectory = App_Path(), .UseShellExecute = False})
    End Function

End Module
