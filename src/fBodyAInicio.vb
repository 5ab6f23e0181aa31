''' <summary>
''' Runs the attendant login screen. On every activation it picks the web or local database
''' connection and opens it, and the first time only it positions itself over fPrincipal. A timer
''' updates the clock and logs the attendant out at fixed times. btnEntrar and Desloga toggle the
''' same fPrincipal buttons in opposite directions.
''' </summary>
Public Class fBodyAInicio

    ''' <summary>
    ''' Set on the first activation so that positioning happens only once.
    ''' </summary>
    Dim vLoad As Boolean = False
    Dim vlADOCom As cBancoDados
    ''' <summary>
    ''' The yyyyMMddHHmm stamp of the last auto logout.
    ''' </summary>
    Dim vUltimoDesloga As String = ""

    Private Sub fMe_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        If varServidorWebBool = True Then
            vlADOCom = vgADOComWeb
        Else
            vlADOCom = vgADOComLoc
        End If

        vlADOCom.OpenBD("")

        If vLoad = False Then

            vLoad = True

            ' For example, with a title panel of 40, a body panel of 600 and a form height of 300,
            ' Top is fPrincipal.Top + 40 + 100.
            Me.Top = fPrincipal.Top + fPrincipal.pnlTitulo.Height + (fPrincipal.pnlBody.Height - Me.Height) / 3
            Me.Left = fPrincipal.Left + fPrincipal.pnlMenuLFixo.Width + 20

            Application.DoEvents()

        Else

        End If

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lblHora.Text = Date.Now
        ' Each test holds for the whole minute, at 12:25, 12:45, 13:00, 19:30, 20:00 and 20:30.
        If Date.Now.Hour = 12 And Date.Now.Minute = 25 Then Desloga()
        If Date.Now.Hour = 12 And Date.Now.Minute = 45 Then Desloga()
        If Date.Now.Hour = 13 And Date.Now.Minute = 0 Then Desloga()

        If Date.Now.Hour = 19 And Date.Now.Minute = 30 Then Desloga()
        If Date.Now.Hour = 20 And Date.Now.Minute = 0 Then Desloga()
        If Date.Now.Hour = 20 And Date.Now.Minute = 30 Then Desloga()
    End Sub

    Private Sub btnEntrar_Click(sender As Object, e As EventArgs) Handles btnEntrar.Click
        If cCombobox.GetTexto(cboAtendente) = "" Then Exit Sub

        ' Resetting the message re-arms Desloga's first guard.
        lblMensagem.Text = "--"
        fPrincipal.TopMost = False
        fPrincipal.btnMWhats.Enabled = True
        fPrincipal.btnMSIWeb.Enabled = True
        fPrincipal.btnUser.Text = cCombobox.GetTexto(cboAtendente)
        fPrincipal.btnMWhats.PerformClick()
        Application.DoEvents()
        fBodyWhats.Active_Load()

    End Sub

    Private Sub Desloga()
        ' Timer1 ticks every second, so each logout minute calls this about 60 times. The message
        ' text and the recorded logout minute stop the repeats.
        If lblMensagem.Text = "Auto deslogado." Then Exit Sub
        Dim vMinuto As String = Date.Now.ToString("yyyyMMddHHmm")
        If vMinuto = vUltimoDesloga Then Exit Sub
        vUltimoDesloga = vMinuto
        ' Only btnEntrar clears this text, so if nobody logs in after 12:25, the 12:45 and 13:00
        ' logouts are skipped.
        lblMensagem.Text = "Auto deslogado."
        fPrincipal.WindowState = FormWindowState.Normal
        fPrincipal.Select()
        fPrincipal.Show()
        fPrincipal.TopMost = True
        lstAtividades.Items.Add(Date.Now & " - Auto deslogado")
        ' Clearing the selection makes btnEntrar exit until a new attendant is chosen.
        cboAtendente.SelectedIndex = -1
        fPrincipal.btnMWhats.Enabled = False
        fPrincipal.btnMSIWeb.Enabled = False
        fPrincipal.btnMHome.PerformClick()
    End Sub

    Private Sub btnEncerrar_Click(sender As Object, e As EventArgs) Handles btnEncerrar.Click
        ' vbDefaultButton2 makes No the default button.
        If MsgBox("Confirma deslogar e encerrar o sistema ?", vbQuestion + vbYesNo + vbDefaultButton2, "Encerramento") = vbNo Then Exit Sub
        Application.Exit()
        End
    End Sub
End Class
