Public Class fCorAzul
    Private vLoad As Boolean = False                                                    ' Variavel que controla se os paramentros deste form ja foram carregados
    Dim vlADOCom As cBancoDados                                                         ' Classe de conexao com o BD
    Dim varValorAnteriorCell As String                                                  ' Variavel de controle de valores digitados na celula do grid, para controlar repetição  
    Private vPermissoes As New cPermissoes                                              ' Carrega as classes das permissoes

    '04/10/2023
    ' Movimento dos formularios atraves do titulo do form
    Private Sub lblTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTitulo.MouseMove
        ' Static keeps X and Y between events. With no button held they record where the pointer
        ' sits on the title; while a button is held the form moves by the pointer's offset from
        ' that spot. Example: grabbed at X=100, pointer now at X=112, so Left grows by 12.
        Static X!, Y!                                                                   ' Variavel da localizacao X e Y do evento do MOUSE

        If e.Button = MouseButtons.None Then                                            ' Se não estiver apertando o MOUSE
            X = e.X                                                                    ' Valor X recebe localizacao do MOUSE no campo x
            Y = e.Y                                                                     ' Valor Y recebe localizacao do MOUSE no campo y
        Else
            Me.Left += e.X - X
            Me.Top += e.Y - Y
        End If
    End Sub
    ''' <summary>
    ''' This handler keeps its own static pair, separate from the label's, so each control tracks
    ''' its own grab point.
    ''' </summary>
    Private Sub pnlTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitulo.MouseMove
        Static X!, Y!                                                                   ' Variavel da localizacao X e Y do evento do MOUSE
        If e.Button = MouseButtons.None Then                                            ' Se não estiver apertando o MOUSE
            X = e.X                                                                    ' Valor X recebe localizacao do MOUSE no campo x
            Y = e.Y                                                                     ' Valor Y recebe localizacao do MOUSE no campo y
        Else
            Me.Left += e.X - X
            Me.Top += e.Y - Y
        End If
    End Sub

    ' EVENTOS
    Private Sub btnMenuH_Click(sender As Object, e As EventArgs) Handles btnMenuH.Click
        pnlMenuL.Visible = Not pnlMenuL.Visible                                         ' Abre/fecha Menu abas esquerdo
    End Sub
    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click ' Fechar formulario
        Me.Close()                                                                      ' Fechar form
    End Sub
    Private Sub btnMFechar_Click(sender As Object, e As EventArgs) Handles btnMFechar.Click ' Fechar Menu abas esquerdo
        pnlMenuL.Visible = False                                                        ' Fecha Menu abas esquerdo
    End Sub

    ' DADOS DO FORMULARIO
    Private Sub fMe_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The form sits a third of the spare body height below the parent's title bar. Example:
        ' body 700, form 549, title 58 gives Top = parent Top + 58 + 50.33, rounded to 108 on
        ' assignment.
        Me.Top = fPrincipal.Top + fPrincipal.pnlTitulo.Height + (fPrincipal.pnlBody.Height - Me.Height) / 3 ' Alinha este form ao centro do formularo pai 
        Me.Left = fPrincipal.Left + fPrincipal.pnlMenuLFixo.Width + 20 ' Alinha este form ao formularo pai

        ' Pulls the form back so its right edge stays 4 px inside the parent.
        If Me.Left + Me.Width > fPrincipal.Left + fPrincipal.Width Then   ' Para caso frm tenha saido do form
            Me.Left = fPrincipal.Left + fPrincipal.Width - Me.Width - 4
        End If

        ' Load runs before the first Activated, so the connection is chosen before Activated opens
        ' it.
        If varServidorWebBool Then
            vlADOCom = vgADOComWeb
        Else
            vlADOCom = vgADOComLoc
        End If
    End Sub
    Private Sub fMe_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so the connection is checked on every
        ' activation.
        If Not vlADOCom.OpenBD("") Then                                                 ' Se conexao BD falhou...
            MsgBox("Problemas ao conectar servidor de dados.", MsgBoxStyle.Information, "Aviso") ' Exibe msg de erro
            Me.Close()
        End If

        ' vLoad makes the permission load and field clearing happen only once.
        If Not vLoad Then Call Active_Load()                                            ' Se Form nao foi Carregado Chama activate
    End Sub
    Private Sub fMe_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The form passes itself as sender. Enter moves to the next tab stop and wraps at the end;
        ' Handled keeps the key from the control.
        If e.KeyChar = ChrW(Keys.Enter) Then                                            ' Enter = ChrW(13)
            Dim keyp As Control = sender
            keyp.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If

        If e.KeyChar = ChrW(Keys.Escape) Then                                           ' (Esc) ChrW(27)
        End If
    End Sub
    Private Sub fMe_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then                                                     ' Tecla Cima
            ' Up works as Shift+Tab except in the multiline note box. Control names are compared
            ' as strings, so renaming a control breaks this check.
            If Me.ActiveControl.Name = "txtObservacao" Then Exit Sub                    ' Despreza este comando
            If Me.ActiveControl.Name = "grdContatos" Then Exit Sub                      ' Despreza este comando

            My.Computer.Keyboard.SendKeys("+{TAB}")
            e.Handled = True
        End If

        If e.KeyCode = Keys.F1 Then                                                     ' Tecla F1
            ' Ajuda do Sistema
        End If
    End Sub

    ' ROTINAS 
    Private Sub Active_Load()
        ' Verifica permissões de acesso ao módulo
        Call Permissoes_Get()                                                           ' Carrega as permissoes
        ' This reads the shared flags, so it must run after Permissoes_Get.
        Call Permissoes_Acesso(True)                                                    ' Seta os acessos

        btnACadastro.PN_Checked = True                                                  ' Abre Menu Cadastro
        ' Limpa_Tela clears only while vLoad is False, so vLoad must be set after this call.
        Call Limpa_Tela()                                                               ' Limpa os campos do form
        vLoad = True                                                            ' Coloca como ja carregado
    End Sub
    Private Sub Limpa_Tela()                                                            ' Limpa tela
        If vLoad = False Then
            cForms.Clear(Me)
        End If
    End Sub

    ' CONFIGURAÇÕES
    Private Class cPermissoes
        ''' <summary>
        ''' These shared flags are shared by every instance of this form.
        ''' </summary>
        Public Shared Incluir As Boolean = False                                     ' Perm: Incluir cliente
        Public Shared Ativo As Boolean = False                                     ' Perm: Inativar cliente
        Public Shared DadosBasicos As Boolean = False                                     ' Perm: Alterar dados do cliente
        Public Shared Credito As Boolean = False                                     ' Perm: Alterar dados de credito do cliente
    End Class
    Private Sub Permissoes_Get()
        ' The title text is passed as the module key, so editing the title changes which
        ' permissions are looked up.
        cPermissoes.Incluir = cUsuario.Usuario_Acesso(vgEmpresaDados.CNPJ, lblTitulo.Text, "Clientes.Incluir", vgUsuario, vlADOCom)
        cPermissoes.Ativo = cUsuario.Usuario_Acesso(vgEmpresaDados.CNPJ, lblTitulo.Text, "ClientesAtivo.Atualizar", vgUsuario, vlADOCom)
        cPermissoes.DadosBasicos = cUsuario.Usuario_Acesso(vgEmpresaDados.CNPJ, lblTitulo.Text, "ClientesDadosBasicos.Atualizar", vgUsuario, vlADOCom)
        cPermissoes.Credito = cUsuario.Usuario_Acesso(vgEmpresaDados.CNPJ, lblTitulo.Text, "ClientesCredito.Atualizar", vgUsuario, vlADOCom)
    End Sub
    Private Sub Permissoes_Acesso(varSet As Boolean)
        ' With False, controls are left as they are.
        If varSet = True Then
            chkAtivo.Enabled = cPermissoes.Ativo                                    ' Inativar cliente
        End If
    End Sub

End Class
