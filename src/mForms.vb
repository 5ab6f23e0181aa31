Module mForms

    Public Class cForms

        Private Shared vFormFilho As Form

        ''' <summary>
        ''' Empties the form's inputs at any depth; combo boxes keep their items.
        ''' </summary>
        Public Shared Sub Clear(varControle As Control)
            For Each varItem As Control In varControle.Controls
                If TypeOf varItem Is PN_Text OrElse TypeOf varItem Is TextBoxBase Then
                    varItem.Text = ""
                ElseIf TypeOf varItem Is ComboBox Then
                    CType(varItem, ComboBox).SelectedIndex = -1
                Else
                    Clear(varItem)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Shows the form modally; returns when the form hides or closes. The forms that were enabled
        ''' are enabled again after it (Mono leaves owned forms disabled).
        ''' </summary>
        Public Shared Sub OpenModal(varForm As Form)
            If varForm.Visible Then varForm.Hide()
            Dim varAtivos As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(varF) varF.Enabled AndAlso varF IsNot varForm).ToList()
            varForm.ShowDialog()
            For Each varAtivo As Form In varAtivos
                If Not varAtivo.IsDisposed Then varAtivo.Enabled = True
            Next
        End Sub

        ''' <summary>
        ''' Shows a body form over the main window, in place of the one shown before.
        ''' </summary>
        Public Shared Sub openChildForm(varForm As Form)
            If Not IsNothing(vFormFilho) AndAlso vFormFilho IsNot varForm AndAlso Not vFormFilho.IsDisposed Then vFormFilho.Hide()
            vFormFilho = varForm
            If varForm.Owner Is Nothing AndAlso varForm IsNot fPrincipal Then varForm.Owner = fPrincipal
            varForm.Show()
            varForm.Activate()
        End Sub

        ''' <summary>
        ''' Draws a one-pixel line of the colour round the panel.
        ''' </summary>
        Public Shared Sub DrawBoderAddPnl(varPanel As Panel, varCor As Color)
            AddHandler varPanel.Paint, Sub(sender As Object, e As PaintEventArgs)
                                           Using varPen As New Pen(varCor)
                                               e.Graphics.DrawRectangle(varPen, 0, 0, varPanel.Width - 1, varPanel.Height - 1)
                                           End Using
                                       End Sub
            varPanel.Invalidate()
        End Sub

        Public Shared Function Procura_Control(varForm As Control, varNome As String) As Control
            Dim varAchados() As Control = varForm.Controls.Find(varNome, True)
            If varAchados.Length = 0 Then Return Nothing
            Return varAchados(0)
        End Function

    End Class

    Public Class cCombobox

        ''' <summary>
        ''' An item added with a value: the text shows, the value stays beside it.
        ''' </summary>
        Private Class ItemValor
            Public Texto As String
            Public Valor As Object

            Public Overrides Function ToString() As String
                Return Texto
            End Function
        End Class

        Public Shared Function GetTexto(varCombo As ComboBox) As String
            If varCombo.SelectedIndex < 0 Then Return ""
            Return varCombo.SelectedItem.ToString()
        End Function

        Public Shared Function GetValue(varCombo As ComboBox) As Object
            If TypeOf varCombo.SelectedItem Is ItemValor Then Return CType(varCombo.SelectedItem, ItemValor).Valor
            Return GetTexto(varCombo)
        End Function

        Public Shared Sub AddItem(varCombo As ComboBox, varTexto As String, varValor As Object)
            varCombo.Items.Add(New ItemValor With {.Texto = varTexto, .Valor = varValor})
        End Sub

        ''' <summary>
        ''' Appends the table's rows to the items already there.
        ''' </summary>
        Public Shared Sub Fill(varCombo As ComboBox, varTabela As DataTable, varColunaValor As String, varColunaTexto As String)
            If IsNothing(varTabela) Then Exit Sub
            For Each varRow As DataRow In varTabela.Rows
                AddItem(varCombo, varRow(varColunaTexto).ToString(), varRow(varColunaValor))
            Next
        End Sub

        ''' <summary>
        ''' Selects the item of that text, or the index varDefault when none has it.
        ''' </summary>
        Public Shared Sub SetIndex(varCombo As ComboBox, varTexto As String, varDefault As Integer)
            For varI As Integer = 0 To varCombo.Items.Count - 1
                If varCombo.Items(varI).ToString() = varTexto Then
                    varCombo.SelectedIndex = varI
                    Exit Sub
                End If
            Next
            varCombo.SelectedIndex = varDefault
        End Sub

    End Class

    Public Class cGridview

        ''' <summary>
        ''' Binds the table by the designer columns' DataPropertyName; unbound columns (a check
        ''' column) stay writable.
        ''' </summary>
        Public Shared Sub Fill(varGrid As DataGridView, varTabela As DataTable, varFormato As Object)
            varGrid.AutoGenerateColumns = False
            varGrid.DataSource = varTabela
            For Each varColuna As DataGridViewColumn In varGrid.Columns
                If varColuna.DataPropertyName = "" Then varColuna.ReadOnly = False
            Next
        End Sub

    End Class

End Module
