<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fBodyAInicio
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnMeuDia = New FontAwesome.Sharp.IconButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAtendente = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstAtividades = New System.Windows.Forms.ListBox()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnEncerrar = New TeltaLio.PN_BtnFA()
        Me.btnEntrar = New TeltaLio.PN_BtnFA()
        Me.btnAtualizar = New TeltaLio.PN_BtnFA()
        Me.lblMensagem = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnMeuDia
        '
        Me.btnMeuDia.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMeuDia.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMeuDia.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnMeuDia.FlatAppearance.BorderSize = 0
        Me.btnMeuDia.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMeuDia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMeuDia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMeuDia.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMeuDia.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMeuDia.ForeColor = System.Drawing.Color.Gray
        Me.btnMeuDia.IconChar = CType(61555, FontAwesome.Sharp.IconChar)
        Me.btnMeuDia.IconColor = System.Drawing.Color.Gray
        Me.btnMeuDia.IconSize = 28
        Me.btnMeuDia.Location = New System.Drawing.Point(0, 0)
        Me.btnMeuDia.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMeuDia.Name = "btnMeuDia"
        Me.btnMeuDia.Padding = New System.Windows.Forms.Padding(0, 0, 100, 0)
        Me.btnMeuDia.Rotation = 0R
        Me.btnMeuDia.Size = New System.Drawing.Size(1183, 40)
        Me.btnMeuDia.TabIndex = 4578
        Me.btnMeuDia.Text = "Meu dia - Início"
        Me.btnMeuDia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMeuDia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMeuDia.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(472, 99)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 4580
        Me.Label1.Text = "Atendente"
        '
        'cboAtendente
        '
        Me.cboAtendente.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cboAtendente.BackColor = System.Drawing.Color.White
        Me.cboAtendente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAtendente.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboAtendente.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAtendente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboAtendente.FormattingEnabled = True
        Me.cboAtendente.Items.AddRange(New Object() {"Roberto", "Felipe", "Lucas"})
        Me.cboAtendente.Location = New System.Drawing.Point(475, 117)
        Me.cboAtendente.Margin = New System.Windows.Forms.Padding(2)
        Me.cboAtendente.Name = "cboAtendente"
        Me.cboAtendente.Size = New System.Drawing.Size(135, 33)
        Me.cboAtendente.TabIndex = 4579
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(24, 99)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 15)
        Me.Label4.TabIndex = 4589
        Me.Label4.Text = "Atividades"
        '
        'lstAtividades
        '
        Me.lstAtividades.FormattingEnabled = True
        Me.lstAtividades.Location = New System.Drawing.Point(27, 117)
        Me.lstAtividades.Name = "lstAtividades"
        Me.lstAtividades.Size = New System.Drawing.Size(349, 225)
        Me.lstAtividades.TabIndex = 4588
        '
        'lblHora
        '
        Me.lblHora.BackColor = System.Drawing.Color.Transparent
        Me.lblHora.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHora.ForeColor = System.Drawing.Color.DarkGray
        Me.lblHora.Location = New System.Drawing.Point(212, 99)
        Me.lblHora.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(164, 15)
        Me.lblHora.TabIndex = 4590
        Me.lblHora.Text = "00:00"
        Me.lblHora.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'btnEncerrar
        '
        Me.btnEncerrar.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnEncerrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnEncerrar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.btnEncerrar.FlatAppearance.BorderSize = 0
        Me.btnEncerrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.btnEncerrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.btnEncerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEncerrar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnEncerrar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEncerrar.ForeColor = System.Drawing.Color.White
        Me.btnEncerrar.IconChar = CType(61453, FontAwesome.Sharp.IconChar)
        Me.btnEncerrar.IconColor = System.Drawing.Color.White
        Me.btnEncerrar.IconSize = 24
        Me.btnEncerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEncerrar.Location = New System.Drawing.Point(475, 253)
        Me.btnEncerrar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEncerrar.Name = "btnEncerrar"
        Me.btnEncerrar.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnEncerrar.PN_BorderRadius = 4
        Me.btnEncerrar.PN_BorderSize = 1
        Me.btnEncerrar.PN_Checked = False
        Me.btnEncerrar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnEncerrar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnEncerrar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnEncerrar.PN_IsCheck = False
        Me.btnEncerrar.Rotation = 0R
        Me.btnEncerrar.Size = New System.Drawing.Size(135, 33)
        Me.btnEncerrar.TabIndex = 4591
        Me.btnEncerrar.Text = "Encerrar"
        Me.btnEncerrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEncerrar.UseVisualStyleBackColor = False
        '
        'btnEntrar
        '
        Me.btnEntrar.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnEntrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.btnEntrar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnEntrar.FlatAppearance.BorderSize = 0
        Me.btnEntrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnEntrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnEntrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEntrar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnEntrar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEntrar.ForeColor = System.Drawing.Color.White
        Me.btnEntrar.IconChar = CType(62198, FontAwesome.Sharp.IconChar)
        Me.btnEntrar.IconColor = System.Drawing.Color.White
        Me.btnEntrar.IconSize = 24
        Me.btnEntrar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntrar.Location = New System.Drawing.Point(478, 169)
        Me.btnEntrar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEntrar.Name = "btnEntrar"
        Me.btnEntrar.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnEntrar.PN_BorderRadius = 4
        Me.btnEntrar.PN_BorderSize = 1
        Me.btnEntrar.PN_Checked = False
        Me.btnEntrar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnEntrar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnEntrar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnEntrar.PN_IsCheck = False
        Me.btnEntrar.Rotation = 0R
        Me.btnEntrar.Size = New System.Drawing.Size(132, 38)
        Me.btnEntrar.TabIndex = 4581
        Me.btnEntrar.Text = "Login"
        Me.btnEntrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEntrar.UseVisualStyleBackColor = False
        '
        'btnAtualizar
        '
        Me.btnAtualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.FlatAppearance.BorderSize = 0
        Me.btnAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtualizar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAtualizar.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtualizar.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnAtualizar.IconChar = CType(61473, FontAwesome.Sharp.IconChar)
        Me.btnAtualizar.IconColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.btnAtualizar.IconSize = 35
        Me.btnAtualizar.Location = New System.Drawing.Point(1001, 452)
        Me.btnAtualizar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.PN_BorderBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnAtualizar.PN_BorderRadius = 0
        Me.btnAtualizar.PN_BorderSize = 0
        Me.btnAtualizar.PN_Checked = False
        Me.btnAtualizar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnAtualizar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnAtualizar.PN_IconColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAtualizar.PN_IsCheck = False
        Me.btnAtualizar.Rotation = 0R
        Me.btnAtualizar.Size = New System.Drawing.Size(42, 42)
        Me.btnAtualizar.TabIndex = 4575
        Me.btnAtualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAtualizar.UseVisualStyleBackColor = False
        Me.btnAtualizar.Visible = False
        '
        'lblMensagem
        '
        Me.lblMensagem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensagem.Location = New System.Drawing.Point(46, 358)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(277, 23)
        Me.lblMensagem.TabIndex = 4592
        Me.lblMensagem.Text = "--"
        '
        'fBodyAInicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1183, 656)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.btnEncerrar)
        Me.Controls.Add(Me.lblHora)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lstAtividades)
        Me.Controls.Add(Me.btnEntrar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboAtendente)
        Me.Controls.Add(Me.btnMeuDia)
        Me.Controls.Add(Me.btnAtualizar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fBodyAInicio"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnMeuDia As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAtualizar As TeltaLio.PN_BtnFA
    Friend WithEvents btnEntrar As TeltaLio.PN_BtnFA
    Friend WithEvents Label1 As Label
    Friend WithEvents cboAtendente As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lstAtividades As ListBox
    Friend WithEvents lblHora As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents btnEncerrar As TeltaLio.PN_BtnFA
    Friend WithEvents lblMensagem As Label
End Class
