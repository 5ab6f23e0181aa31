''' <summary>
''' Holds a note's totals as public String fields that callers set and read directly: ICMS and
''' substitution, import tax, products, freight, insurance, discounts, IPI, PIS, COFINS, invoice and
''' service taxes. The class computes nothing, and every field starts as the text "0" from CStr(0)
''' except ValorTributoAproximado. Dispose blanks part of the totals and marks the instance so later
''' calls do nothing.
''' </summary>
Public Class NFeTotalizador
    Implements IDisposable

    ' To detect redundant calls
    Private disposedValue As Boolean
    'PIS
    Public ValorTotalPIS As String = CStr(0)
    Public ValorTotalCOFINS As String = CStr(0)
    'Total Nota
    Public ValorNFe As String = CStr(0)
    'Fatura
    Public ValorOriginalFatura As String = CStr(0)
    Public ValorDescontoFatura As String = CStr(0)
    Public ValorLiquidoFatura As String = CStr(0)
    'ICMS
    Public BaseICMS As String = CStr(0)
    Public ValorICMS As String = CStr(0)
    'SUBSTITUIÇÃO ICMS
    Public BaseICMSSubs As String = CStr(0)
    Public ValorICMSSubs As String = CStr(0)
    Public ValorFCPST As String = CStr(0)

    'SUBSTITUIÇÃO II
    Public ValorImpImp As String = CStr(0)
    'Soma Produtos
    Public ValorTotalProd As String = CStr(0)
    Public ValorFrete As String = CStr(0)
    Public ValorSeguro As String = CStr(0)
    Public ValorDesconto As String = CStr(0)
    Public ValorOutrasDespesas As String = CStr(0)
    'BAIXADO SEFAZ OUTUBRO 2017
    Public ValorIPI As String = CStr(0)

    'TOTAL DA NOTA
    Public ValorTotalNota As String = CStr(0)

    ''' <summary>
    ''' Starts as "0,00" in decimal-comma form, while the other totals start as the bare "0" that
    ''' CStr(0) yields.
    ''' </summary>
    Public ValorTributoAproximado As String = "0,00"

    'IMPOSTOS DE SERVIÇO
    Public ValorTotalServicos As String = CStr(0)
    Public ValorTotalDeducoes As String = CStr(0)
    Public ISSQNRetido As String = CStr(0)
    Public ISSQNValorRetido As String = CStr(0)
    Public ValorTotalINSS As String = CStr(0)
    Public ValorTotalCSLL As String = CStr(0)
    Public ValorTotalIR As String = CStr(0)
    Public ValorTotalISSQN As String = CStr(0)
    Public ValorBaseCalculo As String = CStr(0)
    Public ValorAliquotaISSQN As String = CStr(0)
    Public ValorTotalLiquido As String = CStr(0)
    Public ValorDescIncond As String = CStr(0)
    Public ValorDescCond As String = CStr(0)

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The totals below are blanked on the first call only, whether disposing is True or False;
        ' disposedValue turns every later call into a no-op.
        If Not disposedValue Then
            If disposing Then
            End If
            ' The NF-e, invoice, ICMS, substitution ICMS, import tax, product and note totals are
            ' cleared to empty strings; PIS, COFINS, ValorFCPST, ValorTributoAproximado and the
            ' service-tax fields keep their values.
            ValorNFe = ""
            'Fatura
            ValorOriginalFatura = ""
            ValorDescontoFatura = ""
            ValorLiquidoFatura = ""
            'ICMS
            BaseICMS = ""
            ValorICMS = ""
            'SUBSTITUIÇÃO ICMS
            BaseICMSSubs = ""
            ValorICMSSubs = ""

            ValorImpImp = ""

            'Soma Produtos
            ValorTotalProd = ""
            ValorFrete = ""
            ValorSeguro = ""
            ValorDesconto = ""
            ValorOutrasDespesas = ""
            ValorIPI = ""
            'TOTAL DA NOTA
            ValorTotalNota = ""

        End If
        disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Class TESTE
    End Class
End Class
