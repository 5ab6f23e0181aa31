Imports MySql.Data.MySqlClient

''' <summary>
''' Acesso ao banco MySql/MariaDB: a conexao, a linha corrente (vRow) de FindRow e a gravacao dela
''' em UpdateRow. Servidor e banco vem do Veltatia.ini (IPServidor, BDCliente); usuario e senha das
''' chaves Usuario e Senha do mesmo ini, por padrao veltatia / veltatia.
''' </summary>
Public Class cBancoDados

    Public vConnectionString As String = ""
    Public vRow As DataRow
    Public vIDNew As Boolean = False

    Private vConexao As MySqlConnection
    Private vTransacao As MySqlTransaction
    Private vAdapter As MySqlDataAdapter
    Private vTabela As DataTable
    Private vRowID As Integer = 0
    Private Shared vAbertas As New List(Of MySqlConnection)

    ''' <summary>
    ''' The connections still open are closed when the process ends (End), before their finalizers
    ''' would close them while the runtime is shutting down, which fails under Mono.
    ''' </summary>
    Shared Sub New()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() vAbertas.ForEach(Sub(varConexao) varConexao.Close())
    End Sub

    Public Sub New(varConnectionString As String)
        If Not IsNothing(varConnectionString) Then vConnectionString = varConnectionString
    End Sub

    Public Function OpenBD(varBanco As String) As Boolean
        If Not IsNothing(vConexao) AndAlso vConexao.State = ConnectionState.Open Then Return True
        Dim varIni As String = App_Path() & "\Veltatia.ini"
        Dim varConexao As String = vConnectionString
        If varConexao = "" Then
            If varBanco = "" Then varBanco = ConfigGet(varIni, "Veltatia", "BDCliente", "-")
            varConexao = String.Format("server={0};database={1};user id={2};password={3};pooling=false;SslMode=None;charset=utf8mb4;Convert Zero Datetime=True",
                                       ConfigGet(varIni, "Veltatia", "IPServidor", "-"), varBanco,
                                       ConfigGet(varIni, "Veltatia", "Usuario", "veltatia"), ConfigGet(varIni, "Veltatia", "Senha", "veltatia"))
        End If
        Try
            vAbertas.Remove(vConexao)
            vConexao = New MySqlConnection(varConexao)
            vConexao.Open()
            vAbertas.Add(vConexao)
            Return True
        Catch ex As Exception
            vConexao = Nothing
            Return False
        End Try
    End Function

    ''' <summary>
    ''' O comando com os varValores, na ordem, como @p0, @p1...
    ''' </summary>
    Private Function Comando(varSQL As String, varValores() As Object) As MySqlCommand
        Comando = New MySqlCommand(varSQL, vConexao, vTransacao)
        For i As Integer = 0 To varValores.Length - 1
            Comando.Parameters.AddWithValue("@p" & i, varValores(i))
        Next
    End Function

    Public Function FillTable(varSQL As String, ParamArray varValores() As Object) As DataTable
        Try
            OpenBD("")
            Dim varTable As New DataTable
            Using varAdapter As New MySqlDataAdapter(Comando(varSQL, varValores))
                varAdapter.Fill(varTable)
            End Using
            Return varTable
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A primeira linha da condicao, ou uma linha nova em branco da tabela (vIDNew) quando nada
    ''' atende; "+" ou uma condicao sem resultado como "Id = 'New'" pedem a linha nova.
    ''' </summary>
    Public Function FindRow(varTabela As String, varWhere As String, ParamArray varValores() As Object) As DataRow
        varWhere = varWhere.Trim().TrimEnd(";"c)
        If varWhere = "+" Then varWhere = "1 = 0"
        Return FindRow("Select * from " & varTabela & " Where " & varWhere & " Limit 1", varValores)
    End Function

    Public Function FindRow(varSQL As String, ParamArray varValores() As Object) As DataRow
        vRow = Nothing
        vRowID = 0
        Try
            OpenBD("")
            vTabela = New DataTable
            vAdapter = New MySqlDataAdapter(Comando(varSQL, varValores))
            vAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
            Dim varBuilder As New MySqlCommandBuilder(vAdapter)
            varBuilder.ConflictOption = ConflictOption.OverwriteChanges
            vAdapter.Fill(vTabela)
            vIDNew = (vTabela.Rows.Count = 0)
            If vIDNew Then
                vRow = vTabela.NewRow()
                vTabela.Rows.Add(vRow)
            Else
                vRow = vTabela.Rows(0)
                If vTabela.Columns.Contains("Id") AndAlso IsNumeric(vRow("Id")) Then vRowID = CInt(vRow("Id"))
            End If
            Return vRow
        Catch ex As Exception
            vIDNew = False
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Insere, altera ou apaga (depois de vRow.Delete) a linha corrente; vIDNew segue como estava.
    ''' </summary>
    Public Function UpdateRow() As Boolean
        If IsNothing(vAdapter) OrElse IsNothing(vRow) Then Return False
        Try
            Dim varInsere As Boolean = (vRow.RowState = DataRowState.Added)
            For Each varComando As MySqlCommand In {vAdapter.SelectCommand, vAdapter.InsertCommand, vAdapter.UpdateCommand, vAdapter.DeleteCommand}
                If Not IsNothing(varComando) Then varComando.Transaction = vTransacao
            Next
            vAdapter.Update(vTabela)
            If varInsere Then
                vRowID = CInt(New MySqlCommand("Select last_insert_id()", vConexao, vTransacao).ExecuteScalar())
                If vTabela.Columns.Contains("Id") Then
                    vTabela.Columns("Id").ReadOnly = False
                    vRow("Id") = vRowID
                    vRow.AcceptChanges()
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetRowID() As Integer
        Return vRowID
    End Function

    Public Function Comando_SQL(varSQL As String, varMensagemErro As Boolean) As Integer
        Try
            OpenBD("")
            Return New MySqlCommand(varSQL, vConexao, vTransacao).ExecuteNonQuery()
        Catch ex As Exception
            If varMensagemErro Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Aviso")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' True inicia a transacao; False confirma a aberta.
    ''' </summary>
    Public Sub TransactionExec(varInicia As Boolean)
        OpenBD("")
        If varInicia Then
            vTransacao = vConexao.BeginTransaction()
        ElseIf Not IsNothing(vTransacao) Then
            vTransacao.Commit()
            vTransacao = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Grava na coluna o Id da linha corrente com a mascara (Format).
    ''' </summary>
    Public Function SetCodigo(varColuna As String, varMascara As String) As Boolean
        If IsNothing(vRow) Then Return False
        vRow(varColuna) = Format(GetRowID(), varMascara)
        Return UpdateRow()
    End Function

    Public Sub Dispose()
        If Not IsNothing(vConexao) Then vConexao.Close() : vAbertas.Remove(vConexao)
        vConexao = Nothing
        vTransacao = Nothing
    End Sub

    ''' <summary>
    ''' Cria ou completa a tabela destino com as colunas da tabela modelo e grava a versao no
    ''' COMMENT da tabela.
    ''' </summary>
    Public Shared Sub Compara_Tabelas(varBDOrigem As cBancoDados, varTabelaOrigem As String, varVersao As String, varBDDestino As cBancoDados, varTabelaDestino As String, Optional ByRef vlblStatus As Label = Nothing)
        Dim varCriacao As DataTable = varBDOrigem.FillTable("Show create table `" & varTabelaOrigem.Replace("`", "``") & "`")
        If IsNothing(varCriacao) OrElse varCriacao.Rows.Count = 0 Then Exit Sub
        Dim varDestino As String = "`" & varTabelaDestino.Replace("`", "``") & "`"

        Dim varColunasDestino As DataTable = varBDDestino.FillTable("Show columns from " & varDestino)
        If IsNothing(varColunasDestino) Then
            Dim varCreate As String = varCriacao.Rows(0).Item(1).ToString()
            varCreate = "Create table " & varDestino & varCreate.Substring(varCreate.IndexOf("("))
            varBDDestino.Comando_SQL(varCreate, False)
        Else
            Dim varColunasOrigem As DataTable = varBDOrigem.FillTable("Show columns from `" & varTabelaOrigem.Replace("`", "``") & "`")
            For Each varColuna As DataRow In varColunasOrigem.Rows
                Dim varNome As String = varColuna("Field").ToString()
                If varColunasDestino.Select("Field = '" & varNome.Replace("'", "''") & "'").Length > 0 Then Continue For
                If Not IsNothing(vlblStatus) Then vlblStatus.Text = "Verificando tabelas... " & varTabelaDestino & "." & varNome
                varBDDestino.Comando_SQL("Alter table " & varDestino & " Add column `" & varNome.Replace("`", "``") & "` " & varColuna("Type").ToString() & " NULL", False)
            Next
        End If

        varBDDestino.OpenBD("")
        Dim varComando As New MySqlCommand("Alter table " & varDestino & " Comment = @Versao", varBDDestino.vConexao)
        varComando.Parameters.AddWithValue("@Versao", varVersao)
        varComando.ExecuteNonQuery()
    End Sub

End Class
