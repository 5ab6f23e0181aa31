''' <summary>
''' A simple code-and-description registration form over the table named in vTabela, whose
''' description column is vCampoDescricao; the caller sets both before showing it. Each activation
''' picks the web or local database object and opens it, and only the first one also positions the
''' form and clears it. Leaving the code field, or picking a row in the pGeral search, loads that
''' record through Procura_Registro. Saving goes through Grava_Registro inside a transaction, and
''' after a successful save the form is cleared for the next entry.
''' </summary>
Public Class fCadastroSimples
    ''' <summary>
    ''' vLoad is set on the first activation so the layout block runs once; vlADOCom is reassigned
    ''' on every activation.
    ''' </summary>
    Dim vLoad As Boolean = False, vlADOCom As cBancoDados
    Public vTabela As String, vCampoDescricao As String = "Descricao"

#Region "Inicialização"
    Private Sub lblTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTitulo.MouseMove
        ' Static keeps the grab point between events. With no button down it records the pointer,
        ' and while dragging it moves the form by the offset: grabbed at X=10 and now at X=25,
        ' Left grows by 15.
        Static vMouseX As Single, vMouseY As Single
        If e.Button = Windows.Forms.MouseButtons.None Then
            vMouseX = e.X : vMouseY = e.Y
        Else
            Left = CInt(Left + (e.X - vMouseX))
            Top = CInt(Top + (e.Y - vMouseY))
        End If
    End Sub
    Private Sub pnlTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitulo.MouseMove
        ' These are separate statics, so dragging the panel keeps its own grab point apart from
        ' the label's.
        Static vMouseX As Single, vMouseY As Single
        If e.Button = Windows.Forms.MouseButtons.None Then
            vMouseX = e.X : vMouseY = e.Y
        Else
            Left = CInt(Left + (e.X - vMouseX))
            Top = CInt(Top + (e.Y - vMouseY))
        End If
    End Sub
    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub
    Private Sub pGeral_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'joga as variaveis de banco de dados global pro banco de dados local
        If varServidorWebBool Then vlADOCom = vgADOComWeb Else vlADOCom = vgADOComLoc
        vlADOCom.OpenBD("")
        'Load
        If Not vLoad Then
            Me.Left = fPrincipal.Width - Me.Width - 20
            PLoad()
            'Ajusta a posição
            vLoad = True
            'ajusta o local no pai
            Me.Top = CInt(fPrincipal.Top + fPrincipal.pnlTitulo.Height + ((fPrincipal.pnlBody.Height - Me.Height) / 4))
            Me.Left = CInt(fPrincipal.Left + (fPrincipal.Width - Me.Width) / 2)
            'Coloca uma linha ou a borda
            Application.DoEvents()
            mForms.cForms.DrawBoderAddPnl(Me.pnlBody, Color.Silver)
            Limpa_Tela()
        Else
            Application.DoEvents()
        End If
        txtDescricao.SetFocus()
    End Sub
    Private Sub PLoad()
    End Sub
#End Region

    Private Sub pGeral_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter acts like Tab, and marking it handled stops the key from reaching the control.
        If e.KeyChar = Chr(13) Then ' Enter = Tab
            Dim vlControle As Control = CType(sender, Control)
            vlControle.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
        If e.KeyChar = Chr(27) Then 'esc
            btnFechar.PerformClick()
        End If
    End Sub
    Private Sub fMe_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up arrow moves focus back by sending Shift+Tab.
            My.Computer.Keyboard.SendKeys("+{TAB}")
            e.Handled = True
        End If
        If e.KeyCode = Keys.F1 Then 'F1
            ' F1 opens the search only from the description field.
            If Me.ActiveControl.Name = "txtDescricao" Then
                btnFind.PerformClick()
            End If
        End If
    End Sub
    Private Sub Limpa_Tela()
        mForms.cForms.Clear(Me)
        lblID.Text = ""
    End Sub
    Sub Procura_Registro()
        Dim vlID As String = txtCodigo.Text
        If IsNumeric(vlID) Then
            ' A numeric code is padded to three digits, so "7" becomes "007", while "1234" keeps
            ' all four digits; a non-numeric code passes unchanged.
            vlID = Format(CDbl(vlID) * 1, "000")
        End If

        ' An empty code leaves the screen as it is.
        If vlID = "" Then Exit Sub
        Limpa_Tela()
        lblID.Text = vlID
        txtCodigo.Text = lblID.Text
        ' Single quotes are doubled so the code can sit inside the quoted filter.
        Dim vlRow As DataRow = vlADOCom.FindRow(vTabela, "Codigo = '" & Replace(lblID.Text, "'", "''") & "'")
        txtDescricao.Text = vlRow.Item(vCampoDescricao).ToString()
    End Sub
    Private Function Grava_Registro() As Boolean
        Grava_Registro = False
        ' The method returns False without touching the database when the description is empty.
        If txtDescricao.Text = "" Then
            MsgBox("É necessário digitar um(a) " & vCampoDescricao & ".", MsgBoxStyle.Information, "Aviso")
            txtDescricao.Select()
            Exit Function
        End If
        'comeco a transacao
        vlADOCom.TransactionExec(True)
        ' lblID holds the code last loaded by Procura_Registro, and vIDNew then decides whether
        ' the new-record branch below runs.
        Dim vlRow As DataRow = vlADOCom.FindRow(vTabela, "Codigo = '" & Replace(lblID.Text, "'", "''") & "'")
        'atribui as variaveis
        vlRow.Item("Codigo") = txtCodigo.Text
        vlRow.Item(vCampoDescricao) = txtDescricao.Text
        vlADOCom.UpdateRow()
        If vlADOCom.vIDNew Then
            Dim vlID As Integer
            vlID = vlADOCom.GetRowID()
            txtCodigo.Text = Format((vlID), "000")
            Dim vqSQL As String
            ' For a new row the stored code is the last three characters of '000' joined to the
            ' id, so id 42 gives "00042" and then "042".
            vqSQL = "Update " & vTabela & " Set Codigo = RIGHT(concat('000',id),3) Where id = '" & vlID & "'"
            vlADOCom.Comando_SQL(vqSQL, False)
        End If
        ' This closes the transaction opened before the row lookup.
        vlADOCom.TransactionExec(False)
        Grava_Registro = True
    End Function
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If Grava_Registro() Then
            Limpa_Tela()
            txtCodigo.SetFocus()
        End If
    End Sub
    ''' <summary>
    ''' Leaving the code field loads the matching record.
    ''' </summary>
    Private Sub txtCodigo_LostFocus2(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus2
        Procura_Registro()
    End Sub
    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        ' The grid columns are set up on every search because pGeral is disposed afterwards.
        pGeral.grdAddColumn("Codigo", "Código", 100, HorizontalAlignment.Center, "", True)
        pGeral.grdAddColumn(vCampoDescricao, "Descrição", 400, HorizontalAlignment.Left, "", True)
        pGeral.lblTitulo.Text = "Pesquisa de " & vTabela
        pGeral.vTabela = vTabela
        pGeral.vCampoLike = vCampoDescricao
        mForms.cForms.OpenModal(pGeral)
        ' After the modal closes, the chosen code is read from lblCodigo and loaded by
        ' Procura_Registro; an empty pick leaves the screen unchanged.
        txtCodigo.Text = pGeral.lblCodigo.Text
        pGeral.Dispose()
        fPrincipal.Select()
        Me.Select()
        txtDescricao.SetFocus()
        Procura_Registro()
    End Sub
    Private Sub btnDesfazer_Click(sender As Object, e As EventArgs) Handles btnDesfazer.Click
        ' Undo clears the screen without saving anything.
        Limpa_Tela()
        txtCodigo.SetFocus()
    End Sub
End Class
