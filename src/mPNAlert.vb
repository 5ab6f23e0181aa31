''' <summary>
''' Shows a new PN_Alert, relying on both enums listing their members in the same order.
''' </summary>
Module mPNAlert

    Public Enum PNAlertType
        Success
        Warning
        [Error]
        Info
    End Enum

    Public Sub ShowAlert(msg As String, type As PNAlertType)

        Dim alert As New PN_Alert
        alert.showAlert(msg, CType(type, PN_Alert.enmType))

    End Sub

End Module
