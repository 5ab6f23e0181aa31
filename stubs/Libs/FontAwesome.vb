' Stand-in for FontAwesome.Sharp (not served by NuGet here): an IconButton that keeps its text and
' holds the icon settings the designers set; the glyph itself is not drawn.
Namespace FontAwesome.Sharp

    Public Enum FlipOrientation
        Normal
        Horizontal
        Vertical
    End Enum

    ' The values are the icons' code points, so CType(61442, IconChar) is Search.
    Public Enum IconChar
        None = 0
        Search = &HF002
        Check = &HF00C
        Times = &HF00D
        Sync = &HF021
        Edit = &HF044
        TimesCircle = &HF057
        ArrowLeft = &HF060
        Minus = &HF068
        Gift = &HF06B
        CalendarAlt = &HF073
        ShoppingCart = &HF07A
        Cogs = &HF085
        ArrowCircleRight = &HF0A9
        Wrench = &HF0AD
        Bars = &HF0C9
        Undo = &HF0E2
        Bell = &HF0F3
        Desktop = &HF108
        EllipsisV = &HF142
        Recycle = &HF1B8
        Whatsapp = &HF232
        WindowMaximize = &HF2D0
        WindowRestore = &HF2D2
        Microchip = &HF2DB
        TrashAlt = &HF2ED
        SignOutAlt = &HF2F5
        SignInAlt = &HF2F6
        ExternalLinkAlt = &HF35D
        Boxes = &HF468
        MoneyCheckAlt = &HF53D
    End Enum

    Public Class IconButton
        Inherits Button

        Public Property IconChar As IconChar
        Public Property IconColor As Color = Color.Black
        Public Property IconSize As Integer = 48
        Public Property Flip As FlipOrientation
        Public Property Rotation As Double
    End Class

End Namespace
