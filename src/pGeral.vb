''' <summary>
''' A borderless lookup window: the caller sets vTabela, vCampoLike and vWhere and adds columns
''' through grdAddColumn, then shows it. Each activation picks a connection object and opens it, and
''' the first activation also sizes and places the form from its grid columns. Enter in txtPesquisa
''' or btnFind runs a LIKE query and binds the rows to grdPesquisa, whose current row is mirrored
''' into lblCodigo and lblDescricao. Enter, double click or btnSelecionar only hide the form and
''' leave those labels filled, while btnFechar or Escape empty them before hiding.
''' </summary>
Public Class pGeral

    ''' <summary>
    ''' Guards the one-time layout in Activated, which runs again on every reshow because the form
    ''' is hidden rather than closed.
    ''' </summary>
    Dim vLoad As Boolean = False

    ''' <summary>
    ''' Set in Activated, or in Processa_Pesquisa if that runs before any activation, and disposed
    ''' when the form closes.
    ''' </summary>
    Dim vlADOCom As cBancoDados
    Public vTabela As String
    Public vCampoLike As String
    Public vWhere As String

    Private Sub lblTitulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTitulo.MouseMove
        ' Static locals keep the pointer position between events: with no button down they follow
        ' the cursor, and while a button is held the form moves by the difference, so grabbing at
        ' X=50 and dragging to X=60 shifts Left by 10.
        Static anterior_x, anterior_y As Single

        If e.Button = MouseButtons.None Then
            ' Armazena as coordenadas anteriores
            anterior_x = e.X
            anterior_y = e.Y
        Else
            Me.Left += (e.X - anterior_x)
            Me.Top += (e.Y - anterior_y)
        End If
    End Sub

    Private Sub pnlTitulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTitulo.MouseMove
        ' Same drag logic for the panel, with its own static anchor.
        Static anterior_x, anterior_y As Single

        If e.Button = MouseButtons.None Then
            ' Armazena as coordenadas anteriores
            anterior_x = e.X
            anterior_y = e.Y
        Else
            Me.Left += (e.X - anterior_x)
            Me.Top += (e.Y - anterior_y)
        End If
    End Sub

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        ' Emptied before hiding, so a cancelled lookup leaves no code or description behind.
        lblCodigo.Text = ""
        lblDescricao.Text = ""
        Me.Hide()

    End Sub

    Private Sub pGeral_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If mVariaveisG.varServidorWebBool = True Then
            vlADOCom = mVariaveisG.vgADOComWeb
        Else
            vlADOCom = mVariaveisG.vgADOComLoc
        End If
        vlADOCom.OpenBD("")

        If vLoad = False Then
            ' This uses the width from before PLoad; it is repeated after PLoad so the final width
            ' is right-aligned 20 pixels inside the main form.
            Me.Left = fPrincipal.Width - Me.Width - 20
            Call PLoad()
            vLoad = True
            ' Drops the form a quarter of the body's spare height below the main title, e.g. body
            ' 600 and form 400 put it 50 below.
            Me.Top = fPrincipal.Top + fPrincipal.pnlTitulo.Height + ((fPrincipal.pnlBody.Height - Me.Height) / 4)

            Me.Left = fPrincipal.Width - Me.Width - 20

            Application.DoEvents()
            cForms.DrawBoderAddPnl(pnlBody, Color.Silver)
        Else
            Application.DoEvents()
        End If

        ' Focus returns to the search box on every activation.
        txtPesquisa.SetFocus()

    End Sub
    Private Sub PLoad()
        Dim ii As Integer

        ' Grid width is the sum of all column widths plus 18, with a floor of 440: columns of 80
        ' and 300 give 398, raised to 440, and the form becomes 496. Columns(0) is read
        ' unconditionally, so at least one column must be added first.
        Me.grdPesquisa.Width = Me.grdPesquisa.Columns(0).Width + 18

        For ii = 1 To Me.grdPesquisa.Columns.Count - 1
            Me.grdPesquisa.Width += Me.grdPesquisa.Columns(ii).Width
        Next

        If Me.grdPesquisa.Width < 440 Then
            Me.grdPesquisa.Width = 440
        End If


        Me.Width = Me.grdPesquisa.Width + 28 + 28

        btnSelecionar.Left = (Me.Width - btnSelecionar.Width) / 2

    End Sub

    Private Sub pGeral_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        vlADOCom.Dispose()
    End Sub


    Private Sub pGeral_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Character code 27 is Escape, routed through btnFechar so the labels are cleared the same
        ' way.
        If Asc(e.KeyChar) = 27 Then
            Me.btnFechar.PerformClick()
        End If

    End Sub

    Private Sub Limpa_Tela()
        cForms.Clear(Me)
    End Sub

    ''' <summary>
    ''' The column is bound by DataPropertyName to vCampoBD, so that must match a field returned by
    ''' Select *. An alignment other than Left, Center or Right keeps the default, and the header
    ''' copies the cell alignment.
    ''' </summary>
    Public Sub grdAddColumn(ByVal vCampoBD As String, vTitulo As String, vComprimento As Integer, ByVal varAligment As HorizontalAlignment, Optional ByVal vFormat As String = "", Optional vVisible As Boolean = True)
        Dim column As New DataGridViewTextBoxColumn()
        column.Name = vCampoBD
        column.HeaderText = vTitulo
        column.DataPropertyName = vCampoBD
        column.Width = vComprimento
        column.DefaultCellStyle.Format = vFormat
        column.ReadOnly = True

        If varAligment = HorizontalAlignment.Left Then
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End If

        If varAligment = HorizontalAlignment.Center Then
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If

        If varAligment = HorizontalAlignment.Right Then
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If

        column.HeaderCell.Style.Alignment = column.DefaultCellStyle.Alignment

        grdPesquisa.Columns.Add(column)
    End Sub

    Private Sub txtPesquisa_KeyPressEnter(sender As Object, e As EventArgs) Handles txtPesquisa.KeyPressEnter
        Call Processa_Pesquisa()
        grdPesquisa.Select()
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Call Processa_Pesquisa()
    End Sub

    Public Sub Processa_Pesquisa()
        Dim rRecord As DataTable
        Dim vTexto As String


        ' Processa_Pesquisa is public, so it picks and opens a connection itself if Activated has
        ' not yet run.
        If IsNothing(vlADOCom) Then
            If mVariaveisG.varServidorWebBool = True Then
                vlADOCom = mVariaveisG.vgADOComWeb
            Else
                vlADOCom = mVariaveisG.vgADOComLoc
            End If
            vlADOCom.OpenBD("")
        End If

        ' Escapa o texto digitado antes de montar o comando
        vTexto = txtPesquisa.Text.Replace("\", "\\").Replace("'", "''")

        ' vWhere is appended after the pattern, so it must be empty or start with a connector such
        ' as "and" or "order by". An empty search gives '%%', which matches every non-null value.
        rRecord = vlADOCom.FillTable("Select * from " & vTabela & " where " & vCampoLike & " like '%" & vTexto & "%' " & vWhere)

        ' Only columns added through grdAddColumn are shown; other fields of the table are
        ' ignored.
        grdPesquisa.AutoGenerateColumns = False
        grdPesquisa.DataSource = rRecord

    End Sub

    Private Sub grdPesquisa_SelectionChanged(sender As Object, e As EventArgs) Handles grdPesquisa.SelectionChanged
        lblCodigo.Text = ""
        lblDescricao.Text = ""

        ' A rebind can leave no current row, and the labels then stay blank.
        If grdPesquisa.CurrentRow Is Nothing Then Exit Sub

        lblCodigo.Text = Convert.ToString(grdPesquisa.Rows(grdPesquisa.CurrentRow.Index).Cells(0).FormattedValue)
        ' The description is filled only when a column is named exactly vCampoLike.
        If Not String.IsNullOrEmpty(vCampoLike) AndAlso grdPesquisa.Columns.Contains(vCampoLike) Then
            lblDescricao.Text = Convert.ToString(grdPesquisa.Rows(grdPesquisa.CurrentRow.Index).Cells(vCampoLike).FormattedValue)
        End If

    End Sub

    Private Sub grdPesquisa_KeyDown(sender As Object, e As KeyEventArgs) Handles grdPesquisa.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.Hide()
            ' Stops the grid's default Enter handling from moving to the next row and changing the
            ' labels after the choice.
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub grdPesquisa_DoubleClick(sender As Object, e As EventArgs) Handles grdPesquisa.DoubleClick
        Me.Hide()
    End Sub

    Private Sub btnSelecionar_Click(sender As Object, e As EventArgs) Handles btnSelecionar.Click
        Me.Hide()
    End Sub

    Private Sub txtPesquisa_Load(sender As Object, e As EventArgs) Handles txtPesquisa.Load

    End Sub
End Class
