Imports System.Globalization
Imports System.Text

Public Class cFormat

    Private Shared ReadOnly vCulturaBR As New CultureInfo("pt-BR")

    ''' <summary>
    ''' Only the digits of the text; varDefault when it holds none.
    ''' </summary>
    Public Shared Function Somente_Numero(varTexto As Object, varDefault As String) As String
        Dim varRetorno As New StringBuilder
        For Each varChar As Char In If(varTexto, "").ToString()
            If Char.IsDigit(varChar) Then varRetorno.Append(varChar)
        Next
        If varRetorno.Length = 0 Then Return varDefault
        Return varRetorno.ToString()
    End Function

    ''' <summary>
    ''' The whole part of the number zero-padded to 3 digits ("1,00" and 1 give "001").
    ''' </summary>
    Public Shared Function Digito3(varNumero As Object) As String
        Return Fix(If(Numero(varNumero), 0)).ToString("000")
    End Function

    Public Shared Function Digito6(varNumero As Object) As String
        Return Fix(If(Numero(varNumero), 0)).ToString("000000")
    End Function

    ''' <summary>
    ''' Money text as "1500,00". The value uses a comma for decimals ("1.500,50") or, with no
    ''' comma, a point ("1500.5"); empty or invalid text gives varDefault.
    ''' </summary>
    Public Shared Function Moeda(varValor As Object, varDefault As String) As String
        Dim varNumero As Double? = Numero(varValor)
        If IsNothing(varNumero) Then Return varDefault
        Return varNumero.Value.ToString("0.00", vCulturaBR)
    End Function

    Private Shared Function Numero(varValor As Object) As Double?
        Dim varTexto As String = If(varValor, "").ToString().Trim()
        If varTexto.Contains(",") Then varTexto = varTexto.Replace(".", "").Replace(",", ".")
        Dim varNumero As Double
        If Not Double.TryParse(varTexto, NumberStyles.Float, CultureInfo.InvariantCulture, varNumero) Then Return Nothing
        Return varNumero
    End Function

    ''' <summary>
    ''' Accents taken off, and what is left outside printable ASCII dropped.
    ''' </summary>
    Public Shared Function ASCII_Puro(varTexto As Object) As String
        Dim varRetorno As New StringBuilder
        For Each varChar As Char In If(varTexto, "").ToString().Normalize(NormalizationForm.FormD)
            If AscW(varChar) >= 32 AndAlso AscW(varChar) < 127 Then varRetorno.Append(varChar)
        Next
        Return varRetorno.ToString()
    End Function

    Public Shared Function Format_CPFCNPJ(varTexto As Object) As String
        Dim varNumero As String = Somente_Numero(varTexto, "")
        If varNumero.Length = 11 Then Return Convert.ToUInt64(varNumero).ToString("000\.000\.000\-00")
        If varNumero.Length = 14 Then Return Convert.ToUInt64(varNumero).ToString("00\.000\.000\/0000\-00")
        Return If(varTexto, "").ToString()
    End Function

    ''' <summary>
    ''' Checks the two check digits of a CPF (11 digits) or a CNPJ (14 digits).
    ''' </summary>
    Public Shared Function Confere_CPF_CNPJ(varTexto As Object) As Boolean
        Dim varNumero As String = Somente_Numero(varTexto, "")
        If varNumero.Length <> 11 And varNumero.Length <> 14 Then Return False
        If varNumero.Distinct().Count() = 1 Then Return False
        Dim varBase As String = varNumero.Substring(0, varNumero.Length - 2)
        varBase &= Digito_Modulo11(varBase)
        varBase &= Digito_Modulo11(varBase)
        Return varBase = varNumero
    End Function

    Private Shared Function Digito_Modulo11(varBase As String) As String
        Dim varSoma As Integer = 0
        For varI As Integer = 0 To varBase.Length - 1
            Dim varPeso As Integer = varBase.Length + 1 - varI
            If varBase.Length >= 12 Then varPeso = ((varBase.Length - 1 - varI) Mod 8) + 2
            varSoma += CInt(varBase.Substring(varI, 1)) * varPeso
        Next
        Dim varResto As Integer = varSoma Mod 11
        Return If(varResto < 2, "0", CStr(11 - varResto))
    End Function

    Public Shared Function Format_Telefone(varTexto As Object) As String
        Dim varNumero As String = Somente_Numero(varTexto, "")
        Select Case varNumero.Length
            Case 8 : Return Convert.ToUInt64(varNumero).ToString("0000\-0000")
            Case 9 : Return Convert.ToUInt64(varNumero).ToString("00000\-0000")
            Case 10 : Return Convert.ToUInt64(varNumero).ToString("\(00\) 0000\-0000")
            Case 11 : Return Convert.ToUInt64(varNumero).ToString("\(00\) 00000\-0000")
        End Select
        Return If(varTexto, "").ToString()
    End Function

    ''' <summary>
    ''' Date text dd/MM/yyyy from a Date or a date text (ISO or Brazilian); "" when not a date.
    ''' </summary>
    Public Shared Function Data(varData As Object) As String
        If TypeOf varData Is Date Then Return CDate(varData).ToString("dd/MM/yyyy")
        Dim varTexto As String = If(varData, "").ToString().Trim()
        Dim varRetorno As Date
        If Date.TryParseExact(Microsoft.VisualBasic.Left(varTexto, 10), {"yyyy-MM-dd", "dd/MM/yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None, varRetorno) OrElse
           Date.TryParse(varTexto, vCulturaBR, DateTimeStyles.None, varRetorno) Then
            Return varRetorno.ToString("dd/MM/yyyy")
        End If
        Return ""
    End Function

    Public Shared Function Left(varTexto As Object, varTamanho As Integer) As String
        Return Microsoft.VisualBasic.Left(If(varTexto, "").ToString(), Math.Max(varTamanho, 0))
    End Function

    Public Shared Function Rigth(varTexto As Object, varTamanho As Integer) As String
        Return Microsoft.VisualBasic.Right(If(varTexto, "").ToString(), Math.Max(varTamanho, 0))
    End Function

    ''' <summary>
    ''' The sum of the character codes of the text.
    ''' </summary>
    Public Shared Function Soma_ASCII(varTexto As Object) As String
        Dim varSoma As Long = 0
        For Each varChar As Char In If(varTexto, "").ToString()
            varSoma += AscW(varChar)
        Next
        Return CStr(varSoma)
    End Function

    ''' <summary>
    ''' Like Soma_ASCII, each code weighted by its position (1, 2, 3...).
    ''' </summary>
    Public Shared Function Soma_ASCII_Exp(varTexto As Object) As String
        Dim varSoma As Long = 0
        Dim varTextoS As String = If(varTexto, "").ToString()
        For varI As Integer = 0 To varTextoS.Length - 1
            varSoma += AscW(varTextoS(varI)) * (varI + 1)
        Next
        Return CStr(varSoma)
    End Function

End Class
