Imports PdfSharp.Fonts

''' <summary>
''' Font resolver of the PDF classes: the fonts they name (Arial, Times New Roman, Verdana) are
''' served from the machine's TrueType files (Liberation, DejaVu) where the system's own lookup
''' (Windows' GDI) is missing; elsewhere the system resolves them as before.
''' </summary>
Public Class cFontesPDF
    Implements IFontResolver

    Private Shared ReadOnly vPastas() As String = {"/usr/share/fonts/truetype/liberation", "/usr/share/fonts/truetype/dejavu"}

    ''' <summary>
    ''' Installs the resolver once, before the first XFont is made.
    ''' </summary>
    Public Shared Sub Instala()
        SyncLock vPastas
            If IsNothing(GlobalFontSettings.FontResolver) Then GlobalFontSettings.FontResolver = New cFontesPDF
        End SyncLock
    End Sub

    Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Dim varBase As String
        Select Case If(familyName, "").ToLower()
            Case "times new roman" : varBase = "LiberationSerif"
            Case "verdana" : varBase = "DejaVuSans"
            Case "courier new" : varBase = "LiberationMono"
            Case Else : varBase = "LiberationSans"
        End Select
        Dim varEstilo As String
        If varBase.StartsWith("DejaVu") Then
            varEstilo = If(isBold AndAlso isItalic, "-BoldOblique", If(isBold, "-Bold", If(isItalic, "-Oblique", "")))
        Else
            varEstilo = If(isBold AndAlso isItalic, "-BoldItalic", If(isBold, "-Bold", If(isItalic, "-Italic", "-Regular")))
        End If
        For Each varNome As String In {varBase & varEstilo, varBase & If(isBold, "-Bold", If(varBase.StartsWith("DejaVu"), "", "-Regular"))}
            If Not IsNothing(Arquivo(varNome)) Then Return New FontResolverInfo(varNome)
        Next
        Return PlatformFontResolver.ResolveTypeface(familyName, isBold, isItalic)
    End Function

    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        Return IO.File.ReadAllBytes(Arquivo(faceName))
    End Function

    Private Shared Function Arquivo(varNome As String) As String
        For Each varPasta As String In vPastas
            Dim varCaminho As String = IO.Path.Combine(varPasta, varNome & ".ttf")
            If IO.File.Exists(varCaminho) Then Return varCaminho
        Next
        Return Nothing
    End Function

End Class
