''' <summary>
''' Holds, as public fields, the parts of a Brazilian electronic fiscal document: settings,
''' identification, issuer, recipient, carrier, volumes, payments, installments, events and
''' products. Almost every value is stored as a String, including quantities, money and percentages,
''' so parsing and formatting stay with the code that fills and prints these objects. Each class
''' implements IDisposable to blank a chosen set of its own fields, except NFeConfig, which only
''' marks itself disposed; none of them holds an unmanaged resource. Dispose(disposing) does its
''' work once, guarded by disposedValue. NFePagamento is the only class here that owns a collection
''' of the others, through ListaPagamentos.
''' </summary>
Public Class NFeConfig
    Implements IDisposable
#Region "CAMPOS"
    ''' <summary>
    ''' Held as text with the defaults "0" and "1"; nothing in this class converts or checks them,
    ''' so any string is accepted.
    ''' </summary>
    Public NFCe_ClienteTelefone As String = "0"
    Public NFCe_QuebraPaginas As String = "1"
    Public NFe_ProdQuebraLinha As Boolean = True
    ''' <summary>
    ''' Plain Integer with no range check here; whatever reads it gets the value exactly as
    ''' assigned.
    ''' </summary>
    Public NFe_TamanhoFontePadrao As Integer = 8
#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes
    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' disposedValue makes the body run once; a second Dispose call only sets the flag again.
        ' Here the body is empty, so disposing changes nothing but the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Finalize()
        Dispose(True)
        ' SuppressFinalize after Dispose(True) tells the runtime not to run a finalizer for this
        ' object later.
        GC.SuppressFinalize(Me)
    End Sub
End Class
''' <summary>
''' Identification block of one document, with "1" as the default for the RPS series and type,
''' environment, operation type and presence; the remaining text fields start as "".
''' </summary>
Public Class NFeIDE
    Implements IDisposable
#Region "CAMPOS"
    Public _OperadorNome As String = ""
    Public _VendedorNome As String = ""
    Public _CodigoOperacao As String = ""
    Public _DestinatarioId As String = ""
    'RPS
    Public RPSNumero As String = ""
    Public RPSSerie As String = "1"
    Public RPSTipo As String = "1"
    'BASICS
    Public TipoAmbiente As String = "1" 'Tipo do Ambiente, 1 - Produção, 2 - Homologação
    Public Status As String = ""
    Public TipoOperacao As String = "1"
    Public OperacaoPresencial As String = "1"
    Public NaturezaOp As String = ""
    Public CodigoNF As String = ""
    Public NumeroNFe As String = ""
    Public SerieNFe As String = ""
    ''' <summary>
    ''' FormateChave_NFe reads this field and splits it into groups of four characters for printing,
    ''' and it is the text GereCodigoBarras_NFe is meant to encode.
    ''' </summary>
    Public ChaveDocumento As String = ""
    Public DataHoraEmissao As String = ""
    Public DataHoraSaida As String = ""
    Public TipoDoc As String = ""
    Public TipoES As String = ""
    Public FinalidadeNFe As String = ""
    Public NumeroProtocolo As String = ""
    ''' <summary>
    ''' Set by PegueDadosDuplicatas from fat/nFat; when that tag is missing, the value already here
    ''' is kept.
    ''' </summary>
    Public NumeroFatura As String = "" 'FATURA
    Public IndPagamento As String = ""
    Public InformacoesComplementares As String = ""
    ''' <summary>
    ''' The only Boolean here; it starts True and Dispose does not reset it.
    ''' </summary>
    Public TributaNFe As Boolean = True
    'REFERENCIADA
    Public Referencia_TipoDoc As String = ""
    Public Referencia_Numero As String = ""

    'SEFAZ
    Public Sefaz_CodRetorno As String = ""
    Public Sefaz_NumProtocolo As String = ""
#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            ' Only these nine fields are blanked; the key, status, Sefaz, RPS and reference
            ' fields, among others, keep their values after Dispose.
            Me.NaturezaOp = ""
            Me.NumeroNFe = ""
            Me.SerieNFe = ""
            Me.DataHoraEmissao = ""
            Me.DataHoraSaida = ""
            Me.TipoES = ""
            Me.NumeroProtocolo = ""
            Me.NumeroFatura = ""
            Me.InformacoesComplementares = ""
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Finalize()
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class NFeEmitente
    Implements IDisposable
#Region "CAMPOS"
    Public _Apelido As String = ""
    ''' <summary>
    ''' Has no initializer, so it starts as Nothing, unlike the neighbouring fields, which start as
    ''' "". The same goes for RegimeApuracao below.
    ''' </summary>
    Public _ChaveMigrateRet As String

    Public Nome As String = ""
    Public NomeFantasia As String = ""
    Public IDTokenCscSEFAZ As String = ""
    Public CSCSefaz As String = ""
    Public CodigoLoja As String = ""
    Public CNPJ As String = ""
    Public Municipio As String = ""
    Public CodigoMunicipio As String = ""
    Public End_Rua As String = ""
    Public End_Numero As String = ""
    Public End_Bairro As String = ""
    Public End_Complemento As String = ""
    Public UF As String = ""
    Public Pais As String = ""
    Public CodigoPais As String = ""
    Public Telefone As String = ""
    'IMPOSTOS
    Public CRT As String = ""
    Public RegimeApuracao As String
    ''' <summary>
    ''' The integer literal 1 is converted to the string "1" on assignment.
    ''' </summary>
    Public RegimeICMSST As String = 1
    Public InscricaoEstadual As String = ""
    Public InscricaoMunicipal As String = ""
    Public CEP As String = ""
    Public Fax As String = ""
    Public E_mail As String = ""
    Public Site As String = ""
    ''' <summary>
    ''' Percentages are kept as Double, starting at 0, while the other issuer values are text.
    ''' </summary>
    Public ISSQNPercentual As Double = 0
    Public FaixaSimplesNac As String = ""
    Public INSSPorcentagem As Double = 0
    Public CSLLPorcentagem As Double = 0
    Public RegEspTrib As String = ""
    Public OptanteSN As String = ""
    Public IncentivadorCultural As String = ""
#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Blanks fifteen fields. CSCSefaz, IDTokenCscSEFAZ, End_Complemento, E_mail,
            ' InscricaoMunicipal and the percentage fields keep their values.
            Me.Nome = ""
            Me.NomeFantasia = ""
            Me.CNPJ = ""
            Me.Municipio = ""
            Me.CodigoMunicipio = ""
            Me.End_Bairro = ""
            Me.End_Rua = ""
            Me.End_Numero = ""
            Me.UF = ""
            Me.Pais = ""
            Me.CodigoPais = ""
            Me.Telefone = ""
            Me.InscricaoEstadual = ""
            Me.CEP = ""
            Me.Fax = ""
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Não altere este código. Coloque o código de limpeza no Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class NFeDestinatario
    Implements IDisposable
#Region "CAMPOS"
    Public _Codigo As String = ""
    Public _CreditoUtilizado As String = ""
    Public _CreditoDisponivel As String = ""

    ''' <summary>
    ''' PegueDadosDestinatario fills this from the first child of the recipient node, whatever its
    ''' tag, after passing it through cFormat.Format_CPFCNPJ.
    ''' </summary>
    Public CPF As String = ""
    Public Nome As String = ""
    Public SubstitutoTrib As Boolean = False
    Public Logradouro As String = ""
    Public LogradouroComplemento As String = ""
    Public Numero As String = ""
    Public Bairro As String = ""
    Public CodigoMunicipio As String = ""
    Public Municipio As String = ""
    Public UF As String = ""
    Public CEP As String = ""
    ''' <summary>
    ''' Starts as "1058" and "Brasil". PegueDadosDestinatario always overwrites these with "1058"
    ''' and "BRASIL" in capitals, and Dispose blanks both.
    ''' </summary>
    Public CodigoPais As String = "1058"
    Public Pais As String = "Brasil"
    Public InscricaoEstadual As String = ""
    Public InscricaoMunicipal As String = ""
    Public Telefone As String = ""
    Public Fax As String = ""
    Public E_mail As String = ""
    ''' <summary>
    ''' These Booleans and IRPorcentagem are never touched by Dispose, so they keep whatever was
    ''' set.
    ''' </summary>
    Public TributaNFSePICConfins As Boolean = False
    Public ContribuinteICMS As Boolean = False
    Public IRPorcentagem As Double = 0
#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Blanks thirteen fields. LogradouroComplemento, Telefone, E_mail and
            ' InscricaoMunicipal keep their values.
            Me.CPF = ""
            Me.Nome = ""
            Me.Logradouro = ""
            Me.Numero = ""
            Me.Bairro = ""
            Me.CodigoMunicipio = ""
            Me.Municipio = ""
            Me.UF = ""
            Me.CEP = ""
            Me.CodigoPais = ""
            Me.Pais = ""
            Me.InscricaoEstadual = ""
            Me.Fax = ""

        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Não altere este código. Coloque o código de limpeza no Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class NFeTransportador
    Implements IDisposable
#Region "CAMPOS"
    ''' <summary>
    ''' Filled from the text of the first child of the transport node; a longer text assigned to a
    ''' Char keeps only its first character.
    ''' </summary>
    Public ModoFrete As Char = ""
    Public CNPJ As String = ""
    Public Nome As String = ""
    Public Endereco As String = ""
    Public Municipio As String = ""
    Public UFTransportador As String = ""
    Public Placa As String = ""
    Public UFVeiculo As String = ""
    Public RNTC As String = ""
#End Region
    ' Para detectar chamadas redundantes
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            ' Unlike most classes here, this blanks every field the class declares.
            Me.ModoFrete = ""
            Me.CNPJ = ""
            Me.Nome = ""
            Me.Endereco = ""
            Me.Municipio = ""
            Me.UFTransportador = ""
            Me.Placa = ""
            Me.UFVeiculo = ""
            Me.RNTC = ""
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class NFeVolume
    Implements IDisposable
#Region "CAMPOS"
    ''' <summary>
    ''' One instance is made for each vol element read by PegueDadosTransportador. Weights stay as
    ''' the raw XML text, without the comma conversion used for money.
    ''' </summary>
    Public qVol As String = ""
    Public Especie As String = ""
    Public PesoB As String = ""
    Public PesoL As String = ""
#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            Me.qVol = ""
            Me.Especie = ""
            Me.PesoB = ""
            Me.PesoL = ""
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Não altere este código. Coloque o código de limpeza no Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class NFeFormasPagamentos
    Implements IDisposable
#Region "CAMPOS"
    ''' <summary>
    ''' One payment entry, collected in NFePagamento.ListaPagamentos.
    ''' </summary>
    Public _Descricao As String = ""
    Public Codigo As String = ""
    Public Valor As String = ""
#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            Me.Codigo = ""
            Me._Descricao = ""
            Me.Valor = ""
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class NFePagamento
    Implements IDisposable
#Region "CAMPOS"
    ''' <summary>
    ''' Created together with the object, so it is a usable empty list before anything is added.
    ''' </summary>
    Public ListaPagamentos As New List(Of NFeFormasPagamentos)
    Public Troco As String = ""
    Public FormaPagamento As String = ""
#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            ' Clear removes the entries but does not call Dispose on each NFeFormasPagamentos.
            Me.ListaPagamentos.Clear()
            Me.Troco = ""
            Me.FormaPagamento = ""
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class NFeDuplicata
    Implements IDisposable
#Region "CAMPOS"
    ''' <summary>
    ''' Filled by PegueDadosDuplicatas: DataVenc goes through cFormat.Data, and ValorDupli goes
    ''' through cFormat.Moeda after "." is replaced with ",".
    ''' </summary>
    Public NumeroDupli As String = ""
    Public DataVenc As String = ""
    Public ValorDupli As String = ""
#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.NumeroDupli = ""
            Me.DataVenc = ""
            Me.ValorDupli = ""
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class NFeEventos
    Implements IDisposable
#Region "CAMPOS"
    Public DescricaoEvento As String = ""
    Public DescricaoCorrecao As String = ""
    Public CNPJEmitente As String = ""
    Public Chave As String = ""
    Public Serie As String = ""
    Public Orgao As String = ""
    Public NumeroNFe As String = ""
    Public DataEvento As String = ""
    Public Protocolo As String = ""
    Public CNPJDestinatario As String = ""
#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Blanks all ten event fields.
            Me.DescricaoEvento = ""
            Me.DescricaoCorrecao = ""
            Me.CNPJEmitente = ""
            Me.Chave = ""
            Me.Serie = ""
            Me.Orgao = ""
            Me.NumeroNFe = ""
            Me.DataEvento = ""
            Me.Protocolo = ""
            Me.CNPJDestinatario = ""
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class NFeProduto
    Implements IDisposable
#Region "CAMPOS"
    ''' <summary>
    ''' Numeric fields default to the text "0" and Unidade defaults to "UN", so a product that is
    ''' never filled still prints a zero quantity and value.
    ''' </summary>
    Public Descricao As String = ""
    Public NCM As String = ""
    Public NCMDescricao As String = ""
    Public Unidade As String = "UN"
    Public CodigoBarras As String = ""
    Public CodigoProduto As String = ""
    Public CFOP As String = ""
    Public Quantidade As String = "0"
    Public ValorUnitario As String = "0"
    Public ValorTotal As String = "0"
    Public Desconto As String = "0"
    Public Acrescimo As String = "0"
    Public OutrasDespesas As String = "0"
    Public Frete As String = "0"
    'CST
    Public CST As String = ""
    Public CEST As String = ""
    Public MVA As String = ""
    'ICMS
    Public ICMS_Normal_BasePerc As String = "0"
    Public ICMS_Normal_BaseValor As String = "0"
    Public ICMS_Normal_Perc As String = "0"
    Public ICMS_Normal_ValorICMS As String = "0"
    Public ICMS_Desonerado As String = "0"
    Public ICMS_FCPST As String = "0"
    'IPI
    Public ValorIPI As String = "0"
    Public AliqIPI As String = "0"
    Public ComplementoProduto As String = ""
    Public ICMS_ST_BaseValor As String = "0"
    Public ICMS_ST_Perc As String = "0"
    Public ICMS_ST_ValorICMS As String = "0"
    Public ICMS_ST_ValorRetido As String = "0"
    'PIS
    Public CSTPIS As String = ""
    Public BasePIS As String = "0"
    Public AliquotaPIS As String = "0"
    Public ValorPIS As String = "0"
    'COFINS
    Public CSTCofins As String = ""
    Public BaseCofins As String = "0"
    Public AliquotaCofins As String = "0"
    Public ValorCofins As String = "0"
    'OUTROS IMPOSTOS
    Public TipoItem As String = ""
    Public TributacaoMedia As String = ""
    Public indTot As String = "1"
    'PEDIDO/CARRO
    Public PedidoNum As String = ""

#End Region
    Private disposedValue As Boolean ' Para detectar chamadas redundantes

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            ' Blanks fifteen fields to "", not back to "0", so code that parses Quantidade or
            ' ValorTotal after Dispose sees empty text. Desconto, Frete, the ST, PIS and COFINS
            ' fields and others keep their values.
            Me.Descricao = ""
            Me.NCM = ""
            Me.Unidade = ""
            Me.CodigoProduto = ""
            Me.CFOP = ""
            Me.Quantidade = ""
            Me.ValorUnitario = ""
            Me.ValorTotal = ""
            Me.CST = ""
            Me.ICMS_Normal_BaseValor = ""
            Me.ICMS_Normal_ValorICMS = ""
            Me.ValorIPI = ""
            Me.ICMS_Normal_Perc = ""
            Me.AliqIPI = ""
            Me.ComplementoProduto = ""
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
