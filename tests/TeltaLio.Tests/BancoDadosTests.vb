''' <summary>
''' Exercises cBancoDados and the settings and table-sync routines against the test database that
''' Ambiente.Prepara readies before each test. Each test checks results with Valor, a query separate
''' from the cBancoDados object, so what is asserted is what reached the database rather than what
''' the object holds. Most tests drive one cBancoDados through FindRow, edits to the returned
''' DataRow and UpdateRow. They rely on FindRow handing back either an existing row or a fresh
''' unsaved one flagged by vIDNew. The tests share one database, so several clear their tables
''' first, and the sync test re-adds the column it leaves dropped.
''' </summary>
Public Class BancoDadosTests

    Public Sub New()
        ' Runs before every test, since xUnit builds a new instance of the class for each test.
        Ambiente.Prepara()
    End Sub

    <Fact>
    Sub Linha_nova_inserida_alterada_e_apagada()
        ' Starting from an empty table makes the Nome search below match nothing, so FindRow must
        ' return a new, unsaved row.
        Executa("Delete from clientes")
        Dim varBD As New cBancoDados(Nothing)
        Dim varRow As DataRow = varBD.FindRow("clientes", "Nome = 'Ana'")
        ' A new row has no Id yet, so GetRowID gives 0 until UpdateRow inserts it.
        Assert.True(varBD.vIDNew)
        Assert.Equal(0, varBD.GetRowID())
        varRow("Nome") = "Ana"
        Assert.True(varBD.UpdateRow())
        Dim varID As Integer = varBD.GetRowID()
        Assert.True(varID > 0)
        ' vIDNew stays True after the insert; only the next FindRow resets it.
        Assert.True(varBD.vIDNew)
        ' SetCodigo fills Codigo from the new Id through the mask, so an Id of 7 would give
        ' 000007.
        Assert.True(varBD.SetCodigo("Codigo", "000000"))
        Assert.Equal(Format(varID, "000000"), Valor("Select Codigo from clientes Where Id = " & varID))

        ' The trailing semicolon in the condition is accepted and the saved row is found, so
        ' vIDNew turns False and GetRowID returns the same Id.
        varRow = varBD.FindRow("clientes", "Nome = 'Ana';")
        Assert.False(varBD.vIDNew)
        Assert.Equal(varID, varBD.GetRowID())
        varRow("Nome") = "Ana Maria"
        Assert.True(varBD.UpdateRow())
        Assert.Equal("Ana Maria", Valor("Select Nome from clientes Where Id = " & varID))

        ' Deleting through vRow and then calling UpdateRow removes the record, which leaves the
        ' table empty.
        varBD.vRow.Delete()
        Assert.True(varBD.UpdateRow())
        Assert.Equal("0", Valor("Select count(*) from clientes"))
        varBD.Dispose()
    End Sub

    <Fact>
    Sub Condicoes_que_pedem_linha_nova()
        ' The existing row proves that the conditions below ask for a new row, rather than just
        ' matching nothing.
        Executa("Delete from contas_rp")
        Executa("Insert into contas_rp (Observacao) values ('existente')")
        Dim varBD As New cBancoDados(Nothing)
        ' Each of these conditions, with or without a trailing semicolon, makes FindRow return a
        ' blank new row even though a record exists.
        For Each varCondicao As String In {"+", "Id = 'Novo';", "Id = 'Add'", "Id = 'New'"}
            Dim varRow As DataRow = varBD.FindRow("contas_rp", varCondicao)
            Assert.NotNull(varRow)
            Assert.True(varBD.vIDNew, varCondicao)
            Assert.Equal("", varRow("Observacao").ToString())
        Next
        ' On an unknown table FindRow and FillTable return Nothing instead of throwing.
        Assert.Null(varBD.FindRow("tabela_que_nao_existe", "Id = 1"))
        Assert.Null(varBD.FillTable("Select * from tabela_que_nao_existe"))
        ' Comando_SQL returns the number of affected rows, here 1, and returns -1 when the
        ' statement fails.
        Assert.Equal(1, varBD.Comando_SQL("Update contas_rp set Observacao = 'x'", False))
        Assert.Equal(-1, varBD.Comando_SQL("Update nada set x = 1", False))
        varBD.Dispose()
    End Sub

    <Fact>
    Sub Transacao_grava_linha_e_codigo_juntos()
        Executa("Delete from usu_grupos")
        Dim varBD As New cBancoDados(Nothing)
        ' Everything up to TransactionExec(False) runs in one transaction, so the inserted row and
        ' the Codigo update are committed together.
        varBD.TransactionExec(True)
        ' An empty Id matches no row, so this returns a new one to insert.
        Dim varRow As DataRow = varBD.FindRow("usu_grupos", "Id = ''")
        varRow("Grupo") = "Suporte"
        varBD.UpdateRow()
        varBD.Comando_SQL("Update usu_grupos Set Codigo = '777' Where Id = '" & varBD.GetRowID() & "'", False)
        ' Valor does not see the inserted row before the commit.
        Assert.Equal("0", Valor("Select count(*) from usu_grupos"))
        varBD.TransactionExec(False)
        Assert.Equal("777", Valor("Select Codigo from usu_grupos Where Grupo = 'Suporte'"))
        varBD.Dispose()
    End Sub

    <Fact>
    Sub Reabre_depois_de_dispose()
        Dim varBD As New cBancoDados(Nothing)
        Assert.True(varBD.OpenBD(""))
        varBD.Dispose()
        ' After Dispose, FillTable still succeeds, so the object opens its connection again when
        ' it is used.
        Assert.NotNull(varBD.FillTable("Select 1"))
        varBD.Dispose()
        ' Nothing answers on port 1 of the local host, so OpenBD reports the failure by returning
        ' False.
        Dim varSemServidor As New cBancoDados("server=127.0.0.1;port=1;database=x;user id=x;password=x;SslMode=None")
        Assert.False(varSemServidor.OpenBD(""))
    End Sub

    <Fact>
    Sub Configuracao_grava_e_le_por_terminal()
        Executa("Delete from configpn")
        ' Settings are kept per terminal, and this number becomes the N_Terminal of rows written
        ' with the third argument True.
        vgNTerminal = "002"
        ' A missing key is stored with the default given and returned. Once it is stored, a
        ' different default is ignored, so both calls give 10.
        Assert.Equal("10", Config_VeltaTia2("DescontoMaximo", "10", False, False))
        Assert.Equal("10", Config_VeltaTia2("DescontoMaximo", "99", False, False))
        Config_VeltaTia2("NFe.Serie", "003", True, True)
        Assert.Equal("003", Config_VeltaTia2("NFe.Serie", "001", True, False))
        ' The third argument True stores the value under terminal 002, while False stores it under
        ' '*'.
        Assert.Equal("003", Valor("Select Valor from configpn Where N_Terminal = '002' and Codigo = 'NFe.Serie'"))
        Assert.Equal("10", Valor("Select Valor from configpn Where N_Terminal = '*' and Codigo = 'DescontoMaximo'"))
    End Sub

    <Fact>
    Sub Sincroniza_tabelas_com_o_modelo()
        ' The model database (gdmodelo2) lists every table at version 1.
        Executa("Drop table if exists contas_mensais")
        ' Table versions live in the table comment. clientes gets a comment that differs from the
        ' model's 1, while pagamentos keeps 1.
        Executa("Alter table clientes Drop column Nome, Comment = ''")
        Executa("Alter table pagamentos Drop column CodigoCliente, Comment = '1'")
        ' After the sync, the dropped table is recreated at version 1 and clientes gets Nome back
        ' and version 1. pagamentos, already at version 1, is left without CodigoCliente.
        mSistema.Verifica_AtualizaoTabelas(Nothing)
        Assert.Equal("1", Valor("Select table_comment from information_schema.tables Where table_schema = '" & BancoTeste & "' and table_name = 'contas_mensais'"))
        Assert.Equal("1", Valor("Select count(*) from information_schema.columns Where table_schema = '" & BancoTeste & "' and table_name = 'contas_mensais' and column_name = 'ValorParcela'"))
        Assert.Equal("1", Valor("Select count(*) from information_schema.columns Where table_schema = '" & BancoTeste & "' and table_name = 'clientes' and column_name = 'Nome'"))
        Assert.Equal("1", Valor("Select table_comment from information_schema.tables Where table_schema = '" & BancoTeste & "' and table_name = 'clientes'"))
        Assert.Equal("0", Valor("Select count(*) from information_schema.columns Where table_schema = '" & BancoTeste & "' and table_name = 'pagamentos' and column_name = 'CodigoCliente'"))
        ' Restores the column removed above, since the sync left it out and the other tests share
        ' the database.
        Executa("Alter table pagamentos Add column CodigoCliente VARCHAR(20)")
    End Sub

End Class
