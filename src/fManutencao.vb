''' <summary>
''' Maintenance window for technicians, dragged by its title bar, whose side-menu buttons open tabs
''' of one-off data jobs only after a warning is confirmed three times. Each Activated event binds
''' vlADOCom to the web or local database object chosen in mVariaveisG and opens it. The first
''' activation also places the form over fPrincipal and calls Limpa_Tela, which writes a
''' date-derived code into LblSenha. Each job handler runs only when txtSenha equals that code, and
''' most also require chkTecnico. The jobs then rewrite receivables, client codes or product IDs,
''' mostly through vlADOCom's FillTable, FindRow/UpdateRow and Comando_SQL, and show progress in
''' lblStatus.
''' </summary>
Public Class fManutencao
    'VARIAVEIS
    Dim vLoad As Boolean = False ' CONTROLE UNICO DO FORM LOAD
    ''' <summary>
    ''' Reassigned on every activation, so the jobs use whichever server
    ''' mVariaveisG.varServidorWebBool selects at that moment.
    ''' </summary>
    Dim vlADOCom As cBancoDados ' CRUD global do form

    'MOVER FORM --------------------------
    Private Sub lblTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTitulo.MouseMove
        ' With no button held, only the cursor position inside the label is recorded. While
        ' dragging, the form moves by the offset from that point, so the grabbed spot stays under
        ' the cursor.
        If e.Button = Windows.Forms.MouseButtons.None Then
            ClickAnteriorX = e.X
            ClickAnteriorY = e.Y
        Else
            Me.Left += e.X - ClickAnteriorX
            Me.Top += e.Y - ClickAnteriorY
        End If
    End Sub
    ''' <summary>
    ''' Same drag logic for the title panel, with separate anchor fields because each control
    ''' reports coordinates relative to itself.
    ''' </summary>
    Private Sub pnlTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitulo.MouseMove
        If e.Button = Windows.Forms.MouseButtons.None Then
            ClickAnteriorPainelX = e.X
            ClickAnteriorPainelY = e.Y
        Else
            Me.Left += (e.X - ClickAnteriorPainelX)
            Me.Top += (e.Y - ClickAnteriorPainelY)
        End If
    End Sub
    ''' <summary>
    ''' Anchors for the two drag handlers above, refreshed on every mouse move made without a button
    ''' pressed.
    ''' </summary>
    Dim ClickAnteriorX As Single
    Dim ClickAnteriorY As Single
    Dim ClickAnteriorPainelX As Single
    Dim ClickAnteriorPainelY As Single
    '----------------------------------

    'BOTÕES BARRA TITULO
    Private Sub btnMenuH_Click(sender As Object, e As EventArgs) Handles btnMenuH.Click
        pnlMenuL.Visible = Not pnlMenuL.Visible
    End Sub
    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

    'BOTÕES MENU LATERAL ESQ
    Private Sub btnMFechar_Click(sender As Object, e As EventArgs) Handles btnMFechar.Click
        pnlMenuL.Visible = False

    End Sub


    Private Sub fMe_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If mVariaveisG.varServidorWebBool = True Then
            vlADOCom = mVariaveisG.vgADOComWeb
        Else
            vlADOCom = mVariaveisG.vgADOComLoc
        End If
        ' If the connection cannot be opened, the user is told and the form is closed.
        If vlADOCom.OpenBD("") = False Then
            MsgBox("Problemas ao conectar servidor de dados.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information, "Aviso")
            Me.Close()
        End If

        ' vLoad makes Activated act as a one-time load: layout and clearing happen only on the
        ' first activation, so coming back to the form keeps what was typed.
        If vLoad = False Then 'ENTRA SOMENTE UMA VEZ
            vLoad = True     ' DO FORMLOAD

            ' Puts the form below fPrincipal's title bar, a third of the way down the free height
            ' of its body panel, and 20 pixels right of its fixed side menu.
            Me.Top = fPrincipal.Top + fPrincipal.pnlTitulo.Height + ((fPrincipal.pnlBody.Height - Me.Height) / 3)
            Me.Left = fPrincipal.Left + fPrincipal.pnlMenuLFixo.Width + 20
            cForms.DrawBoderAddPnl(pnlBody, Color.Silver)

            ' Lets pending paint messages run so the form appears before the remaining setup work.
            Application.DoEvents()
            btnAReparacao.PN_Checked = True

            Carrega_cboTributacoes()

            Call Limpa_Tela()

        Else        ' ENTRA NA SEGUNDA VEZ
            Application.DoEvents() ' apresentar primeiro a tela
        End If
    End Sub
    Private Sub fMe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus to the next tab stop, wrapping at the end, except in txtObservacao,
        ' which keeps the key.
        If e.KeyChar = Chr(Keys.Enter) Then
            If Me.ActiveControl.Name = "txtObservacao" Then Exit Sub
            Dim formObj As Control = CType(sender, Control)
            formObj.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
        End If
    End Sub
    Private Sub fMe_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Up arrow sends Shift+Tab to move focus back one control, again except in txtObservacao.
        If e.KeyCode = Keys.Up And Me.ActiveControl.Name <> "txtObservacao" Then
            My.Computer.Keyboard.SendKeys("+{TAB}")
            e.Handled = True
        End If
        If e.KeyCode = Keys.F1 Then 'Ajuda
        End If
    End Sub
    '------------------------------------------------------------------------

    Sub Carrega_cboTributacoes()

    End Sub

    Private Sub Limpa_Tela()
        Call cForms.Clear(Me)
        Dim vAno = DateTime.Now.Year
        Dim vMes = DateTime.Now.Month
        Dim vDia = DateTime.Now.Day


        ' Reduces to 3*year + 74*month + 132*day - 1499, so the code changes every day. For
        ' example, the next day within the same month gives a code 132 higher.
        Dim vCodigo = (vAno * 3) + (vMes * 75) + ((vDia + 14) * 34) - 1975 - (vDia + vMes) + (vDia * 99)

        ' LblSenha holds the value that every job handler compares with txtSenha before doing
        ' anything.
        Me.LblSenha.Text = vCodigo.ToString

    End Sub

    ' TITULO MENU ESQUERDA 
    Private Sub btnAMigracao_Click(sender As Object, e As EventArgs) Handles btnAMigracao.Click
        ' The warning must be answered Yes three times in a row. Any No leaves before TabPage2 is
        ' shown, and vbDefaultButton2 makes No the default answer.
        For i As Integer = 1 To 3
            Dim vResp As MsgBoxResult = MsgBox("ALERTA !!" & vbCrLf & vbCrLf & "Esta função deve ser usada somente por TÉCNICO AUTORIZADO," & vbCrLf & _
                                               "pode causar PERDAS de DADOS." & vbCrLf & vbCrLf & "Deseja continuar ?", vbDefaultButton2 + vbCritical + vbYesNo, "Aviso")
            If vResp = vbNo Then
                Exit Sub
            End If
        Next
        tabAbas.SelectedTab = TabPage2


    End Sub

    Private Sub btnMigReceber_Click(sender As Object, e As EventArgs) Handles btnMigReceber.Click
        ' The button hides itself as soon as it is clicked, before the checks below.
        sender.Visible = False

        If chkTecnico.Checked = False Then Exit Sub
        If txtSenha.Text <> LblSenha.Text Then Exit Sub

        Dim vSQL As String
        ' Only unpaid receivables are copied, newest Id first.
        vSQL = "Select * from ctareceber Where Pago = 'N' Order by Id desc"
        Dim vDt As DataTable = vlADOCom.FillTable(vSQL)
        For iRow As Integer = 0 To vDt.Rows.Count - 1

            ' Shows how many rows remain: with 10 rows it counts 10 down to 1. DoEvents lets the
            ' label repaint inside the loop.
            Me.lblStatus.Text = "Importanto contas receber ... " & vDt.Rows.Count - iRow
            Application.DoEvents()

            Dim l_rest As DataRow
            ' The ID = 'Novo' filter is how a contas_rp row is requested here; its fields are
            ' filled below and written by UpdateRow.
            l_rest = vlADOCom.FindRow("contas_rp", "ID = 'Novo';")

            ' The IMP- prefix keeps the source Id, so each imported account can be traced to its
            ' ctareceber row.
            l_rest.Item("Id_Referencia") = "IMP-" & vDt.Rows(iRow).Item("Id").ToString
            l_rest.Item("Empresa") = "000001"
            l_rest.Item("TipoOC") = "C"
            l_rest.Item("TipoRP") = "R"
            l_rest.Item("CodigoParticipante") = vDt.Rows(iRow).Item("CodigoCliente").ToString
            l_rest.Item("DataFaturaIND") = vDt.Rows(iRow).Item("DataFaturaIND").ToString
            l_rest.Item("DataFaturamento") = System.DateTime.Now
            l_rest.Item("NumeroDocumento") = vDt.Rows(iRow).Item("DocumentoOrigem").ToString
            l_rest.Item("Vencimento") = vDt.Rows(iRow).Item("Vencimento")
            ' Compares the digits of Vencimento with VencimentoIND and only warns on a mismatch;
            ' the row is imported either way.
            If cFormat.Somente_Numero(vDt.Rows(iRow).Item("Vencimento").ToString, "") <> vDt.Rows(iRow).Item("VencimentoIND") Then
                MsgBox("Verificar venc IND em CR : " & vDt.Rows(iRow).Item("CodigoCliente").ToString)
            End If

            l_rest.Item("Situacao") = "00"
            l_rest.Item("ValorParcela") = CDbl(vDt.Rows(iRow).Item("Valor").ToString)
            ' Plan and cost-centre codes get a leading G, which PN_BtnFA1 strips later.
            l_rest.Item("CPlanoContas") = "G" & vDt.Rows(iRow).Item("CodigoHistorico")
            l_rest.Item("CCentroCusto") = "G" & vDt.Rows(iRow).Item("CentroCusto")
            l_rest.Item("Observacao") = vDt.Rows(iRow).Item("Observacao")

            vlADOCom.UpdateRow()

        Next
        Me.lblStatus.Text = "OK, contas receber em aberto importadas."
    End Sub


    Private Sub PN_BtnFA1_Click(sender As Object, e As EventArgs) Handles PN_BtnFA1.Click
        sender.Visible = False

        If chkTecnico.Checked = False Then Exit Sub
        If txtSenha.Text <> LblSenha.Text Then Exit Sub

        Dim vSQL As String

        ' mid(x,2,99) drops the first character, removing the G prefix. ccentrocusto is trimmed in
        ' the same rows, which are chosen by cplanocontas alone.
        vSQL = "Update contas_rp set cplanocontas = mid(cplanocontas,2,99), ccentrocusto = mid(ccentrocusto,2,99) where cplanocontas like 'G%'"
        vlADOCom.Comando_SQL(vSQL, False)

        Me.lblStatus.Text = "OK, codificação feita."
    End Sub

    Private Sub btnCodClientes_Click(sender As Object, e As EventArgs) Handles btnCodClientes.Click
        sender.Visible = False

        If chkTecnico.Checked = False Then Exit Sub
        If txtSenha.Text <> LblSenha.Text Then Exit Sub


        Dim vSQL As String
        vSQL = "Select * from Clientes order by id"
        Dim vDt As DataTable = vlADOCom.FillTable(vSQL)
        For iRow As Integer = 0 To vDt.Rows.Count - 1
            ' Quotes are doubled because the old code is placed inside SQL string literals.
            Dim vCodOld = vDt.Rows(iRow).Item("Codigo").ToString.Replace("'", "''")
            ' The new code is the row Id padded to six digits; for example, Id 42 becomes 000042.
            Dim vCodNew = Format((vDt.Rows(iRow).Item("Id") * 1), "000000")

            Me.lblStatus.Text = "Corrigindo codificação... " & vDt.Rows.Count - iRow
            Application.DoEvents()
            ' New codes are first written with an X prefix so a later row's Where cannot match a
            ' code just assigned. For example, if Id 1 has 000002 and Id 2 has 000001, the first
            ' row turns 000002 into X000001. The second row then changes only the genuine 000001
            ' references, instead of merging both clients.
            If vCodOld <> vCodNew Then
                vSQL = "Update contas_rp set CodigoParticipante = 'X" & vCodNew & "' Where CodigoParticipante = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)
                vSQL = "Update VendaC set CodigoCliente = 'X" & vCodNew & "' Where CodigoCliente = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)
                vSQL = "Update caixa_demonstrativo set CodigoParticipante = 'X" & vCodNew & "' Where CodigoParticipante = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)
                vSQL = "Update condicionalc set CodigoCliente = 'X" & vCodNew & "' Where CodigoCliente = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)
                vSQL = "Update fiscalc set CodigoParticipante = 'X" & vCodNew & "' Where CodigoParticipante = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)
                vSQL = "Update orcamentoc set CodigoCliente = 'X" & vCodNew & "' Where CodigoCliente = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)
                vSQL = "Update pagamentos set CodigoCliente = 'X" & vCodNew & "' Where CodigoCliente = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)
                vSQL = "Update produtos_fornecedores set CodigoFornecedor = 'X" & vCodNew & "' Where CodigoFornecedor = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)
                vSQL = "Update pvendac set CodigoCliente = 'X" & vCodNew & "' Where CodigoCliente = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)
                vSQL = "Update Clientes set Codigo = 'X" & vCodNew & "' Where Codigo = '" & vCodOld & "'"
                vlADOCom.Comando_SQL(vSQL, False)

            End If
        Next
        ' Second pass strips the X prefix from Clientes and from every referencing column listed
        ' below.
        vSQL = "Update Clientes set Codigo = mid(Codigo,2,99) Where Codigo like 'X%'"
        vlADOCom.Comando_SQL(vSQL, False)
        For Each vTabela As String In {"contas_rp.CodigoParticipante", "VendaC.CodigoCliente", "caixa_demonstrativo.CodigoParticipante", "condicionalc.CodigoCliente", "fiscalc.CodigoParticipante",
                                       "orcamentoc.CodigoCliente", "pagamentos.CodigoCliente", "produtos_fornecedores.CodigoFornecedor", "pvendac.CodigoCliente"}
            ' Each entry is table.column; the split yields the table name and the column name.
            Dim vCampo As String = vTabela.Split(".")(1)
            vlADOCom.Comando_SQL("Update " & vTabela.Split(".")(0) & " set " & vCampo & " = mid(" & vCampo & ",2,99) Where " & vCampo & " like 'X%'", False)
        Next

        Me.lblStatus.Text = "OK, codificação feita."
    End Sub

    Private Sub btnImportar_Click(sender As Object, e As EventArgs) Handles btnImportar.Click
        ' Same triple confirmation as the migration button, here opening TabPage5.
        For i As Integer = 1 To 3
            Dim vResp As MsgBoxResult = MsgBox("ALERTA !!" & vbCrLf & vbCrLf & "Esta função deve ser usada somente por TÉCNICO AUTORIZADO," & vbCrLf & _
                                               "pode causar PERDAS de DADOS." & vbCrLf & vbCrLf & "Deseja continuar ?", vbDefaultButton2 + vbCritical + vbYesNo, "Aviso")
            If vResp = vbNo Then
                Exit Sub
            End If
        Next
        tabAbas.SelectedTab = TabPage5

    End Sub

    Private Sub btnCSVContaPagar_Click(sender As Object, e As EventArgs) Handles btnCSVContaPagar.Click
        If txtSenha.Text <> LblSenha.Text Then Exit Sub
        Dim vArquivoEnd As String = "C:/Intel/contaspagar.csv"
        Dim strArqTxt As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(vArquivoEnd)
        ' This importer always uses the local database object, whatever server vlADOCom points to.
        mVariaveisG.vgADOComLoc.OpenBD("")
        Dim vString As String
        Dim vColuna As String
        Dim vSobra As String
        Dim vQtd As Integer = 0
        Do
            vString = strArqTxt.ReadLine()   'lê uma linha do arquivo texto
            If IsNothing(vString) = True Then Exit Do   'verifica final do arquivo
            ' Lines without a semicolon are skipped. For the others, each field is cut from the
            ' front of vSobra, so every field read here must be followed by a semicolon.
            If InStr(vString, ";") = False Then
            Else
                vSobra = vString
                vColuna = Mid(vString, 1, InStr(vString, ";") - 1)
                vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                Dim vVencimento As String = vColuna
                vQtd = vQtd + 1
                ' The first line that contains a semicolon is taken as the header and ignored.
                If vQtd = 1 Then
                Else
                    Me.lblStatus.Text = vSobra
                    Application.DoEvents()
                    ' Fields used, by position: 2 Observacao, 4 PlanoContas, 5 participant name, 6
                    ' Valor, 8 Documento, 11 CentroCusto, and 12 status. Fields 3, 7, 9, 10 and 13
                    ' are read and discarded.
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    Dim Observacao As String = vColuna.Replace("""", "")
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    Dim PlanoContas As String = vColuna.Replace("""", "")
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    Dim NomeParc As String = cFormat.ASCII_Puro(vColuna.Replace("""", ""))
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    Dim Valor As String = vColuna.Replace("""", "")
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    Dim Documento As String = vColuna.Replace("""", "")
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    Dim CentroCusto As String = vColuna.Replace("""", "")
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    ' Lines whose status field is Pago are skipped. They still advanced vQtd.
                    If vColuna.Replace("""", "") = "Pago" Then Continue Do
                    vColuna = Mid(vSobra, 1, InStr(vSobra, ";") - 1)
                    vSobra = Mid(vSobra, InStr(vSobra, ";") + 1, 99999)
                    ' The participant is matched by exact name. When vIDNew shows that FindRow
                    ' produced a new row, a client with that name is saved and SetCodigo is called
                    ' for its Codigo field.
                    Dim rowCA As DataRow = mVariaveisG.vgADOComLoc.FindRow("clientes", "Nome = '" & NomeParc.Replace("'", "''") & "'")
                    Dim vCodCli As String = ""
                    If mVariaveisG.vgADOComLoc.vIDNew = True Then
                        rowCA.Item("Nome") = NomeParc
                        If mVariaveisG.vgADOComLoc.UpdateRow = False Then
                            MsgBox("Nao gravou")
                        End If
                        mVariaveisG.vgADOComLoc.SetCodigo("Codigo", "000000")
                    End If
                    ' GetRowID's result, passed through Digito6, becomes the account's participant
                    ' code.
                    vCodCli = mVariaveisG.vgADOComLoc.GetRowID
                    Dim vContaN As New cContasRP.Conta
                    ' Built from the line counter, which includes the header, so the first data
                    ' line gives ImpCSV-002.
                    vContaN.Id_Referencia = "ImpCSV-" & Format(vQtd, "000")
                    vContaN.CodigoParticipante = cFormat.Digito6(vCodCli)
                    vContaN.TipoRP = "P"
                    vContaN.NumeroDocumento = Documento
                    vContaN.Parcela = 1
                    vContaN.CPlanoContas = PlanoContas
                    vContaN.CCentroCusto = CentroCusto
                    vContaN.Observacao = Observacao
                    ' CDate and CDbl parse with the current culture's date and number formats.
                    vContaN.Vencimento = CDate(vVencimento)
                    vContaN.ValorParcela = CDbl(Valor)
                    cContasRP.Grava_Conta(vContaN, mVariaveisG.vgADOComLoc)

                End If
            End If
        Loop Until vString Is Nothing
        Me.lblStatus.Text = "OK"

    End Sub

    Private Sub btnCodProdutos_Click(sender As Object, e As EventArgs) Handles btnCodProdutos.Click
        If chkTecnico.Checked = False Then Exit Sub
        If txtSenha.Text <> LblSenha.Text Then Exit Sub
        Dim vSQL As String

        vSQL = "Select * from Produtos order by CodigoProduto"
        Dim dt As DataTable = vlADOCom.FillTable(vSQL)

        For iRow As Integer = 0 To dt.Rows.Count - 1
            Dim vCod As String = dt.Rows(iRow).Item("CodigoProduto").ToString
            Me.lblStatus.Text = vCod
            Application.DoEvents()
            ' Products with a non-numeric code or an empty description are deleted. dt still lists
            ' them, so a row matching both conditions is deleted twice.
            If IsNumeric(vCod) = False Then
                vlADOCom.Comando_SQL("Delete from produtos where id = '" & dt.Rows(iRow).Item("ID").ToString & "'", False)
            End If
            If dt.Rows(iRow).Item("Descricao").ToString = "" Then
                vlADOCom.Comando_SQL("Delete from produtos where id = '" & dt.Rows(iRow).Item("ID").ToString & "'", False)
            End If
        Next
        Me.lblStatus.Text = ""
        ' Multiplying by 1 forces numeric ordering, largest code first.
        vSQL = "Select * from Produtos Order by CodigoProduto * 1 Desc"
        Dim dt2 As DataTable = vlADOCom.FillTable(vSQL)
        ' Starts high, and each row must be strictly below the previous one. In descending order
        ' an equal value means a duplicate, which stops the job before any ID is changed.
        Dim vCodNext As Integer = "9999999"
        For iRow As Integer = 0 To dt2.Rows.Count - 1
            Me.lblStatus.Text = "Pesquisando produtos..." & dt2.Rows.Count - iRow
            Application.DoEvents()

            If IsNumeric(dt2.Rows(iRow).Item("CodigoProduto")) = False Then
                MsgBox("Codificação não numerica encontada")
                Exit Sub
            End If
            If vCodNext <> (dt2.Rows(iRow).Item("CodigoProduto") * 1) And vCodNext > (dt2.Rows(iRow).Item("CodigoProduto") * 1) Then
                vCodNext = (dt2.Rows(iRow).Item("CodigoProduto") * 1)
            Else
                MsgBox("Codigo duplicado : " & vCodNext)
                Exit Sub
            End If
        Next

        ' vMaxi is the largest product code; multiplying by 1 below makes it numeric.
        vSQL = "Select max(CodigoProduto) as maxid from Produtos"
        Dim dt3 As DataTable = vlADOCom.FillTable(vSQL)
        Dim vMaxi As String = dt3.Rows(0).Item("maxid")

        ' The first pass moves each ID to the largest code + row index + 9000000. With a largest
        ' code of 500 this gives 9000500, 9000501 and so on. These temporary IDs are distinct from
        ' one another and lie above every code, so the second pass cannot collide with them.
        For iRow As Integer = 0 To dt2.Rows.Count - 1 ' primeira carga deixa IDs altas
            Me.lblStatus.Text = "Atualizando 1 produtos..." & dt2.Rows.Count - iRow
            Application.DoEvents()

            vSQL = "update Produtos set ID = " & (vMaxi * 1) + iRow + 9000000 & " Where Id = " & dt2.Rows(iRow).Item("ID")
            Dim vResp = vlADOCom.Comando_SQL(vSQL, False)
            ' A result other than 1 only beeps, and the loop continues.
            If vResp <> 1 Then
                Beep()
            End If
        Next

        For iRow As Integer = 0 To dt2.Rows.Count - 1
            Me.lblStatus.Text = "Atualizando 2 produtos..." & dt2.Rows.Count - iRow
            Application.DoEvents()

            ' The second pass sets each ID to its numeric product code, matched by code, which the
            ' duplicate check made unique.
            vSQL = "update Produtos set ID = " & dt2.Rows(iRow).Item("CodigoProduto") & " Where CodigoProduto = '" & dt2.Rows(iRow).Item("CodigoProduto") & "'"
            Dim vResp = vlADOCom.Comando_SQL(vSQL, False)
            If vResp <> 1 Then
                Beep()
            End If
        Next
        ' Reads the new highest ID and sets the table's AUTO_INCREMENT from it, so new products
        ' are numbered after the renumbered ones.
        vSQL = "Select max(id) as maxid from Produtos"
        Dim dt4 As DataTable = vlADOCom.FillTable(vSQL)
        vMaxi = dt4.Rows(0).Item("maxid")
        vSQL = "ALTER TABLE Produtos AUTO_INCREMENT = " & vMaxi
        vlADOCom.Comando_SQL(vSQL, False)


    End Sub
End Class
