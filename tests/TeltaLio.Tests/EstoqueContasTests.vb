''' <summary>
''' Stock movements and inventory, accounts payable and receivable, and the HTML-template report.
''' </summary>
Public Class EstoqueContasTests

    Public Sub New()
        Ambiente.Prepara()
        ' Store code 000001 selects the EstQuantidade_000001 column that Saldo reads. Every test
        ' starts from empty stock and account tables.
        vgEmpresaDados.CodigoLoja = "000001"
        For Each varTabela As String In {"produtos", "subprodutos", "produtos_movestoquef", "produtos_inventario", "contas_rp", "contas_mensais"}
            Executa("Truncate table " & varTabela)
        Next
    End Sub

    Private Function Saldo(varProduto As String) As String
        Return Valor("Select EstQuantidade_000001 from produtos Where CodigoProduto = '" & varProduto & "'")
    End Function

    <Fact>
    Sub Movimento_de_kit_venda_e_servico()
        Executa("Insert into produtos (CodigoProduto, Descricao, TipoItem, EstQuantidade_000001) values " &
                "('KIT', 'Kit', '05', 0), ('C1', 'Caneta', '00', 10), ('C2', 'Lapis', '00', 20), ('SRV', 'Montagem', '09', 0), ('P1', 'Papel', '00', 10)")
        Executa("Insert into subprodutos (CodigoProduto, CodigoComponente, Quantidade) values ('KIT', 'C1', 2), ('KIT', 'C2', 3)")
        Dim varBD As New cBancoDados(Nothing)
        ' A kit sale moves its components, not the kit. Selling 2 KIT takes 2×2 from C1 (10 to 6)
        ' and 2×3 from C2 (20 to 14), while KIT stays at 0.
        cBDEstoque.Produtos_MovEstoque(varBD, "VND-1", Date.Today, "000001", "KIT", 2, "S", "01", "Venda", 1.5)
        Assert.Equal("6", Saldo("C1"))
        Assert.Equal("14", Saldo("C2"))
        Assert.Equal("0", Saldo("KIT"))
        ' On P1, the S sale of 3 gives 7 and the E entry of 5 gives 12. The A movement of 4 leaves
        ' 12, as its logged balance shows.
        cBDEstoque.Produtos_MovEstoque(varBD, "VND-2", Date.Today, "000001", "P1", 3, "S", "01", "Venda", 2)
        cBDEstoque.Produtos_MovEstoque(varBD, "CMP-1", Date.Today, "000001", "P1", 5, "E", "02", "Compra", 2)
        cBDEstoque.Produtos_MovEstoque(varBD, "AJU-1", Date.Today, "000001", "P1", 4, "A", "03", "Ajuste", 2)
        Assert.Equal("12", Saldo("P1"))
        ' A C count sets the balance to the counted quantity, 9, instead of adding to it.
        cBDEstoque.Produtos_MovEstoque(varBD, "CNT-1", Date.Today, "000001", "P1", 9, "C", "04", "Contagem", 2)
        Assert.Equal("9", Saldo("P1"))
        ' The service is logged with quantity 0 and balance 0, and its Complemento starts with
        ' "Serviço - ".
        cBDEstoque.Produtos_MovEstoque(varBD, "VND-3", Date.Today, "000001", "SRV", 1, "S", "01", "Montagem", 0)
        ' Each log row reads as product:signed quantity:running balance, in insertion order, with
        ' exits shown negative.
        Assert.Equal("C1:-4:6|C2:-6:14|P1:-3:7|P1:5:12|P1:4:12|P1:9:9|SRV:0:0",
                     Valor("Select group_concat(concat(CodigoProduto, ':', if(TipoES = 'S', -Quantidade, Quantidade), ':', Calc_SaldoEstoque) order by Id separator '|') from produtos_movestoquef"))
        Assert.StartsWith("Serviço - ", Valor("Select Complemento from produtos_movestoquef Where CodigoProduto = 'SRV'"))
        varBD.Dispose()
    End Sub

    <Fact>
    Sub Inventario_pela_contagem_e_movimentos()
        ' The stored balance of 99 disagrees with the movements, and Gera_Inventario overwrites
        ' it.
        Executa("Insert into produtos (CodigoProduto, Descricao, Unidade, TipoItem, UCusto_NotaFiscalGeral, EstQuantidade_000001) values ('P1', 'Papel', 'UN', '00', 2, 99)")
        ' A closed count of 10 at the end of January is the starting point. The January 15
        ' movement falls before it and is not added again.
        Executa("Insert into produtos_inventario (CodigoLoja, DataInventario, Fechado, CodigoProduto, EstoqueContado, Custo_NF) values ('000001', '2024-01-31', 'F', 'P1', 10, 2)")
        Executa("Insert into produtos_movestoquef (DataMovimento, CodigoLoja, CodigoProduto, Quantidade, TipoES, CustoFiscal, Calc_SaldoEstoque) values " &
                "('2024-01-15', '000001', 'P1', 10, 'E', 2, 10), ('2024-02-10', '000001', 'P1', 6, 'E', 3, 16), ('2024-02-20', '000001', 'P1', 4, 'S', 3, 12)")
        Dim varBD As New cBancoDados(Nothing)
        ' The February result is 10 from the count, plus 6 in, minus 4 out, which gives 12. The
        ' new inventory row is open (A), and its date is also kept as yyyyMMdd.
        cBDEstoque.Gera_Inventario(varBD, New Date(2024, 2, 29))
        Assert.Equal("12|A|20240229", Valor("Select concat_ws('|', EstoqueContado, Fechado, DataInventarioIND) from produtos_inventario Where DataInventario = '2024-02-29'"))
        Assert.Equal("12", Saldo("P1"))
        ' Run again after a late sale of that month: the count starts from the inventory before the date.
        Executa("Insert into produtos_movestoquef (DataMovimento, CodigoLoja, CodigoProduto, Quantidade, TipoES, CustoFiscal, Calc_SaldoEstoque) values ('2024-02-25', '000001', 'P1', 2, 'S', 3, 10)")
        ' Rerunning for the same date rebuilds that row: 10 + 6 - 4 - 2 = 10. A single value from
        ' group_concat means no second row was added.
        cBDEstoque.Gera_Inventario(varBD, New Date(2024, 2, 29))
        Assert.Equal("10", Valor("Select group_concat(EstoqueContado) from produtos_inventario Where DataInventario = '2024-02-29'"))
        varBD.Dispose()
    End Sub

    <Fact>
    Sub Conta_gravada_e_alterada()
        Dim varBD As New cBancoDados(Nothing)
        Dim varConta As New cContasRP.Conta With {.CodigoParticipante = "000009", .TipoRP = "P", .ValorParcela = 120.5,
            .Vencimento = New Date(2024, 3, 10), .Observacao = "Aluguel", .DataPagamento = New Date(2024, 3, 9)}
        ' A Conta without an Id is inserted, and Situacao is stored as 00 although it was not set.
        Assert.True(cContasRP.Grava_Conta(varConta, varBD))
        Dim varID As String = Valor("Select Id from contas_rp")
        Assert.Equal("000009|P|120.5|2024-03-10|00|Aluguel|2024-03-09", Valor("Select concat_ws('|', CodigoParticipante, TipoRP, ValorParcela, Vencimento, Situacao, Observacao, DataPagamento) from contas_rp"))
        ' Updating by Id changes only the fields that are set. ValorParcela becomes 130, the
        ' participant and the observation keep their stored values, and the 01/01/1500 date clears
        ' DataPagamento to NULL.
        Dim varAlteracao As New cContasRP.Conta With {.Id = varID, .ValorParcela = 130, .DataPagamento = CDate("01/01/1500")}
        Assert.True(cContasRP.Grava_Conta(varAlteracao, varBD))
        Assert.Equal("1", Valor("Select count(*) from contas_rp"))
        Assert.Equal("000009|130|Aluguel|", Valor("Select concat(concat_ws('|', CodigoParticipante, ValorParcela, Observacao), '|', ifnull(DataPagamento, '')) from contas_rp"))
        varBD.Dispose()
    End Sub

    <Fact>
    Sub Mensais_do_mes_uma_vez()
        ' The third template has no plan account and no observation, and it is still generated.
        Executa("Insert into contas_mensais (CodigoParticipante, TipoRP, TipoCobranca, CPlanoContas, ValorParcela, Observacao, VencimentoInicial) values " &
                "('000003', 'P', 'BOLETO', '201', 80, 'Internet', '2024-01-31'), ('000004', 'R', 'PIX', '101', 50, 'Mensalidade', '2024-01-10'), ('000005', 'P', 'PIX', NULL, 30, NULL, '2024-01-05')")
        Dim varBD As New cBancoDados(Nothing)
        ' Running the same month twice must not duplicate the accounts, so three rows remain. Due
        ' days carry over to February: days 10 and 5 stay, while 31 becomes 29, the month's last
        ' day in 2024.
        cContasRP.GeraMensais("202402", varBD)
        cContasRP.GeraMensais("202402", varBD)
        Assert.Equal("2024-02-29|000003|80;2024-02-10|000004|50;2024-02-05|000005|30",
                     Valor("Select group_concat(concat_ws('|', Vencimento, CodigoParticipante, ValorParcela) order by CodigoParticipante separator ';') from contas_rp"))
        varBD.Dispose()
    End Sub

    <Fact>
    Sub Relatorio_html_vira_pdf_com_a_tela()
        ' The PDF is written next to the template with the same base name, so clientes.html gives
        ' clientes.pdf in this folder.
        Dim varPasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "relatorio-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(varPasta)
        Dim varModelo As String = IO.Path.Combine(varPasta, "clientes.html")
        ' Ids in the template link it to data. #Empresa.Nome and #PagExtenso are filled by the
        ' generator, &lblTitulo takes the Text of the form's lblTitulo in place of the x, and the
        ' table id grdClientes names the grid whose columns match the td ids.
        IO.File.WriteAllText(varModelo,
            "<html><body><div id=""config""><textarea id=""#tipopapel"">A4</textarea></div>" &
            "<div id=""cabecalho""><label id=""#Empresa.Nome"" style=""position:absolute; top:10px; left:20px; width:300px; height:20px; font-size:12px""></label>" &
            "<label id=""#PagExtenso"" style=""position:absolute; top:10px; left:400px; width:150px; height:20px""></label></div>" &
            "<div id=""corpo""><label id=""&lblTitulo"" style=""position:absolute; top:60px; left:20px; width:400px; height:20px; font-weight:bold"">x</label>" &
            "<table id=""grdClientes"" style=""position:absolute; top:100px; left:20px; height:15px""><tr id=""ColunasImpressas"">" &
            "<td id=""colNome"" style=""width:200px"">Nome</td><td id=""colCidade"" style=""width:150px"">Cidade</td></tr></table></div></body></html>")
        Dim varTela As New Form
        varTela.Controls.Add(New Label With {.Name = "lblTitulo", .Text = "Clientes ativos"})
        ' Turning off AllowUserToAddRows keeps out the grid's blank new row, so only the two data
        ' rows remain.
        Dim varGrade As New DataGridView With {.Name = "grdClientes", .AllowUserToAddRows = False}
        varGrade.Columns.Add("colNome", "Nome") : varGrade.Columns.Add("colCidade", "Cidade")
        varGrade.Rows.Add("Ana Souza", "Bagé") : varGrade.Rows.Add("Beto Lima", "Pelotas")
        varTela.Controls.Add(varGrade)
        vgEmpresaDados.Nome = "Loja Modelo Ltda"

        Assert.True(New Veltatia_PDF_Form().GeraPDF(varTela, varModelo))
        Dim varTexto As String = TextoPDF(IO.Path.Combine(varPasta, "clientes.pdf"))
        ' The page numbers come out two-digit, as "Página 01 de 01".
        For Each varEsperado As String In {"Loja Modelo Ltda", "Página 01 de 01", "Clientes ativos", "Nome", "Cidade", "Ana Souza", "Bagé", "Beto Lima", "Pelotas"}
            Assert.Contains(varEsperado, varTexto)
        Next
        ' A missing template makes GeraPDF return False.
        Assert.False(New Veltatia_PDF_Form().GeraPDF(varTela, IO.Path.Combine(varPasta, "nao-existe.html")))
    End Sub

End Class
