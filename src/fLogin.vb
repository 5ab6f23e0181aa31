''' <summary>
''' Sign-in with the user's code and password (stored as cFuncoes.Cripto of the password).
''' </summary>
Public Class fLogin
    Inherits Form

    Friend WithEvents txtCodigo As New TextBox With {.Location = New Point(110, 20), .Width = 160}
    Friend WithEvents txtSenha As New TextBox With {.Location = New Point(110, 55), .Width = 160, .PasswordChar = "*"c}
    Friend WithEvents btnEntrar As New Button With {.Text = "Entrar", .Location = New Point(110, 120)}
    Friend WithEvents btnCancelar As New Button With {.Text = "Cancelar", .Location = New Point(195, 120)}
    Friend lblMensagem As New Label With {.Location = New Point(20, 90), .Width = 260, .ForeColor = Color.Firebrick}

    Public Sub New()
        Text = "Login"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(300, 160)
        Controls.AddRange({New Label With {.Text = "Usuário", .Location = New Point(20, 23)}, txtCodigo,
                           New Label With {.Text = "Senha", .Location = New Point(20, 58)}, txtSenha,
                           lblMensagem, btnEntrar, btnCancelar})
        AcceptButton = btnEntrar
        CancelButton = btnCancelar
    End Sub

    Private Sub btnEntrar_Click(sender As Object, e As EventArgs) Handles btnEntrar.Click
        ' LoginCodigo is given the Cripto form of the typed password, the form the password is
        ' stored in, and returns Nothing when no user matches; vgADOComLoc must already be an open
        ' connection.
        Dim vUsuario As cUsuario = cUsuario.LoginCodigo(txtCodigo.Text, cFuncoes.Cripto(txtSenha.Text), vgADOComLoc)
        If IsNothing(vUsuario) Then
            lblMensagem.Text = "Usuário ou senha inválidos."
            ' A failed try clears only the password and puts the cursor back in it, so the code
            ' stays for the next try.
            txtSenha.Text = ""
            txtSenha.Select()
            Exit Sub
        End If
        ' On a match the user is marked signed in and becomes the global vgUsuario; setting
        ' DialogResult then closes the modal form.
        vUsuario.Logado = True
        vgUsuario = vUsuario
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Asks until the sign-in succeeds (True) or is cancelled (False).
    ''' </summary>
    Public Shared Function Entra() As Boolean
        Using vLogin As New fLogin
            ' Only a successful match sets OK, so any other way of closing the dialog gives False;
            ' Using disposes the form once ShowDialog returns.
            Return vLogin.ShowDialog() = DialogResult.OK
        End Using
    End Function

End Class
