' A settings window that reads configuration values into its controls, writes them back and keeps
' two scale-folder controls in step. Load places the form relative to fPrincipal and picks the web
' or local database object from varServidorWebBool. Each activation then opens that database,
' closing the form on failure, and runs the one-time setup only on the first successful
' activation. Tab buttons fill their controls through Config_VeltaTia2 with a last argument of
' False, and save paths call it with True. The scale folder is saved the moment it is picked or
' its checkbox is cleared, with no separate save step.
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Data.Common
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports System.Management
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Printing

Public Class fConfig
    ''' <summary>
    ''' Set by Active_Load after the first setup, so later Activated events skip it; Limpa_Tela also
    ''' clears only while this is still False.
    ''' </summary>
    Dim vLoad As Boolean = False

    ''' <summary>
    ''' Assigned in the Load handler and first used in the Activated handler, so Load must run
    ''' before any activation.
    ''' </summary>
    Dim vlADOCom As cBancoDados
    Dim varValorAnteriorCell As String

#Region " Form Padrao "

    ''' <summary>
    ''' Lets the title label drag the form. With no button down it records the cursor position
    ''' inside the label; with a button held it shifts the form by the distance moved. Static keeps
    ''' that position between events. For example, pressing at X=10 and moving to X=25 adds 15 to
    ''' Left. The label moves with the form, so the cursor lands near the recorded point again.
    ''' </summary>
    Private Sub lblTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTitulo.MouseMove
        Static vPosXMe As Single
        Static vPosYMe As Single

        If e.Button = Windows.Forms.MouseButtons.None Then
            vPosXMe = e.X
            vPosYMe = e.Y
        Else
            Me.Left = Me.Left + (e.X - vPosXMe)
            Me.Top = Me.Top + (e.Y - vPosYMe)

        End If

    End Sub

    ''' <summary>
    ''' Same drag logic for the title panel, with its own static position, so the label and panel
    ''' track separately.
    ''' </summary>
    Private Sub pnlTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitulo.MouseMove
        Static vPosXMe As Single
        Static vPosYMe As Single

        If e.Button = Windows.Forms.MouseButtons.None Then
            vPosXMe = e.X
            vPosYMe = e.Y
        Else
            Me.Left = Me.Left + (e.X - vPosXMe)
            Me.Top = Me.Top + (e.Y - vPosYMe)

        End If

    End Sub

    Private Sub btnMenuH_Click(sender As Object, e As EventArgs) Handles btnMenuH.Click

        pnlMenuL.Visible = Not pnlMenuL.Visible

    End Sub

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click

        Me.Close()

    End Sub

    Private Sub btnMFechar_Click(sender As Object, e As EventArgs) Handles btnMFechar.Click

        pnlMenuL.Visible = False

    End Sub

    Private Sub fMe_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Places the form a third of the way down the free space in the main body. For example,
        ' Top 100, title 40, body 600 and form 300 give 100 + 40 + 100 = 240. The division yields
        ' a Double that is rounded into Top.
        Me.Top = fPrincipal.Top + fPrincipal.pnlTitulo.Height +
            ((fPrincipal.pnlBody.Height - Me.Height) / 3)
        Me.Left = fPrincipal.Left + fPrincipal.pnlMenuLFixo.Width + 20

        If varServidorWebBool = True Then
            vlADOCom = vgADOComWeb
        Else
            vlADOCom = vgADOComLoc
        End If
    End Sub

    Private Sub fMe_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' The connection is reopened on every activation. Exit Sub after Close keeps Active_Load
        ' from running when the database is unavailable.
        If vlADOCom.OpenBD("") = False Then
            MsgBox("Problemas ao conectar servidor de dados.", vbInformation + vbOKOnly, "Aviso")
            Me.Close()
            Exit Sub
        End If

        If vLoad = False Then
            Active_Load()
        End If

    End Sub

    Private Sub fMe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress

        ' Enter moves focus to the next control and is swallowed, except in the three named
        ' fields, which keep Enter for their own input.
        If e.KeyChar = Chr(13) Then 'ENTER
            If Me.ActiveControl.Name = "txtCPF" Then Exit Sub
            If Me.ActiveControl.Name = "txtObservacao" Then Exit Sub
            If Me.ActiveControl.Name = "txtLimiteCredito" Then Exit Sub

            Dim vForm As Control = sender

            vForm.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True

        End If

        If e.KeyChar = Chr(27) Then
        End If

    End Sub

    Private Sub fMe_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' Up arrow sends Shift+Tab to step focus backward, except in the observation box and the
        ' contacts grid, where the arrow keeps its usual role.
        If e.KeyCode = Keys.Up Then
            If Me.ActiveControl.Name = "txtObservacao" Then Exit Sub
            If Me.ActiveControl.Name = "grdContatos" Then Exit Sub

            My.Computer.Keyboard.SendKeys("+{TAB}")
            e.Handled = True

        End If

        If e.KeyCode = Keys.F1 Then
            'FUNCAO NENHUMA TECLA
        End If

    End Sub

#End Region

#Region "Rotinas"

    Private Sub Active_Load()

        ' Limpa_Tela is called before vLoad becomes True because it clears the form only while
        ' vLoad is False.
        btnACadastro.PN_Checked = True

        Limpa_Tela()

        vLoad = True

    End Sub

    Private Sub Limpa_Tela()

        If vLoad = False Then

            cForms.Clear(Me)

        End If

    End Sub


#End Region

    Private Sub btnACadastro_Click(sender As Object, e As EventArgs) Handles btnACadastro.Click

        tabAbas.SelectedTab = TabPage1

    End Sub

    Private Sub btnLAVendas_Click(sender As Object, e As EventArgs) Handles btnLAVendas.Click

        tabAbas.SelectedTab = TabPage5

        ' Each call pairs a key with a value such as "10". btnGravarVd_Click writes the same keys
        ' back with the last argument True.
        txtDesconto.Text = Config_VeltaTia2("DescontoMaximo", "10", False, False) '0 a 100
        txtObservacaoOrc.Text = Config_VeltaTia2("Orcamento.Observacao", "Validade: 15 dias", False, False)
        txtObservacaoVnd.Text = Config_VeltaTia2("Venda.Observacao", "", False, False)

        txtNFe.Text = Config_VeltaTia2("NFe.Serie", "001", True, False)
        txtNFCe.Text = Config_VeltaTia2("NFCe.Serie", "001", True, False)

        ' Assigning the returned text to Checked uses VB's string-to-Boolean conversion. "0"
        ' becomes False, while "1" or "True" becomes True.
        chkOpOrcamento.Checked = Config_VeltaTia2("Operacao.Orcamento", "0", True, False)
        chkOpPreVenda.Checked = Config_VeltaTia2("Operacao.PreVenda", "0", True, False)
        chkOpCondicional.Checked = Config_VeltaTia2("Operacao.Condicional", "0", True, False)
        chkOpVenda.Checked = Config_VeltaTia2("Operacao.Venda", "1", True, False)

        chkPgtoCartao.Checked = Config_VeltaTia2("Pagamentos.Cartao", "1", False, False)
        chkPgtoPrazo.Checked = Config_VeltaTia2("Pagamentos.Prazo", "0", False, False)
        chkPgtoPIX.Checked = Config_VeltaTia2("Pagamentos.PIX", "0", False, False)

        lblWS.Text = Config_VeltaTia2("ConectorWS", "ACBr2", False, False)

    End Sub

    Private Sub btnGravarVd_Click(sender As Object, e As EventArgs) Handles btnGravarVd.Click

        ' Only numeric discount text is saved. Anything else leaves the stored value unchanged and
        ' the text box as typed.
        If IsNumeric(txtDesconto.Text) Then
            Config_VeltaTia2("DescontoMaximo", txtDesconto.Text, False, True)
        End If

        ' Non-numeric series text is reset to "001" in the box before it is passed to
        ' cFormat.Digito3 and saved.
        If IsNumeric(txtNFe.Text) = False Then txtNFe.Text = "001"
        If IsNumeric(txtNFCe.Text) = False Then txtNFCe.Text = "001"


        Config_VeltaTia2("Orcamento.Observacao", txtObservacaoOrc.Text, False, True)
        Config_VeltaTia2("Venda.Observacao", txtObservacaoVnd.Text, False, True)

        Config_VeltaTia2("NFe.Serie", cFormat.Digito3(txtNFe.Text), True, True)
        Config_VeltaTia2("NFCe.Serie", cFormat.Digito3(txtNFCe.Text), True, True)

        ' The Boolean Checked values are passed straight in. They come back through the
        ' string-to-Boolean conversion when btnLAVendas_Click reloads them.
        Config_VeltaTia2("Operacao.Orcamento", chkOpOrcamento.Checked, True, True)
        Config_VeltaTia2("Operacao.PreVenda", chkOpPreVenda.Checked, True, True)
        Config_VeltaTia2("Operacao.Condicional", chkOpCondicional.Checked, True, True)
        Config_VeltaTia2("Operacao.Venda", chkOpVenda.Checked, True, True)

        Config_VeltaTia2("Pagamentos.Cartao", chkPgtoCartao.Checked, False, True)
        Config_VeltaTia2("Pagamentos.Prazo", chkPgtoPrazo.Checked, False, True)
        Config_VeltaTia2("Pagamentos.PIX", chkPgtoPIX.Checked, False, True)

        ShowAlert("Salvo com sucesso!", PNAlertType.Success)

    End Sub

    Private Sub btnAEstoque_Click(sender As Object, e As EventArgs) Handles btnAEstoque.Click

        tabAbas.SelectedTab = TabPage6

        ' An empty stored path means the scale option is off, so the checkbox is derived from the
        ' path. Unchecking it here fires chkBalancas_CheckedChanged, which saves the empty path
        ' again.
        lblPathBalancas.Text = Config_VeltaTia2("Filizola-PathD", "", False, False)

        If lblPathBalancas.Text = "" Then
            chkBalancas.Checked = False
        Else
            chkBalancas.Checked = True
        End If

    End Sub

    Private Sub btnFindGI_Click(sender As Object, e As EventArgs) Handles btnFindGI.Click

        ' A picked folder is saved at once. Setting Checked to True afterwards does not clear it,
        ' because the change handler acts only when unchecked.
        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            lblPathBalancas.Text = fbd.SelectedPath

            Config_VeltaTia2("Filizola-PathD", lblPathBalancas.Text, False, True)

            chkBalancas.Checked = True
        End If

    End Sub

    Private Sub chkBalancas_CheckedChanged(sender As Object, e As EventArgs) Handles chkBalancas.CheckedChanged

        ' Clearing the checkbox wipes the label and saves an empty path immediately. The next
        ' visit to the stock tab therefore shows it unchecked.
        If chkBalancas.Checked = False Then
            lblPathBalancas.Text = ""

            Config_VeltaTia2("Filizola-PathD", lblPathBalancas.Text, False, True)
        End If

    End Sub

    ''' <summary>
    ''' The seven checkbox handlers share this logic. They read sender late-bound and colour the
    ''' caption dark green when checked and dim grey when not.
    ''' </summary>
    Private Sub chkOpOrcamento_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpOrcamento.CheckedChanged

        If sender.Checked = True Then
            sender.ForeColor = Color.DarkGreen
        Else
            sender.ForeColor = Color.DimGray
        End If

    End Sub

    Private Sub chkOpPreVenda_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpPreVenda.CheckedChanged

        If sender.Checked = True Then
            sender.ForeColor = Color.DarkGreen
        Else
            sender.ForeColor = Color.DimGray
        End If

    End Sub

    Private Sub chkOpCondicional_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpCondicional.CheckedChanged

        If sender.Checked = True Then
            sender.ForeColor = Color.DarkGreen
        Else
            sender.ForeColor = Color.DimGray
        End If

    End Sub

    Private Sub chkOpVenda_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpVenda.CheckedChanged

        If sender.Checked = True Then
            sender.ForeColor = Color.DarkGreen
        Else
            sender.ForeColor = Color.DimGray
        End If

    End Sub

    Private Sub chkPgtoCartao_CheckedChanged(sender As Object, e As EventArgs) Handles chkPgtoCartao.CheckedChanged

        If sender.Checked = True Then
            sender.ForeColor = Color.DarkGreen
        Else
            sender.ForeColor = Color.DimGray
        End If

    End Sub

    Private Sub chkPgtoPrazo_CheckedChanged(sender As Object, e As EventArgs) Handles chkPgtoPrazo.CheckedChanged

        If sender.Checked = True Then
            sender.ForeColor = Color.DarkGreen
        Else
            sender.ForeColor = Color.DimGray
        End If

    End Sub

    ''' <summary>
    ''' Same colouring as the other operation and payment checkboxes, so all of them show their
    ''' state the same way.
    ''' </summary>
    Private Sub chkPgtoPIX_CheckedChanged(sender As Object, e As EventArgs) Handles chkPgtoPIX.CheckedChanged

        If sender.Checked = True Then
            sender.ForeColor = Color.DarkGreen
        Else
            sender.ForeColor = Color.DimGray
        End If

    End Sub

End Class
