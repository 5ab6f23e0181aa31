''' <summary>
''' The tests' second process, for the jobs that end the program with End (mono
''' TeltaLio.Tests.exe job ...), on the tests' Veltatia.ini and database:
''' "salvar server database" shows the terminal form as a failed connection at the start leaves
''' it, types the server and database and presses Salvar;
''' "encerrar" presses the home's Encerrar twice, answering No and then Yes; it exits with 2 when
''' No did not keep the program and 1 when Yes did not end it.
''' </summary>
Module Filho

    Sub Main(varArgumentos As String())
        Ambiente.Prepara()
        ' The connection's finalizer at exit would start MySql.Data's pool manager, which Mono
        ' refuses while shutting down (exit code 255): start it now.
        MySql.Data.MySqlClient.MySqlConnection.ClearAllPools()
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
        End Select
    End Sub

    Public Function Inicia(varArgumentos As String) As Process
        Return Process.Start(New ProcessStartInfo("mono", "TeltaLio.Tests.exe " & varArgumentos) With {.WorkingDirectory = App_Path(), .UseShellExecute = False})
    End Function

End Module
