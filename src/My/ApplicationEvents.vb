Namespace My

    ''' <summary>
    ''' The start, before the main window takes over: version, update and age check, terminal
    ''' identification (licence, database, tables, company), then the sign-in.
    ''' </summary>
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim vAssembly As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
            vgVersaoNome = IO.Path.GetFileNameWithoutExtension(vAssembly.Location)
            vgVersaoBuild = vAssembly.GetName().Version.ToString()

            fPrincipal.Show()
            Dim vLblStatus As Label = fPrincipal.lblStatus
            vLblStatus.Text = "Verificando atualizações..."
            Application.DoEvents()
            mSistema.Verifica_AtualizaoEXE(vLblStatus)
            fTerminal.Identifica_Terminal(vLblStatus)

            vLblStatus.Text = "Login..."
            If Not fLogin.Entra() Then
                e.Cancel = True
                Exit Sub
            End If
            mBDRaldevel.LoginVeltatia()
            vLblStatus.Text = ""
            fPrincipal.btnMHome.PerformClick()
        End Sub

    End Class

End Namespace
