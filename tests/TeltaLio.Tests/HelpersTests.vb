Public Class HelpersTests

    <Fact>
    Sub Cpf_e_cnpj_conferem_os_digitos()
        Assert.True(cFormat.Confere_CPF_CNPJ("529.982.247-25"))
        Assert.False(cFormat.Confere_CPF_CNPJ("529.982.247-24"))
        Assert.True(cFormat.Confere_CPF_CNPJ("11.222.333/0001-81"))
        Assert.False(cFormat.Confere_CPF_CNPJ("11.222.333/0001-80"))
        Assert.False(cFormat.Confere_CPF_CNPJ("111.111.111-11"))
    End Sub

End Class
