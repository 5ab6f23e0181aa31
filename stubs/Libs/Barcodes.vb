' Stand-ins for BarcodeLib and MessagingToolkit.QRCode (not served by NuGet here): they hand the
' drawing on to ZXing.Net, so the images are real Code 128 and QR codes.
Namespace BarcodeLib

    Public Enum TYPE
        CODE128
    End Enum

    Public Enum AlignmentPositions
        CENTER
        LEFT
        RIGHT
    End Enum

    Public Class Barcode
        Public Property IncludeLabel As Boolean
        Public Property Alignment As AlignmentPositions
        Public Property Width As Integer = 300
        Public Property Height As Integer = 150
        Public Property BackColor As Color = Color.White
        Public Property ForeColor As Color = Color.Black

        ''' <summary>
        ''' varTipo is ignored and Alignment is never read here, unlike BarcodeLib, which encodes by
        ''' the given type and places the bars by Alignment.
        ''' </summary>
        Public Function Encode(varTipo As TYPE, varTexto As String) As Image
            Dim varWriter As New ZXing.BarcodeWriter With {
                .Format = ZXing.BarcodeFormat.CODE_128,
                .Options = New ZXing.Common.EncodingOptions With {
                    .Width = Width, .Height = Height, .PureBarcode = Not IncludeLabel, .Margin = 0}}
            varWriter.Renderer = New ZXing.Rendering.BitmapRenderer With {
                .Background = BackColor, .Foreground = ForeColor}
            Return varWriter.Write(varTexto)
        End Function
    End Class

End Namespace

Namespace MessagingToolkit.QRCode.Codec

    Public Class QRCodeEncoder
        Public Function Encode(varTexto As String) As Bitmap
            Dim varWriter As New ZXing.BarcodeWriter With {
                .Format = ZXing.BarcodeFormat.QR_CODE,
                .Options = New ZXing.Common.EncodingOptions With {.Width = 200, .Height = 200, .Margin = 1}}
            Return varWriter.Write(varTexto)
        End Function
    End Class

End Namespace
