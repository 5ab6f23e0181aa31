''' <summary>
''' Wraps an inner TextBox, txtPN, in a user control whose own BackColor shows in a one-pixel margin
''' around the box and so acts as a border that changes color on hover and focus. Text is routed to
''' the inner box. PMoeda values pass through cFormat.Moeda when set and when the box loses focus,
''' and key presses are filtered according to PNFormato. vTextAnterior holds the last committed
''' text, so TextChangeComplete fires only when Enter (in single-line mode) or losing focus finds a
''' different value. The mouse and focus handlers share vSetouOriginal and the border color fields
''' to swap the border color and restore it.
''' </summary>
Public Class PN_Text
    Enum TextFormato
        PString
        PMoeda
        PInteiro
    End Enum
    <System.ComponentModel.Browsable(True),
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible),
    System.ComponentModel.Bindable(True),
    System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    Public Overrides Property Text As String
        Get
            Text = txtPN.Text
        End Get
        Set(value As String)
            ' For PMoeda the incoming value is normalized by cFormat.Moeda before it reaches the
            ' box, so reading Text back may not return the string that was set.
            If vTextFormato = TextFormato.PMoeda Then
                value = cFormat.Moeda(value, "")
            End If
            txtPN.Text = value
            ' Clearing the text also clears vTextAnterior. Without this, typing the previously
            ' committed value again would not count as a change for TextChangeComplete.
            If txtPN.Text = "" Then
                vTextAnterior = ""
            End If
        End Set
    End Property
    ''' <summary>
    ''' vSetouOriginal is True while a hover has replaced the border color, and vBorderColorOriginal
    ''' then holds the color to restore when the mouse leaves.
    ''' </summary>
    Dim vSetouOriginal As Boolean
    Dim vBorderColorOriginal As Color
    ''' <summary>
    ''' Captured from BackColor in the constructor and restored whenever the inner box loses focus.
    ''' </summary>
    Dim vBorderColorOff As Color
    Dim vBorderColorOn As Color
    Dim vPassWord As Boolean = False
    Dim vTextFormato As TextFormato = TextFormato.PString
    Public Property PNFormato() As TextFormato
        Get
            Return vTextFormato
        End Get
        Set(ByVal value As TextFormato)
            vTextFormato = value
            ' Switching to PMoeda forces right alignment; switching away leaves the alignment
            ' unchanged.
            If vTextFormato = TextFormato.PMoeda Then
                txtPN.TextAlign = HorizontalAlignment.Right
            End If
        End Set
    End Property
    Dim vTextAnterior As String
    Public ReadOnly Property TextAnterior() As String
        Get
            Return vTextAnterior
        End Get
    End Property

    Public Property TextAlign() As System.Windows.Forms.HorizontalAlignment
        Get
            ' In PMoeda the getter itself rewrites the alignment to Right before returning it.
            If vTextFormato = TextFormato.PMoeda Then
                txtPN.TextAlign = HorizontalAlignment.Right
            End If
            Return txtPN.TextAlign
        End Get
        Set(value As System.Windows.Forms.HorizontalAlignment)
            ' The Right forced here is replaced by value on the next line, so an explicit
            ' TextAlign assignment still takes effect.
            If vTextFormato = TextFormato.PMoeda Then
                txtPN.TextAlign = HorizontalAlignment.Right
            End If
            txtPN.TextAlign = value
        End Set
    End Property

    Public Property Password() As Boolean

        Get
            Return vPassWord
        End Get
        Set(value As Boolean)
            vPassWord = value
            ' PasswordChar is set only from this setter; the getter reports the stored flag rather
            ' than reading the box.
            If value Then
                txtPN.PasswordChar = "l"
            Else
                txtPN.PasswordChar = ""
            End If
        End Set
    End Property

    Public Property MultiLineScroll() As Boolean
        Get
            ' Derived from the box's ScrollBars setting rather than from a field. It also decides
            ' whether txtPN_KeyPress intercepts Enter.
            If txtPN.ScrollBars = ScrollBars.None Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            If value Then
                txtPN.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Else
                txtPN.ScrollBars = System.Windows.Forms.ScrollBars.None
            End If
        End Set
    End Property

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        vBorderColorOff = Me.BackColor
    End Sub

    Public Property PN_BorderColorOn() As Color
        Get
            ' Color is a structure, so comparing it with Nothing tests for the empty default; an
            ' unset color falls back to Silver and is stored.
            If vBorderColorOn = Nothing Then
                vBorderColorOn = Color.Silver
            End If
            PN_BorderColorOn = vBorderColorOn
        End Get
        Set(value As Color)
            vBorderColorOn = value
        End Set
    End Property
    Public Property PN_BackColorText() As Color
        Get
            PN_BackColorText = txtPN.BackColor
        End Get
        Set(value As Color)
            txtPN.BackColor = value
        End Set
    End Property

    Private Sub PN_Text_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ResizeAjuste()
    End Sub
    ''' <summary>
    ''' Leaves a one-pixel margin on every side. For example, a 100x22 control gets a 98x20 box at
    ''' (1,1), and the control's BackColor shows around it as the border.
    ''' </summary>
    Private Sub ResizeAjuste()
        txtPN.Top = 1
        txtPN.Left = 1
        txtPN.Height = (Me.Height - 2)
        txtPN.Width = (Me.Width - 2)
    End Sub

    Private Sub PN_Text_FontChanged(sender As Object, e As EventArgs) Handles Me.FontChanged
        ' The font is copied to the box and the layout is then reapplied.
        txtPN.Font = Me.Font
        ResizeAjuste()
    End Sub
    Private Sub PN_Text_ForeColorChanged(sender As Object, e As EventArgs) Handles Me.ForeColorChanged
        txtPN.ForeColor = Me.ForeColor
    End Sub
    Public Sub SetFocus()
        ' Looks up controls named like this one anywhere under the parent. Focus moves only when
        ' exactly one match is found, and any exception from the lookup is discarded. The inner
        ' box is selected in every case.
        Dim Controls() As Object = Nothing
        Try
            Controls = Me.Parent.Controls.Find(Me.Name, True)
        Catch ex As Exception

        End Try
        If Controls IsNot Nothing AndAlso Controls.Count = 1 Then
            Controls.First.Focus()
        End If
        txtPN.Select()
    End Sub

    Public Sub SetFocusAll()
        ' Unlike SetFocus, the lookup is not wrapped in Try, and the whole text is selected.
        Dim Controls() As Control = Me.Parent.Controls.Find(Me.Name, True)
        If Controls IsNot Nothing AndAlso Controls.Count = 1 Then
            CType(Controls.First, Control).Focus()
        End If
        txtPN.SelectAll()
    End Sub
    Public Event TextChangeComplete As EventHandler
    Private Sub txtPN_LostFocus(sender As Object, e As EventArgs) Handles txtPN.LostFocus
        ' A currency value is reformatted first, so the comparison with vTextAnterior and the
        ' committed value both use the reformatted text.
        If vTextFormato = TextFormato.PMoeda Then
            txtPN.Text = cFormat.Moeda(txtPN.Text, "")
        End If

        If vTextAnterior <> txtPN.Text Then
            RaiseEvent TextChangeComplete(Me, e)
            vTextAnterior = txtPN.Text
        End If
        ' The border is reset and LostFocus2 is raised whether or not the text changed.
        Me.BackColor = vBorderColorOff
        RaiseEvent LostFocus2(Me, e)
    End Sub
    Public Event KeyPressEnter As EventHandler
    Public Event KeyPress2 As EventHandler
    Private Sub txtPN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPN.KeyPress
        ' Filtering runs before KeyPress2 is raised, so subscribers receive e.Handled already set
        ' for rejected keys.
        If vTextFormato = TextFormato.PMoeda Then
            FiltraValores(e, sender)
        End If
        If vTextFormato = TextFormato.PInteiro Then
            SomenteNumeros(e)
        End If
        RaiseEvent KeyPress2(Me, e)

        ' In single-line mode, Enter is consumed, the caret moves to the end, KeyPressEnter is
        ' raised, and TextChangeComplete follows if the text differs from vTextAnterior. With
        ' MultiLineScroll on, Enter passes through to the box.
        If Not MultiLineScroll And e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            txtPN.SelectionStart = txtPN.TextLength
            RaiseEvent KeyPressEnter(Me, e)
            If vTextAnterior <> txtPN.Text Then
                RaiseEvent TextChangeComplete(Me, e)
                txtPN.SelectionStart = txtPN.TextLength
                vTextAnterior = txtPN.Text

            End If
        End If

    End Sub
    ''' <summary>
    ''' Accepts digits, control keys, comma and period. Either separator is rejected once the text
    ''' contains a comma, but only commas are counted: with "1.2" another period is accepted, while
    ''' with "1,2" a period is rejected.
    ''' </summary>
    Private Sub FiltraValores(e As Object, sender As Object)
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = ",") Or (e.KeyChar = ".") Then
            Dim vTotal As Short = 0
            If ((e.KeyChar = ",") Or (e.KeyChar = ".")) Then
                For Each Key As Char In sender.Text
                    If Key = "," Then
                        vTotal += 1
                    End If
                Next
                If vTotal > 0 Then
                    e.Handled = True
                End If

            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub SomenteNumeros(e As Object)

        ' Digits and control keys such as Backspace pass; every other key, including minus and
        ' separators, is dropped.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Public Event KeyUp2 As EventHandler
    Private Sub txtPN_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPN.KeyUp
        RaiseEvent KeyUp2(Me, e)
    End Sub

    Private Sub PN_Text_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
    End Sub

    Private Sub PN_Text_Click(sender As Object, e As EventArgs) Handles Me.Click
        txtPN.SelectAll()
    End Sub

    Private Sub PN_Text_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
    End Sub

    Public Event LostFocus2 As EventHandler
    Private Sub txtPN_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtPN.MouseMove

        ' vSetouOriginal makes the swap happen once per hover, so later MouseMove events cannot
        ' overwrite the saved original with the hover color.
        If vBorderColorOn = Nothing Then
            vBorderColorOn = PN_BorderColorOn
        End If

        If Not vSetouOriginal Then
            vBorderColorOriginal = Me.BackColor
            Me.BackColor = vBorderColorOn
            vSetouOriginal = True
        End If

    End Sub
    Private Sub txtPN_MouseLeave(sender As Object, e As EventArgs) Handles txtPN.MouseLeave
        If vSetouOriginal Then
            Me.BackColor = vBorderColorOriginal
            vSetouOriginal = False
        End If
    End Sub

    Private Sub txtPN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPN.GotFocus
        If vBorderColorOn = Nothing Then
            vBorderColorOn = PN_BorderColorOn
        End If
        ' Focus sets the highlight color and places the caret at the end of the text.
        Me.BackColor = vBorderColorOn
        txtPN.SelectionStart = txtPN.TextLength
    End Sub

    Private Sub txtPN_Click(sender As Object, e As EventArgs) Handles txtPN.Click
        ' Clearing vSetouOriginal means the next MouseLeave does not restore the pre-hover color,
        ' so the highlight stays after a click.
        Me.BackColor = vBorderColorOn
        vSetouOriginal = False
    End Sub

    Private Sub PN_Text_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        ' Re-enabling sets the box to White, which replaces any color set through
        ' PN_BackColorText.
        If Not Me.Enabled Then
            txtPN.BackColor = Color.WhiteSmoke
        Else
            txtPN.BackColor = Color.White
        End If
    End Sub
End Class
