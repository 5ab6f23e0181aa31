' Customizes a FontAwesome.Sharp icon button for a menu bar. The constructor applies a flat green
' style. Paint draws an optional border whose square corners are masked with a background colour
' and replaced by arcs. Mouse handlers swap the icon colour while hovered, and with PN_IsCheck on,
' a click toggles a checked state where checking one button unchecks every other PN_BtnFA under
' the same parent. Private colour fields remember what to restore when hover, check or disabled
' state ends, and a Color left at its default (Color.Empty) means no override.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports FontAwesome.Sharp

Partial Public Class PN_BtnFA

    ''' <summary>
    ''' Used as the side of each corner square and so as the diameter of the drawn arc: the default
    ''' 4 gives a 4-pixel circle, that is, a 2-pixel corner radius.
    ''' </summary>
    Private vBorderRadius As Integer = 4
    ''' <summary>
    ''' Zero by default, which makes DesenhaBorda return without drawing anything.
    ''' </summary>
    Private vBorderSize As Integer
    ''' <summary>
    ''' Initialized from BackColor before the constructor body runs, so it holds the base default
    ''' colour, not the green set below; it fills the area outside each rounded corner.
    ''' </summary>
    Private vBackColorParent As Color = Me.BackColor
    ''' <summary>
    ''' BackColor saved on the transition to checked and restored on uncheck.
    ''' </summary>
    Private vBackColorOrigem As Color
    ''' <summary>
    ''' BackColor saved when the button is disabled and restored when it is enabled again.
    ''' </summary>
    Private vBackColorEnabled As Color
    Private vChkColorChecked As Color
    ''' <summary>
    ''' MouseOverBackColor saved when checked, so unchecking can restore the flat hover colour.
    ''' </summary>
    Private vChkColorOrigem As Color
    Private vChkColorHover As Color
    Private vIconColorOrigem As Color
    Private vIconColorHover As Color
    Private vIsCheck As Boolean = False
    Private vChecked As Boolean = False

    Public Sub New()

        ' This call is required by the Component Designer.
        InitializeComponent()

        ' These values are set after InitializeComponent and so replace the component designer's
        ' settings; properties set by a hosting form's designer code are applied later and
        ' override them in turn.
        Me.BackColor = Color.FromArgb(40, 172, 100)
        Me.FlatAppearance.BorderColor = Color.FromArgb(36, 155, 89)
        Me.FlatAppearance.BorderSize = 0
        Me.FlatAppearance.MouseDownBackColor = Color.FromArgb(36, 155, 89)
        Me.FlatAppearance.MouseOverBackColor = Color.FromArgb(86, 186, 131)
        Me.FlatStyle = FlatStyle.Flat
        Me.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.Font = New Font("Segoe UI", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = Color.White
        Me.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.IconColor = Color.White
        Me.Location = New Point(132, 556)
        Me.Margin = New Padding(0)
        Me.Rotation = 0.0R
        Me.Size = New Size(160, 42)
        Me.TabIndex = 141
        Me.TextImageRelation = TextImageRelation.ImageBeforeText
        Me.UseVisualStyleBackColor = False

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' With PN_BorderSize 0 the colour falls back to BackColor and DesenhaBorda exits at once, so
    ''' the button paints with no border; otherwise the FlatAppearance border colour is used for
    ''' both the rectangle and the arcs.
    ''' </summary>
    Private Sub PN_BtnFA_Paint(sender As Object, e As PaintEventArgs) _
    Handles Me.Paint
        Dim vBColor As Color = Me.FlatAppearance.BorderColor
        If Me.vBorderSize = 0 Then vBColor = Me.BackColor
        DesenhaBorda(e, vBackColorParent, vBColor, vBorderSize, vBorderRadius)

    End Sub

    ''' <summary>
    ''' Draws the border stroke inset by half its width, then rounds each corner. For each corner it
    ''' takes the radius-sized corner square and cuts away the two halves nearest the interior,
    ''' leaving the outer quarter. It cuts the corner circle out of that quarter, fills what is left
    ''' with varCorFundo to hide the square corner, and draws a 90-degree arc of the circle.
    ''' </summary>
    Private Sub DesenhaBorda(
       ByRef e As PaintEventArgs,
       varCorFundo As Color,
       varCorBorda As Color,
       varSBorder As Double,
       varRadius As Double
       )
        ' A zero border returns before any pen or brush is created, so nothing needs disposing.
        If varSBorder = 0 Then Exit Sub
        Dim varGP As Graphics = e.Graphics
        Dim varBrush As Brush = New SolidBrush(varCorFundo)

        varGP.SmoothingMode = SmoothingMode.AntiAlias

        ' varPen strokes the rectangle and varPen2 the corner arcs, both in the border colour and
        ' width.
        Dim varPen As New Pen(varCorBorda, CInt(varSBorder))
        Dim varPen2 As New Pen(varCorBorda, CInt(varSBorder))
        Dim varPen3 As New Pen(Color.Green, CInt(varSBorder))

        ' One pixel short of the client size; only its Width and Height are used, to place the
        ' right and bottom corner squares. Example: a 160x42 button with radius 4 puts the
        ' top-right square at X = 159 - 4 = 155.
        Dim varRectangleSuperior As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        ' Example: width 160, height 42 and border 2 give (1, 1, 158, 40), half a pen width in
        ' from each edge. CInt rounds halves to even, so a border of 1 gives offset 0 and a border
        ' of 3 gives offset 2.
        Dim varRectangleInferior As New Rectangle(
                CInt(varSBorder / 2),
                CInt(varSBorder / 2),
                CInt(Me.Width - varSBorder),
                CInt(Me.Height - varSBorder))

        varGP.DrawRectangle(varPen, varRectangleInferior)

        If varRadius = 0 Then
            varBrush.Dispose()
            varPen.Dispose()
            varPen2.Dispose()
            varPen3.Dispose()
            Exit Sub
        End If
        ''Desenho dos cantinhos arredondados
        ''Canto superior esquerdo
        Dim varRectCurve As New Rectangle(0, 0, CInt(varRadius), CInt(varRadius))
        Dim varRegion As New Region(varRectCurve)
        Dim varPath As New GraphicsPath
        Dim varRect As Rectangle

        varRect = New Rectangle(CInt(varRectCurve.X + (varRadius / 2)),
                                varRectCurve.Y,
                                CInt(varRadius / 2),
                                CInt(varRadius))

        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath.Reset()
        varRect = New Rectangle(varRectCurve.X,
                                CInt(varRectCurve.Y + (varRadius / 2)),
                                CInt(varRadius),
                                CInt(varRadius / 2))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        ' The circle is shifted by half the border so the arc follows the inset stroke; with
        ' border 2 and radius 4 it becomes (1, 1, 4, 4).
        varRectCurve.X += CInt(varSBorder / 2)
        varRectCurve.Y += CInt(varSBorder / 2)
        varPath.Reset()
        varPath.AddEllipse(varRectCurve)
        varRegion.Exclude(varPath)
        ' Fills the part of the kept quarter lying outside the circle, that is, the pixels beyond
        ' the curve.
        varGP.FillRegion(varBrush, varRegion)
        ' GDI+ angles run clockwise from the positive X axis, so 180 to 270 is the left-to-top
        ' quarter.
        varGP.DrawArc(varPen2, varRectCurve, 180, 90)
        ' Top-right: X = (Width - 1) - r. The region is one pixel wider so the last column is
        ' covered, and the bottom and left halves are cut away next.
        varRectCurve = New Rectangle(varRectangleSuperior.Width - CInt(varRadius), 0, CInt(varRadius), CInt(varRadius))
        varRegion.Dispose()
        varRegion = New Region(New Rectangle(varRectCurve.X, varRectCurve.Y, varRectCurve.Width + 1, varRectCurve.Height))
        varPath.Reset()
        varRect = New Rectangle(varRectCurve.X,
                                varRectCurve.Y + CInt(varRadius / 2),
                                CInt(varRadius) + 1,
                                CInt(varRadius / 2))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath.Reset()
        varRect = New Rectangle(varRectCurve.X,
                                varRectCurve.Y,
                                CInt(varRadius / 2),
                                CInt(varRadius))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath.Reset()
        varPath.AddEllipse(varRectCurve)
        varRegion.Exclude(varPath)
        varGP.FillRegion(varBrush, varRegion)
        ' 270 plus 90 draws the top-to-right quarter.
        varGP.DrawArc(varPen2, varRectCurve, 270, 90)
        ' Bottom-right: varRectangleSuperior.X is 0, so Y equals Height - 1 - r, which is 37 for
        ' height 42 and radius 4. The region is moved one pixel right and down, and the top and
        ' left halves are cut away.
        varRectCurve = New Rectangle(varRectangleSuperior.X + varRectangleSuperior.Width - CInt(varRadius),
                                     varRectangleSuperior.X + varRectangleSuperior.Height - CInt(varRadius),
                                     CInt(varRadius),
                                     CInt(varRadius))
        varRegion.Dispose()
        varRegion = New Region(
            New Rectangle(varRectCurve.X + 1,
                          varRectCurve.Y + 1,
                          varRectCurve.Width,
                          varRectCurve.Height))
        varPath.Reset()
        varRect = New Rectangle(varRectCurve.X,
                                varRectCurve.Y,
                                CInt(varRadius) + 1,
                                CInt(varRadius / 2))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath.Reset()
        varRect = New Rectangle(varRectCurve.X,
                                varRectCurve.Y,
                                CInt(varRadius / 2),
                                CInt(varRadius) + 1)
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath.Reset()
        varPath.AddEllipse(varRectCurve)
        varRegion.Exclude(varPath)
        varGP.FillRegion(varBrush, varRegion)
        ' 0 to 90 is the right-to-bottom quarter.
        varGP.DrawArc(varPen2, varRectCurve, 0, 90)
        ' Bottom-left: Y = Height - 1 - r and the region is moved one pixel down. The top and
        ' right halves are cut away, leaving the outer bottom-left quarter.
        varRectCurve = New Rectangle(0,
                                     varRectangleSuperior.Y + varRectangleSuperior.Height - CInt(varRadius),
                                     CInt(varRadius),
                                     CInt(varRadius))
        varRegion.Dispose()
        varRegion = New Region(
            New Rectangle(varRectCurve.X,
                          varRectCurve.Y + 1,
                          varRectCurve.Width,
                          varRectCurve.Height))
        varPath.Reset()
        varRect = New Rectangle(varRectCurve.X,
                                varRectCurve.Y,
                                CInt(varRadius),
                                CInt(varRadius / 2))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath.Reset()
        varRect = New Rectangle(varRectCurve.X + CInt(varRadius / 2),
                                varRectCurve.Y,
                                CInt(varRadius / 2),
                                CInt(varRadius) + 1)
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath.Reset()
        varPath.AddEllipse(varRectCurve)
        varRegion.Exclude(varPath)
        varGP.FillRegion(varBrush, varRegion)
        ' 90 to 180 is the bottom-to-left quarter.
        varGP.DrawArc(varPen2, varRectCurve, 90, 90)
        varRegion.Dispose()
        varPath.Dispose()
        varBrush.Dispose()
        varPen.Dispose()
        varPen2.Dispose()
        varPen3.Dispose()

    End Sub

    Private Sub DesenhaBorda2(
       ByRef e As PaintEventArgs,
       varCorFundo As Color,
       varCorBorda As Color,
       varSBorder As Double,
       Optional varRadius As Double = 4)

        Dim varGP As Graphics = e.Graphics
        Dim varBrush As Brush = New SolidBrush(varCorFundo)

        varGP.SmoothingMode = SmoothingMode.AntiAlias

        Dim varPen As New Pen(Color.Black, 1)
        Dim varPen2 As New Pen(Color.Red, CInt(varSBorder))
        Dim varRectangleSuperior As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        Dim varRectangleInferior As New Rectangle(
                CInt(varSBorder / 2),
                CInt(varSBorder / 2),
                CInt(Me.Width - varSBorder),
                CInt(Me.Height - varSBorder))

        varGP.DrawRectangle(varPen2, varRectangleInferior)
        'Desenho dos cantinhos arredondados
        ''''Canto superior esquerdo
        Dim varRectCurve As New Rectangle(0, 0, CInt(varRadius), CInt(varRadius))
        Dim varRegion As New Region(varRectCurve)
        Dim varPath As New GraphicsPath
        Dim varRect As Rectangle

        varRect = New Rectangle(CInt(varRectCurve.X + (varRadius / 2)),
                                varRectCurve.Y,
                                CInt(varRadius / 2),
                                CInt(varRadius))

        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath = New GraphicsPath
        varRect = New Rectangle(varRectCurve.X,
                                CInt(varRectCurve.Y + (varRadius / 2)),
                                CInt(varRadius),
                                CInt(varRadius / 2))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varRectCurve.X += CInt(varSBorder / 2)
        varRectCurve.Y += CInt(varSBorder / 2)
        varPath = New GraphicsPath
        varPath.AddEllipse(varRectCurve)
        varRegion.Exclude(varPath)
        varGP.FillRegion(varBrush, varRegion)
        varGP.DrawArc(varPen2, varRectCurve, 180, 90)
        ''''Canto superior direito
        varRectCurve = New Rectangle(varRectangleSuperior.Width - CInt(varRadius) + 1, 0, CInt(varRadius), CInt(varRadius))
        varRegion = New Region(varRectCurve)
        varPath = New GraphicsPath
        varRect = New Rectangle(varRectCurve.X,
                                varRectCurve.Y + CInt(varRadius / 2),
                                CInt(varRadius),
                                CInt(varRadius / 2))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath = New GraphicsPath
        varRect = New Rectangle(varRectCurve.X,
                                varRectCurve.Y,
                                CInt(varRadius / 2),
                                CInt(varRadius))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varRectCurve.X -= CInt(varSBorder / 2)
        varRectCurve.Y += CInt(varSBorder / 2)
        varPath = New GraphicsPath
        varPath.AddEllipse(varRectCurve)
        varRegion.Exclude(varPath)
        varGP.FillRegion(varBrush, varRegion)
        varGP.DrawArc(varPen2, varRectCurve, 270, 90)
        '''canto inferior direito
        varRectCurve = New Rectangle(
           varRectangleSuperior.X + varRectangleSuperior.Width - CInt(varRadius) + 1,
           varRectangleSuperior.X + varRectangleSuperior.Height - CInt(varRadius) + 1,
           CInt(varRadius),
           CInt(varRadius))
        varRegion = New Region(varRectCurve)
        varPath = New GraphicsPath
        varRect = New Rectangle(varRectCurve.X,
                                varRectCurve.Y,
                                CInt(varRadius),
                                CInt(varRadius / 2))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath = New GraphicsPath
        varRect = New Rectangle(varRectCurve.X,
                                varRectCurve.Y,
                                CInt(varRadius / 2),
                                CInt(varRadius))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varRectCurve.X -= CInt(varSBorder / 2)
        varRectCurve.Y -= CInt(varSBorder / 2)
        varPath = New GraphicsPath
        varPath.AddEllipse(varRectCurve)
        varRegion.Exclude(varPath)
        varGP.FillRegion(varBrush, varRegion)
        varGP.DrawArc(varPen2, varRectCurve, 0, 90)
        '''Canto inferior esquerdo
        varRectCurve = New Rectangle(
            0,
            varRectangleSuperior.Y + varRectangleSuperior.Height - CInt(varRadius) + 1,
            CInt(varRadius),
            CInt(varRadius))
        varRegion = New Region(varRectCurve)
        varPath = New GraphicsPath
        varRect = New Rectangle(
             varRectCurve.X,
             varRectCurve.Y,
             CInt(varRadius),
             CInt(varRadius / 2))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varPath = New GraphicsPath
        varRect = New Rectangle(
             varRectCurve.X + CInt(varRadius / 2),
             varRectCurve.Y,
             CInt(varRadius / 2),
             CInt(varRadius))
        varPath.AddRectangle(varRect)
        varRegion.Exclude(varPath)
        varRectCurve.X += CInt(varSBorder / 2)
        varRectCurve.Y -= CInt(varSBorder / 2)
        varPath = New GraphicsPath
        varPath.AddEllipse(varRectCurve)
        varRegion.Exclude(varPath)
        varGP.FillRegion(varBrush, varRegion)
        varGP.DrawArc(varPen2, varRectCurve, 90, 90)
    End Sub

    ''' <summary>
    ''' This runs on every move, so the icon colour is saved only when it is not already the hover
    ''' colour; otherwise the second move would save the hover colour as the original. Example: a
    ''' white icon with yellow hover has white saved on the first move, and later moves keep it.
    ''' </summary>
    Private Sub PN_BtnFA_MouseMove(sender As Object, e As MouseEventArgs) _
    Handles Me.MouseMove
        Dim varCorVazia As Color
        'cor do ícone
        If vIconColorHover <> varCorVazia Then
            If Me.IconColor <> vIconColorHover Then vIconColorOrigem = Me.IconColor
            Me.IconColor = vIconColorHover
        End If
    End Sub

    ''' <summary>
    ''' vIconColorOrigem stays empty until a hover colour has been applied once, so without
    ''' PN_IconColorHover MouseLeave never changes the icon colour.
    ''' </summary>
    Private Sub PN_BtnFA_MouseLeave(sender As Object, e As EventArgs) _
    Handles Me.MouseLeave
        Dim varCorVazia As Color
        'cor do ícone
        If vIconColorOrigem <> varCorVazia Then
            Me.IconColor = vIconColorOrigem
        End If
    End Sub

    ''' <summary>
    ''' This toggles, so clicking a checked button unchecks it and leaves every sibling unchecked.
    ''' </summary>
    Private Sub PN_BtnFA_Click(sender As Object, e As EventArgs) _
    Handles Me.Click
        If vIsCheck = True Then PN_Checked = Not PN_Checked
    End Sub

    ''' <summary>
    ''' Disabling saves BackColor, then shows Silver unless the button is transparent. Enabling
    ''' restores the colour saved at the last disable.
    ''' </summary>
    Private Sub PN_BtnFA_EnabledChanged(sender As Object, e As EventArgs) _
    Handles Me.EnabledChanged
        Dim vColor As Color
        If Me.Enabled = True Then
            ' If the button was never disabled, the saved colour is empty and BackColor is left as
            ' it is.
            If vBackColorEnabled <> vColor Then _
            Me.BackColor = vBackColorEnabled
        Else
            vBackColorEnabled = Me.BackColor
            ' A transparent button keeps its transparency while disabled, though the colour is
            ' still saved for re-enabling.
            If Me.BackColor <> Color.Transparent Then Me.BackColor = Color.Silver
        End If

    End Sub

    ''' <summary>
    ''' Like the other border setters, this only stores the value; it takes effect the next time the
    ''' control paints.
    ''' </summary>
    Public Property PN_BorderRadius() As Integer
        Get
            Return vBorderRadius
        End Get
        Set(ByVal value As Integer)
            vBorderRadius = value
        End Set
    End Property

    Public Property PN_BorderSize() As Integer
        Get
            Return vBorderSize
        End Get
        Set(ByVal value As Integer)
            vBorderSize = value
        End Set
    End Property

    ''' <summary>
    ''' Colour painted outside each rounded corner, where the square corner of the control would
    ''' otherwise show; defaults to the BackColor captured at field initialization.
    ''' </summary>
    Public Property PN_BorderBackColor() As Color
        Get
            Return vBackColorParent
        End Get
        Set(ByVal value As Color)
            vBackColorParent = value
        End Set
    End Property

    ''' <summary>
    ''' Icon colour while the pointer is over the button; leaving it empty disables the hover swap.
    ''' </summary>
    Public Property PN_IconColorHover() As Color
        Get
            Return vIconColorHover
        End Get
        Set(ByVal value As Color)
            vIconColorHover = value
        End Set
    End Property

    Public Property PN_IsCheck() As Boolean
        Get
            Return vIsCheck
        End Get
        Set(ByVal value As Boolean)
            vIsCheck = value
        End Set
    End Property

    ''' <summary>
    ''' Setting True applies the checked colours and unchecks every other PN_BtnFA with the same
    ''' parent; setting False restores the colours saved when the button was last checked.
    ''' </summary>
    Public Property PN_Checked() As Boolean
        Get
            Return vChecked
        End Get
        Set(ByVal value As Boolean)
            Dim vWasChecked As Boolean = vChecked
            vChecked = value
            Dim vColor As Color
            If value = True Then
                ' The not-already-checked test keeps a repeated True from saving the checked
                ' colour as the original. With no PN_ColorChecked set, nothing is recoloured but
                ' siblings are still unchecked.
                If vChkColorChecked <> vColor AndAlso Not vWasChecked Then
                    vBackColorOrigem = Me.BackColor
                    Me.BackColor = vChkColorChecked
                    vChkColorOrigem = Me.FlatAppearance.MouseOverBackColor
                    If vChkColorHover <> vColor Then
                        Me.FlatAppearance.MouseOverBackColor = vChkColorHover
                    End If
                End If
                ' Siblings are told apart by reference, so only this button is skipped. Setting a
                ' sibling to False takes the Else branch, so the loop does not recurse further.
                Dim vControl As Control = Me.Parent
                If Not IsNothing(vControl) Then
                    ' Every PN_BtnFA child of the parent is reached, including ones with
                    ' PN_IsCheck off; a sibling that was never checked has empty saved colours, so
                    ' setting it False changes nothing visible.
                    For varCont As Integer = 0 To vControl.Controls.Count - 1
                        If TypeOf vControl.Controls(varCont) Is PN_BtnFA Then
                            Dim vBtn As PN_BtnFA = CType(vControl.Controls(varCont), PN_BtnFA)
                            If vBtn IsNot Me Then vBtn.PN_Checked = False
                        End If
                    Next
                End If
            Else
                ' The saved colours are not cleared, so each later uncheck restores the same
                ' values.
                If vBackColorOrigem <> vColor Then _
                Me.BackColor = vBackColorOrigem
                If vChkColorOrigem <> vColor Then
                    Me.FlatAppearance.MouseOverBackColor = vChkColorOrigem
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Background while checked; leaving it empty means checking changes no colours.
    ''' </summary>
    Public Property PN_ColorChecked() As Color
        Get
            Return vChkColorChecked
        End Get
        Set(ByVal value As Color)
            vChkColorChecked = value
        End Set
    End Property

    ''' <summary>
    ''' MouseOverBackColor while checked; leaving it empty keeps the normal hover colour.
    ''' </summary>
    Public Property PN_ColorCheckedHover() As Color
        Get
            Return vChkColorHover
        End Get
        Set(ByVal value As Color)
            vChkColorHover = value
        End Set
    End Property

End Class
