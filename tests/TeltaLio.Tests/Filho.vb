''' <summary>
''' The tests' second process, for the jobs that end the program with End:
''' "mono TeltaLio.Tests.exe salvar server database" shows the terminal form as a failed
''' connection at the start leaves it, types the server and database and presses Salvar.
''' </summary>
Module Filho

    Sub Main(varArgumentos As String())
        Dim varTela As fTerminal = Global.TeltaLio.My.MyProject.Forms.fTerminal
        varTela.Show()
        varTela.tabAbas.SelectedTab = varTela.TabPage2
        varTela.txtBancoDados.Enabled = True : varTela.txtIPServer.Enabled = True : varTela.btnSalvaINI.Visible = True
        varTela.txtIPServer.Text = varArgumentos(1)
        varTela.txtBancoDados.Text = varArgumentos(2)
        varTela.btnSalvaINI.PerformClick()
    End Sub

End Module
