''' <summary>
''' Maintains user records and their per-function access rights on two tabs. Load picks the web or
''' local connection into vlADOCom, and every later query goes through it; Activated opens it each
''' time the form gains focus and runs the one-time setup only while vLoad is False. On the
''' registration tab, a typed or searched user code is padded, looked up in usuarios, and saved back
''' by Grava_Registro. On the access tab, PesquisaAcessos lists functions from usu_funcoes joined
''' with usu_telas and usu_setor, ticks those found in usuarios_acessos for the current user or a
''' clone-source user, and Grava_UsuarioAcessos turns the ticks into inserted or deleted rows.
''' </summary>
Public Class fUsuarios

    ''' <summary>
    ''' Set at the end of Active_Load, so later activations skip setup but still recheck the
    ''' connection.
    ''' </summary>
    Dim vLoad As Boolean = False
    ''' <summary>
    ''' Chosen in the Load handler; used by every lookup, fill and update below, so nothing may
    ''' query before Load runs.
    ''' </summary>
    Dim vlADOCom As cBancoDados
    Dim varValorAnteriorCell As String

    ''' <summary>
    ''' Drags the form by its title label: with no button pressed the cursor position is stored as
    ''' an anchor, and while a button is held the form shifts by the distance from it. For example,
    ''' with the anchor at X=50 and the mouse at X=60, Left grows by 10.
    ''' </summary>
    Private Sub lblTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTitulo.MouseMove
        Static vMouseX As Single
        Static vMouseY As Single
        If e.Button = MouseButtons.None Then
            vMouseX = e.X
            vMouseY = e.Y
        Else
            Me.Left = CInt(Me.Left + (e.X - vMouseX))
            Me.Top = CInt(Me.Top + (e.Y - vMouseY))
        End If
    End Sub

    ''' <summary>
    ''' Same drag logic for the title panel; its Static anchor is separate from the label's.
    ''' </summary>
    Private Sub pnlTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitulo.MouseMove
        Static vMouseX As Single
        Static vMouseY As Single
        If e.Button = MouseButtons.None Then
            vMouseX = e.X
            vMouseY = e.Y
        Else
            Me.Left = CInt(Me.Left + (e.X - vMouseX))
            Me.Top = CInt(Me.Top + (e.Y - vMouseY))
        End If
    End Sub

    Private Sub btnMenuH_Click(sender As Object, e As EventArgs) Handles btnMenuH.Click
        pnlMenuL.Visible = Not pnlMenuL.Visible
    End Sub

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        Close()
    End Sub

    Private Sub btnMFechar_Click(sender As Object, e As EventArgs) Handles btnMFechar.Click
        pnlMenuL.Visible = False
    End Sub

    Private Sub fMe_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Places the form over the main window's body. With main Top 100, title height 40, body
        ' height 700 and this form 400 tall, Top = 100 + 40 + (300 / 3) - 40 = 200. Left sits 80
        ' pixels right of the fixed side menu.
        Top = fPrincipal.Top + (fPrincipal.pnlTitulo.Height) + ((fPrincipal.pnlBody.Height - Height) / 3) - 40
        Left = fPrincipal.Left + (fPrincipal.pnlMenuLFixo.Width) + 80
        If varServidorWebBool Then
            vlADOCom = vgADOComWeb
        Else
            vlADOCom = vgADOComLoc
        End If
    End Sub

    Private Sub fMe_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation. On a failed connection the form closes before any setup can
        ' query.
        If Not vlADOCom.OpenBD("") Then
            MsgBox("Problemas ao conectar servidor de dados.", MsgBoxStyle.Information, "Aviso")
            Close()
            Exit Sub
        End If
        If Not vLoad Then
            Active_Load()
        End If
    End Sub

    Private Sub fMe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter acts like Tab, moving forward with wrap-around, except in the named text boxes,
        ' which keep Enter. Handled stops the key from reaching the control.
        If e.KeyChar = Chr(13) Then
            If Me.ActiveControl.Name = "txtCPF" Then Exit Sub
            If Me.ActiveControl.Name = "txtObservacao" Then Exit Sub
            If Me.ActiveControl.Name = "txtLimiteCredito" Then Exit Sub
            Dim ctrlSender As Control
            ctrlSender = CType(sender, Control)
            ctrlSender.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub fMe_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Up arrow sends Shift+Tab to move focus back, but is left alone in the observation box
        ' and the grid, where it moves within the control.
        If e.KeyCode = Keys.Up Then
            If Me.ActiveControl.Name = "txtObservacao" Then Exit Sub
            If Me.ActiveControl.Name = "grdContatos" Then Exit Sub
            My.Computer.Keyboard.SendKeys("+{TAB}")
            e.Handled = True
        End If
    End Sub


    Private Sub Active_Load()
        btnACadastro.PN_Checked = True
        Carrega_cboASetor()
        Limpa_Tela()
        vLoad = True
    End Sub

    Private Sub Limpa_Tela()
        Call cForms.Clear(Me)
        chkAtivo.Checked = True
        chkAdmin.Checked = False
        chkVendedor.Checked = False
        cboASetor.SelectedIndex = 0
        txtCodUsuario.SetFocus()
    End Sub

    Private Sub btnDesfazer_Click(sender As Object, e As EventArgs) Handles btnDesfazer.Click
        Limpa_Tela()
    End Sub

    ''' <summary>
    ''' The screen is cleared only when Grava_Registro reports success, so a validation failure
    ''' keeps the typed data.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If Grava_Registro() Then
            Limpa_Tela()
            mPNAlert.ShowAlert("Gravado com Sucesso!", PNAlertType.Success)
        End If
    End Sub

    ''' <summary>
    ''' The name is the only required field.
    ''' </summary>
    Private Function Verifica_Dados() As Boolean
        If txtNome.Text = "" Then
            mPNAlert.ShowAlert("Digite um nome.", PNAlertType.Warning)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes the form into the usuarios row that FindRow returns for the code, then UpdateRow
    ''' persists it. The code treats vIDNew as marking a row that was not found, which is given a
    ''' generated code afterwards.
    ''' </summary>
    Private Function Grava_Registro() As Boolean
        Grava_Registro = False

        If Not Verifica_Dados() Then Exit Function

        ' Backslashes and single quotes are doubled so the code fits inside the quoted filter.
        Dim vRow As DataRow = vlADOCom.FindRow("usuarios", "Codigo = '" & txtCodUsuario.Text.Replace("\", "\\").Replace("'", "''") & "'")
        vRow("Nome") = txtNome.Text
        ' Grupo is stored only when lblGrupo holds text, which Procura_Grupo fills from the
        ' usu_grupos lookup; otherwise it is blank.
        If lblGrupo.Text <> "" Then
            vRow("Grupo") = txtGrupo.Text
        Else
            vRow("Grupo") = ""
        End If
        ' A checked box is True, which is -1 in VB, so multiplying by -1 stores 1, and False
        ' stores 0.
        vRow("Ativo") = chkAtivo.Checked * -1
        ' Active users keep their encrypted typed password; inactive ones get a value from
        ' GeraBigKey in its place.
        If chkAtivo.Checked Then
            vRow("Senha") = cFuncoes.Cripto(txtSenha.Text)
        Else
            vRow("Senha") = cFuncoes.GeraBigKey(False)
        End If
        vRow("Administrador") = chkAdmin.Checked * -1
        vRow("Vendedor") = chkVendedor.Checked * -1
        vRow("Setor") = cCombobox.GetTexto(cboSetor)
        vlADOCom.UpdateRow()
        ' New rows get a code from their ID padded to three digits, e.g. ID 7 becomes "007".
        If vlADOCom.vIDNew Then
            Dim vlID As Integer = vlADOCom.GetRowID()
            vlADOCom.Comando_SQL("Update usuarios Set Codigo = '" & Format(vlID, "000") & "' Where Id = '" & vlID & "'", False)
        End If

        Grava_Registro = True

    End Function

    ''' <summary>
    ''' Skips the lookup when the code is non-empty and equal to TextAnterior. Otherwise fields are
    ''' reset first, so a non-numeric or empty code leaves a blank record.
    ''' </summary>
    Private Sub Procura_Usuario()
        If txtCodUsuario.Text = txtCodUsuario.TextAnterior And txtCodUsuario.Text <> "" Then Exit Sub

        txtNome.Text = ""
        txtGrupo.Text = ""
        txtSenha.Text = ""
        chkAtivo.Checked = True
        chkAdmin.Checked = False
        chkVendedor.Checked = False
        cCombobox.SetIndex(cboSetor, "", -1)

        If Not IsNumeric(txtCodUsuario.Text) Then Exit Sub
        ' Pads numeric input, e.g. "5" becomes 5 and then "005", matching the stored format.
        txtCodUsuario.Text = Format(txtCodUsuario.Text * 1, "000")

        Dim vRow As DataRow = vlADOCom.FindRow("usuarios", "Codigo = '" & txtCodUsuario.Text & "'")
        If Not vlADOCom.vIDNew Then
            txtNome.Text = vRow("Nome").ToString()
            txtGrupo.Text = vRow("Grupo").ToString()
            txtSenha.Text = cFuncoes.DesCripto(vRow("Senha").ToString())
            ' Empty flags are skipped because CBool on an empty string throws; numeric text such
            ' as "1" converts to True.
            If vRow("Ativo").ToString <> "" Then chkAtivo.Checked = CBool(vRow("Ativo").ToString)
            If vRow("Administrador").ToString <> "" Then chkAdmin.Checked = CBool(vRow("Administrador").ToString)
            If vRow("Vendedor").ToString <> "" Then chkVendedor.Checked = CBool(vRow("Vendedor").ToString)
            txtGrupo.Text = vRow("Grupo").ToString()
            Procura_Grupo()
            cCombobox.SetIndex(cboSetor, vRow("Setor").ToString, -1)
        End If

        ' Access ticks are refreshed only when the access tab's grid has been loaded.
        If grdAcessos.Rows.Count > 0 Then Carrega_UsuarioAcesso(False)

    End Sub

    ''' <summary>
    ''' Configures the shared pGeral search on usuarios by name, shows it modally, then copies the
    ''' chosen code before Dispose. Selecting the main form and then this one brings focus back
    ''' here.
    ''' </summary>
    Private Sub btnFindUsuario_Click(sender As Object, e As EventArgs) Handles btnFindUsuario.Click
        pGeral.grdAddColumn("Codigo", "Código", 80, HorizontalAlignment.Center, False, True)
        pGeral.grdAddColumn("Nome", "Nome", 400, HorizontalAlignment.Left, "", True)
        pGeral.lblTitulo.Text = "Pesquisa de Usuarios"
        pGeral.vTabela = "usuarios"
        pGeral.vCampoLike = "Nome"
        pGeral.Processa_Pesquisa()
        cForms.OpenModal(pGeral)
        txtCodUsuario.Text = pGeral.lblCodigo.Text
        Procura_Usuario()
        pGeral.Dispose()
        fPrincipal.Select()
        Me.Select()
    End Sub

    Private Sub txtCodigo_TextChangeComplete(sender As Object, e As EventArgs) Handles txtCodUsuario.TextChangeComplete
        Procura_Usuario()
    End Sub

    Private Sub btnACadastro_Click(sender As Object, e As EventArgs) Handles btnACadastro.Click
        tabAbas.SelectedTab = TabPage1
        Height = 400
    End Sub

    ''' <summary>
    ''' The access tab needs a taller form and reloads its grid each time it opens.
    ''' </summary>
    Private Sub btnAAcessos_Click(sender As Object, e As EventArgs) Handles btnAAcessos.Click
        tabAbas.SelectedTab = TabPage2
        Height = 600
        PesquisaAcessos()
    End Sub


    Private Sub Carrega_cboASetor()
        cboASetor.Items.Clear()
        cCombobox.AddItem(cboASetor, "(Todos)", "")
        Dim vTable As DataTable = vlADOCom.FillTable("Select * from usu_setor Group By Setor")
        cCombobox.Fill(cboASetor, vTable, "Id", "Setor")
    End Sub

    Private Sub cboASetor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboASetor.SelectedIndexChanged
        Carrega_cboATela()
    End Sub

    Private Sub Carrega_cboATela()
        Dim vSql As String
        Dim vBind As String
        Dim vSelect As String
        cboATela.Items.Clear()
        cCombobox.AddItem(cboATela, "(Todos)", "")
        vSql = "Where usu_setor.Setor = '" & cCombobox.GetTexto(cboASetor) & "' "
        If cCombobox.GetTexto(cboASetor) = "(Todos)" Then vSql = ""
        vSql &= " Group by usu_telas.id "
        vBind = "Left Join usu_telas On usu_telas.Id = usu_setor.TelaId "
        vSelect = "Select usu_telas.* From usu_setor "
        vSelect &= vBind & vSql
        Dim vTable As DataTable = vlADOCom.FillTable(vSelect)
        cCombobox.Fill(cboATela, vTable, "Id", "NomeTela")
        cboATela.SelectedIndex = 0
    End Sub

    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        PesquisaAcessos()
    End Sub

    ''' <summary>
    ''' Builds the function list query: each chosen filter is appended with "And" to a starting
    ''' condition, so any combination stays valid.
    ''' </summary>
    Private Sub PesquisaAcessos()
        Dim vSql As String = "Where usu_funcoes.Id <> '' "
        Dim vBind As String
        Dim vSelect As String

        If txtPesquisa.Text <> "" Then
            vSql &= "And usu_funcoes.Descricao like '%" & txtPesquisa.Text.Replace("\", "\\").Replace("'", "''") & "%' "
        End If

        If cCombobox.GetTexto(cboASetor) <> "(Todos)" Then
            vSql &= "And usu_setor.Setor = '" & cCombobox.GetTexto(cboASetor) & "' "
        End If
        If cCombobox.GetTexto(cboATela) <> "(Todos)" Then
            ' The screen filter uses the combo's value (the screen Id), while the sector filter
            ' uses its text.
            vSql &= "And usu_funcoes.TelaId = '" & cCombobox.GetValue(cboATela) & "' "
        End If

        ' Grouping by function id shows a function linked to several sectors only once. Ordering
        ' by screen name lets Pinta_grdAcessos spot repeated screens.
        vSql &= "GROUP BY usu_funcoes.id Order by usu_telas.NomeTela, usu_funcoes.Descricao"
        vBind = "LEFT JOIN usu_telas ON usu_telas.Id = usu_funcoes.TelaId "
        vBind &= "LEFT JOIN usu_setor ON usu_setor.TelaId = usu_telas.Id "
        ' Only the first three characters of the sector name are shown.
        vSelect = "SELECT mid(usu_setor.Setor,1,3) as Setor, usu_telas.NomeTela, usu_funcoes.* "
        vSelect &= "FROM usu_funcoes "
        vSelect &= vBind & vSql
        Dim vTable As DataTable = vlADOCom.FillTable(vSelect)
        cGridview.Fill(grdAcessos, vTable, Nothing)
        ' The refill discards old ticks, so access is reloaded before painting, because painting
        ' reads the ticks.
        Carrega_UsuarioAcesso(False)
        Pinta_grdAcessos()
    End Sub

    ''' <summary>
    ''' Granted functions are shown in green and denied ones in firebrick. A screen name equal to
    ''' the row above is greyed, so rows titled A, A, B grey only the second A.
    ''' </summary>
    Private Sub Pinta_grdAcessos()
        Dim vSetor As String = ""
        For I As Integer = 0 To grdAcessos.Rows.Count - 1
            If grdAcessos.Rows(I).Cells("colbAcesso").FormattedValue = True Then
                grdAcessos.Rows(I).Cells("colbDescricao").Style.ForeColor = Color.DarkGreen
            Else
                grdAcessos.Rows(I).Cells("colbDescricao").Style.ForeColor = Color.Firebrick
            End If
            If vSetor <> grdAcessos.Rows(I).Cells("colbTela").FormattedValue Then
                vSetor = grdAcessos.Rows(I).Cells("colbTela").FormattedValue
            Else
                grdAcessos.Rows(I).Cells("colbTela").Style.ForeColor = Color.Silver
            End If
        Next I
    End Sub

    ''' <summary>
    ''' Ticks each grid row when usuarios_acessos holds a row for the user and function with
    ''' TipoAcesso 1, using one query per row. With varClonagem, ticks come from the clone-source
    ''' user, and saving then writes them under the current code.
    ''' </summary>
    Private Sub Carrega_UsuarioAcesso(varClonagem As Boolean)
        Dim vUsuario As String = txtCodUsuario.Text
        If varClonagem Then
            vUsuario = txtUsuarioC.Text
        Else
            txtUsuarioC.Text = ""
            lblUsuarioC.Text = ""
        End If

        For I As Integer = 0 To grdAcessos.Rows.Count - 1
            Dim vFuncao As String = grdAcessos.Rows(I).Cells("colbCodFuncao").FormattedValue
            Dim vRow As DataRow = vlADOCom.FindRow("usuarios_acessos", "UsuarioId = '" & vUsuario.Replace("\", "\\").Replace("'", "''") & "' And Funcao = '" & vFuncao & "' and TipoAcesso = '1' ")
            If Not vlADOCom.vIDNew Then
                grdAcessos.Rows(I).Cells("colbAcesso").Value = True
            Else
                grdAcessos.Rows(I).Cells("colbAcesso").Value = False
            End If
        Next I
    End Sub

    Private Sub btnASalvar_Click(sender As Object, e As EventArgs) Handles btnASalvar.Click
        If Grava_UsuarioAcessos() Then
            Limpa_Tela()
            mPNAlert.ShowAlert("Acessos gravados com sucesso.", PNAlertType.Success)
        End If
    End Sub

    ''' <summary>
    ''' An empty grid fails silently, with no alert.
    ''' </summary>
    Private Function Verifica_DadosAcessos() As Boolean
        If txtCodUsuario.Text = "" Then
            mPNAlert.ShowAlert("Um usuário precisa ser selecionado", PNAlertType.Warning)
            Return False
        End If
        If grdAcessos.Rows.Count <= 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' For each grid row, finds the user's record for that function without the TipoAcesso filter.
    ''' A ticked row is filled and saved, inserting or updating. An unticked row is deleted only if
    ''' it already existed.
    ''' </summary>
    Private Function Grava_UsuarioAcessos() As Boolean
        Grava_UsuarioAcessos = False

        If Not Verifica_DadosAcessos() Then Exit Function

        For I As Integer = 0 To grdAcessos.Rows.Count - 1
            Dim vFuncao As String = grdAcessos.Rows(I).Cells("colbCodFuncao").FormattedValue
            Dim vRow As DataRow = vlADOCom.FindRow("usuarios_acessos", "UsuarioId = '" & txtCodUsuario.Text.Replace("\", "\\").Replace("'", "''") & "' And Funcao = '" & vFuncao & "' ")
            If grdAcessos.Rows(I).Cells("colbAcesso").FormattedValue = True Then
                ' The row is stamped with the current company's CNPJ.
                vRow("EmpresaDestino") = vgEmpresaDados.CNPJ
                vRow("UsuarioId") = txtCodUsuario.Text
                vRow("Funcao") = vFuncao
                vRow("TipoAcesso") = 1
                vlADOCom.UpdateRow()
            Else
                If Not vlADOCom.vIDNew Then
                    vRow.Delete()
                    vlADOCom.UpdateRow()
                End If
            End If
        Next I

        Grava_UsuarioAcessos = True

    End Function

    ''' <summary>
    ''' Same search as btnFindUsuario, but fills the clone-source code.
    ''' </summary>
    Private Sub btnFindUsuarioC_Click(sender As Object, e As EventArgs) Handles btnFindUsuarioC.Click
        pGeral.grdAddColumn("Codigo", "Código", 80, HorizontalAlignment.Center, False, True)
        pGeral.grdAddColumn("Nome", "Nome", 400, HorizontalAlignment.Left, "", True)
        pGeral.lblTitulo.Text = "Pesquisa de Usuarios"
        pGeral.vTabela = "usuarios"
        pGeral.vCampoLike = "Nome"
        pGeral.Processa_Pesquisa()
        cForms.OpenModal(pGeral)
        txtUsuarioC.Text = pGeral.lblCodigo.Text
        Procura_UsuarioClonagem()
        pGeral.Dispose()
        fPrincipal.Select()
        Me.Select()
    End Sub

    ''' <summary>
    ''' Pads the clone-source code and shows that user's name when found. It then loads that user's
    ''' ticks; an unknown code leaves every row unticked.
    ''' </summary>
    Private Sub Procura_UsuarioClonagem()
        lblUsuarioC.Text = ""

        If txtUsuarioC.Text = txtUsuarioC.TextAnterior And txtUsuarioC.Text <> "" Then Exit Sub
        If Not IsNumeric(txtUsuarioC.Text) Then Exit Sub
        txtUsuarioC.Text = Format(txtUsuarioC.Text * 1, "000")

        Dim vRow As DataRow = vlADOCom.FindRow("usuarios", "Codigo = '" & txtUsuarioC.Text & "'")
        If Not vlADOCom.vIDNew Then lblUsuarioC.Text = vRow("Nome").ToString()

        Carrega_UsuarioAcesso(True)
    End Sub

    Private Sub txtUsuarioC_TextChangeComplete(sender As Object, e As EventArgs) Handles txtUsuarioC.TextChangeComplete
        Procura_UsuarioClonagem()
    End Sub

    ''' <summary>
    ''' Commits a checkbox click at once, so CellValueChanged fires now rather than when the cell
    ''' loses focus.
    ''' </summary>
    Private Sub grdAcessos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdAcessos.CellContentClick
        sender.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub grdAcessos_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdAcessos.CellValueChanged
        ' Only changes to the access column trigger a repaint.
        Dim vlCont As Integer = e.ColumnIndex.ToString * 1
        If sender.Columns(vlCont).Name = "colbAcesso" Then
            Pinta_grdAcessos()
        End If
    End Sub

    Private Sub txtGrupo_TextChangeComplete(sender As Object, e As EventArgs) Handles txtGrupo.TextChangeComplete
        Procura_Grupo()
    End Sub

    ''' <summary>
    ''' Clears the group label, stops on an empty code, and reformats the code with Digito3. It then
    ''' takes the label from the Grupo column of the connection's vRow after the usu_grupos lookup.
    ''' </summary>
    Sub Procura_Grupo()
        lblGrupo.Text = ""
        If txtGrupo.Text = "" Then Exit Sub
        txtGrupo.Text = cFormat.Digito3(txtGrupo.Text)
        Dim vRow As DataRow = vlADOCom.FindRow("usu_grupos", "Id = '" & txtGrupo.Text & "'")
        lblGrupo.Text = vlADOCom.vRow("Grupo").ToString()
    End Sub

    ''' <summary>
    ''' Group search on usu_grupos by name. The chosen code is copied before Dispose, and the lookup
    ''' runs after focus returns to the group box.
    ''' </summary>
    Private Sub btnFindGrupo_Click(sender As Object, e As EventArgs) Handles btnFindGrupo.Click
        pGeral.grdAddColumn("ID", "Código", 100, HorizontalAlignment.Center, "", True)
        pGeral.grdAddColumn("Grupo", "Grupo", 400, HorizontalAlignment.Left, "", True)
        pGeral.lblTitulo.Text = "Pesquisa de Grupos"
        pGeral.vTabela = "usu_grupos"
        pGeral.vCampoLike = "grupo"
        pGeral.Processa_Pesquisa()
        cForms.OpenModal(pGeral)
        txtGrupo.Text = pGeral.lblCodigo.Text
        pGeral.Dispose()
        fPrincipal.Select()
        Me.Select()
        txtGrupo.SetFocus()
        Procura_Grupo()
    End Sub

    Private Sub txtGrupo_Load(sender As Object, e As EventArgs) Handles txtGrupo.Load

    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

    End Sub

    Private Sub lblGrupo_Click(sender As Object, e As EventArgs) Handles lblGrupo.Click

    End Sub
End Class
