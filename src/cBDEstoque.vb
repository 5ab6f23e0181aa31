' Keeps the per-store stock quantities in the Produtos table in step with a movement ledger held
' in produtos_movestoquef. Produtos_MovEstoque records one movement: it reads the product's type
' and the quantity in that store's column, then adjusts the column and appends a ledger row that
' carries the resulting balance. Kit products are expanded recursively into their components.
' Gera_Inventario takes the store code from the shared vgEmpresaDados, rolls each product's last
' inventory forward through the ledger into an open inventory row, then replays the whole ledger
' to log and overwrite stored balances that disagree. Both build SQL by concatenation, so every
' value goes through SqlTexto and every column name through SqlColunaEstoque.
Imports MySql.Data.MySqlClient

Public Class cBDEstoque

    ''' <summary>
    ''' Converts any value to text and escapes it with MySqlHelper.EscapeString, so the result can
    ''' sit between single quotes in the concatenated SQL.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As Object) As String
        Return MySqlHelper.EscapeString(Convert.ToString(valor))
    End Function

    ''' <summary>
    ''' Builds the backquoted per-store quantity column and doubles any backquote in the store code
    ''' so it cannot end the identifier early; store "01" gives `EstQuantidade_01`.
    ''' </summary>
    Private Shared Function SqlColunaEstoque(ByVal codigoLoja As Object) As String
        Return "`EstQuantidade_" & Convert.ToString(codigoLoja).Replace("`", "``") & "`"
    End Function

    ''' <summary>
    ''' varTipoES picks the stock rule: "E" adds varQuantidade, "S" subtracts it, "C" sets the
    ''' balance to it, and "A" leaves the stored quantity unchanged but still writes a ledger row;
    ''' any other code writes the read value back unchanged.
    ''' </summary>
    Public Shared Sub Produtos_MovEstoque(ByRef vcADOCom As cBancoDados,
                                          ByVal varIDReferencia As String,
                                          ByVal varDataMovimento As Date,
                                          ByVal varCodigoLoja As String,
                                          ByVal varCodigoProduto As String,
                                          ByVal varQuantidade As Double,
                                          ByVal varTipoES As String,
                                          ByVal varCodigoHistorico As String,
                                          ByVal varComplemento As String,
                                          ByVal varCusto As Double)
        Dim vtSQL As String
        Dim varEstoque As Double
        ' If no product row matches, the stock column is not touched, but a ledger row is still
        ' written below with a balance of 0.
        vtSQL = "SELECT TipoItem, " & SqlColunaEstoque(varCodigoLoja) & " as Estoque FROM Produtos Where CodigoProduto = '" & SqlTexto(varCodigoProduto) & "'"
        Dim vTabela As DataTable = vcADOCom.FillTable(vtSQL)
        varEstoque = 0
        If vTabela.Rows.Count > 0 Then
            If vTabela.Rows(0).Item("TipoItem").ToString = "05" Then
                'Movimento de componentes -----------------------------
                vtSQL = "SELECT * FROM subProdutos Where CodigoProduto = '" & SqlTexto(varCodigoProduto) & "'"
                Dim TabelaSub As DataTable = vcADOCom.FillTable(vtSQL)
                Dim varComponente As String
                Dim varQuantCompo As Double
                For i As Integer = 0 To TabelaSub.Rows.Count - 1
                    varComponente = TabelaSub.Rows(i).Item("CodigoComponente").ToString
                    ' The component quantity is the per-kit quantity times the movement quantity;
                    ' 2 per kit on a 3-kit movement moves 6. The string is multiplied through
                    ' late-bound conversion. Each component gets its own recursive call and ledger
                    ' row, with the kit code appended to the complement.
                    varQuantCompo = TabelaSub.Rows(i).Item("Quantidade").ToString * varQuantidade
                    Call Produtos_MovEstoque(vcADOCom, varIDReferencia, varDataMovimento, varCodigoLoja, varComponente, varQuantCompo, varTipoES, varCodigoHistorico, varComplemento & " - subprod.:" & varCodigoProduto, varCusto)
                Next 'sub prod

                ' A kit (type "05") gets no stock update and no ledger row of its own; only its
                ' components are recorded.
                Exit Sub
            ElseIf vTabela.Rows(0).Item("TipoItem").ToString = "09" Then
                ' A service (type "09") is logged with quantity 0 and a balance of 0, and its
                ' stock column is never updated.
                varQuantidade = "0"
                varComplemento = "Serviço - " & varComplemento
            Else
                ' A null or non-numeric stored quantity counts as 0, so the movement starts from
                ' an empty balance.
                If IsNumeric(vTabela.Rows(0).Item("Estoque").ToString) Then
                    varEstoque = vTabela.Rows(0).Item("Estoque").ToString * 1
                Else
                    varEstoque = 0
                End If
                ' Worked case with a stored quantity of 10 and a movement of 4: "E" gives 14, "S"
                ' gives 6, "C" gives 4, and "A" keeps 10.
                If varTipoES = "E" Then varEstoque = varEstoque + varQuantidade
                If varTipoES = "S" Then varEstoque = varEstoque - varQuantidade
                If varTipoES = "C" Then varEstoque = varQuantidade
                If Not varTipoES = "A" Then
                    vtSQL = "Update Produtos " _
                        & "set " & SqlColunaEstoque(varCodigoLoja) & " = '" & Replace(Format(varEstoque, "0.000"), ",", ".") & "' " _
                        & "Where CodigoProduto = '" & SqlTexto(varCodigoProduto) & "' "
                    vcADOCom.Comando_SQL(vtSQL, False)
                End If

            End If
        End If

        ' Calc_SaldoEstoque keeps the balance after this movement; Gera_Inventario later checks it
        ' against its own replayed running total.
        Dim vLinha As DataRow = vcADOCom.FindRow("produtos_movestoquef", "+")
        vLinha("DataMovimento") = varDataMovimento
        vLinha("CodigoLoja") = varCodigoLoja
        vLinha("ID_Referencia") = varIDReferencia

        vLinha("CodigoProduto") = varCodigoProduto
        vLinha("Quantidade") = varQuantidade
        vLinha("CodigoHistorico") = varCodigoHistorico
        vLinha("Complemento") = varComplemento
        vLinha("TipoES") = varTipoES
        vLinha("CustoFiscal") = varCusto
        vLinha("Calc_SaldoEstoque") = varEstoque
        vcADOCom.UpdateRow()

    End Sub

    ''' <summary>
    ''' varDataInventario is the cutoff date for both the inventory lookup and the movement window.
    ''' Findings are written to PNLog.txt on the desktop.
    ''' </summary>
    Public Shared Sub Gera_Inventario(ByRef vcADOCom As cBancoDados,
                                      ByVal varDataInventario As Date)

        Dim vtSQL As String
        Dim varComplemento As String
        varComplemento = Date.Now & " ------> Analisando Estoque "
        Dim varLogPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & "PNLog.txt"
        cFile.GravaTXT(varLogPath, varComplemento, False)


        ' Finds the last day of the previous month by stepping forward one day at a time until the
        ' month changes, then stepping back once; from 15 March it ends on the last day of
        ' February.
        Dim DataInventario As Date = Date.Now.AddMonths(-1)
        Dim pMes As String = Format(DataInventario, "MM")
        Do
            DataInventario = DataInventario.AddDays(1)
        Loop While pMes = Format(DataInventario, "MM")
        DataInventario = DataInventario.AddDays(-1)

        vtSQL = "Select * from produtos Order by CodigoProduto Desc"
        Dim Tabela As DataTable = vcADOCom.FillTable(vtSQL)
        Dim sDataInventario As String
        Dim nQuantidade As Double
        Dim nCustoMedio As Double
        Dim res As Long
        Dim varEstoqueCalculado As String
        For i As Integer = 0 To Tabela.Rows.Count - 1
            If Tabela.Rows(i).Item("CodigoProduto").ToString = "001615" Then Beep()
            ' This early sentinel date means that, with no earlier inventory, the movement window
            ' covers the whole ledger up to varDataInventario.
            sDataInventario = "1500-01-01"
            nQuantidade = 0
            nCustoMedio = 0

            'busca o ultimo inventario
            vtSQL = "Select * from produtos_inventario Where CodigoLoja = '" & SqlTexto(vgEmpresaDados.CodigoLoja) & "' and CodigoProduto = '" & SqlTexto(Tabela.Rows(i).Item("CodigoProduto")) & "' and DataInventario < @p0 Order by DataInventario Desc, Id Desc Limit 1;"
            Dim temp As DataTable = vcADOCom.FillTable(vtSQL, varDataInventario.Date)
            If temp.Rows.Count > 0 Then
                sDataInventario = Format(CDate(temp.Rows(0).Item("DataInventario").ToString), "yyyy-MM-dd")

                ' The unit cost is chosen by overwrite order: UCusto_NotaFiscalGeral, then a
                ' positive Calc_CustoMedio, then a positive Custo_NF. Each is multiplied by the
                ' quantity and divided back out below; 5 units at a Custo_NF of 2.5 give 12.5, and
                ' then 2.5.
                If IsNumeric(temp.Rows(0).Item("EstoqueContado").ToString) Then
                    nQuantidade = temp.Rows(0).Item("EstoqueContado").ToString
                    If IsNumeric(Tabela.Rows(i).Item("UCusto_NotaFiscalGeral").ToString) Then nCustoMedio = (Tabela.Rows(i).Item("UCusto_NotaFiscalGeral").ToString * nQuantidade)
                    If IsNumeric(temp.Rows(0).Item("Calc_CustoMedio").ToString) Then
                        If temp.Rows(0).Item("Calc_CustoMedio").ToString * 1 > 0 Then
                            nCustoMedio = (temp.Rows(0).Item("Calc_CustoMedio").ToString * nQuantidade)
                        End If
                    End If
                    If IsNumeric(temp.Rows(0).Item("Custo_NF").ToString) Then
                        If temp.Rows(0).Item("Custo_NF").ToString * 1 > 0 Then
                            nCustoMedio = (temp.Rows(0).Item("Custo_NF").ToString * nQuantidade)
                        End If
                    End If
                Else
                    nQuantidade = 0
                End If
                nCustoMedio = nCustoMedio / nQuantidade
            End If

            'movimento entre inventarios
            vtSQL = "Select id, TipoES, sum(Quantidade) as Quantidade, sum(Quantidade * CustoFiscal) as TotCusto from produtos_movestoquef " _
                & "Where CodigoLoja = '" & SqlTexto(vgEmpresaDados.CodigoLoja) & "' and CodigoProduto = '" & SqlTexto(Tabela.Rows(i).Item("CodigoProduto")) & "' " _
                & "and DataMovimento > '" & sDataInventario & "' and DataMovimento <= '" & Format(varDataInventario, "yyyy-MM-dd") & "' Group by TipoES "
            Dim temp1 As DataTable = vcADOCom.FillTable(vtSQL)
            For j As Integer = 0 To temp1.Rows.Count - 1
                If temp1.Rows(j).Item("TipoES").ToString = "E" Then
                    ' The unit cost becomes the entries' own average and replaces the inventory
                    ' cost; it is not weighted with the stock carried over. 10 units costing 25 in
                    ' total give 2.500.
                    nCustoMedio = Format(((temp1.Rows(j).Item("TotCusto").ToString / temp1.Rows(j).Item("Quantidade").ToString) * 1), "0.000")
                    nQuantidade = nQuantidade + (temp1.Rows(j).Item("Quantidade").ToString * 1)
                End If
                If temp1.Rows(j).Item("TipoES").ToString = "S" Then
                    nQuantidade = nQuantidade - (temp1.Rows(j).Item("Quantidade").ToString * 1)
                End If
            Next

            ' Only a positive rolled-forward balance produces an inventory row. The query targets
            ' the open ("A") row for this store, product and date, so the row returned by FindRow
            ' is filled and saved.
            If nQuantidade * 1 > 0 Then
                vtSQL = "Select * from produtos_inventario Where Fechado = 'A' and CodigoLoja = '" & SqlTexto(vgEmpresaDados.CodigoLoja) & "' and CodigoProduto = '" & SqlTexto(Tabela.Rows(i).Item("CodigoProduto").ToString) & "' and DataInventario = '" & Format(varDataInventario, "yyyy-MM-dd") & "' ;"
                Dim linha As DataRow = vcADOCom.FindRow(vtSQL)
                linha("CodigoLoja") = vgEmpresaDados.CodigoLoja
                linha("DataInventario") = varDataInventario
                linha("DataInventarioIND") = Format(varDataInventario, "yyyyMMdd")
                linha("Fechado") = "A"
                linha("CodigoProduto") = Tabela.Rows(i).Item("CodigoProduto").ToString
                linha("Unidade") = Tabela.Rows(i).Item("Unidade").ToString
                linha("EstoqueContado") = nQuantidade * 1
                linha("Custo_NF") = nCustoMedio * 1
                vcADOCom.UpdateRow()

            End If
            ''''******************************************************************
            ''''Apura saldos em estoque
            nQuantidade = 0
            ' The second pass replays the product's entire ledger from zero, ordered by date and
            ' Id, with no regard to the cutoff date.
            vtSQL = "Select * from produtos_movestoquef Where CodigoLoja = '" & SqlTexto(vgEmpresaDados.CodigoLoja) & "' and CodigoProduto = '" & SqlTexto(Tabela.Rows(i).Item("CodigoProduto")) & "' Order by DataMovimento, Id "
            temp1 = vcADOCom.FillTable(vtSQL)
            For j As Integer = 0 To temp1.Rows.Count - 1
                If temp1.Rows(j).Item("TipoES").ToString = "E" Then
                    nQuantidade = nQuantidade + (temp1.Rows(j).Item("Quantidade").ToString * 1)
                End If
                If temp1.Rows(j).Item("TipoES").ToString = "S" Then
                    nQuantidade = nQuantidade - (temp1.Rows(j).Item("Quantidade").ToString * 1)
                End If
                ' An "A" row only checks the running total, while a "C" row resets it to its
                ' quantity. This matches how Produtos_MovEstoque treats those codes.
                If temp1.Rows(j).Item("TipoES").ToString = "A" Then
                    If temp1.Rows(j).Item("Calc_SaldoEstoque").ToString * 1 <> nQuantidade Then
                        varComplemento = "Dif. em Mov-A encontrado em : " & Tabela.Rows(i).Item("CodigoProduto").ToString
                        varComplemento = varComplemento & " : (err) " & temp1.Rows(j).Item("Calc_SaldoEstoque").ToString
                        varComplemento = varComplemento & " ---> (corr) " & nQuantidade
                        varComplemento += "   : " & temp1.Rows(j).Item("DataMovimento") & " : " & temp1.Rows(j).Item("ID")
                        cFile.GravaTXT(varLogPath, varComplemento, False)
                    End If
                End If
                If temp1.Rows(j).Item("TipoES").ToString = "C" Then
                    nQuantidade = temp1.Rows(j).Item("Quantidade").ToString * 1
                    If temp1.Rows(j).Item("Calc_SaldoEstoque").ToString * 1 <> nQuantidade Then
                        varComplemento = "Dif. em Mov-C encontrado em : " & Tabela.Rows(i).Item("CodigoProduto").ToString
                        varComplemento = varComplemento & " : (err) " & temp1.Rows(j).Item("Calc_SaldoEstoque").ToString
                        varComplemento = varComplemento & " ---> (corr) " & nQuantidade
                        varComplemento += "   : " & temp1.Rows(j).Item("DataMovimento") & " : " & temp1.Rows(j).Item("ID")
                        cFile.GravaTXT(varLogPath, varComplemento, False)
                    End If
                End If
                ' This check runs for every row, so an "A" or "C" mismatch is logged a second time
                ' here as Mov-G.
                If temp1.Rows(j).Item("Calc_SaldoEstoque").ToString * 1 <> nQuantidade Then
                    varComplemento = "Dif. em Mov-G encontrado em : " & Tabela.Rows(i).Item("CodigoProduto").ToString
                    varComplemento = varComplemento & " : (err) " & temp1.Rows(j).Item("Calc_SaldoEstoque").ToString
                    varComplemento = varComplemento & " ---> (corr) " & nQuantidade
                    varComplemento += "   : " & temp1.Rows(j).Item("DataMovimento") & " : " & temp1.Rows(j).Item("ID")
                    cFile.GravaTXT(varLogPath, varComplemento, False)
                End If
            Next

            ' Compares the stock value read at the start of the run with the replayed total. A
            ' non-numeric stored value skips the check. On a mismatch the difference is logged and
            ' the column is overwritten with the replayed total, formatted with a dot decimal
            ' separator as in Produtos_MovEstoque.
            varEstoqueCalculado = Tabela.Rows(i).Item("EstQuantidade_" & vgEmpresaDados.CodigoLoja).ToString
            If IsNumeric(varEstoqueCalculado) Then
                If varEstoqueCalculado * 1 <> nQuantidade * 1 Then
                    varComplemento = "Dif. SALDO FINAL ME encontrado em : " & Tabela.Rows(i).Item("CodigoProduto").ToString
                    varComplemento = varComplemento & " : " & Tabela.Rows(i).Item("EstQuantidade_" & vgEmpresaDados.CodigoLoja).ToString
                    varComplemento = varComplemento & " ---> " & nQuantidade
                    varComplemento += "   : " & Tabela.Rows(i).Item("Descricao").ToString
                    cFile.GravaTXT(varLogPath, varComplemento, False)

                    res = vcADOCom.Comando_SQL("Update produtos set " & SqlColunaEstoque(vgEmpresaDados.CodigoLoja) & " = '" & Format(nQuantidade, "0.000").Replace(",", ".") & "' Where CodigoProduto = '" & SqlTexto(Tabela.Rows(i).Item("CodigoProduto")) & "'", False)
                    ' The correction is logged only when Comando_SQL returns a value above zero.
                    If res > 0 Then
                        varComplemento = "Corrigido por Mov-e : " & res
                        cFile.GravaTXT(varLogPath, varComplemento, False)
                    End If

                End If
            End If
        Next


    End Sub


End Class
