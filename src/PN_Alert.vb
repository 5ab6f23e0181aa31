''' <summary>
''' Shows an alert window near the bottom-right of the primary screen, with its color and icon set
''' by type. showAlert claims a slot named alert1 to alert10, stacks the window by slot, and starts
''' Timer1. The timer then runs a state machine held in action: start fades in while sliding left to
''' x, wait holds for five seconds, and close fades out while drifting left until the form closes.
''' Clicking picClose jumps straight to close.
''' </summary>
Public Class PN_Alert
    Enum enmType
        Success
        Warning
        [Error]
        Info
    End Enum
    Enum enmAction
        wait
        start
        close
    End Enum

    Dim action As enmAction
    Dim x, y As Integer


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Select Case action
            Case enmAction.wait
                ' The wait state only sets the timer to 5000 ms; the next tick begins closing.
                Timer1.Interval = 5000
                action = enmAction.close
            Case enmAction.start
                ' Interval 1 makes each tick a small step: +0.1 opacity and 1 pixel left until
                ' Left reaches x.
                Timer1.Interval = 1
                Me.Opacity += 0.1
                If x < Me.Location.X Then
                    Me.Left -= 1
                Else
                    If Me.Opacity = 1 Then action = enmAction.wait
                End If
            Case enmAction.close
                Timer1.Interval = 1
                Me.Opacity -= 0.1
                Me.Left -= 3
                If Me.Opacity = 0 Then
                    Me.Close()
                End If
        End Select
    End Sub

    Private Sub pictureBox2_Click(sender As Object, e As EventArgs) Handles picClose.Click
        Timer1.Interval = 1
        action = enmAction.close
    End Sub

    Public Sub showAlert(msg As String, type As enmType)
        Me.Opacity = 0
        Me.StartPosition = FormStartPosition.Manual

        Dim fh As PN_Alert
        Dim i As Integer, loc As String

        For i = 10 To 1 Step -1
            loc = "alert" + i.ToString
            fh = Application.OpenForms(loc)

            If IsNothing(fh) Then
                Me.Name = loc
                x = Screen.PrimaryScreen.WorkingArea.Width - Me.Width + 15
                ' Example: with a working area 1040 high and a 75-pixel form, slot 1 sits at 960
                ' and slot 2 at 880.
                y = Screen.PrimaryScreen.WorkingArea.Height - Me.Height * i - 5 * i
                Me.Location = New Point(x, y)
            End If
            ' The target x is 20 pixels left of the start position; the start state slides across
            ' that gap.
            x = Screen.PrimaryScreen.WorkingArea.Width - Me.Width - 5


            Select Case type
                Case enmType.Success
                    Me.picTipo.Image = picSuccess.Image
                    Me.BackColor = Color.SeaGreen
                Case enmType.Error
                    Me.picTipo.Image = picError.Image
                    Me.BackColor = Color.DarkRed
                Case enmType.Info
                    Me.picTipo.Image = picInfo.Image
                    Me.BackColor = Color.RoyalBlue
                Case enmType.Warning
                    Me.picTipo.Image = picWarning.Image
                    Me.BackColor = Color.DarkOrange
            End Select

            Me.lblMsg.Text = msg
            If IsNothing(fh) Then
                Me.Show()
                Me.TopMost = True
                Me.Select()
                action = enmAction.start
                Me.Timer1.Interval = 1
                Me.Timer1.Start()
            End If
        Next

    End Sub

End Class
