''' <summary>
''' Holds one service item of a note: the municipality codes behind the read-only MunicipioInc and
''' CodMunicipio, the service value, ISSQN base and amount, PIS and COFINS values and rates, IR,
''' INSS and CSLL amounts, and internal, municipal and CNAE codes with description texts. Amounts
''' are Double fields starting at zero; texts start empty.
''' </summary>
Public Class NFeServico
    Private CodigoMunicipio As String = ""
    Private MunicipioIncidencia As String = ""

    Public ReadOnly Property MunicipioInc As String
        Get
            Return MunicipioIncidencia
        End Get
    End Property
    Public ReadOnly Property CodMunicipio As String
        Get
            Return CodigoMunicipio
        End Get
    End Property

    Public ValorServico As Double = 0.00

    Public ISSQNValor As Double = 0.00
    Public ISSQNBaseCalc As Double = 0.00

    Public PisValor As Double = 0.00
    Public PisPorcentagem As Double = 0.00
    Public CofinsValor As Double = 0.00
    Public CofinsPorcentagem As Double = 0.00
    Public IRValor As Double = 0.00
    Public INSSValor As Double = 0.00
    Public CSLLValor As Double = 0.00

    Public CodigoInterno As String = ""
    Public CodigoServicoMun As String = ""
    Public CNAE As String = ""
    Public Descricao As String = ""
    Public DescricaoComplemento As String = ""
    Public Observacao As String = ""

End Class
