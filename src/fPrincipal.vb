''' <summary>
''' Drives the main window's title bar and menu buttons. Dragging pnlTitulo or lblTitulo moves the
''' window: the Static fields hold the cursor's spot while no button is down, and with one pressed
''' the form shifts by the cursor's offset from it, so a grab at X 40 moved to X 55 adds 15 to Left
''' and puts the cursor back at 40. Close and minimize act on this window, and each menu button
''' hands a default-instance body form to cForms.openChildForm, which hides the previous body and
''' makes fPrincipal its owner. The groups button first sets fCadastroSimples to table usu_grupos
''' and field Grupo.
''' </summary>
Public Class fPrincipal

#Region "movimenta Form e aba Titulo"
    Private Sub pnlTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitulo.MouseMove, lblTitulo.MouseMove
        Static ClickAnteriorX As Single
        Static ClickAnteriorY As Single
        If e.Button = Windows.Forms.MouseButtons.None Then
            ClickAnteriorX = e.X
            ClickAnteriorY = e.Y
        Else
            Me.Left += e.X - ClickAnteriorX
            Me.Top += e.Y - ClickAnteriorY
        End If
    End Sub
#End Region

#Region "botões"
    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

    Private Sub btnMin_Click(sender As Object, e As EventArgs) Handles btnMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnMHome_Click(sender As Object, e As EventArgs) Handles btnMHome.Click
        cForms.openChildForm(fBodyAInicio)
    End Sub

    Private Sub btnMWhats_Click(sender As Object, e As EventArgs) Handles btnMWhats.Click
        cForms.openChildForm(fBodyWhats)
    End Sub

    Private Sub btnMSIWeb_Click(sender As Object, e As EventArgs) Handles btnMSIWeb.Click
        cForms.openChildForm(fBodyVeltatia)
    End Sub

    Private Sub btnMConfig_Click(sender As Object, e As EventArgs) Handles btnMConfig.Click
        cForms.openChildForm(fConfig)
    End Sub

    Private Sub btnMUsuarios_Click(sender As Object, e As EventArgs) Handles btnMUsuarios.Click
        cForms.openChildForm(fUsuarios)
    End Sub

    Private Sub btnMGrupos_Click(sender As Object, e As EventArgs) Handles btnMGrupos.Click
        fCadastroSimples.vTabela = "usu_grupos"
        fCadastroSimples.vCampoDescricao = "Grupo"
        cForms.openChildForm(fCadastroSimples)
    End Sub

    Private Sub btnMProdutos_Click(sender As Object, e As EventArgs) Handles btnMProdutos.Click
        cForms.openChildForm(fCorAzul)
    End Sub
#End Region

End Class
