Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's surroundings as its start leaves them: Veltatia.ini pointing at the test
''' database (veltatia_teste, made by build.sh from the schema), the open connection and the
''' company; plus direct SQL for the tests' own setup and checks.
''' </summary>
Module Ambiente

    Public Const BancoTeste As String = "veltatia_teste"

    Public Sub Prepara()
        ' Each test starts with no window open, as the program does.
        For Each varForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            varForm.Dispose()
        Next
        ConfigSet(App_Path() & "\Veltatia.ini", "Veltatia", "IPServidor", "localhost")
        ConfigSet(App_Path() & "\Veltatia.ini", "Veltatia", "BDCliente", BancoTeste)
        If IsNothing(vgADOComLoc) Then vgADOComLoc = New cBancoDados(Nothing)
        Assert.True(vgADOComLoc.OpenBD(""))
        If IsNothing(vgEmpresaDados) Then vgEmpresaDados = New NFeEmitente With {.CodigoLoja = "000001"}
    End Sub

    Public Function Executa(varSQL As String) As Integer
        Using varConexao As New MySqlConnection("server=localhost;database=" & BancoTeste & ";user id=veltatia;password=veltatia;SslMode=None;pooling=false")
            varConexao.Open()
            Return New MySqlCommand(varSQL, varConexao).ExecuteNonQuery()
        End Using
    End Function

    Public Function Valor(varSQL As String) As String
        Using varConexao As New MySqlConnection("server=localhost;database=" & BancoTeste & ";user id=veltatia;password=veltatia;SslMode=None;pooling=false")
            varConexao.Open()
            Return Convert.ToString(New MySqlCommand(varSQL, varConexao).ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Lets the forms handle their pending events (Load, clicks) and activates the newest visible
    ''' window, as a desktop's window manager does.
    ''' </summary>
    Public Sub Processa()
        For varI As Integer = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        Dim varAtiva As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(varF) varF.Visible AndAlso Not TypeOf varF Is PN_Alert)
        If Not IsNothing(varAtiva) AndAlso varAtiva IsNot vUltimaAtiva Then
            vUltimaAtiva = varAtiva
            GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varAtiva, {EventArgs.Empty})
            Application.DoEvents()
        End If
    End Sub

    Private vUltimaAtiva As Form

    ''' <summary>
    ''' Opens the home from the main window and signs the attendant in there, as a user does.
    ''' </summary>
    Public Function EntraAtendente(varNome As String) As fBodyAInicio
        Dim varPrincipal As fPrincipal = Global.TeltaLio.My.MyProject.Forms.fPrincipal
        varPrincipal.Show()
        varPrincipal.btnMHome.PerformClick()
        Processa()
        Dim varInicio As fBodyAInicio = Global.TeltaLio.My.MyProject.Forms.fBodyAInicio
        varInicio.cboAtendente.Items.Add(varNome)
        varInicio.cboAtendente.SelectedIndex = 0
        varInicio.btnEntrar.PerformClick()
        Return varInicio
    End Function

    ''' <summary>
    ''' Types the text into the field and presses Enter, as a user does.
    ''' </summary>
    Public Sub Digita(varCampo As PN_Text, varTexto As String)
        varCampo.Text = varTexto
        GetType(PN_Text).GetMethod("txtPN_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(varCampo, {varCampo, New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>
    ''' While a modal form is up, runs the action on it once (which must hide it).
    ''' </summary>
    Public Sub NoModal(varForm As Form, varAcao As Action)
        Dim varTimer As New Timer With {.Interval = 200}
        AddHandler varTimer.Tick, Sub()
                                      If Not varForm.Visible Then Exit Sub
                                      varTimer.Stop()
                                      varAcao()
                                  End Sub
        varTimer.Start()
    End Sub

    ''' <summary>
    ''' Presses the button varBotao on each message box or dialog titled varTitulo that comes,
    ''' varVezes at most; the function returned stops waiting and tells how many were answered.
    ''' </summary>
    Public Function Responde(varTitulo As String, varBotao As String, Optional varVezes As Integer = 1) As Func(Of Integer)
        Dim varRespondidas As Integer = 0
        Dim varTimer As New Timer With {.Interval = 200}
        AddHandler varTimer.Tick, Sub()
                                      For Each varCaixa As Form In Application.OpenForms.Cast(Of Form).Where(Function(varF) varF.Text = varTitulo).ToList()
                                          varCaixa.Controls.OfType(Of Button)().First(Function(varB) varB.Text = varBotao).PerformClick()
                                          varRespondidas += 1
                                          If varRespondidas = varVezes Then varTimer.Stop()
                                      Next
                                  End Sub
        varTimer.Start()
        Return Function()
                   varTimer.Stop()
                   Return varRespondidas
               End Function
    End Function

    ''' <summary>
    ''' Presses Enter on a window titled varTitulo of another process; tells whether one came.
    ''' </summary>
    Public Function FechaJanela(varTitulo As String) As Boolean
        For varI As Integer = 1 To 100
            Threading.Thread.Sleep(200)
            Dim varJanela As String = Xdotool("search --name ""^" & varTitulo & "$""")
            If varJanela <> "" Then
                Xdotool("key --window " & varJanela.Split(CChar(vbLf))(0) & " Return")
                Return True
            End If
        Next
        Return False
    End Function

    Public Function Xdotool(varArgumentos As String) As String
        Dim varProcesso As Process = Process.Start(New ProcessStartInfo("xdotool", varArgumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim varSaida As String = varProcesso.StandardOutput.ReadToEnd().Trim()
        varProcesso.WaitForExit()
        Return varSaida
    End Function

    Public Function Alertou(varTexto As String) As Boolean
        Return Application.OpenForms.OfType(Of PN_Alert)().Any(Function(varAlerta) varAlerta.Controls.Find("lblMsg", True)(0).Text = varTexto)
    End Function

    ''' <summary>
    ''' The PDF's text as pdftotext reads it.
    ''' </summary>
    Public Function TextoPDF(varArquivo As String) As String
        Dim varProcesso As Process = Process.Start(New ProcessStartInfo("pdftotext", "-enc UTF-8 -layout """ & varArquivo & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
        Dim varTexto As String = varProcesso.StandardOutput.ReadToEnd()
        varProcesso.WaitForExit()
        Return varTexto
    End Function

End Module
