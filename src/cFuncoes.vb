Imports System.Threading

Public Class cFuncoes


    ''' <summary>
    ''' Shifts each character code up by its 1-based position, with positions 200 and later shifted
    ''' by a fixed 34, and lowers sums above 255 by 255. It then reverses each consecutive group of
    ''' three characters, and DesCripto undoes both stages in the opposite order. Example: "abc"
    ''' gives codes 98, 100, 102 ("bdf"), and reversing the group yields "fdb".
    ''' </summary>
    Public Shared Function Cripto(Texto As String) As String

        Dim resultado As String = ""
        Dim y As Long = 0
        Dim GeraCripto As String
        While y < Len(Texto)
            y = y + 1
            If y < 200 Then
                GeraCripto = Asc(Mid(Texto, y, 1)) + y
                If Val(GeraCripto) > 255 Then GeraCripto = Val(GeraCripto) - 255
            Else
                GeraCripto = Asc(Mid(Texto, y, 1)) + 34
                If Val(GeraCripto) > 255 Then GeraCripto = Val(GeraCripto) - 255
            End If

            resultado = resultado & Chr(GeraCripto)
        End While

        'Embaralhar
        y = 0
        ' Each swapped group moves y on by three in total (y += 2 plus the loop's own increment),
        ' so groups never overlap and a trailing one or two characters stay in place.
        While y < Len(resultado)
            y = y + 1
            Dim z As Long = Len(Mid(resultado, y, Len(resultado)))
            If z >= 3 Then
                resultado = Left(resultado, y - 1) & Mid(resultado, y + 2, 1) & Mid(resultado, y + 1, 1) & Mid(resultado, y, 1) & Mid(resultado, y + 3, Len(resultado))
                y += 2
            End If
        End While

        cripto = resultado
        Return resultado

    End Function
    Public Shared Function DesCripto(Texto As String) As String

        'Desembaralhar
        Dim resultado As String = ""
        Dim y As Long = 0
        Dim GeraCripto As String
        ' Reads groups of three from the start and reverses each, copying a trailing one or two
        ' characters unchanged, which matches the grouping Cripto uses: "fdb" becomes "bdf".
        While y < Len(Texto)
            y = y + 1
            Dim z As Long = Len(Mid(Texto, y, Len(Texto)))
            If z >= 3 Then
                resultado = resultado & Mid(Texto, y + 2, 1) & Mid(Texto, y + 1, 1) & Mid(Texto, y, 1)
                y += 2
            Else
                resultado = resultado & Mid(Texto, y, 1)
            End If
        End While

        y = 0
        ' Subtracts the same position shift in place and adds 255 to negative results, so "bdf"
        ' (98, 100, 102) minus 1, 2, 3 gives back "abc".
        While y < Len(Texto)
            y = y + 1
            If y < 200 Then
                GeraCripto = Asc(Mid(resultado, y, 1)) - y
                If Val(GeraCripto) < 0 Then GeraCripto = Val(GeraCripto) + 255
            Else
                GeraCripto = Asc(Mid(resultado, y, 1)) - 34
                If Val(GeraCripto) < 0 Then GeraCripto = Val(GeraCripto) + 255
            End If
            resultado = Left(resultado, y - 1) & Chr(GeraCripto) & Right(resultado, Len(resultado) - (y))
        End While

        DesCripto = resultado
        Return resultado

    End Function


    ''' <summary>
    ''' Busy-waits on a Stopwatch and keeps the calling thread occupied until the time has passed;
    ''' with varDoEvents each pass calls Thread.Yield so other ready threads can run.
    ''' </summary>
    Public Shared Sub TempoMilisec(varTempoMiliSegundos As Long, Optional varDoEvents As Boolean = False)

        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do

            If sw.ElapsedMilliseconds >= varTempoMiliSegundos Then Exit Do
            If varDoEvents Then Thread.Yield()

        Loop
        sw.Stop()

    End Sub

    ''' <summary>
    ''' Returns an integer from varINI to varFIM inclusive by reducing four random bytes modulo the
    ''' range size. Example: Randomize(0, 9) raises the bound to 10, and the value mod 10 falls in
    ''' 0..9; when varFIM is below varINI the range is not positive, so varINI is returned.
    ''' </summary>
    Public Shared Function Randomize(varINI As Integer, varFIM As Integer) As Integer

        varFIM += 1
        If varFIM - varINI <= 0 Then Return varINI

        ' Static keeps one generator across all calls instead of creating one per call.
        Static r As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim wBytes(3) As Byte
        r.GetBytes(wBytes)

        Return varINI + CInt(BitConverter.ToUInt32(wBytes, 0) Mod CUInt(varFIM - varINI))

    End Function

    'bigKey precisa ser UNICO para chave primaria
    Public Shared Function GeraBigKey(Optional varIdTerm As Boolean = False) As String

        ' The real length of a random 1 to 99 ms sleep, formatted to three digits, ends the key.
        ' The key is yyMMdd, HHmmss, milliseconds (3), a random 0000-9999 and that elapsed time
        ' (3), 22 digits in all. With varIdTerm, a dot and the cFormat.Rigth and cFormat.Left
        ' results are appended.
        Dim timer As Stopwatch
        timer = Stopwatch.StartNew()
        ' esperar aleatorio para garantir unicidade tempo+ID
        System.Threading.Thread.Sleep(Randomize(1, 99))
        timer.Stop()
        Dim varTempo As Integer = timer.ElapsedMilliseconds
        Dim varID As String = Format(varTempo, "000")

        Dim varBigKey As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(Randomize(0, 9999), "0000") & varID
        If varIdTerm = True Then varBigKey = varBigKey & "." & cFormat.Rigth(vgEmpresaDados.CNPJ, 5) & cFormat.Left(cWinInfo.GetWindowsInstalCryptography, 8)

        Return varBigKey

    End Function

    ''' <summary>
    ''' Builds varLength random ASCII letters, with digits also possible when varNumeros is set; a
    ''' length of zero or less produces one character.
    ''' </summary>
    Public Shared Function GeraBigKeyString(varLength As Integer, varNumeros As Boolean) As String

        If varLength <= 0 Then varLength = 1

        Dim resultado As String = ""
        Dim varRandom As Integer = 0
        Dim varRandomAnt As Integer = 0
        Dim varTipo As Integer
        Dim sTotalTipo As Integer = 2
        If varNumeros Then sTotalTipo = 3
        ' Each pass picks a character class, then a code within it, and discards a code equal to
        ' the previous one, so no two adjacent characters are the same.
        While True
            varRandom = Randomize(0, sTotalTipo - 1)
            'A-Z 65-90
            'a-z 97-122
            'Numeros 48-57
            If varRandom = 0 Then varTipo = Randomize(97, 122)
            If varRandom = 1 Then varTipo = Randomize(65, 90)
            If varRandom = 2 Then varTipo = Randomize(48, 57)

            'Evitar Repete
            If varRandomAnt = varTipo Then Continue While
            varRandomAnt = varTipo

            resultado = resultado & Chr(varTipo)

            If resultado.Length = varLength Then Exit While

        End While

        Return resultado

    End Function

End Class
