Imports PdfSharp.Drawing

Public Class HelpersTests

    <Fact>
    Sub Cpf_e_cnpj_conferem_os_digitos()
        ' The accepted and refused numbers differ only in their check digits, for both CPF and
        ' CNPJ. A number made of one repeated digit is refused.
        Assert.True(cFormat.Confere_CPF_CNPJ("529.982.247-25"))
        Assert.False(cFormat.Confere_CPF_CNPJ("529.982.247-24"))
        Assert.True(cFormat.Confere_CPF_CNPJ("11.222.333/0001-81"))
        Assert.False(cFormat.Confere_CPF_CNPJ("11.222.333/0001-80"))
        Assert.False(cFormat.Confere_CPF_CNPJ("111.111.111-11"))
    End Sub

    <Fact>
    Sub Mascaras_e_numeros()
        Assert.Equal("529.982.247-25", cFormat.Format_CPFCNPJ("52998224725"))
        Assert.Equal("11.222.333/0001-81", cFormat.Format_CPFCNPJ("11222333000181"))
        Assert.Equal("(53) 99876-5432", cFormat.Format_Telefone("53998765432"))
        ' When the text has no digits, Somente_Numero returns the default given.
        Assert.Equal("-", cFormat.Somente_Numero("abc", "-"))
        Assert.Equal("005", cFormat.Digito3(5))
        ' Moeda drops the thousands dot and pads to two decimals. Text that is not a number gives
        ' the default.
        Assert.Equal("1500,50", cFormat.Moeda("1.500,5", ""))
        Assert.Equal("0,00", cFormat.Moeda("dez reais", "0,00"))
        Assert.Equal("Sao Joao", cFormat.ASCII_Puro("São João"))
        Assert.Equal("10/05/2024", cFormat.Data("2024-05-10"))
    End Sub

    <Fact>
    Sub Ini_grava_e_mantem_as_outras_chaves()
        Dim varIni As String = IO.Path.GetTempFileName()
        ' The file starts with another section and an existing CNPJ key, so the test can check
        ' that writes leave both intact.
        IO.File.WriteAllLines(varIni, {"[Outra]", "KEY=1", "[Veltatia]", "CNPJ=abc"})
        ' ConfigSet adds a key to an existing section, replaces an existing key, and creates a
        ' section that is missing.
        ConfigSet(varIni, "Veltatia", "IPServidor", "servidor")
        ConfigSet(varIni, "Veltatia", "CNPJ", "xyz")
        ConfigSet(varIni, "Nova", "A", "b")
        Assert.Equal("xyz", ConfigGet(varIni, "Veltatia", "CNPJ", "-"))
        Assert.Equal("servidor", ConfigGet(varIni, "Veltatia", "IPServidor", "-"))
        Assert.Equal("1", ConfigGet(varIni, "Outra", "KEY", "-"))
        Assert.Equal("b", ConfigGet(varIni, "Nova", "A", "-"))
        ' Keys are looked up per section: CNPJ exists only under Veltatia, so Outra gives the
        ' default.
        Assert.Equal("-", ConfigGet(varIni, "Outra", "CNPJ", "-"))
    End Sub

    <Fact>
    Sub Combo_fill_mantem_o_item_anterior()
        Dim varCombo As New ComboBox
        cCombobox.AddItem(varCombo, "(Todos)", "")
        Dim varTabela As New DataTable
        varTabela.Columns.Add("Id") : varTabela.Columns.Add("NomeTela")
        varTabela.Rows.Add("7", "Vendas")
        cCombobox.Fill(varCombo, varTabela, "Id", "NomeTela")
        Assert.Equal(2, varCombo.Items.Count)
        cCombobox.SetIndex(varCombo, "Vendas", -1)
        Assert.Equal("Vendas", cCombobox.GetTexto(varCombo))
        Assert.Equal("7", cCombobox.GetValue(varCombo))
        ' A text with no match leaves nothing selected, so GetTexto returns empty text.
        cCombobox.SetIndex(varCombo, "Nada", -1)
        Assert.Equal("", cCombobox.GetTexto(varCombo))
    End Sub

    <Fact>
    Sub Servico_sem_resposta_da_nothing()
        Dim varWS As New cConsomeWSAPI With {.URLWSDL = "http://127.0.0.1:1/nada", .ConteudoBody = "<Nada/>"}
        Dim varProxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Try
            ' With no proxy the request goes straight to port 1 and fails. The Finally block puts
            ' back the shared default proxy.
            Net.WebRequest.DefaultWebProxy = Nothing
            ' Each failure comes back as Nothing or False rather than as an exception.
            Assert.Null(varWS.SendRequestGET(2000))
            Assert.Null(varWS.SendRequestPOST("application/json"))
            Assert.False(varWS.ExecutaWSe(2000))
        Finally
            Net.WebRequest.DefaultWebProxy = varProxy
        End Try
    End Sub

    <Fact>
    Sub Fonte_menor_para_texto_maior()
        Dim varPDF As New Veltatia_PDF
        Dim varFonte As New XFont("Verdana", 10)
        ' At size 10 the short text fits in 60 points and keeps its size. The long text gets a
        ' smaller size so that it fits.
        Dim varCurto As Double = varPDF.PDFFontSize("ABC", varFonte, 60)
        Dim varLongo As Double = varPDF.PDFFontSize("ABCDEFGHIJKLMNOPQRSTUVWXYZ", varFonte, 60)
        Assert.Equal(10.0, varCurto)
        Assert.True(varLongo < varCurto)
    End Sub

    <Fact>
    Sub Procura_control_em_qualquer_nivel()
        Dim varForm As New Form
        Dim varPainel As New Panel
        varPainel.Controls.Add(New TextBox With {.Name = "txtInterno", .Text = "x"})
        varForm.Controls.Add(varPainel)
        ' The search goes into nested containers, since the TextBox sits inside a Panel.
        Assert.Equal("x", mForms.cForms.Procura_Control(varForm, "txtInterno").Text)
        Assert.Null(mForms.cForms.Procura_Control(varForm, "txtNada"))
        ' Clear also reaches nested controls and empties the TextBox.
        cForms.Clear(varForm)
        Assert.Equal("", mForms.cForms.Procura_Control(varForm, "txtInterno").Text)
    End Sub

    <Fact>
    Sub Html_achado_pelo_nome_com_varios_atributos()
        ' The element is found by its name attribute among other attributes. Only that div, up to
        ' its own closing tag, is returned, in lower case.
        Assert.Equal("<div name=""main"" class=""c"" tabindex=""1""><span>ana</span></div>",
                     cHTML.Get_HtmlNodebyId("<p>x</p><div name=""main"" class=""c"" tabindex=""1""><span>Ana</span></div><div>fim</div>", "main"))
    End Sub

End Class
