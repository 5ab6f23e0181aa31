Imports Newtonsoft.Json

Public Class fBodyVeltatia

    ''' <summary>
    ''' Set on the first activation so the form is positioned once and later activations only reopen
    ''' the database.
    ''' </summary>
    Private vLoad As Boolean = False

    Private vlADOCom As cBancoDados

    Private Sub fBodyVeltatia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Maintenance is enabled only when a user is logged in and that user has the ADM flag.
        btnManutencao.Enabled = Not IsNothing(vgUsuario) AndAlso vgUsuario.ADM
        ' Fills the due-date labels and varIdPay, which the PIX button needs later.
        BuscaContaAPI()
    End Sub

    Private Sub fMe_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Every activation picks the web or the local database object from the global flag, then
        ' opens it.
        If varServidorWebBool Then
            vlADOCom = vgADOComWeb
        Else
            vlADOCom = vgADOComLoc
        End If
        vlADOCom.OpenBD("")

        If vLoad = False Then
            vLoad = True
            ' Centers vertically in a one-third split of the body panel below the title bar: with
            ' a 600 body and a 300 form, the top is the main form's top plus the title height plus
            ' 100.
            Me.Top = fPrincipal.Top + fPrincipal.pnlTitulo.Height + (((fPrincipal.pnlBody.Height) - Me.Height) / 3)
            Me.Left = fPrincipal.Left + fPrincipal.pnlMenuLFixo.Width + 20
            System.Windows.Forms.Application.DoEvents()
        Else

        End If
    End Sub



    Private Sub btnManutencao_Click(sender As Object, e As EventArgs) Handles btnManutencao.Click
        cForms.openChildForm(fManutencao)
    End Sub

    Private Sub lblSite_Click(sender As Object, e As EventArgs) Handles lblSite.Click
        Dim vlProcess As System.Diagnostics.Process = New System.Diagnostics.Process

        vlProcess.StartInfo.FileName = "www.softhouse.example"

        vlProcess.Start()
    End Sub

    Private Sub btnAnyDesk_Click(sender As Object, e As EventArgs) Handles btnAnyDesk.Click
        Dim vlProcess As System.Diagnostics.Process = New System.Diagnostics.Process

        vlProcess.StartInfo.FileName = "https://download.anydesk.com/AnyDesk.exe"

        vlProcess.Start()
    End Sub

    Private Sub btnTerminal_Click(sender As Object, e As EventArgs) Handles btnTerminal.Click
        ' Hides the terminal's close button before showing the terminal as a child form.
        fTerminal.btnAEncerrar.Visible = False
        cForms.openChildForm(fTerminal)
    End Sub

    Private Sub btnPIX_Click(sender As Object, e As EventArgs) Handles btnPIX.Click
        ' The image name is built from varIdPay, so it only points at an account's image after
        ' BuscaContaAPI has found one.
        picPIX.Load("http://wsi.softhouse.example/PIX/pix_" & varIdPay & ".png")
    End Sub

    Private varIdPay As String
    Public Sub BuscaContaAPI()
        Dim ConsomeWSAPI As New cConsomeWSAPI
        ConsomeWSAPI.URLWSDL = "http://wsi.softhouse.example/Api/Contas/ContasGet"
        ' The body identifies the company by its CNPJ.
        ConsomeWSAPI.ConteudoBody = "{'Participante':'" & vgEmpresaDados.CNPJ & "','Senha':'SENHA_API'}"
        Dim Resultado As String = ConsomeWSAPI.SendRequestPOST("application/json")

        Dim listContas As List(Of ContaWeb) = JsonConvert.DeserializeObject(Of List(Of ContaWeb))(Resultado)
        ' Only the first returned account is used.
        If listContas.Count > 0 Then
            Dim ContaWeb As ContaWeb = listContas(0)
            varIdPay = cFormat.Somente_Numero(ContaWeb.IdPay, "")
            lblVencimento.Text = ContaWeb.Vencimento
            ' A due date already in the past turns the date red and bold and labels the account as
            ' overdue.
            If ContaWeb.Vencimento < Date.Now Then
                lblVencimento.Font = New Font("Segoe UI", 15, FontStyle.Bold)
                lblVencimento.ForeColor = Color.Firebrick
                LblVencendo.Text = "Vencido"
                LblVencendo.ForeColor = Color.Firebrick
            End If

        End If
    End Sub


End Class
