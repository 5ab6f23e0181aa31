' Hosts a web chat page in an embedded browser and, on each timer tick, reads the open
' conversation's contact name out of the page's HTML into a label. A change to that label adds the
' name, stamped with the time, to a list on the main form fPrincipal, and resizes and recolours a
' warning label there as the list grows. Page loading is guarded by the shared vLoad flag, so
' whichever of Activated or Active_Load runs first navigates, and the other does nothing.
Imports System.ServiceModel
Imports HtmlAgilityPack

Public Class fBodyWhats

    Dim vLoad As Boolean = False
    ''' <summary>
    ''' The font last given to fPrincipal.lblLancar, kept so it can be disposed when a newer one
    ''' replaces it.
    ''' </summary>
    Dim vFontLancar As Drawing.Font = Nothing

    Private Sub fMe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Places the form a third of the way down the space the main body leaves free, e.g. body
        ' 600 and form 300 gives an offset of 100 below the title panel.
        Me.Top = fPrincipal.Top + fPrincipal.pnlTitulo.Height + (fPrincipal.pnlBody.Height - Me.Height) / 3
        Me.Left = fPrincipal.Left + fPrincipal.pnlMenuLFixo.Width + 20
    End Sub

    Private Sub fMe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not vLoad Then
            vLoad = True
            Me.WebView1.Url = "https://web.whatsapp.com/"
        End If
    End Sub

    Private Sub fMe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter moves focus to the next control, except in these three named fields, where it
            ' is left alone.
            If Me.ActiveControl.Name = "txtCPF" Then
            ElseIf Me.ActiveControl.Name = "txtObservacao" Then

            ElseIf Me.ActiveControl.Name = "txtLimiteCredito" Then

            Else
                ' The sender is the form itself, so it searches its own controls from the active
                ' one forward, wrapping around.
                Dim ctl As Control = CType(sender, Control)
                ctl.SelectNextControl(Me.ActiveControl, True, True, True, True)
                e.Handled = True
            End If
        End If

        If e.KeyChar = Chr(Keys.Escape) Then
        Else

        End If

    End Sub

    Private Sub fMe_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Up Then
            If Me.ActiveControl.Name = "txtObservacao" Then
            ElseIf Me.ActiveControl.Name = "grdContatos" Then

            Else
                ' Up acts as Shift+Tab to step focus back, except in the observation box and the
                ' contacts grid, where the arrow keeps its normal use.
                My.Computer.Keyboard.SendKeys("+{TAB}")
                e.Handled = True
            End If
        Else

        End If

        If e.KeyCode = Keys.F1 Then

        End If
    End Sub


    Public Sub Active_Load()
        If Not vLoad Then
            vLoad = True
            Me.WebView1.Url = "https://web.whatsapp.com/"
        End If
        vLoad = True

    End Sub

    Private Sub Limpa_Tela()
        cForms.Clear(Me)

    End Sub

    Private Sub btnMeuDia_Click(sender As Object, e As EventArgs) Handles btnContato.Click
        Me.WebView1.Url = "https://web.whatsapp.com/"

    End Sub

    Private Sub Identifica_Contato()
        Dim ParHTML As String
        Try

            ' Any failure here, such as no element with id "main" before the page has loaded, is
            ' swallowed by the empty Catch, so the label keeps its last name.
            ParHTML = Me.WebView1.GetDOMWindow().document.body.innerHTML
            Dim tagHtml As String = cHTML.Get_HtmlNodebyId(ParHTML, "main")

            Dim TagHeader As String = cHTML.Get_HtmlNodebyTag(tagHtml, "header", 0)
            Dim SpanNome As String = cHTML.Get_HtmlNodebyTag(tagHtml, "span", 1)
            Dim nContato As HtmlNode = cHTML.CreateDocument(SpanNome).DocumentNode
            Dim Nome As String = nContato.InnerText

            Me.lblContato.Text = Nome
            Application.DoEvents()

        Catch ex As Exception

        End Try


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Identifica_Contato()

    End Sub

    Private Sub lblContato_TextChanged(sender As Object, e As EventArgs) Handles lblContato.TextChanged
        ' Raised only when polling yields a different name, so each new conversation is checked
        ' once against the list.
        btnContato.Text = "Whats - " & lblContato.Text

        ' se já não houver na lista, inclui
        Dim Existe As Boolean = False
        For i As Integer = 0 To fPrincipal.lstContatos.Items.Count - 1
            ' The name part after the "HH:mm:ss - " prefix must match exactly for the contact
            ' to count as present.
            If Mid(fPrincipal.lstContatos.Items(i), 12) = lblContato.Text Then
                Existe = True
                Exit For
            End If
        Next
        If Not Existe And lblContato.Text <> "" Then
            fPrincipal.lstContatos.Items.Add(Format(Date.Now, "HH:mm:ss") & " - " & lblContato.Text)
        End If

        If fPrincipal.lstContatos.Items.Count > 10 Then
            fPrincipal.lblLancar.Visible = True
            ' The font size in points equals the item count, so 11 entries give 11pt and the
            ' warning grows with each new contact.
            Dim MinhaFont As New Drawing.Font("Segoe UI", fPrincipal.lstContatos.Items.Count)
            fPrincipal.lblLancar.Font = MinhaFont
            ' The old font is disposed only after the label holds the new one, so at most one font
            ' is kept from these calls.
            If vFontLancar IsNot Nothing Then vFontLancar.Dispose()
            vFontLancar = MinhaFont

            If fPrincipal.lstContatos.Items.Count > 15 Then
                fPrincipal.lblLancar.ForeColor = Color.Yellow
            End If
            If fPrincipal.lstContatos.Items.Count > 20 Then
                fPrincipal.lblLancar.BackColor = Color.Yellow
                fPrincipal.lblLancar.ForeColor = Color.FireBrick
            End If

        Else
            fPrincipal.lblLancar.Visible = False

        End If

    End Sub

    Private Sub lblContato_Click(sender As Object, e As EventArgs) Handles lblContato.Click

    End Sub

End Class
