' Saves entries to the contas_rp table through a cBancoDados row, and generates one entry per
' month for each template in contas_mensais. GeraMensais builds a Conta for each template and
' passes it to Grava_Conta. Grava_Conta copies only the fields that are set into the row returned
' by FindRow, then commits it with UpdateRow. A template's entry for a month is found by its
' ContaOrigem, so running the generation again for the same month finds the earlier entry instead
' of adding a second one.
Imports MySql.Data.MySqlClient

Public Class cContasRP
    ''' <summary>
    ''' Fields left as Nothing are skipped, so on an existing row those columns keep their stored
    ''' values, while BigKey, TipoOC and DataFaturamento are rewritten on every call. If any column
    ''' assignment throws, the function returns False and UpdateRow is not called; otherwise it
    ''' returns the result of UpdateRow.
    ''' </summary>
    Shared Function Grava_Conta(ByRef vConta As cContasRP.Conta, ByRef vlADOCom As cBancoDados) As Boolean

        ' An empty Id marks a new entry. It is replaced by "Add" before the lookup and the
        ' caller's object keeps that value, and Situacao defaults to "00" only on this path.
        If vConta.Id = "" Then
            vConta.Id = "Add"
            If vConta.Situacao = "" Then vConta.Situacao = "00"
        End If
        Dim varRow As DataRow
        varRow = vlADOCom.FindRow("contas_rp", "Id = '" & vConta.Id & "'")

        varRow("BigKey") = cFuncoes.GeraBigKey(False) & cFuncoes.GeraBigKeyString(18, True)
        Try
            ' Some properties go to columns with other names: CodigoLoja to Empresa, CResponsavel
            ' to Responsavel, NumeroTituloBco to NumeroFaturaBco and CodigoCaixa to Caixa.
            If Not IsNothing(vConta.Id_Referencia) Then varRow("Id_Referencia") = vConta.Id_Referencia
            If Not IsNothing(vConta.CodigoLoja) Then varRow("Empresa") = vConta.CodigoLoja
            If Not IsNothing(vConta.CodigoParticipante) Then varRow("CodigoParticipante") = vConta.CodigoParticipante
            varRow("TipoOC") = "C"
            If Not IsNothing(vConta.ContaOrigem) Then varRow("ContaOrigem") = vConta.ContaOrigem
            If Not IsNothing(vConta.TipoRP) Then varRow("TipoRP") = vConta.TipoRP
            varRow("DataFaturamento") = Date.Now
            If Not IsNothing(vConta.NumeroDocumento) Then varRow("NumeroDocumento") = vConta.NumeroDocumento
            If Not IsNothing(vConta.TipoCobranca) Then varRow("TipoCobranca") = vConta.TipoCobranca
            If Not IsNothing(vConta.BoletoMaos) Then varRow("BoletoMaos") = vConta.BoletoMaos
            If Not IsNothing(vConta.Parcela) Then varRow("Parcela") = vConta.Parcela
            If Not IsNothing(vConta.Vencimento) Then varRow("Vencimento") = vConta.Vencimento
            If Not IsNothing(vConta.Situacao) Then varRow("Situacao") = vConta.Situacao
            If Not IsNothing(vConta.ValorParcela) Then varRow("ValorParcela") = vConta.ValorParcela
            If Not IsNothing(vConta.Desconto) Then varRow("Desconto") = vConta.Desconto
            If Not IsNothing(vConta.Acrescimo) Then varRow("Acrescimo") = vConta.Acrescimo
            If Not IsNothing(vConta.CResponsavel) Then varRow("Responsavel") = vConta.CResponsavel
            If Not IsNothing(vConta.CPlanoContas) Then varRow("CPlanoContas") = vConta.CPlanoContas
            If Not IsNothing(vConta.CCentroCusto) Then varRow("CCentroCusto") = vConta.CCentroCusto
            If Not IsNothing(vConta.Observacao) Then varRow("Observacao") = vConta.Observacao
            If Not IsNothing(vConta.NumeroTituloBco) Then varRow("NumeroFaturaBco") = vConta.NumeroTituloBco
            If Not IsNothing(vConta.DataPagamento) Then
                varRow("DataPagamento") = vConta.DataPagamento
                ' The date 01/01/1500 is a marker for clearing the payment date, so DBNull is
                ' written instead of the date.
                If vConta.DataPagamento = CDate("01/01/1500") Then varRow("DataPagamento") = DBNull.Value
            End If
            If Not IsNothing(vConta.CodigoCaixa) Then varRow("Caixa") = vConta.CodigoCaixa
        Catch ex As Exception
            Return False
        End Try
        Return vlADOCom.UpdateRow
    End Function

    ''' <summary>
    ''' Holds the values for one contas_rp row. Id "" means a new entry, and Nothing (or a nullable
    ''' with no value) means Grava_Conta leaves that column unchanged.
    ''' </summary>
    Public Class Conta
        Public Id As String = ""
        Public Id_Referencia As String = Nothing
        Public CodigoLoja As String = Nothing
        Public CodigoParticipante As String = Nothing
        Public ContaOrigem As String = Nothing
        Public TipoRP As String = Nothing
        Public NumeroDocumento As String = Nothing
        Public TipoCobranca As String = Nothing
        Public BoletoMaos As String = Nothing
        Public Situacao As String = Nothing

        Public ValorParcela As Double?
        Public Parcela As Integer?
        Public DataPagamento As Date?
        Public Desconto As String = Nothing
        Public Acrescimo As String = Nothing
        Public CodigoCaixa As String = Nothing
        Public CResponsavel As String = Nothing
        Public CPlanoContas As String = Nothing
        Public CCentroCusto As String = Nothing
        Public Observacao As String = Nothing
        Public Vencimento As Date?

        Public NumeroTituloBco As String = Nothing
    End Class

    ''' <summary>
    ''' varMesAno is read as the year in its first four characters and the month in the next two, as
    ''' in "202402". Each template gives one entry with Parcela 1, Situacao "00" and caixa "001".
    ''' </summary>
    Public Shared Sub GeraMensais(varMesAno As String, ByRef vlADOCom As cBancoDados)
        Dim varSQL As String = "Select contas_mensais.* from contas_mensais"

        Dim varTable = vlADOCom.FillTable(varSQL)

        Dim varR As DataRow
        Dim varI As Integer
        Dim varTotSoma As Double
        For varI = 0 To varTable.Rows.Count - 1
            varR = varTable.Rows(varI)
            varTotSoma = varTotSoma + varR("ValorParcela")
            Dim varContaOrigem As String
            ' With month "202402" and template Id 7 this gives "M-202402-7", the key used to find
            ' this template's entry for that month.
            varContaOrigem = "M-" & varMesAno & "-" & varR("Id")
            varSQL = "Select * from Contas_RP Where ContaOrigem = '" & varContaOrigem & "';"

            Dim varTableCompara = vlADOCom.FillTable(varSQL)
            Dim vConta As New cContasRP.Conta
            If Not IsDBNull(varR("CodigoParticipante")) Then vConta.CodigoParticipante = varR("CodigoParticipante")
            vConta.CodigoCaixa = "001"
            vConta.ContaOrigem = varContaOrigem
            vConta.TipoRP = varR("TipoRP")
            vConta.TipoCobranca = varR("TipoCobranca").ToString
            If Not IsDBNull(varR("CPlanoContas")) Then vConta.CPlanoContas = varR("CPlanoContas")
            vConta.ValorParcela = varR("ValorParcela")
            vConta.Parcela = "1"
            vConta.Situacao = "00"
            If Not IsDBNull(varR("Observacao")) Then vConta.Observacao = varR("Observacao")
            ' Days above 28 may not exist in the target month, so the loop steps down to the first
            ' valid date. With day 31 and "202402", 31 and 30 fail and 2024-02-29 is used. Days up
            ' to 28 exist in every month and are used as they are.
            If CDate(varR("VencimentoInicial")).Day > 28 Then
                Dim varData As String = ""
                For varDay As Integer = CDate(varR("VencimentoInicial")).Day To 28 Step -1
                    varData = Mid(varMesAno, 1, 4) & "-" & Mid(varMesAno, 5, 2) & "-" & Format(varDay, "00")
                    If IsDate(varData) Then
                        vConta.Vencimento = varData
                        Exit For
                    End If
                Next
            Else
                vConta.Vencimento = CDate(Mid(varMesAno, 1, 4) & "-" & Mid(varMesAno, 5, 2) & "-" & Format(CDate(varR("VencimentoInicial")).Day, "00"))
            End If
            ' When an entry for this template and month exists, it is updated only while the
            ' first one found has Situacao "00". Entries in any other situation are left as
            ' they are.
            If varTableCompara.Rows.Count > 0 Then
                If varTableCompara.Rows(0)("Situacao").ToString = "00" Then
                    ' Passing the found Id makes Grava_Conta update that row instead of adding
                    ' one.
                    vConta.Id = varTableCompara.Rows(0)("Id").ToString
                    Grava_Conta(vConta, vlADOCom)
                End If
            Else
                Grava_Conta(vConta, vlADOCom)
            End If

        Next varI


    End Sub
End Class
