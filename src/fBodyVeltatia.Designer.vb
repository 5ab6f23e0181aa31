<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fBodyVeltatia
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
        Me.btnMeuDia = New FontAwesome.Sharp.IconButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSite = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVencimento = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.picPIX = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblVencendo = New System.Windows.Forms.Label()
        Me.btnPIX = New TeltaLio.PN_BtnFA()
        Me.btnTerminal = New TeltaLio.PN_BtnFA()
        Me.btnAnyDesk = New TeltaLio.PN_BtnFA()
        Me.btnManutencao = New TeltaLio.PN_BtnFA()
        Me.btnAtualizar = New TeltaLio.PN_BtnFA()
        CType(Me.picPIX, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnMeuDia.IconChar = FontAwesome.Sharp.IconChar.CalendarAlt
        Me.btnMeuDia.IconColor = System.Drawing.Color.Gray
        Me.btnMeuDia.IconSize = 28
        Me.btnMeuDia.Location = New System.Drawing.Point(0, 0)
        Me.btnMeuDia.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMeuDia.Name = "btnMeuDia"
        Me.btnMeuDia.Padding = New System.Windows.Forms.Padding(0, 0, 100, 0)
        Me.btnMeuDia.Rotation = 0.0R
        Me.btnMeuDia.Size = New System.Drawing.Size(1183, 40)
        Me.btnMeuDia.TabIndex = 4578
        Me.btnMeuDia.Text = "Relacionamento Veltatia"
        Me.btnMeuDia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMeuDia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMeuDia.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(113, 144)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 15)
        Me.Label3.TabIndex = 4580
        Me.Label3.Text = "Acesse clicando aqui"
        '
        'lblSite
        '
        Me.lblSite.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSite.AutoSize = True
        Me.lblSite.BackColor = System.Drawing.Color.Transparent
        Me.lblSite.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSite.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblSite.Location = New System.Drawing.Point(137, 153)
        Me.lblSite.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.Size = New System.Drawing.Size(272, 30)
        Me.lblSite.TabIndex = 4581
        Me.lblSite.Text = "www.softhouse.example"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(113, 550)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 15)
        Me.Label1.TabIndex = 4583
        Me.Label1.Text = "Suporte Remoto"
        '
        'lblVencimento
        '
        Me.lblVencimento.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblVencimento.AutoSize = True
        Me.lblVencimento.BackColor = System.Drawing.Color.Transparent
        Me.lblVencimento.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVencimento.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblVencimento.Location = New System.Drawing.Point(917, 169)
        Me.lblVencimento.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblVencimento.Name = "lblVencimento"
        Me.lblVencimento.Size = New System.Drawing.Size(117, 30)
        Me.lblVencimento.TabIndex = 4586
        Me.lblVencimento.Text = "00/00/0000"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(758, 181)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 15)
        Me.Label4.TabIndex = 4585
        Me.Label4.Text = "Seu próximo vencimento é :"
        '
        'picPIX
        '
        Me.picPIX.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picPIX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPIX.Location = New System.Drawing.Point(804, 280)
        Me.picPIX.Name = "picPIX"
        Me.picPIX.Size = New System.Drawing.Size(220, 220)
        Me.picPIX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPIX.TabIndex = 4588
        Me.picPIX.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(701, 143)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 21)
        Me.Label5.TabIndex = 4589
        Me.Label5.Text = "Pagamento do sistema"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(66, 92)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(442, 25)
        Me.Label2.TabIndex = 4590
        Me.Label2.Text = "Para suporte verifique os contatos em nosso site"
        '
        'LblVencendo
        '
        Me.LblVencendo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LblVencendo.BackColor = System.Drawing.Color.Transparent
        Me.LblVencendo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVencendo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.LblVencendo.Location = New System.Drawing.Point(868, 131)
        Me.LblVencendo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblVencendo.Name = "LblVencendo"
        Me.LblVencendo.Size = New System.Drawing.Size(214, 38)
        Me.LblVencendo.TabIndex = 4603
        Me.LblVencendo.Text = "--"
        Me.LblVencendo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPIX
        '
        Me.btnPIX.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPIX.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnPIX.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnPIX.FlatAppearance.BorderSize = 0
        Me.btnPIX.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnPIX.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnPIX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPIX.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnPIX.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPIX.ForeColor = System.Drawing.Color.White
        Me.btnPIX.IconChar = FontAwesome.Sharp.IconChar.Recycle
        Me.btnPIX.IconColor = System.Drawing.Color.White
        Me.btnPIX.IconSize = 24
        Me.btnPIX.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPIX.Location = New System.Drawing.Point(842, 223)
        Me.btnPIX.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPIX.Name = "btnPIX"
        Me.btnPIX.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnPIX.PN_BorderRadius = 4
        Me.btnPIX.PN_BorderSize = 1
        Me.btnPIX.PN_Checked = False
        Me.btnPIX.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnPIX.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnPIX.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnPIX.PN_IsCheck = False
        Me.btnPIX.Rotation = 0.0R
        Me.btnPIX.Size = New System.Drawing.Size(132, 38)
        Me.btnPIX.TabIndex = 4587
        Me.btnPIX.Text = "Gerar PIX"
        Me.btnPIX.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPIX.UseVisualStyleBackColor = False
        '
        'btnTerminal
        '
        Me.btnTerminal.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnTerminal.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnTerminal.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnTerminal.FlatAppearance.BorderSize = 0
        Me.btnTerminal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnTerminal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnTerminal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTerminal.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnTerminal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTerminal.ForeColor = System.Drawing.Color.White
        Me.btnTerminal.IconChar = FontAwesome.Sharp.IconChar.Desktop
        Me.btnTerminal.IconColor = System.Drawing.Color.White
        Me.btnTerminal.IconSize = 24
        Me.btnTerminal.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTerminal.Location = New System.Drawing.Point(296, 569)
        Me.btnTerminal.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTerminal.Name = "btnTerminal"
        Me.btnTerminal.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnTerminal.PN_BorderRadius = 4
        Me.btnTerminal.PN_BorderSize = 1
        Me.btnTerminal.PN_Checked = False
        Me.btnTerminal.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnTerminal.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnTerminal.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnTerminal.PN_IsCheck = False
        Me.btnTerminal.Rotation = 0.0R
        Me.btnTerminal.Size = New System.Drawing.Size(132, 38)
        Me.btnTerminal.TabIndex = 4584
        Me.btnTerminal.Text = "Terminal"
        Me.btnTerminal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTerminal.UseVisualStyleBackColor = False
        '
        'btnAnyDesk
        '
        Me.btnAnyDesk.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAnyDesk.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnAnyDesk.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.btnAnyDesk.FlatAppearance.BorderSize = 0
        Me.btnAnyDesk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.btnAnyDesk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.btnAnyDesk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnyDesk.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAnyDesk.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnyDesk.ForeColor = System.Drawing.Color.White
        Me.btnAnyDesk.IconChar = CType(63848, FontAwesome.Sharp.IconChar)
        Me.btnAnyDesk.IconColor = System.Drawing.Color.White
        Me.btnAnyDesk.IconSize = 32
        Me.btnAnyDesk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnyDesk.Location = New System.Drawing.Point(116, 569)
        Me.btnAnyDesk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAnyDesk.Name = "btnAnyDesk"
        Me.btnAnyDesk.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnAnyDesk.PN_BorderRadius = 4
        Me.btnAnyDesk.PN_BorderSize = 1
        Me.btnAnyDesk.PN_Checked = False
        Me.btnAnyDesk.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnAnyDesk.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnAnyDesk.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAnyDesk.PN_IsCheck = False
        Me.btnAnyDesk.Rotation = 0.0R
        Me.btnAnyDesk.Size = New System.Drawing.Size(132, 38)
        Me.btnAnyDesk.TabIndex = 4582
        Me.btnAnyDesk.Text = "AnyDesk"
        Me.btnAnyDesk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAnyDesk.UseVisualStyleBackColor = False
        '
        'btnManutencao
        '
        Me.btnManutencao.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnManutencao.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnManutencao.Enabled = False
        Me.btnManutencao.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnManutencao.FlatAppearance.BorderSize = 0
        Me.btnManutencao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnManutencao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnManutencao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManutencao.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnManutencao.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManutencao.ForeColor = System.Drawing.Color.White
        Me.btnManutencao.IconChar = FontAwesome.Sharp.IconChar.Wrench
        Me.btnManutencao.IconColor = System.Drawing.Color.White
        Me.btnManutencao.IconSize = 24
        Me.btnManutencao.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnManutencao.Location = New System.Drawing.Point(476, 569)
        Me.btnManutencao.Margin = New System.Windows.Forms.Padding(0)
        Me.btnManutencao.Name = "btnManutencao"
        Me.btnManutencao.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnManutencao.PN_BorderRadius = 4
        Me.btnManutencao.PN_BorderSize = 1
        Me.btnManutencao.PN_Checked = False
        Me.btnManutencao.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnManutencao.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnManutencao.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnManutencao.PN_IsCheck = False
        Me.btnManutencao.Rotation = 0.0R
        Me.btnManutencao.Size = New System.Drawing.Size(132, 38)
        Me.btnManutencao.TabIndex = 4579
        Me.btnManutencao.Text = "Manutenção"
        Me.btnManutencao.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnManutencao.UseVisualStyleBackColor = False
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
        Me.btnAtualizar.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.btnAtualizar.IconColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.btnAtualizar.IconSize = 35
        Me.btnAtualizar.Location = New System.Drawing.Point(1132, 46)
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
        Me.btnAtualizar.Rotation = 0.0R
        Me.btnAtualizar.Size = New System.Drawing.Size(42, 42)
        Me.btnAtualizar.TabIndex = 4575
        Me.btnAtualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAtualizar.UseVisualStyleBackColor = False
        Me.btnAtualizar.Visible = False
        '
        'fBodyVeltatia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1183, 656)
        Me.Controls.Add(Me.LblVencendo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.picPIX)
        Me.Controls.Add(Me.btnPIX)
        Me.Controls.Add(Me.lblVencimento)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnTerminal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAnyDesk)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.btnManutencao)
        Me.Controls.Add(Me.btnMeuDia)
        Me.Controls.Add(Me.btnAtualizar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fBodyVeltatia"
        Me.ShowInTaskbar = False
        CType(Me.picPIX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnMeuDia As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAtualizar As PN_BtnFA
    Friend WithEvents btnManutencao As PN_BtnFA
    Friend WithEvents Label3 As Label
    Friend WithEvents lblSite As Label
    Friend WithEvents btnAnyDesk As PN_BtnFA
    Friend WithEvents Label1 As Label
    Friend WithEvents btnTerminal As PN_BtnFA
    Friend WithEvents lblVencimento As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnPIX As PN_BtnFA
    Friend WithEvents picPIX As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LblVencendo As Label
End Class
