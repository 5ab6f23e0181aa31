''' <summary>
''' Settings (fConfig) and maintenance (fManutencao), opened from the main window.
''' </summary>
Public Class TelasSistemaTests

    ''' <summary>
    ''' Late-bound access to the project's default form instances, so members such as fPrincipal and
    ''' fConfig resolve at run time and repeated reads within one test return the same open form.
    ''' </summary>
    Private ReadOnly Telas As Object = Global.TeltaLio.My.MyProject.Forms

    ''' <summary>
    ''' xUnit builds a new instance for every fact, so this setup runs before each test: a fixed
    ''' company CNPJ, an administrator user and terminal "002".
    ''' </summary>
    Public Sub New()
        Ambiente.Prepara()
        vgEmpresaDados.CNPJ = "11.222.333/0001-81"
        vgUsuario = New cUsuario With {.ADM = True, .Codigo = "001", .Id = "1"}
        vgNTerminal = "002"
        ' Emptying configpn makes the settings screen start from its defaults, which the first
        ' test checks ("10,00", "1,00", "ACBr2").
        Executa("Delete from configpn")
    End Sub

    ''' <summary>
    ''' Opens settings the way a user would, through the main window's button, and then selects the
    ''' sales section. Processa runs between the click and reading Telas.fConfig.
    ''' </summary>
    Private Function AbreConfig() As fConfig
        Dim varPrincipal As fPrincipal = Telas.fPrincipal
        varPrincipal.Show()
        varPrincipal.btnMConfig.PerformClick()
        Processa()
        Dim varTela As fConfig = Telas.fConfig
        varTela.btnLAVendas.PerformClick()
        Return varTela
    End Function

    <Fact>
    Sub Configuracao_de_vendas_grava_e_volta()
        Dim varTela As fConfig = AbreConfig()
        Assert.Equal("10,00", varTela.txtDesconto.Text)
        Assert.Equal("1,00", varTela.txtNFe.Text)
        Assert.True(varTela.chkOpVenda.Checked)
        Assert.Equal("ACBr2", varTela.lblWS.Text)
        ' "dez" and "x" are not numbers, and the asserts after saving show the stored values stay
        ' "10" and "001". The valid "7" is saved zero-padded as "007".
        varTela.txtDesconto.Text = "dez"
        varTela.txtNFe.Text = "x"
        varTela.txtNFCe.Text = "7"
        varTela.txtObservacaoOrc.Text = "Validade: 5 dias"
        varTela.chkOpOrcamento.Checked = True
        ' Checking a payment or operation box turns its text DarkGreen, and unchecking it turns
        ' the text DimGray.
        Assert.Equal(Color.DarkGreen, varTela.chkOpOrcamento.ForeColor)
        varTela.chkPgtoCartao.Checked = False
        Assert.Equal(Color.DimGray, varTela.chkPgtoCartao.ForeColor)
        varTela.btnGravarVd.PerformClick()
        Assert.True(Alertou("Salvo com sucesso!"))
        ' The maximum discount is stored under terminal '*' so it is shared by all terminals,
        ' while the NFe and NFCe series are stored under this terminal, '002'.
        Assert.Equal("10", Valor("Select Valor from configpn Where N_Terminal = '*' and Codigo = 'DescontoMaximo'"))
        Assert.Equal("001", Valor("Select Valor from configpn Where N_Terminal = '002' and Codigo = 'NFe.Serie'"))
        Assert.Equal("007", Valor("Select Valor from configpn Where N_Terminal = '002' and Codigo = 'NFCe.Serie'"))

        ' Closing and reopening proves the fields are reloaded from configpn: the stored "007" is
        ' shown as "7,00".
        varTela.btnFechar.PerformClick()
        varTela = AbreConfig()
        Assert.Equal("7,00", varTela.txtNFCe.Text)
        Assert.Equal("Validade: 5 dias", varTela.txtObservacaoOrc.Text)
        Assert.True(varTela.chkOpOrcamento.Checked)
        Assert.False(varTela.chkPgtoCartao.Checked)
    End Sub

    <Fact>
    Sub Estoque_pasta_das_balancas_escolhida_e_desmarcada()
        Dim varTela As fConfig = AbreConfig()
        varTela.btnAEstoque.PerformClick()
        ' With configpn emptied, no scale folder is set, so the box starts unchecked.
        Assert.False(varTela.chkBalancas.Checked)
        IO.Directory.CreateDirectory("/tmp/balancas")
        varTela.fbd.SelectedPath = "/tmp/balancas"
        ' Responde answers the next "Browse For Folder" dialog with OK and returns a counter of
        ' how many dialogs it answered. A count of 1 shows the folder dialog opened exactly once,
        ' and the path preset in fbd was accepted.
        Dim varDialogo As Func(Of Integer) = Responde("Browse For Folder", "OK")
        varTela.btnFindGI.PerformClick()
        Assert.Equal(1, varDialogo())
        Assert.Equal("/tmp/balancas", Valor("Select Valor from configpn Where N_Terminal = '*' and Codigo = 'Filizola-PathD'"))

        varTela.btnFechar.PerformClick()
        varTela = AbreConfig()
        varTela.btnAEstoque.PerformClick()
        Assert.True(varTela.chkBalancas.Checked)
        Assert.Equal("/tmp/balancas", varTela.lblPathBalancas.Text)
        ' Unchecking the box clears the stored path straight away, without pressing a save button.
        varTela.chkBalancas.Checked = False
        Assert.Equal("", Valor("Select Valor from configpn Where N_Terminal = '*' and Codigo = 'Filizola-PathD'"))
    End Sub

    ''' <summary>
    ''' Reaches maintenance through the main window and the fBodyVeltatia panel. btnMSIWeb is forced
    ''' on so its click goes through. Passing Nothing makes If() fall back to the code shown in
    ''' LblSenha, which unlocks the technician actions. Any other string, such as "0", is a wrong
    ''' code.
    ''' </summary>
    Private Function AbreManutencao(varCodigo As String) As fManutencao
        Dim varPrincipal As fPrincipal = Telas.fPrincipal
        varPrincipal.Show()
        varPrincipal.btnMSIWeb.Enabled = True
        varPrincipal.btnMSIWeb.PerformClick()
        Processa()
        Dim varPainel As fBodyVeltatia = Telas.fBodyVeltatia
        varPainel.btnManutencao.PerformClick()
        Processa()
        Dim varTela As fManutencao = Telas.fManutencao
        varTela.tabAbas.SelectedTab = varTela.TabPage2
        varTela.chkTecnico.Checked = True
        varTela.txtSenha.Text = If(varCodigo, varTela.LblSenha.Text)
        Return varTela
    End Function

    <Fact>
    Sub Codigo_errado_esconde_o_botao_e_nada_faz()
        ' One open receivable row is inserted so that a migration, if it ran, would change the
        ' contas_rp count.
        Executa("Truncate table ctareceber")
        Executa("Insert into ctareceber (CodigoCliente, Vencimento, VencimentoIND, Valor, Pago) values ('000001', '2024-05-10', '20240510', 10, 'N')")
        Dim varTela As fManutencao = AbreManutencao("0")
        Dim varAntes As String = Valor("Select count(*) from contas_rp")
        varTela.btnMigReceber.PerformClick()
        Assert.False(varTela.btnMigReceber.Visible)
        Assert.Equal(varAntes, Valor("Select count(*) from contas_rp"))
        ' With the wrong code, product renumbering also leaves the single row untouched ("1:ABC").
        Executa("Truncate table produtos")
        Executa("Insert into produtos (Id, CodigoProduto, Descricao) values (1, 'ABC', 'Sem codigo')")
        varTela.btnCodProdutos.PerformClick()
        Assert.Equal("1:ABC", Valor("Select group_concat(concat(Id, ':', CodigoProduto)) from produtos"))
        ' The "Aviso" prompt is answered No. Afterwards the tab stays on TabPage2, so the
        ' migration screen is not opened.
        Dim varMensagem As Func(Of Integer) = Responde("Aviso", "No", 3)
        varTela.btnAMigracao.PerformClick()
        Assert.Equal(1, varMensagem())
        Assert.Equal(varTela.TabPage2, varTela.tabAbas.SelectedTab)
        varTela.pnlMenuL.Visible = True
        varTela.btnMFechar.Visible = True
        varTela.btnMFechar.PerformClick()
        Assert.False(varTela.pnlMenuL.Visible)
    End Sub

    <Fact>
    Sub Migra_receber_e_tira_o_g_dos_codigos()
        ' Of the two rows, only the unpaid one ('N') should migrate. The paid one ('S') is
        ' skipped, which gives a count of 1.
        Executa("Truncate table ctareceber")
        Executa("Delete from contas_rp")
        Executa("Insert into ctareceber (CodigoCliente, DataFaturaIND, DocumentoOrigem, Vencimento, VencimentoIND, Valor, CodigoHistorico, CentroCusto, Observacao, Pago) values " &
                "('000007', '20240401', 'NF 12', '2024-05-10', '20240510', 99.5, '101', '3', 'parcela', 'N'), ('000008', '', '', '2024-06-10', '20240610', 1, '', '', '', 'S')")
        Dim varTela As fManutencao = AbreManutencao(Nothing)
        varTela.btnMigReceber.PerformClick()
        Assert.Equal("OK, contas receber em aberto importadas.", varTela.lblStatus.Text)
        Assert.Equal("1", Valor("Select count(*) from contas_rp"))
        ' Migration stores the plan and cost-center codes with a "G" prefix: '101' becomes "G101"
        ' and '3' becomes "G3".
        Assert.Equal("000007|R|2024-05-10|99.5|G101|G3", Valor("Select concat_ws('|', CodigoParticipante, TipoRP, Vencimento, ValorParcela, CPlanoContas, CCentroCusto) from contas_rp"))
        ' PN_BtnFA1 strips that prefix again, turning "G101|G3" into "101|3".
        varTela.PN_BtnFA1.PerformClick()
        Assert.Equal("101|3", Valor("Select concat_ws('|', CPlanoContas, CCentroCusto) from contas_rp"))
    End Sub

    <Fact>
    Sub Recodifica_clientes_em_seis_digitos()
        ' Every table that holds a client code is emptied, so the only codes present are the ones
        ' inserted below.
        For Each varTabela As String In {"clientes", "contas_rp", "vendac", "pvendac", "orcamentoc", "condicionalc", "pagamentos", "fiscalc", "caixa_demonstrativo", "produtos_fornecedores"}
            Executa("Truncate table " & varTabela)
        Next
        ' Codes are reassigned from Id in six digits. '1' becomes 000001, and Ids 3 and 4 swap
        ' their codes: '000004' becomes 000003 and '000003' becomes 000004. The vendac rows must
        ' follow the same mapping without the swapped codes colliding.
        Executa("Insert into clientes (Id, Codigo, Nome) values (1, '1', 'Ana'), (2, '000002', 'Beto'), (3, '000004', 'Caio'), (4, '000003', 'Duda')")
        Executa("Insert into vendac (CodigoCliente) values ('1'), ('000002'), ('000004'), ('000003')")
        Executa("Insert into fiscalc (CodigoParticipante) values ('1')")
        Executa("Insert into contas_rp (CodigoParticipante) values ('1')")
        Dim varTela As fManutencao = AbreManutencao(Nothing)
        varTela.btnCodClientes.PerformClick()
        Assert.Equal("OK, codificação feita.", varTela.lblStatus.Text)
        Assert.Equal("000001|000002|000003|000004", Valor("Select group_concat(Codigo order by Id separator '|') from clientes"))
        Assert.Equal("000001|000002|000003|000004", Valor("Select group_concat(CodigoCliente order by Id separator '|') from vendac"))
        ' Tables that name the client as CodigoParticipante are recoded as well.
        Assert.Equal("000001", Valor("Select CodigoParticipante from fiscalc"))
        Assert.Equal("000001", Valor("Select CodigoParticipante from contas_rp"))
    End Sub

    <Fact>
    Sub Renumera_produtos_pelo_codigo()
        Executa("Truncate table produtos")
        ' After renumbering, each product with a numeric code gets that number as its Id: '000020'
        ' goes to Id 20, and '9' to Id 9 with its text kept as "9". The 'ABC' row and the row with
        ' an empty description no longer appear.
        Executa("Insert into produtos (Id, CodigoProduto, Descricao) values (1, '000020', 'Caneta'), (2, 'ABC', 'Sem codigo'), (3, '000005', ''), (4, '000010', 'Lapis'), (5, '9', 'Borracha')")
        Dim varTela As fManutencao = AbreManutencao(Nothing)
        Dim varMensagem As Func(Of Integer) = Responde("TeltaLio", "OK")
        varTela.btnCodProdutos.PerformClick()
        ' A count of 0 means no "TeltaLio" message box was shown during the renumbering.
        Assert.Equal(0, varMensagem())
        Assert.Equal("9:9|10:000010|20:000020", Valor("Select group_concat(concat(Id, ':', CodigoProduto) order by Id separator '|') from produtos"))
    End Sub

    <Fact>
    Sub Importa_contas_a_pagar_do_csv()
        Executa("Truncate table clientes")
        Executa("Delete from contas_rp")
        Executa("Insert into clientes (Codigo, Nome) values ('000001', 'LUZ SA')")
        Dim varArquivo As String = "C:/Intel/contaspagar.csv"
        IO.Directory.CreateDirectory("C:/Intel")
        ' The columns are separated by semicolons. Due date, plan, supplier, amount, document and
        ' cost center sit at fields 0, 3, 4, 5, 7 and 10, and the situation is at field 11. Only
        ' rows marked "Aberto" are expected in contas_rp.
        IO.File.WriteAllLines(varArquivo, {
            "Vencimento;Descricao;x;Plano;Fornecedor;Valor;x;Documento;x;x;Centro;Situacao;x;",
            "2024-07-05;Conta de luz;x;201;LUZ SA;150;x;DOC1;x;x;5;Aberto;x;",
            "2024-07-06;Aluguel;x;202;Imóveis Ltda;900;x;DOC2;x;x;6;Aberto;x;",
            "2024-07-07;Agua;x;203;AGUA SA;80;x;DOC3;x;x;7;Pago;x;"})
        ' With the web server mode on, the clients and their accounts stay in the same (local) database.
        Dim varWeb As cBancoDados = vgADOComWeb
        ' The web database is pointed at the local test database and web-server mode is turned on.
        ' The Finally block restores both, even when an assert fails, so later tests see the
        ' original connection.
        vgADOComWeb = New cBancoDados("server=localhost;database=veltatia;user id=veltatia;password=veltatia;SslMode=None;pooling=false")
        varServidorWebBool = True
        Dim varTela As fManutencao
        Try
            varTela = AbreManutencao(Nothing)
            varTela.tabAbas.SelectedTab = varTela.TabPage1
            ' The "Aviso" prompt is answered Yes three times, after which the import opens
            ' TabPage5, where the CSV button sits.
            Dim varMensagem As Func(Of Integer) = Responde("Aviso", "Yes", 3)
            varTela.btnImportar.PerformClick()
            Assert.Equal(3, varMensagem())
            Assert.Equal(varTela.TabPage5, varTela.tabAbas.SelectedTab)
            varTela.btnCSVContaPagar.PerformClick()
        Finally
            varServidorWebBool = False
            vgADOComWeb = varWeb
        End Try
        Assert.Equal("OK", varTela.lblStatus.Text)
        ' The unknown supplier "Imóveis Ltda" is created as client 000002, stored without the
        ' accent. "LUZ SA" matches the existing 000001, and payables are stored with TipoRP 'P'
        ' and unprefixed codes.
        Assert.Equal("000002", Valor("Select Codigo from clientes Where Nome = 'Imoveis Ltda'"))
        Assert.Equal("000001|P|2024-07-05|150|201|5|DOC1;000002|P|2024-07-06|900|202|6|DOC2",
                     Valor("Select group_concat(concat_ws('|', CodigoParticipante, TipoRP, Vencimento, ValorParcela, CPlanoContas, CCentroCusto, NumeroDocumento) order by Vencimento separator ';') from contas_rp"))
    End Sub

End Class
