<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fBodyWhats
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnContato = New FontAwesome.Sharp.IconButton()
        Me.WebControl1 = New EO.WinForm.WebControl()
        Me.WebView1 = New EO.WebBrowser.WebView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblContato = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnInicio = New TeltaLio.PN_BtnFA()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnContato
        '
        Me.btnContato.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnContato.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnContato.Enabled = False
        Me.btnContato.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnContato.FlatAppearance.BorderSize = 0
        Me.btnContato.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnContato.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnContato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContato.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnContato.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContato.ForeColor = System.Drawing.Color.Gray
        Me.btnContato.IconChar = FontAwesome.Sharp.IconChar.Whatsapp
        Me.btnContato.IconColor = System.Drawing.Color.Gray
        Me.btnContato.IconSize = 28
        Me.btnContato.Location = New System.Drawing.Point(0, 0)
        Me.btnContato.Margin = New System.Windows.Forms.Padding(0)
        Me.btnContato.Name = "btnContato"
        Me.btnContato.Padding = New System.Windows.Forms.Padding(0, 0, 105, 0)
        Me.btnContato.Rotation = 0R
        Me.btnContato.Size = New System.Drawing.Size(1179, 40)
        Me.btnContato.TabIndex = 4578
        Me.btnContato.Text = "Whats"
        Me.btnContato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnContato.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnContato.UseVisualStyleBackColor = False
        '
        'WebControl1
        '
        Me.WebControl1.BackColor = System.Drawing.Color.White
        Me.WebControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebControl1.Location = New System.Drawing.Point(0, 40)
        Me.WebControl1.Name = "WebControl1"
        Me.WebControl1.Size = New System.Drawing.Size(1179, 544)
        Me.WebControl1.TabIndex = 4579
        Me.WebControl1.Text = "WebControl1"
        Me.WebControl1.WebView = Me.WebView1
        '
        'WebView1
        '
        Me.WebView1.InputMsgFilter = Nothing
        Me.WebView1.ObjectForScripting = Nothing
        Me.WebView1.Title = Nothing
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.btnInicio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 584)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1179, 68)
        Me.Panel1.TabIndex = 4580
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1179, 4)
        Me.Panel6.TabIndex = 207
        '
        'lblContato
        '
        Me.lblContato.AutoSize = True
        Me.lblContato.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblContato.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblContato.Location = New System.Drawing.Point(220, 8)
        Me.lblContato.Name = "lblContato"
        Me.lblContato.Size = New System.Drawing.Size(59, 25)
        Me.lblContato.TabIndex = 207
        Me.lblContato.Text = "Login"
        Me.lblContato.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'btnInicio
        '
        Me.btnInicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnInicio.FlatAppearance.BorderColor = System.Drawing.Color.SeaGreen
        Me.btnInicio.FlatAppearance.BorderSize = 0
        Me.btnInicio.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnInicio.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.btnInicio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInicio.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInicio.ForeColor = System.Drawing.Color.White
        Me.btnInicio.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnInicio.IconColor = System.Drawing.Color.White
        Me.btnInicio.IconSize = 24
        Me.btnInicio.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInicio.Location = New System.Drawing.Point(15, 19)
        Me.btnInicio.Margin = New System.Windows.Forms.Padding(0)
        Me.btnInicio.Name = "btnInicio"
        Me.btnInicio.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnInicio.PN_BorderRadius = 4
        Me.btnInicio.PN_BorderSize = 1
        Me.btnInicio.PN_Checked = False
        Me.btnInicio.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnInicio.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnInicio.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnInicio.PN_IsCheck = False
        Me.btnInicio.Rotation = 0R
        Me.btnInicio.Size = New System.Drawing.Size(186, 35)
        Me.btnInicio.TabIndex = 206
        Me.btnInicio.Text = "Iniciar atendimento"
        Me.btnInicio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInicio.UseVisualStyleBackColor = False
        Me.btnInicio.Visible = False
        '
        'fBodyWhats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1183, 656)
        Me.Controls.Add(Me.lblContato)
        Me.Controls.Add(Me.WebControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnContato)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fBodyWhats"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 4, 4)
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnContato As FontAwesome.Sharp.IconButton
    Friend WithEvents WebControl1 As EO.WinForm.WebControl
    Friend WithEvents WebView1 As EO.WebBrowser.WebView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnInicio As PN_BtnFA
    Friend WithEvents lblContato As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Panel6 As Panel
End Class
