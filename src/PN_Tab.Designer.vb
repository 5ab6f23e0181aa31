<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class PN_Tab
    Inherits TabControl

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.Alignment = System.Windows.Forms.TabAlignment.Bottom
    End Sub

End Class
