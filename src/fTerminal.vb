Imports Newtonsoft.Json
Public Class fTerminal
    ''' <summary>
    ''' Set to True once Active_Load has run. The Activated handler checks it so the setup runs only
    ''' on the first activation and not each time the form regains focus.
    ''' </summary>
    Dim vLoad As Boolean = False
    Dim varValorAnteriorCell As String 'valor anterior cell edicao - sale antes

#Region "movimenta Form e aba Titulo"
    ''' <summary>
    ''' Drags the form by its title label. While no button is pressed, each move records the cursor
    ''' position inside the label. While a button is held, the form shifts by the distance from that
    ''' recorded point: recorded X=40 and e.X=55 moves Left by 15. The label moves with the form, so
    ''' the next event sees a small offset again and the shift stays incremental.
    ''' </summary>
    Private Sub lblTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTitulo.MouseMove
        ' Static locals keep the anchor point between events. Each handler has its own pair, so
        ' the label and the panel track their anchors separately.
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

    ''' <summary>
    ''' Same drag logic as the title label, for the panel behind it, so the user can grab either
    ''' one.
    ''' </summary>
    Private Sub pnlTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitulo.MouseMove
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
    Private Sub btnMenuH_Click(sender As Object, e As EventArgs) Handles btnMenuH.Click
        pnlMenuL.Visible = Not pnlMenuL.Visible
    End Sub

    ''' <summary>
    ''' When the close-program button is visible, this button ends the whole process. Otherwise the
    ''' form is only hidden. BuscaContaAPI hides that button before showing the due-date warning, so
    ''' in that mode closing returns to the program instead of ending it.
    ''' </summary>
    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        If btnAEncerrar.Visible = True Then
            End
            Application.Exit()
        Else
            Hide()
        End If
    End Sub

    Private Sub btnMFechar_Click(sender As Object, e As EventArgs) Handles btnMFechar.Click
        pnlMenuL.Visible = False
    End Sub
#End Region

#Region "Formulario"
    Private Sub fMe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Setup is deferred to the first activation rather than Load, guarded by vLoad.
    ''' </summary>
    Private Sub fMe_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If vLoad = False Then Active_Load()  'nao repetir carga
    End Sub

    ''' <summary>
    ''' Enter behaves like Tab and moves focus to the next control. Marking the key handled keeps
    ''' the Enter from being processed further by the focused control, such as a multiline notes
    ''' box.
    ''' </summary>
    Private Sub fMe_KeyPress(ByVal sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim vControl As Control = CType(sender, Control) 'UPD 11.14 - memo recebendo enter nas notas
            ' Arguments: move forward, tab-stop controls only, include nested controls, and wrap
            ' from the last control back to the first.
            vControl.SelectNextControl(Me.ActiveControl, True, True, True, True)   'pula memo e grid
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
        End If
    End Sub

    ''' <summary>
    ''' Up arrow behaves like Shift+Tab, except in the notes box and the contacts grid, where Up
    ''' keeps its normal meaning of moving inside the control.
    ''' </summary>
    Private Sub fMe_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then
            'UP sobe control, filtro somente para memo e grid
            If Me.ActiveControl.Name = "txtObservacao" Then Exit Sub
            If Me.ActiveControl.Name = "grdContatos" Then Exit Sub
            ' In SendKeys the plus sign stands for Shift, so this sends Shift+Tab to move focus
            ' backwards.
            My.Computer.Keyboard.SendKeys("+{TAB}")
            e.Handled = True
        End If
        If e.KeyCode = Keys.F1 Then
        End If
    End Sub
#End Region


#Region "rotinas"
    ''' <summary>
    ''' First-activation setup: highlights the first menu button, hides the tab headers, and puts
    ''' focus on the CNPJ field.
    ''' </summary>
    Private Sub Active_Load()
        btnACadastro.PN_Checked = True  'primeiro botao
        ' A 1x1 item size makes the tab headers practically invisible, so pages change only when
        ' code sets SelectedTab.
        tabAbas.ItemSize = New Size(1, 1) 'invisivel abas
        Limpa_Tela()
        vLoad = True
    End Sub

    Private Sub Limpa_Tela()
        txtCNPJ.SetFocus()
    End Sub

    ''' <summary>
    ''' Startup sequence, reported through the caller's status label. It reads the ini, fetches the
    ''' terminal number, connects the databases, updates tables, checks the company record, reports
    ''' the terminal online and checks the open account. Missing data opens this form modally. Every
    ''' failure path ends the process with End. Declared without As, it returns True boxed as
    ''' Object.
    ''' </summary>
    Public Function Identifica_Terminal(ByRef vLblStatus As Label)
        Dim vVarNomeSoft As String = "Veltatia"
        Dim vCNPJ As String = ""
        Dim vKeyINI As String = ""

        ' DoEvents after each status text lets the label repaint while the UI thread keeps
        ' working.
        vLblStatus.Text = "Buscando informações ini..."
        Application.DoEvents()
        ' The CNPJ is stored encrypted. The default is the encrypted sentinel, so after DesCripto
        ' a missing entry compares equal to the plain sentinel.
        vCNPJ = DesCripto(ConfigGet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "CNPJ", Cripto("*semcnpj*")))
        If vCNPJ = "*semcnpj*" Then
            ' With no CNPJ the form opens modally for registration. Registra_Terminal writes the
            ' ini, so the value is read again afterwards.
            cForms.OpenModal(Me)
            vCNPJ = DesCripto(ConfigGet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "CNPJ", Cripto("*semcnpj*")))
        End If
        lblCNPJ.Text = Format_CPFCNPJ(vCNPJ)

        ' The KEY entry is stored as plain text, so the missing check compares against the plain
        ' sentinel.
        vKeyINI = ConfigGet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "KEY", "*semkey*")
        If vKeyINI = "*semkey*" Then
            cForms.OpenModal(Me)
            vKeyINI = ConfigGet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "KEY", Cripto("*semkey*"))
        End If
        lblKeyIni.Text = vKeyINI

        vLblStatus.Text = "Buscando informações web..."
        Application.DoEvents()
        ' WebTerminalGet sets vgNTerminal and may write the server and database entries into the
        ' ini. It runs before those entries are read below, so freshly written values are shown.
        WebTerminalGet() 'busca numero do terminal

        txtIPServer.Text = ConfigGet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "IPServidor", "-")
        txtBancoDados.Text = ConfigGet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "BDCliente", "-")

        tabAbas.SelectedTab = TabPage2

        ' If the local connection fails, the server fields become editable and a save button
        ' appears. The install-local-server button is offered only when no server is configured
        ' and this is terminal 001. The form then opens modally and the program ends when it
        ' returns.
        If Conecta_Servidores(vLblStatus) = False Then
            pnlMensagem.Visible = True
            txtBancoDados.Enabled = True : txtIPServer.Enabled = True : btnSalvaINI.Visible = True
            If txtIPServer.Text = "-" And lblTerminal.Text = "001" Then btnServidor.Visible = True
            LblMensagem.Text = "Problemas ao conectar servidor."
            cForms.OpenModal(Me)
            End
        End If

        vLblStatus.Text = "Atualizando tabelas..."
        Application.DoEvents()
        ' The table update needs the local connection opened just above.
        mSistema.Verifica_AtualizaoTabelas(vLblStatus)

        vLblStatus.Text = "Buscando dados da empresa local..."
        Application.DoEvents()
        ' The CNPJ checks below read vgEmpresaDados right after this call.
        mBDRaldevel.Empresa_Dados("")

        If vgEmpresaDados.CNPJ <> "" Then
            ' Both values go through Somente_Numero, so the comparison uses the same normalized
            ' form regardless of how each was formatted.
            If Somente_Numero(vgEmpresaDados.CNPJ, "") <> Somente_Numero(lblCNPJ.Text, "") Then
                pnlMensagem.Visible = True : LblMensagem.Text = "Problemas com CNPJ registrado."
                cForms.OpenModal(Me)
                End
            End If
        Else
            'vcnpj sem registro : buscar na web e iniciar
            IncluiEmpresaWebGet()
            ' Reloads after the web-based insert. If the company still has no CNPJ, the program
            ' stops.
            mBDRaldevel.Empresa_Dados("")  'se retornou inclusao, continua
            If vgEmpresaDados.CNPJ = "" Then
                pnlMensagem.Visible = True : LblMensagem.Text = "Problemas com empresa registrada."
                cForms.OpenModal(Me)
                End
            End If
        End If

        ' vgNTerminal is numeric only when WebTerminalGet received a numeric terminal. In that
        ' case the PC details are gathered, the local terminal record is updated and the online
        ' status is posted. Otherwise the label shows the number held in the local database.
        If IsNumeric(vgNTerminal) Then
            vLblStatus.Text = "Atualizando login..."
            Application.DoEvents()
            GetInformacoesPC() ' versao so, ip local, resolucao, hd, processador
            mBDRaldevel.PNNumeroTerminal(True)
            WebTerminalPost() 'indica terminal online
        Else
            lblTerminal.Text = mBDRaldevel.PNNumeroTerminal(False)
        End If

        vLblStatus.Text = "Buscando registro..."
        Application.DoEvents()
        ' The account check runs last and may reopen this form on the account page.
        BuscaContaAPI()

        Return True
    End Function

    ''' <summary>
    ''' Fills the PC information labels once. After the first call the version label is no longer
    ''' "--", so later calls return immediately.
    ''' </summary>
    Private Sub GetInformacoesPC()
        If lblVersaoSO.Text <> "--" Then Exit Sub 'ja foi carregado
        lblVersaoSO.Text = GetWindowsVersion()
        lblIP.Text = GetEnderecoIP()
        lblHD.Text = GetDriveSpace(cFormat.Left(App_Path(), 1)) & " (livres)"
        lblMemoria.Text = GetMemoryTotal()
        lblMonitor.Text = GetResolucaoMonitor()
        Dim r As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim h As Integer = Screen.PrimaryScreen.Bounds.Height
        ' Warns when the primary screen is below 1280x720 in either dimension. 1366x768 passes,
        ' while 1024x768 fails on width.
        If r < 1280 Or h < 720 Then
            mPNAlert.ShowAlert("Resolução do monitor insuficiente", mPNAlert.PNAlertType.Error)
        End If
    End Sub

    ''' <summary>
    ''' Fetches company data by CNPJ from the web service, with a 10000 ms timeout. A Nothing
    ''' response leaves the local database untouched.
    ''' </summary>
    Private Sub IncluiEmpresaWebGet()
        'busca dados do cliente na web caso nao esteja registrado empresa local
        Dim vConsumeWSAPI As New cConsomeWSAPI
        vConsumeWSAPI.URLWSDL = "http://ws.example/cliente/" & Somente_Numero(lblCNPJ.Text, "")
        Dim vRetornoWS As String = vConsumeWSAPI.SendRequestGET(10000)
        If IsNothing(vRetornoWS) = True Then Exit Sub
        ' The untyped DeserializeObject yields a JSON object indexed by field name. Each value is
        ' converted to String, and an absent field gives Nothing.
        Dim prObjeto = JsonConvert.DeserializeObject(vRetornoWS)
        Dim vCPF As String = prObjeto("CPF")
        Dim vNome As String = prObjeto("Nome")
        Dim vNomeFantasia As String = prObjeto("NomeFantasia")
        Dim vEndereco As String = prObjeto("Endereco")
        Dim vNumero As String = prObjeto("Numero")
        Dim vBairro As String = prObjeto("Bairro")
        Dim vMunicipio As String = prObjeto("Municipio")
        Dim vUF As String = prObjeto("UF")
        Dim vCep As String = prObjeto("CEP")
        vCPF = Format_CPFCNPJ(vCPF)

        'registro da empresa, normalmente vem apenas no servidor nuvem
        Dim vDataRowEmp As DataRow = vgADOComLoc.FindRow("Empresas", "Id = '1'")
        ' Fields are written only when FindRow reports a new row through vIDNew, so an existing
        ' company record is never overwritten here.
        If vgADOComLoc.vIDNew Then
            vDataRowEmp.Item("Codigo") = "000001"
            vDataRowEmp.Item("CPF") = vCPF
            vDataRowEmp.Item("Nome") = vNome
            vDataRowEmp.Item("NomeFantasia") = vNomeFantasia
            vDataRowEmp.Item("Endereco") = vEndereco
            vDataRowEmp.Item("Numero") = vNumero
            vDataRowEmp.Item("Bairro") = vBairro
            vDataRowEmp.Item("CEP") = vCep
            vDataRowEmp.Item("Municipio") = vMunicipio
            vDataRowEmp.Item("UF") = vUF
            vgADOComLoc.UpdateRow()
        End If

    End Sub

    ''' <summary>
    ''' Uses varIdPay, which BuscaContaAPI sets from the first open account. PictureBox.Load
    ''' downloads the image synchronously.
    ''' </summary>
    Private Sub btnPIX_Click(sender As Object, e As EventArgs) Handles btnPIX.Click
        'baixar imagem do pix
        picPIX.Load("http://ws.example/PIX/pix_" & varIdPay & ".png")
    End Sub

    'valor e vencimento da conta
    Dim varIdPay As String

    ''' <summary>
    ''' Posts the company CNPJ to the accounts service and receives a list of open accounts. Only
    ''' the first entry is shown. An empty list means nothing is open and no label changes.
    ''' </summary>
    Public Sub BuscaContaAPI()
        Dim vConsumeWSAPI As New cConsomeWSAPI
        If Confere_CPF_CNPJ(vgEmpresaDados.CNPJ) = False Then Exit Sub
        vConsumeWSAPI.URLWSDL = "http://ws.example/Api/Contas/ContasGet"
        vConsumeWSAPI.ConteudoBody = "{'Participante':'" & vgEmpresaDados.CNPJ & "','Senha':'<senha>'}"
        Dim vRetornoWS As String = vConsumeWSAPI.SendRequestPOST("application/json")
        'retornando registro da tabela Contas, conta PIX
        If IsNothing(vRetornoWS) = True Then Exit Sub
        Dim contas As List(Of ContaWeb) = JsonConvert.DeserializeObject(Of List(Of ContaWeb))(vRetornoWS)
        If contas.Count > 0 Then 'se vazio nao tem contas abertas
            Dim prItem As ContaWeb = contas(0)
            varIdPay = Somente_Numero(prItem.IdPay, "")
            lblVencimento.Text = prItem.Vencimento
            Dim vAviso As Boolean = False
            ' Day count between now and the due date, plus one. Three days or fewer triggers the
            ' warning. 2 or 3 reads "Vence em 02 dias" or "Vence em 03 dias" through the "00"
            ' format, 1 reads as tomorrow, 0 as today, and negative as overdue with red
            ' highlighting.
            Dim vDias As Integer = DateDiff(DateInterval.Day, Date.Now, prItem.Vencimento.Value) + 1
            If vDias <= 3 Then
                vAviso = True
                lblVencendo.Text = "Vence em " & Format(vDias, "00") & " dias"
                lblVencendo.ForeColor = Color.LightSeaGreen
                If vDias = 1 Then lblVencendo.Text = "Vence amanhã"
                If vDias = 0 Then
                    lblVencimento.Font = New Font("Segoe UI", 15, FontStyle.Bold)
                    lblVencimento.ForeColor = Color.DarkGoldenrod
                    lblVencendo.Text = "Vencendo hoje"
                    lblVencendo.ForeColor = Color.DarkGoldenrod
                End If
                If vDias < 0 Then  'vencido
                    lblVencimento.Font = New Font("Segoe UI", 15, FontStyle.Bold)
                    lblVencimento.ForeColor = Color.Firebrick
                    lblVencendo.Text = "Vencido"
                    lblVencendo.ForeColor = Color.Firebrick
                End If
            End If
            If vAviso = True Then
                ' The cookie joins the due-date digits with today's date as ddMMyyyy. The
                ' pay-later button stores it, so the modal is skipped only for the same due date
                ' on the same day and shows again the next day.
                Dim vVencCookie As String = Somente_Numero(lblVencimento.Text, "") & "-" & Format(Date.Now, "ddMMyyyy")
                If mBDRaldevel.Config_VeltaTia2("AvisoVencimento", "", True, False) <> vVencCookie Then
                    ' Copies the main form's logo, then hides the close-program button and the
                    ' menu. Closing the warning therefore only hides this form.
                    picLogoIcon.BackColor = fPrincipal.picLogoIcon.BackColor
                    picLogoIcon.Image = fPrincipal.picLogoIcon.Image
                    btnAEncerrar.Visible = False : pnlMenuL.Visible = False
                    tabAbas.SelectedTab = TabPage3 'aba conta
                    cForms.OpenModal(Me)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fetches the terminal number for the ini key. The response carries Terminal, IPServidor and
    ''' BDCliente. A Nothing response returns with vgNTerminal unchanged, so Identifica_Terminal
    ''' falls back to the local terminal number.
    ''' </summary>
    Private Sub WebTerminalGet()
        'buscar numero terminal

        Dim vConsumeWSAPI As New cConsomeWSAPI
        ' Removing "+" also changes the key shown in the label, which WebTerminalPost later sends.
        lblKeyIni.Text = lblKeyIni.Text.Replace("+", "")
        vConsumeWSAPI.URLWSDL = "http://ws.example/Terminal/" & ASCII_Puro(lblKeyIni.Text)
        Dim vRetornoWS As String = vConsumeWSAPI.SendRequestGET(10000)
        'retorno :
        'string Terminal (string json)
        If IsNothing(vRetornoWS) = True Then Exit Sub
        Dim prObjeto = JsonConvert.DeserializeObject(vRetornoWS)
        Dim vNTerminal As String = prObjeto("Terminal")

        Dim vIPServidor As String = prObjeto("IPServidor")
        Dim vBDCliente As String = prObjeto("BDCliente")

        Dim vVarNomeSoft As String = "Veltatia"

        If IsNumeric(vNTerminal) Then

            vgNTerminal = vNTerminal
            lblTerminal.Text = vgNTerminal
            ' The server and database are written only when the ini has no server yet and the
            ' response supplies one, so a configured server is never replaced.
            If ConfigGet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "IPServidor", "-") = "-" And vIPServidor <> "" Then  'se jah estiver configurado ignora
                ConfigSet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "IPServidor", vIPServidor)
                ConfigSet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "BDCliente", vBDCliente)
            End If
        Else
            MsgBox("Erro na KEY.", MsgBoxStyle.Information, "Aviso")
            ' A non-numeric terminal means the key was rejected. Resetting KEY to the sentinel
            ' makes the next start ask for registration again before the process ends.
            ConfigSet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "KEY", "*semkey*")
            End
        End If
    End Sub

    ''' <summary>
    ''' Builds the JSON by concatenation with single-quoted values. Apostrophes are stripped from
    ''' the free-text fields because they would close a value early. The response is not examined.
    ''' </summary>
    Private Sub WebTerminalPost()
        'envia informações do terminal para o servidor para consultas e caso necessite suporte
        Dim vContentPOST As String = "{"
        vContentPOST += "'KeyINI':'" & lblKeyIni.Text & "',"

        ' vgEmpresaDados can still be Nothing here, and a dash is sent instead.
        If IsNothing(vgEmpresaDados) = False Then
            vContentPOST += "'NomeFantasia':'" & vgEmpresaDados.NomeFantasia.Replace("'", "") & "',"
        Else
            vContentPOST += "'NomeFantasia':'-',"
        End If

        vContentPOST += "'VersaoSO':'" & lblVersaoSO.Text.Replace("'", "") & "',"
        vContentPOST += "'IPLocal':'" & lblIP.Text & "',"
        vContentPOST += "'HDDisponivel':'" & lblHD.Text & "',"
        vContentPOST += "'Processador':'" & lblProcessador.Text.Replace("'", "") & "',"
        vContentPOST += "'Memoria':'" & lblMemoria.Text & "',"
        vContentPOST += "'Monitor':'" & lblMonitor.Text & "',"
        vContentPOST += "'NomeComputador':'" & GetNomeComputador() & "',"
        vContentPOST += "'VersaoNome':'" & vgVersaoNome & "',"
        vContentPOST += "'VersaoBuild':'" & vgVersaoBuild & "',"
        vContentPOST += "'IPServidor':'" & txtIPServer.Text & "',"
        vContentPOST += "'BDCliente':'" & txtBancoDados.Text & "'"
        vContentPOST += "}"

        Dim vConsumeWSAPI As New cConsomeWSAPI
        vConsumeWSAPI.URLWSDL = "http://ws.example/Terminal/"
        vConsumeWSAPI.ConteudoBody = vContentPOST
        Dim vRetornoWS As String = vConsumeWSAPI.SendRequestPOST("application/json")
    End Sub

    ''' <summary>
    ''' Opens the local database, creating the connection object on first use. The web connection is
    ''' tried only when varServidorWebBool is set, and its result is not checked. Only a local
    ''' failure returns False.
    ''' </summary>
    Private Function Conecta_Servidores(ByRef vLblStatus As Label) As Boolean
        vLblStatus.Text = "Conectando ao servidor local..."
        Application.DoEvents()
        If IsNothing(vgADOComLoc) = True Then vgADOComLoc = New cBancoDados(Nothing)
        If vgADOComLoc.OpenBD("") = False Then Return False

        If varServidorWebBool = True Then
            vLblStatus.Text = "Conectando ao servidor web..."
            Application.DoEvents()
            If IsNothing(vgADOComWeb) = True Then vgADOComWeb = New cBancoDados(Nothing)
            vgADOComWeb.OpenBD("GestorNet")
        End If
        Return True
    End Function

    Private Sub btnAEncerrar_Click(sender As Object, e As EventArgs) Handles btnAEncerrar.Click
        End
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Registers the terminal, then hides the form so the modal call in Identifica_Terminal returns
    ''' and rereads the ini.
    ''' </summary>
    Private Sub btnProximoInicio_Click(sender As Object, e As EventArgs) Handles btnProximoInicio.Click
        Registra_Terminal()
        Hide()
    End Sub

    ''' <summary>
    ''' Registers this PC by CNPJ and installation identifier. The loaded company's CNPJ overrides
    ''' the typed one. An invalid CNPJ, no response or the "CNPJ nao encontrado" key text stops
    ''' without changing the ini.
    ''' </summary>
    Public Sub Registra_Terminal()
        If IsNothing(vgEmpresaDados) = False Then
            If vgEmpresaDados.CNPJ <> "" Then txtCNPJ.Text = vgEmpresaDados.CNPJ
        End If

        Dim vCNPJ_CPF As String = Format_CPFCNPJ(txtCNPJ.Text)
        If Confere_CPF_CNPJ(vCNPJ_CPF) = False Then
            mPNAlert.ShowAlert("Erro no CNPJ", mPNAlert.PNAlertType.Warning)
            Exit Sub
        End If

        Dim vRetornoWS As String = ""
        Dim vInstalCryptography As String = GetWindowsInstalCryptography()
        Dim vConsumeWSAPI As New cConsomeWSAPI
        vConsumeWSAPI.URLWSDL = "http://ws.example/Terminal/" & Somente_Numero(vCNPJ_CPF, "") & "/" & vInstalCryptography
        vRetornoWS = vConsumeWSAPI.SendRequestGET(10000)
        'registro no servidor dados pc, terminal, data de instalaçao : tabela terminal web
        'string Terminal (string json)

        If IsNothing(vRetornoWS) = True Then
            mPNAlert.ShowAlert("Problemas ao fazer registro.", mPNAlert.PNAlertType.Warning)
            Exit Sub
        End If
        Dim vObjeto = JsonConvert.DeserializeObject(vRetornoWS)
        Dim vNTerminal As String = vObjeto("Terminal")
        Dim vKeyINI As String = vObjeto("KeyString") ' "KeyINI" campo tabela
        'atualiza ini
        If vKeyINI = "CNPJ nao encontrado" Then
            'cnpj nao cadastrado web, procurar contador ou fazer contato gestornet
            mPNAlert.ShowAlert("CNPJ não encontrado.", mPNAlert.PNAlertType.Warning)
            Exit Sub
        End If
        Dim vVarNomeSoft As String = "Veltatia"
        ' Writes the CNPJ encrypted, matching the DesCripto read in Identifica_Terminal. The key
        ' is written as plain text, matching its plain read.
        ConfigSet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "CNPJ", Cripto(Somente_Numero(vCNPJ_CPF, "")))
        ConfigSet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "KEY", vKeyINI)


    End Sub

    ''' <summary>
    ''' Saves the edited server and database into the ini and ends the process. The message asks the
    ''' user to restart so startup reads the new values.
    ''' </summary>
    Private Sub btnSalvaINI_Click(sender As Object, e As EventArgs) Handles btnSalvaINI.Click
        Dim vVarNomeSoft As String = "Veltatia"
        ConfigSet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "IPServidor", txtIPServer.Text)
        ConfigSet(App_Path() & "\" & vVarNomeSoft & ".ini", vVarNomeSoft, "BDCliente", txtBancoDados.Text)
        MsgBox("Reinicie o sistema.", MsgBoxStyle.Information, "Aviso")
        End
    End Sub

    ''' <summary>
    ''' Stores the cookie that BuscaContaAPI compares, suppressing the due-date modal for the rest
    ''' of today.
    ''' </summary>
    Private Sub btnPagarDepois_Click(sender As Object, e As EventArgs) Handles btnPagarDepois.Click
        Dim vVencCookie As String = Somente_Numero(lblVencimento.Text, "") & "-" & Format(Date.Now, "ddMMyyyy")
        mBDRaldevel.Config_VeltaTia2("AvisoVencimento", vVencCookie, True, True)
        Me.Hide()
    End Sub
#End Region

    Private Sub btnACadastro_Click(sender As Object, e As EventArgs) Handles btnACadastro.Click
        tabAbas.SelectedTab = TabPage2
    End Sub

    ''' <summary>
    ''' A double-click on this label reveals the install-local-server button, which otherwise
    ''' appears only on the connection-failure path.
    ''' </summary>
    Private Sub Label14_DoubleClick(sender As Object, e As EventArgs) Handles Label14.DoubleClick
        btnServidor.Visible = True
    End Sub

    ''' <summary>
    ''' Installs a local database server after confirmation. The default button is No, so pressing
    ''' Enter cancels.
    ''' </summary>
    Private Sub btnServidor_Click(sender As Object, e As EventArgs) Handles btnServidor.Click
        Dim vResultadoMsgBox As MsgBoxResult
        vResultadoMsgBox = MsgBox("** IMPORTANTE **" & vbNewLine & vbNewLine &
                  "Ao instalar localmente, você terá um sistma com banco de dados VAZIO." & vbNewLine &
                  "Confirma a instalação do servidor local neste computador ?",
                  MsgBoxStyle.Question + vbYesNo + vbDefaultButton2, "Confirmação IMPORTANTE")
        If vResultadoMsgBox <> MsgBoxResult.Yes Then Exit Sub


        ' Windows paths are case-insensitive, so this folder and the C:\VeltaTia paths below refer
        ' to the same directory.
        Dim vCaminhoBaixa As String = "C:\Veltatia"
        MKDirSub(vCaminhoBaixa)

        Dim vVersaoFTPNome As String = "MySql.rar"
        Dim vURLWebFTP As String = "https://www.downloads.example/Downs/App/" & vVersaoFTPNome
        Dim vCaminhoRep As String = Funcoes.App_Path() & "\Atualizacoes\" & vVersaoFTPNome 'caminho de gravacao, repositorio cliente
        Dim vDown As New cDown
        ' Web_Down reports download progress through lblStatus and returns True on success. On
        ' failure only an error message is shown.
        If vDown.Web_Down(vURLWebFTP, vCaminhoRep, lblStatus) = True Then
            'baixou, descompactar, pasta Atualizacoes \ Versao \ aatualizacao.rar
            RAR_Descompacta(vCaminhoRep, "C:\VeltaTia\")

            lblStatus.Text = "Criando serviço MySql..."
            Application.DoEvents()
            ' Both commands target Install.bat, which is run once below through cmd.
            GravaTXT("C:\VeltaTia\MySql\Install.bat", "C:\VeltaTia\MySql\Server\bin\mysqld-nt --install mysqlPN2015 --defaults-file=C:\VeltaTia\MySql\my.ini", False)
            lblStatus.Text = "Iniciando serviço MySql..."
            Application.DoEvents()
            GravaTXT("C:\VeltaTia\MySql\Install.bat", "net start mysqlPN2015", False)

            ' Counts down 3, 2, 1 with 2-second pauses, about 6 seconds, while the label updates.
            For i = 3 To 1 Step -1
                TempoMilisec(2000, False)
                lblStatus.Text = "Iniciando serviço MySql... " & i
                Application.DoEvents()
            Next

            Dim ProcStartHide As New ProcessStartInfo
            ' The "runas" verb asks Windows for elevation, which installing a service requires. If
            ' the user declines, Process.Start throws and the catch reports that the server was
            ' not installed.
            ProcStartHide.Verb = "runas"
            ProcStartHide.FileName = "cmd.exe"
            ProcStartHide.Arguments = "/c " & "C:\VeltaTia\MySql\Install.bat"
            ProcStartHide.CreateNoWindow = False
            ProcStartHide.WindowStyle = ProcessWindowStyle.Hidden
            Try
                Process.Start(ProcStartHide)
            Catch
                lblStatus.Text = "**Erro : servidor NÃO instalado."
                Application.DoEvents()
                MsgBox("Não foi possível iniciar a instalação do servidor.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End Try
            ' Waits 5 seconds for the batch to finish before the ini points at the new server.
            TempoMilisec(5000, True)

            lblStatus.Text = "Limpando cache ..."
            Application.DoEvents()
            Dim vVarNomeSoft As String = "Veltatia"
            Dim vCaminhoINI As String = App_Path() & "\" & vVarNomeSoft & ".ini"
            ' Points the ini at the local server and database name. The restart that follows makes
            ' Identifica_Terminal connect to them.
            ConfigSet(vCaminhoINI, vVarNomeSoft, "IPServidor", "localhost")
            ConfigSet(vCaminhoINI, vVarNomeSoft, "BDCliente", "veltatia")
            lblStatus.Text = "Servidor Instalado"
            Application.DoEvents()
            mPNAlert.ShowAlert("Reinicie o sistema", mPNAlert.PNAlertType.Info)
            End
        Else
            lblStatus.Text = "**Erro : servidor NÃO instalado."
            Application.DoEvents()
            MsgBox("Não foi possível baixar o instalador do servidor.", MsgBoxStyle.Information, "Aviso")
        End If
    End Sub

End Class
