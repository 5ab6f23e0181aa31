Partial Public Class PN_Tab
    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    Private Const TCM_ADJUSTRECT As Integer = &H1328 '  4904
    Private vMostraAbas As Boolean = True
    Public Sub New()
        InitializeComponent()
    End Sub
    'Sobrescrevendo algumas propiedades
    Protected Overrides Sub WndProc(ByRef m As Message)

        ' TCM_ADJUSTRECT asks for the page display area. Before the base handler runs, the
        ' rectangle is rewritten from the control's client rectangle widened by Margin plus 1 left, 1 right,
        ' 5 top and 2 bottom, which covers the tab border.
        If m.Msg = TCM_ADJUSTRECT Then
            Dim rc As RECT = CType(m.GetLParam(GetType(RECT)), RECT)

            rc.Left = Me.ClientRectangle.Left - Me.Margin.Left - 1
            rc.Right = Me.ClientRectangle.Right + Me.Margin.Right + 1
            rc.Top = Me.ClientRectangle.Top - Me.Margin.Top - 5
            rc.Bottom = Me.ClientRectangle.Bottom + Me.Margin.Bottom + 2

            System.Runtime.InteropServices.Marshal.StructureToPtr(rc, m.LParam, True)
        End If

        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Hiding shrinks the tabs to 1x1 pixels. Showing always sets them to 20x20, not to any earlier
    ''' size.
    ''' </summary>
    Public Property PN_MostraAbas() As Boolean
        Get
            Return vMostraAbas
        End Get
        Set(ByVal value As Boolean)
            vMostraAbas = value
            If value = False Then
                Me.ItemSize = New System.Drawing.Size(1, 1)
            Else
                Me.ItemSize = New System.Drawing.Size(20, 20)
            End If
        End Set
    End Property


End Class
