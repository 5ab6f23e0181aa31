<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fCorAzul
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fCorAzul))
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.btnMenuH = New TeltaLio.PN_BtnFA()
        Me.btnFlutuar = New TeltaLio.PN_BtnFA()
        Me.btnMin = New TeltaLio.PN_BtnFA()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.picIcon = New FontAwesome.Sharp.IconButton()
        Me.btnMax = New TeltaLio.PN_BtnFA()
        Me.btnFechar = New TeltaLio.PN_BtnFA()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.PN_BtnFA6 = New TeltaLio.PN_BtnFA()
        Me.btnEntrar = New TeltaLio.PN_BtnFA()
        Me.PN_BtnFA5 = New TeltaLio.PN_BtnFA()
        Me.PN_BtnFA4 = New TeltaLio.PN_BtnFA()
        Me.PN_BtnFA3 = New TeltaLio.PN_BtnFA()
        Me.PN_BtnFA2 = New TeltaLio.PN_BtnFA()
        Me.lblID = New System.Windows.Forms.Label()
        Me.btnFindM = New TeltaLio.PN_BtnFA()
        Me.lblFabricante = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFabricante = New TeltaLio.PN_Text()
        Me.btnFindGI = New TeltaLio.PN_BtnFA()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtGrupoInterno = New TeltaLio.PN_Text()
        Me.btnFind = New TeltaLio.PN_BtnFA()
        Me.btnFindNCM = New TeltaLio.PN_BtnFA()
        Me.lblNCM = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNCM = New TeltaLio.PN_Text()
        Me.cboTributacao = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtObservacao = New TeltaLio.PN_Text()
        Me.txtPrecoVenda = New TeltaLio.PN_Text()
        Me.txtCodigoBarras = New TeltaLio.PN_Text()
        Me.cboUnidade = New System.Windows.Forms.ComboBox()
        Me.txtDescricao = New TeltaLio.PN_Text()
        Me.txtCodigoProduto = New TeltaLio.PN_Text()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkAtivo = New System.Windows.Forms.CheckBox()
        Me.pnlMenuL = New System.Windows.Forms.Panel()
        Me.btnAVendas = New FontAwesome.Sharp.IconButton()
        Me.btnAReceber = New FontAwesome.Sharp.IconButton()
        Me.btnTitMenuH = New FontAwesome.Sharp.IconButton()
        Me.btnMFechar = New TeltaLio.PN_BtnFA()
        Me.btnAOutros = New TeltaLio.PN_BtnFA()
        Me.btnACadastro = New TeltaLio.PN_BtnFA()
        Me.btnTitMenuL = New FontAwesome.Sharp.IconButton()
        Me.pnlBorda = New System.Windows.Forms.Panel()
        Me.btnExcluir = New TeltaLio.PN_BtnFA()
        Me.pnlTitulo.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.pnlMenuL.SuspendLayout()
        Me.pnlBorda.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTitulo
        '
        Me.pnlTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.pnlTitulo.Controls.Add(Me.btnMenuH)
        Me.pnlTitulo.Controls.Add(Me.btnFlutuar)
        Me.pnlTitulo.Controls.Add(Me.btnMin)
        Me.pnlTitulo.Controls.Add(Me.lblTitulo)
        Me.pnlTitulo.Controls.Add(Me.picIcon)
        Me.pnlTitulo.Controls.Add(Me.btnMax)
        Me.pnlTitulo.Controls.Add(Me.btnFechar)
        Me.pnlTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitulo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitulo.Name = "pnlTitulo"
        Me.pnlTitulo.Size = New System.Drawing.Size(998, 58)
        Me.pnlTitulo.TabIndex = 3
        '
        'btnMenuH
        '
        Me.btnMenuH.BackColor = System.Drawing.Color.Transparent
        Me.btnMenuH.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMenuH.FlatAppearance.BorderSize = 0
        Me.btnMenuH.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMenuH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMenuH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMenuH.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMenuH.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenuH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnMenuH.IconChar = FontAwesome.Sharp.IconChar.Bars
        Me.btnMenuH.IconColor = System.Drawing.Color.White
        Me.btnMenuH.IconSize = 32
        Me.btnMenuH.Location = New System.Drawing.Point(785, 0)
        Me.btnMenuH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMenuH.Name = "btnMenuH"
        Me.btnMenuH.Padding = New System.Windows.Forms.Padding(0, 10, 1, 0)
        Me.btnMenuH.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnMenuH.PN_BorderRadius = 0
        Me.btnMenuH.PN_BorderSize = 0
        Me.btnMenuH.PN_Checked = False
        Me.btnMenuH.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnMenuH.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnMenuH.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnMenuH.PN_IsCheck = False
        Me.btnMenuH.Rotation = 0R
        Me.btnMenuH.Size = New System.Drawing.Size(41, 58)
        Me.btnMenuH.TabIndex = 7
        Me.btnMenuH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMenuH.UseVisualStyleBackColor = False
        '
        'btnFlutuar
        '
        Me.btnFlutuar.BackColor = System.Drawing.Color.Transparent
        Me.btnFlutuar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFlutuar.FlatAppearance.BorderSize = 0
        Me.btnFlutuar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFlutuar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFlutuar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFlutuar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFlutuar.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFlutuar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnFlutuar.IconChar = FontAwesome.Sharp.IconChar.ExternalLinkAlt
        Me.btnFlutuar.IconColor = System.Drawing.Color.White
        Me.btnFlutuar.IconSize = 32
        Me.btnFlutuar.Location = New System.Drawing.Point(826, 0)
        Me.btnFlutuar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFlutuar.Name = "btnFlutuar"
        Me.btnFlutuar.Padding = New System.Windows.Forms.Padding(0, 5, 1, 0)
        Me.btnFlutuar.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFlutuar.PN_BorderRadius = 0
        Me.btnFlutuar.PN_BorderSize = 0
        Me.btnFlutuar.PN_Checked = False
        Me.btnFlutuar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFlutuar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFlutuar.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFlutuar.PN_IsCheck = False
        Me.btnFlutuar.Rotation = 0R
        Me.btnFlutuar.Size = New System.Drawing.Size(40, 58)
        Me.btnFlutuar.TabIndex = 8
        Me.btnFlutuar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFlutuar.UseVisualStyleBackColor = False
        Me.btnFlutuar.Visible = False
        '
        'btnMin
        '
        Me.btnMin.BackColor = System.Drawing.Color.Transparent
        Me.btnMin.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMin.FlatAppearance.BorderSize = 0
        Me.btnMin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMin.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMin.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnMin.IconChar = FontAwesome.Sharp.IconChar.Minus
        Me.btnMin.IconColor = System.Drawing.Color.White
        Me.btnMin.IconSize = 32
        Me.btnMin.Location = New System.Drawing.Point(866, 0)
        Me.btnMin.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMin.Name = "btnMin"
        Me.btnMin.Padding = New System.Windows.Forms.Padding(0, 12, 0, 0)
        Me.btnMin.PN_BorderBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnMin.PN_BorderRadius = 0
        Me.btnMin.PN_BorderSize = 0
        Me.btnMin.PN_Checked = False
        Me.btnMin.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnMin.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnMin.PN_IconColorHover = System.Drawing.Color.DarkTurquoise
        Me.btnMin.PN_IsCheck = False
        Me.btnMin.Rotation = 0R
        Me.btnMin.Size = New System.Drawing.Size(42, 58)
        Me.btnMin.TabIndex = 6
        Me.btnMin.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMin.UseVisualStyleBackColor = False
        Me.btnMin.Visible = False
        '
        'lblTitulo
        '
        Me.lblTitulo.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(58, 0)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lblTitulo.Size = New System.Drawing.Size(341, 58)
        Me.lblTitulo.TabIndex = 4
        Me.lblTitulo.Text = "Cadastro de Produtos"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Dock = System.Windows.Forms.DockStyle.Left
        Me.picIcon.FlatAppearance.BorderSize = 0
        Me.picIcon.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.picIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.picIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.picIcon.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.picIcon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.picIcon.IconChar = FontAwesome.Sharp.IconChar.Gift
        Me.picIcon.IconColor = System.Drawing.Color.White
        Me.picIcon.IconSize = 48
        Me.picIcon.Location = New System.Drawing.Point(0, 0)
        Me.picIcon.Margin = New System.Windows.Forms.Padding(0)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.picIcon.Rotation = 0R
        Me.picIcon.Size = New System.Drawing.Size(58, 58)
        Me.picIcon.TabIndex = 5
        Me.picIcon.UseVisualStyleBackColor = False
        '
        'btnMax
        '
        Me.btnMax.BackColor = System.Drawing.Color.Transparent
        Me.btnMax.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMax.FlatAppearance.BorderSize = 0
        Me.btnMax.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMax.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMax.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMax.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnMax.IconChar = FontAwesome.Sharp.IconChar.WindowMaximize
        Me.btnMax.IconColor = System.Drawing.Color.White
        Me.btnMax.IconSize = 32
        Me.btnMax.Location = New System.Drawing.Point(908, 0)
        Me.btnMax.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMax.Name = "btnMax"
        Me.btnMax.Padding = New System.Windows.Forms.Padding(0, 5, 1, 0)
        Me.btnMax.PN_BorderBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnMax.PN_BorderRadius = 0
        Me.btnMax.PN_BorderSize = 0
        Me.btnMax.PN_Checked = False
        Me.btnMax.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnMax.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnMax.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnMax.PN_IsCheck = False
        Me.btnMax.Rotation = 0R
        Me.btnMax.Size = New System.Drawing.Size(36, 58)
        Me.btnMax.TabIndex = 3
        Me.btnMax.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMax.UseVisualStyleBackColor = False
        Me.btnMax.Visible = False
        '
        'btnFechar
        '
        Me.btnFechar.BackColor = System.Drawing.Color.Transparent
        Me.btnFechar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFechar.FlatAppearance.BorderSize = 0
        Me.btnFechar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFechar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFechar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFechar.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFechar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnFechar.IconChar = FontAwesome.Sharp.IconChar.TimesCircle
        Me.btnFechar.IconColor = System.Drawing.Color.White
        Me.btnFechar.IconSize = 42
        Me.btnFechar.Location = New System.Drawing.Point(944, 0)
        Me.btnFechar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Padding = New System.Windows.Forms.Padding(0, 4, 5, 0)
        Me.btnFechar.PN_BorderBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnFechar.PN_BorderRadius = 0
        Me.btnFechar.PN_BorderSize = 0
        Me.btnFechar.PN_Checked = False
        Me.btnFechar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFechar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFechar.PN_IconColorHover = System.Drawing.Color.Brown
        Me.btnFechar.PN_IsCheck = False
        Me.btnFechar.Rotation = 0R
        Me.btnFechar.Size = New System.Drawing.Size(54, 58)
        Me.btnFechar.TabIndex = 2
        Me.btnFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFechar.UseVisualStyleBackColor = False
        '
        'pnlBody
        '
        Me.pnlBody.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlBody.Controls.Add(Me.btnExcluir)
        Me.pnlBody.Controls.Add(Me.PN_BtnFA6)
        Me.pnlBody.Controls.Add(Me.btnEntrar)
        Me.pnlBody.Controls.Add(Me.PN_BtnFA5)
        Me.pnlBody.Controls.Add(Me.PN_BtnFA4)
        Me.pnlBody.Controls.Add(Me.PN_BtnFA3)
        Me.pnlBody.Controls.Add(Me.PN_BtnFA2)
        Me.pnlBody.Controls.Add(Me.lblID)
        Me.pnlBody.Controls.Add(Me.btnFindM)
        Me.pnlBody.Controls.Add(Me.lblFabricante)
        Me.pnlBody.Controls.Add(Me.Label12)
        Me.pnlBody.Controls.Add(Me.txtFabricante)
        Me.pnlBody.Controls.Add(Me.btnFindGI)
        Me.pnlBody.Controls.Add(Me.lblGrupo)
        Me.pnlBody.Controls.Add(Me.Label10)
        Me.pnlBody.Controls.Add(Me.txtGrupoInterno)
        Me.pnlBody.Controls.Add(Me.btnFind)
        Me.pnlBody.Controls.Add(Me.btnFindNCM)
        Me.pnlBody.Controls.Add(Me.lblNCM)
        Me.pnlBody.Controls.Add(Me.Label7)
        Me.pnlBody.Controls.Add(Me.Label8)
        Me.pnlBody.Controls.Add(Me.txtNCM)
        Me.pnlBody.Controls.Add(Me.cboTributacao)
        Me.pnlBody.Controls.Add(Me.Label6)
        Me.pnlBody.Controls.Add(Me.Label5)
        Me.pnlBody.Controls.Add(Me.Label4)
        Me.pnlBody.Controls.Add(Me.Label1)
        Me.pnlBody.Controls.Add(Me.txtObservacao)
        Me.pnlBody.Controls.Add(Me.txtPrecoVenda)
        Me.pnlBody.Controls.Add(Me.txtCodigoBarras)
        Me.pnlBody.Controls.Add(Me.cboUnidade)
        Me.pnlBody.Controls.Add(Me.txtDescricao)
        Me.pnlBody.Controls.Add(Me.txtCodigoProduto)
        Me.pnlBody.Controls.Add(Me.Label2)
        Me.pnlBody.Controls.Add(Me.Label3)
        Me.pnlBody.Controls.Add(Me.chkAtivo)
        Me.pnlBody.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlBody.Location = New System.Drawing.Point(6, 6)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(771, 473)
        Me.pnlBody.TabIndex = 8
        '
        'PN_BtnFA6
        '
        Me.PN_BtnFA6.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.PN_BtnFA6.FlatAppearance.BorderColor = System.Drawing.Color.SeaGreen
        Me.PN_BtnFA6.FlatAppearance.BorderSize = 0
        Me.PN_BtnFA6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.PN_BtnFA6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.PN_BtnFA6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BtnFA6.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.PN_BtnFA6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PN_BtnFA6.ForeColor = System.Drawing.Color.White
        Me.PN_BtnFA6.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.PN_BtnFA6.IconColor = System.Drawing.Color.White
        Me.PN_BtnFA6.IconSize = 24
        Me.PN_BtnFA6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PN_BtnFA6.Location = New System.Drawing.Point(359, 330)
        Me.PN_BtnFA6.Margin = New System.Windows.Forms.Padding(0)
        Me.PN_BtnFA6.Name = "PN_BtnFA6"
        Me.PN_BtnFA6.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.PN_BtnFA6.PN_BorderRadius = 4
        Me.PN_BtnFA6.PN_BorderSize = 1
        Me.PN_BtnFA6.PN_Checked = False
        Me.PN_BtnFA6.PN_ColorChecked = System.Drawing.Color.Empty
        Me.PN_BtnFA6.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.PN_BtnFA6.PN_IconColorHover = System.Drawing.Color.Empty
        Me.PN_BtnFA6.PN_IsCheck = False
        Me.PN_BtnFA6.Rotation = 0R
        Me.PN_BtnFA6.Size = New System.Drawing.Size(124, 35)
        Me.PN_BtnFA6.TabIndex = 205
        Me.PN_BtnFA6.Text = "Gravar"
        Me.PN_BtnFA6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PN_BtnFA6.UseVisualStyleBackColor = False
        '
        'btnEntrar
        '
        Me.btnEntrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.btnEntrar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnEntrar.FlatAppearance.BorderSize = 0
        Me.btnEntrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnEntrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnEntrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEntrar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnEntrar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEntrar.ForeColor = System.Drawing.Color.White
        Me.btnEntrar.IconChar = FontAwesome.Sharp.IconChar.SignInAlt
        Me.btnEntrar.IconColor = System.Drawing.Color.White
        Me.btnEntrar.IconSize = 24
        Me.btnEntrar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntrar.Location = New System.Drawing.Point(611, 416)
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
        Me.btnEntrar.TabIndex = 204
        Me.btnEntrar.Text = "Entrar"
        Me.btnEntrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEntrar.UseVisualStyleBackColor = False
        '
        'PN_BtnFA5
        '
        Me.PN_BtnFA5.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(72, Byte), Integer))
        Me.PN_BtnFA5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.PN_BtnFA5.FlatAppearance.BorderSize = 0
        Me.PN_BtnFA5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.PN_BtnFA5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.PN_BtnFA5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BtnFA5.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.PN_BtnFA5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PN_BtnFA5.ForeColor = System.Drawing.Color.White
        Me.PN_BtnFA5.IconChar = FontAwesome.Sharp.IconChar.Undo
        Me.PN_BtnFA5.IconColor = System.Drawing.Color.White
        Me.PN_BtnFA5.IconSize = 24
        Me.PN_BtnFA5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PN_BtnFA5.Location = New System.Drawing.Point(179, 416)
        Me.PN_BtnFA5.Margin = New System.Windows.Forms.Padding(0)
        Me.PN_BtnFA5.Name = "PN_BtnFA5"
        Me.PN_BtnFA5.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.PN_BtnFA5.PN_BorderRadius = 4
        Me.PN_BtnFA5.PN_BorderSize = 1
        Me.PN_BtnFA5.PN_Checked = False
        Me.PN_BtnFA5.PN_ColorChecked = System.Drawing.Color.Empty
        Me.PN_BtnFA5.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.PN_BtnFA5.PN_IconColorHover = System.Drawing.Color.Empty
        Me.PN_BtnFA5.PN_IsCheck = False
        Me.PN_BtnFA5.Rotation = 0R
        Me.PN_BtnFA5.Size = New System.Drawing.Size(132, 38)
        Me.PN_BtnFA5.TabIndex = 197
        Me.PN_BtnFA5.Text = "Desfazer"
        Me.PN_BtnFA5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PN_BtnFA5.UseVisualStyleBackColor = False
        '
        'PN_BtnFA4
        '
        Me.PN_BtnFA4.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.PN_BtnFA4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.PN_BtnFA4.FlatAppearance.BorderSize = 0
        Me.PN_BtnFA4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.PN_BtnFA4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.PN_BtnFA4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BtnFA4.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.PN_BtnFA4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PN_BtnFA4.ForeColor = System.Drawing.Color.White
        Me.PN_BtnFA4.IconChar = FontAwesome.Sharp.IconChar.Undo
        Me.PN_BtnFA4.IconColor = System.Drawing.Color.White
        Me.PN_BtnFA4.IconSize = 24
        Me.PN_BtnFA4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PN_BtnFA4.Location = New System.Drawing.Point(324, 416)
        Me.PN_BtnFA4.Margin = New System.Windows.Forms.Padding(0)
        Me.PN_BtnFA4.Name = "PN_BtnFA4"
        Me.PN_BtnFA4.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.PN_BtnFA4.PN_BorderRadius = 4
        Me.PN_BtnFA4.PN_BorderSize = 1
        Me.PN_BtnFA4.PN_Checked = False
        Me.PN_BtnFA4.PN_ColorChecked = System.Drawing.Color.Empty
        Me.PN_BtnFA4.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.PN_BtnFA4.PN_IconColorHover = System.Drawing.Color.Empty
        Me.PN_BtnFA4.PN_IsCheck = False
        Me.PN_BtnFA4.Rotation = 0R
        Me.PN_BtnFA4.Size = New System.Drawing.Size(132, 38)
        Me.PN_BtnFA4.TabIndex = 196
        Me.PN_BtnFA4.Text = "Desfazer"
        Me.PN_BtnFA4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PN_BtnFA4.UseVisualStyleBackColor = False
        '
        'PN_BtnFA3
        '
        Me.PN_BtnFA3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PN_BtnFA3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.PN_BtnFA3.FlatAppearance.BorderSize = 0
        Me.PN_BtnFA3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.PN_BtnFA3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.PN_BtnFA3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BtnFA3.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.PN_BtnFA3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PN_BtnFA3.ForeColor = System.Drawing.Color.White
        Me.PN_BtnFA3.IconChar = FontAwesome.Sharp.IconChar.Undo
        Me.PN_BtnFA3.IconColor = System.Drawing.Color.White
        Me.PN_BtnFA3.IconSize = 14
        Me.PN_BtnFA3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PN_BtnFA3.Location = New System.Drawing.Point(526, 344)
        Me.PN_BtnFA3.Margin = New System.Windows.Forms.Padding(0)
        Me.PN_BtnFA3.Name = "PN_BtnFA3"
        Me.PN_BtnFA3.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.PN_BtnFA3.PN_BorderRadius = 4
        Me.PN_BtnFA3.PN_BorderSize = 1
        Me.PN_BtnFA3.PN_Checked = False
        Me.PN_BtnFA3.PN_ColorChecked = System.Drawing.Color.Empty
        Me.PN_BtnFA3.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.PN_BtnFA3.PN_IconColorHover = System.Drawing.Color.Empty
        Me.PN_BtnFA3.PN_IsCheck = False
        Me.PN_BtnFA3.Rotation = 0R
        Me.PN_BtnFA3.Size = New System.Drawing.Size(92, 24)
        Me.PN_BtnFA3.TabIndex = 195
        Me.PN_BtnFA3.Text = " Entrar"
        Me.PN_BtnFA3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PN_BtnFA3.UseVisualStyleBackColor = False
        '
        'PN_BtnFA2
        '
        Me.PN_BtnFA2.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.PN_BtnFA2.FlatAppearance.BorderColor = System.Drawing.Color.SeaGreen
        Me.PN_BtnFA2.FlatAppearance.BorderSize = 0
        Me.PN_BtnFA2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.PN_BtnFA2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.PN_BtnFA2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BtnFA2.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.PN_BtnFA2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PN_BtnFA2.ForeColor = System.Drawing.Color.White
        Me.PN_BtnFA2.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.PN_BtnFA2.IconColor = System.Drawing.Color.White
        Me.PN_BtnFA2.IconSize = 24
        Me.PN_BtnFA2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PN_BtnFA2.Location = New System.Drawing.Point(37, 416)
        Me.PN_BtnFA2.Margin = New System.Windows.Forms.Padding(0)
        Me.PN_BtnFA2.Name = "PN_BtnFA2"
        Me.PN_BtnFA2.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.PN_BtnFA2.PN_BorderRadius = 4
        Me.PN_BtnFA2.PN_BorderSize = 1
        Me.PN_BtnFA2.PN_Checked = False
        Me.PN_BtnFA2.PN_ColorChecked = System.Drawing.Color.Empty
        Me.PN_BtnFA2.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.PN_BtnFA2.PN_IconColorHover = System.Drawing.Color.Empty
        Me.PN_BtnFA2.PN_IsCheck = False
        Me.PN_BtnFA2.Rotation = 0R
        Me.PN_BtnFA2.Size = New System.Drawing.Size(132, 38)
        Me.PN_BtnFA2.TabIndex = 193
        Me.PN_BtnFA2.Text = "Salvar"
        Me.PN_BtnFA2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PN_BtnFA2.UseVisualStyleBackColor = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.Color.Silver
        Me.lblID.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblID.Location = New System.Drawing.Point(276, 40)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(27, 20)
        Me.lblID.TabIndex = 192
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'btnFindM
        '
        Me.btnFindM.BackColor = System.Drawing.Color.Transparent
        Me.btnFindM.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFindM.FlatAppearance.BorderSize = 0
        Me.btnFindM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFindM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFindM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindM.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFindM.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindM.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFindM.IconChar = FontAwesome.Sharp.IconChar.Search
        Me.btnFindM.IconColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFindM.IconSize = 24
        Me.btnFindM.Location = New System.Drawing.Point(713, 190)
        Me.btnFindM.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFindM.Name = "btnFindM"
        Me.btnFindM.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnFindM.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFindM.PN_BorderRadius = 0
        Me.btnFindM.PN_BorderSize = 0
        Me.btnFindM.PN_Checked = False
        Me.btnFindM.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFindM.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFindM.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFindM.PN_IsCheck = False
        Me.btnFindM.Rotation = 0R
        Me.btnFindM.Size = New System.Drawing.Size(30, 30)
        Me.btnFindM.TabIndex = 191
        Me.btnFindM.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindM.UseVisualStyleBackColor = False
        '
        'lblFabricante
        '
        Me.lblFabricante.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.lblFabricante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFabricante.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblFabricante.ForeColor = System.Drawing.Color.Black
        Me.lblFabricante.Location = New System.Drawing.Point(492, 196)
        Me.lblFabricante.Name = "lblFabricante"
        Me.lblFabricante.Size = New System.Drawing.Size(218, 24)
        Me.lblFabricante.TabIndex = 190
        Me.lblFabricante.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkGray
        Me.Label12.Location = New System.Drawing.Point(429, 181)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 15)
        Me.Label12.TabIndex = 189
        Me.Label12.Text = "Fabricante / Marca"
        '
        'txtFabricante
        '
        Me.txtFabricante.BackColor = System.Drawing.Color.Gainsboro
        Me.txtFabricante.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFabricante.Location = New System.Drawing.Point(432, 196)
        Me.txtFabricante.Margin = New System.Windows.Forms.Padding(6)
        Me.txtFabricante.MultiLineScroll = False
        Me.txtFabricante.Name = "txtFabricante"
        Me.txtFabricante.Password = False
        Me.txtFabricante.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtFabricante.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtFabricante.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtFabricante.Size = New System.Drawing.Size(59, 24)
        Me.txtFabricante.TabIndex = 6
        Me.txtFabricante.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnFindGI
        '
        Me.btnFindGI.BackColor = System.Drawing.Color.Transparent
        Me.btnFindGI.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFindGI.FlatAppearance.BorderSize = 0
        Me.btnFindGI.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFindGI.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFindGI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindGI.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFindGI.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindGI.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFindGI.IconChar = FontAwesome.Sharp.IconChar.Search
        Me.btnFindGI.IconColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFindGI.IconSize = 24
        Me.btnFindGI.Location = New System.Drawing.Point(375, 190)
        Me.btnFindGI.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFindGI.Name = "btnFindGI"
        Me.btnFindGI.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnFindGI.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFindGI.PN_BorderRadius = 0
        Me.btnFindGI.PN_BorderSize = 0
        Me.btnFindGI.PN_Checked = False
        Me.btnFindGI.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFindGI.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFindGI.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFindGI.PN_IsCheck = False
        Me.btnFindGI.Rotation = 0R
        Me.btnFindGI.Size = New System.Drawing.Size(30, 30)
        Me.btnFindGI.TabIndex = 187
        Me.btnFindGI.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindGI.UseVisualStyleBackColor = False
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.lblGrupo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblGrupo.ForeColor = System.Drawing.Color.Black
        Me.lblGrupo.Location = New System.Drawing.Point(116, 196)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(256, 24)
        Me.lblGrupo.TabIndex = 186
        Me.lblGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkGray
        Me.Label10.Location = New System.Drawing.Point(34, 181)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 15)
        Me.Label10.TabIndex = 185
        Me.Label10.Text = "Grupo Interno"
        '
        'txtGrupoInterno
        '
        Me.txtGrupoInterno.BackColor = System.Drawing.Color.Gainsboro
        Me.txtGrupoInterno.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrupoInterno.Location = New System.Drawing.Point(37, 196)
        Me.txtGrupoInterno.Margin = New System.Windows.Forms.Padding(6)
        Me.txtGrupoInterno.MultiLineScroll = False
        Me.txtGrupoInterno.Name = "txtGrupoInterno"
        Me.txtGrupoInterno.Password = False
        Me.txtGrupoInterno.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtGrupoInterno.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtGrupoInterno.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtGrupoInterno.Size = New System.Drawing.Size(78, 24)
        Me.txtGrupoInterno.TabIndex = 5
        Me.txtGrupoInterno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.Color.Transparent
        Me.btnFind.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFind.FlatAppearance.BorderSize = 0
        Me.btnFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFind.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFind.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFind.IconChar = FontAwesome.Sharp.IconChar.Search
        Me.btnFind.IconColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFind.IconSize = 42
        Me.btnFind.Location = New System.Drawing.Point(509, 102)
        Me.btnFind.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnFind.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFind.PN_BorderRadius = 0
        Me.btnFind.PN_BorderSize = 0
        Me.btnFind.PN_Checked = False
        Me.btnFind.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFind.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFind.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFind.PN_IsCheck = False
        Me.btnFind.Rotation = 0R
        Me.btnFind.Size = New System.Drawing.Size(44, 44)
        Me.btnFind.TabIndex = 183
        Me.btnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'btnFindNCM
        '
        Me.btnFindNCM.BackColor = System.Drawing.Color.Transparent
        Me.btnFindNCM.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFindNCM.FlatAppearance.BorderSize = 0
        Me.btnFindNCM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFindNCM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFindNCM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindNCM.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFindNCM.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindNCM.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFindNCM.IconChar = FontAwesome.Sharp.IconChar.Search
        Me.btnFindNCM.IconColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFindNCM.IconSize = 24
        Me.btnFindNCM.Location = New System.Drawing.Point(562, 259)
        Me.btnFindNCM.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFindNCM.Name = "btnFindNCM"
        Me.btnFindNCM.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnFindNCM.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFindNCM.PN_BorderRadius = 0
        Me.btnFindNCM.PN_BorderSize = 0
        Me.btnFindNCM.PN_Checked = False
        Me.btnFindNCM.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFindNCM.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFindNCM.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFindNCM.PN_IsCheck = False
        Me.btnFindNCM.Rotation = 0R
        Me.btnFindNCM.Size = New System.Drawing.Size(30, 30)
        Me.btnFindNCM.TabIndex = 182
        Me.btnFindNCM.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindNCM.UseVisualStyleBackColor = False
        '
        'lblNCM
        '
        Me.lblNCM.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.lblNCM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNCM.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblNCM.ForeColor = System.Drawing.Color.Black
        Me.lblNCM.Location = New System.Drawing.Point(304, 265)
        Me.lblNCM.Name = "lblNCM"
        Me.lblNCM.Size = New System.Drawing.Size(258, 24)
        Me.lblNCM.TabIndex = 181
        Me.lblNCM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkGray
        Me.Label7.Location = New System.Drawing.Point(218, 250)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 15)
        Me.Label7.TabIndex = 180
        Me.Label7.Text = "NCM"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkGray
        Me.Label8.Location = New System.Drawing.Point(34, 250)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 15)
        Me.Label8.TabIndex = 179
        Me.Label8.Text = "Tributação"
        '
        'txtNCM
        '
        Me.txtNCM.BackColor = System.Drawing.Color.Gainsboro
        Me.txtNCM.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNCM.Location = New System.Drawing.Point(221, 265)
        Me.txtNCM.Margin = New System.Windows.Forms.Padding(6)
        Me.txtNCM.MultiLineScroll = False
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Password = False
        Me.txtNCM.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtNCM.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtNCM.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtNCM.Size = New System.Drawing.Size(82, 24)
        Me.txtNCM.TabIndex = 8
        Me.txtNCM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTributacao
        '
        Me.cboTributacao.BackColor = System.Drawing.Color.White
        Me.cboTributacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTributacao.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboTributacao.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTributacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboTributacao.FormattingEnabled = True
        Me.cboTributacao.Location = New System.Drawing.Point(37, 265)
        Me.cboTributacao.Margin = New System.Windows.Forms.Padding(2)
        Me.cboTributacao.Name = "cboTributacao"
        Me.cboTributacao.Size = New System.Drawing.Size(164, 25)
        Me.cboTributacao.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkGray
        Me.Label6.Location = New System.Drawing.Point(34, 319)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 15)
        Me.Label6.TabIndex = 176
        Me.Label6.Text = "Observação"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(661, 108)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 15)
        Me.Label5.TabIndex = 175
        Me.Label5.Text = "Preço Venda"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(34, 43)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 15)
        Me.Label4.TabIndex = 174
        Me.Label4.Text = "Código Barras"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(594, 108)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 15)
        Me.Label1.TabIndex = 173
        Me.Label1.Text = "Unidade"
        '
        'txtObservacao
        '
        Me.txtObservacao.BackColor = System.Drawing.Color.Gainsboro
        Me.txtObservacao.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacao.Location = New System.Drawing.Point(37, 335)
        Me.txtObservacao.Margin = New System.Windows.Forms.Padding(6)
        Me.txtObservacao.MultiLineScroll = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Password = False
        Me.txtObservacao.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtObservacao.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtObservacao.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtObservacao.Size = New System.Drawing.Size(296, 47)
        Me.txtObservacao.TabIndex = 9
        Me.txtObservacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtPrecoVenda
        '
        Me.txtPrecoVenda.BackColor = System.Drawing.Color.Gainsboro
        Me.txtPrecoVenda.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecoVenda.Location = New System.Drawing.Point(664, 126)
        Me.txtPrecoVenda.Margin = New System.Windows.Forms.Padding(6)
        Me.txtPrecoVenda.MultiLineScroll = False
        Me.txtPrecoVenda.Name = "txtPrecoVenda"
        Me.txtPrecoVenda.Password = False
        Me.txtPrecoVenda.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtPrecoVenda.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtPrecoVenda.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtPrecoVenda.Size = New System.Drawing.Size(79, 24)
        Me.txtPrecoVenda.TabIndex = 4
        Me.txtPrecoVenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCodigoBarras
        '
        Me.txtCodigoBarras.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCodigoBarras.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoBarras.Location = New System.Drawing.Point(37, 61)
        Me.txtCodigoBarras.Margin = New System.Windows.Forms.Padding(6)
        Me.txtCodigoBarras.MultiLineScroll = False
        Me.txtCodigoBarras.Name = "txtCodigoBarras"
        Me.txtCodigoBarras.Password = False
        Me.txtCodigoBarras.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtCodigoBarras.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtCodigoBarras.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtCodigoBarras.Size = New System.Drawing.Size(123, 24)
        Me.txtCodigoBarras.TabIndex = 0
        Me.txtCodigoBarras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboUnidade
        '
        Me.cboUnidade.BackColor = System.Drawing.Color.White
        Me.cboUnidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnidade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboUnidade.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUnidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboUnidade.FormattingEnabled = True
        Me.cboUnidade.Items.AddRange(New Object() {"UN", "KG", "MT", "M2", "M3", "LT", "CX", "FD", "PÇ", "SC"})
        Me.cboUnidade.Location = New System.Drawing.Point(597, 126)
        Me.cboUnidade.Margin = New System.Windows.Forms.Padding(2)
        Me.cboUnidade.Name = "cboUnidade"
        Me.cboUnidade.Size = New System.Drawing.Size(51, 25)
        Me.cboUnidade.TabIndex = 3
        '
        'txtDescricao
        '
        Me.txtDescricao.BackColor = System.Drawing.Color.Gainsboro
        Me.txtDescricao.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(37, 126)
        Me.txtDescricao.Margin = New System.Windows.Forms.Padding(6)
        Me.txtDescricao.MultiLineScroll = False
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Password = False
        Me.txtDescricao.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtDescricao.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtDescricao.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtDescricao.Size = New System.Drawing.Size(466, 24)
        Me.txtDescricao.TabIndex = 2
        Me.txtDescricao.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtCodigoProduto
        '
        Me.txtCodigoProduto.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCodigoProduto.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoProduto.Location = New System.Drawing.Point(179, 61)
        Me.txtCodigoProduto.Margin = New System.Windows.Forms.Padding(6)
        Me.txtCodigoProduto.MultiLineScroll = False
        Me.txtCodigoProduto.Name = "txtCodigoProduto"
        Me.txtCodigoProduto.Password = False
        Me.txtCodigoProduto.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtCodigoProduto.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtCodigoProduto.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtCodigoProduto.Size = New System.Drawing.Size(66, 24)
        Me.txtCodigoProduto.TabIndex = 1
        Me.txtCodigoProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(176, 43)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 15)
        Me.Label2.TabIndex = 163
        Me.Label2.Text = "Código"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(34, 112)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(287, 15)
        Me.Label3.TabIndex = 164
        Me.Label3.Text = "Descrição (produto, marca, referência, modelo, peso)"
        '
        'chkAtivo
        '
        Me.chkAtivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Checked = True
        Me.chkAtivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAtivo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.chkAtivo.Location = New System.Drawing.Point(639, 17)
        Me.chkAtivo.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(120, 25)
        Me.chkAtivo.TabIndex = 162
        Me.chkAtivo.Text = "Produto ativo"
        Me.chkAtivo.UseVisualStyleBackColor = True
        '
        'pnlMenuL
        '
        Me.pnlMenuL.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.pnlMenuL.Controls.Add(Me.btnAVendas)
        Me.pnlMenuL.Controls.Add(Me.btnAReceber)
        Me.pnlMenuL.Controls.Add(Me.btnTitMenuH)
        Me.pnlMenuL.Controls.Add(Me.btnMFechar)
        Me.pnlMenuL.Controls.Add(Me.btnAOutros)
        Me.pnlMenuL.Controls.Add(Me.btnACadastro)
        Me.pnlMenuL.Controls.Add(Me.btnTitMenuL)
        Me.pnlMenuL.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenuL.Location = New System.Drawing.Point(0, 58)
        Me.pnlMenuL.Name = "pnlMenuL"
        Me.pnlMenuL.Size = New System.Drawing.Size(188, 491)
        Me.pnlMenuL.TabIndex = 10
        '
        'btnAVendas
        '
        Me.btnAVendas.BackColor = System.Drawing.Color.Transparent
        Me.btnAVendas.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAVendas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnAVendas.FlatAppearance.BorderSize = 0
        Me.btnAVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnAVendas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnAVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAVendas.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAVendas.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAVendas.ForeColor = System.Drawing.Color.White
        Me.btnAVendas.IconChar = FontAwesome.Sharp.IconChar.ShoppingCart
        Me.btnAVendas.IconColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAVendas.IconSize = 22
        Me.btnAVendas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAVendas.Location = New System.Drawing.Point(0, 182)
        Me.btnAVendas.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAVendas.Name = "btnAVendas"
        Me.btnAVendas.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAVendas.Rotation = 0R
        Me.btnAVendas.Size = New System.Drawing.Size(188, 30)
        Me.btnAVendas.TabIndex = 40
        Me.btnAVendas.Text = "Vendas"
        Me.btnAVendas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAVendas.UseVisualStyleBackColor = False
        '
        'btnAReceber
        '
        Me.btnAReceber.BackColor = System.Drawing.Color.Transparent
        Me.btnAReceber.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAReceber.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnAReceber.FlatAppearance.BorderSize = 0
        Me.btnAReceber.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btnAReceber.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnAReceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAReceber.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAReceber.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAReceber.ForeColor = System.Drawing.Color.White
        Me.btnAReceber.IconChar = FontAwesome.Sharp.IconChar.MoneyCheckAlt
        Me.btnAReceber.IconColor = System.Drawing.Color.MediumAquamarine
        Me.btnAReceber.IconSize = 22
        Me.btnAReceber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAReceber.Location = New System.Drawing.Point(0, 152)
        Me.btnAReceber.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAReceber.Name = "btnAReceber"
        Me.btnAReceber.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAReceber.Rotation = 0R
        Me.btnAReceber.Size = New System.Drawing.Size(188, 30)
        Me.btnAReceber.TabIndex = 39
        Me.btnAReceber.Text = "Receber"
        Me.btnAReceber.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAReceber.UseVisualStyleBackColor = False
        '
        'btnTitMenuH
        '
        Me.btnTitMenuH.BackColor = System.Drawing.Color.Transparent
        Me.btnTitMenuH.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTitMenuH.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnTitMenuH.FlatAppearance.BorderSize = 0
        Me.btnTitMenuH.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnTitMenuH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTitMenuH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTitMenuH.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnTitMenuH.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTitMenuH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnTitMenuH.IconChar = FontAwesome.Sharp.IconChar.WindowRestore
        Me.btnTitMenuH.IconColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnTitMenuH.IconSize = 28
        Me.btnTitMenuH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTitMenuH.Location = New System.Drawing.Point(0, 110)
        Me.btnTitMenuH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTitMenuH.Name = "btnTitMenuH"
        Me.btnTitMenuH.Rotation = 0R
        Me.btnTitMenuH.Size = New System.Drawing.Size(188, 42)
        Me.btnTitMenuH.TabIndex = 29
        Me.btnTitMenuH.Text = "Atalhos"
        Me.btnTitMenuH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTitMenuH.UseVisualStyleBackColor = False
        '
        'btnMFechar
        '
        Me.btnMFechar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMFechar.BackColor = System.Drawing.Color.Transparent
        Me.btnMFechar.FlatAppearance.BorderSize = 0
        Me.btnMFechar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnMFechar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.btnMFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMFechar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMFechar.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMFechar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnMFechar.IconChar = FontAwesome.Sharp.IconChar.Times
        Me.btnMFechar.IconColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnMFechar.IconSize = 24
        Me.btnMFechar.Location = New System.Drawing.Point(148, 6)
        Me.btnMFechar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMFechar.Name = "btnMFechar"
        Me.btnMFechar.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnMFechar.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnMFechar.PN_BorderRadius = 0
        Me.btnMFechar.PN_BorderSize = 0
        Me.btnMFechar.PN_Checked = False
        Me.btnMFechar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnMFechar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnMFechar.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnMFechar.PN_IsCheck = False
        Me.btnMFechar.Rotation = 0R
        Me.btnMFechar.Size = New System.Drawing.Size(30, 30)
        Me.btnMFechar.TabIndex = 28
        Me.btnMFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMFechar.UseVisualStyleBackColor = False
        Me.btnMFechar.Visible = False
        '
        'btnAOutros
        '
        Me.btnAOutros.BackColor = System.Drawing.Color.Transparent
        Me.btnAOutros.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAOutros.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAOutros.FlatAppearance.BorderSize = 0
        Me.btnAOutros.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnAOutros.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAOutros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAOutros.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAOutros.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAOutros.ForeColor = System.Drawing.Color.White
        Me.btnAOutros.IconChar = FontAwesome.Sharp.IconChar.Boxes
        Me.btnAOutros.IconColor = System.Drawing.Color.White
        Me.btnAOutros.IconSize = 24
        Me.btnAOutros.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAOutros.Location = New System.Drawing.Point(0, 76)
        Me.btnAOutros.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAOutros.Name = "btnAOutros"
        Me.btnAOutros.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAOutros.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAOutros.PN_BorderRadius = 0
        Me.btnAOutros.PN_BorderSize = 0
        Me.btnAOutros.PN_Checked = False
        Me.btnAOutros.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAOutros.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAOutros.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAOutros.PN_IsCheck = True
        Me.btnAOutros.Rotation = 0R
        Me.btnAOutros.Size = New System.Drawing.Size(188, 34)
        Me.btnAOutros.TabIndex = 10
        Me.btnAOutros.Text = "Outros"
        Me.btnAOutros.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAOutros.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAOutros.UseVisualStyleBackColor = False
        Me.btnAOutros.Visible = False
        '
        'btnACadastro
        '
        Me.btnACadastro.BackColor = System.Drawing.Color.Transparent
        Me.btnACadastro.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnACadastro.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnACadastro.FlatAppearance.BorderSize = 0
        Me.btnACadastro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnACadastro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnACadastro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnACadastro.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnACadastro.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnACadastro.ForeColor = System.Drawing.Color.White
        Me.btnACadastro.IconChar = FontAwesome.Sharp.IconChar.Edit
        Me.btnACadastro.IconColor = System.Drawing.Color.White
        Me.btnACadastro.IconSize = 24
        Me.btnACadastro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnACadastro.Location = New System.Drawing.Point(0, 42)
        Me.btnACadastro.Margin = New System.Windows.Forms.Padding(0)
        Me.btnACadastro.Name = "btnACadastro"
        Me.btnACadastro.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnACadastro.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnACadastro.PN_BorderRadius = 0
        Me.btnACadastro.PN_BorderSize = 0
        Me.btnACadastro.PN_Checked = False
        Me.btnACadastro.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnACadastro.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnACadastro.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnACadastro.PN_IsCheck = True
        Me.btnACadastro.Rotation = 0R
        Me.btnACadastro.Size = New System.Drawing.Size(188, 34)
        Me.btnACadastro.TabIndex = 9
        Me.btnACadastro.Text = "Cadastro"
        Me.btnACadastro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnACadastro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnACadastro.UseVisualStyleBackColor = False
        '
        'btnTitMenuL
        '
        Me.btnTitMenuL.BackColor = System.Drawing.Color.Transparent
        Me.btnTitMenuL.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTitMenuL.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.btnTitMenuL.FlatAppearance.BorderSize = 0
        Me.btnTitMenuL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnTitMenuL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTitMenuL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTitMenuL.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnTitMenuL.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTitMenuL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnTitMenuL.IconChar = FontAwesome.Sharp.IconChar.EllipsisV
        Me.btnTitMenuL.IconColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnTitMenuL.IconSize = 28
        Me.btnTitMenuL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTitMenuL.Location = New System.Drawing.Point(0, 0)
        Me.btnTitMenuL.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTitMenuL.Name = "btnTitMenuL"
        Me.btnTitMenuL.Rotation = 0R
        Me.btnTitMenuL.Size = New System.Drawing.Size(188, 42)
        Me.btnTitMenuL.TabIndex = 20
        Me.btnTitMenuL.Text = "Abas"
        Me.btnTitMenuL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTitMenuL.UseVisualStyleBackColor = False
        '
        'pnlBorda
        '
        Me.pnlBorda.BackColor = System.Drawing.Color.Silver
        Me.pnlBorda.Controls.Add(Me.pnlBody)
        Me.pnlBorda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorda.Location = New System.Drawing.Point(188, 58)
        Me.pnlBorda.Name = "pnlBorda"
        Me.pnlBorda.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlBorda.Size = New System.Drawing.Size(810, 491)
        Me.pnlBorda.TabIndex = 11
        '
        'btnExcluir
        '
        Me.btnExcluir.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnExcluir.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.btnExcluir.FlatAppearance.BorderSize = 0
        Me.btnExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.btnExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.btnExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcluir.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnExcluir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ForeColor = System.Drawing.Color.White
        Me.btnExcluir.IconChar = FontAwesome.Sharp.IconChar.TrashAlt
        Me.btnExcluir.IconColor = System.Drawing.Color.White
        Me.btnExcluir.IconSize = 24
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcluir.Location = New System.Drawing.Point(319, 217)
        Me.btnExcluir.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnExcluir.PN_BorderRadius = 4
        Me.btnExcluir.PN_BorderSize = 1
        Me.btnExcluir.PN_Checked = False
        Me.btnExcluir.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnExcluir.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnExcluir.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnExcluir.PN_IsCheck = False
        Me.btnExcluir.Rotation = 0R
        Me.btnExcluir.Size = New System.Drawing.Size(132, 38)
        Me.btnExcluir.TabIndex = 4583
        Me.btnExcluir.Text = "Excluir..."
        Me.btnExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'fCorAzul
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 549)
        Me.Controls.Add(Me.pnlBorda)
        Me.Controls.Add(Me.pnlMenuL)
        Me.Controls.Add(Me.pnlTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fCorAzul"
        Me.Text = "Form1"
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        Me.pnlBody.PerformLayout()
        Me.pnlMenuL.ResumeLayout(False)
        Me.pnlBorda.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTitulo As Panel
    Friend WithEvents btnMenuH As PN_BtnFA
    Friend WithEvents btnFlutuar As PN_BtnFA
    Friend WithEvents btnMin As PN_BtnFA
    Friend WithEvents lblTitulo As Label
    Friend WithEvents picIcon As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMax As PN_BtnFA
    Friend WithEvents btnFechar As PN_BtnFA
    Friend WithEvents pnlBody As Panel
    Friend WithEvents PN_BtnFA2 As PN_BtnFA
    Friend WithEvents lblID As Label
    Friend WithEvents btnFindM As PN_BtnFA
    Friend WithEvents lblFabricante As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents txtFabricante As PN_Text
    Friend WithEvents btnFindGI As PN_BtnFA
    Friend WithEvents lblGrupo As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtGrupoInterno As PN_Text
    Friend WithEvents btnFind As PN_BtnFA
    Friend WithEvents btnFindNCM As PN_BtnFA
    Friend WithEvents lblNCM As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtNCM As PN_Text
    Friend WithEvents cboTributacao As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtObservacao As PN_Text
    Friend WithEvents txtPrecoVenda As PN_Text
    Friend WithEvents txtCodigoBarras As PN_Text
    Friend WithEvents cboUnidade As ComboBox
    Friend WithEvents txtDescricao As PN_Text
    Friend WithEvents txtCodigoProduto As PN_Text
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents chkAtivo As CheckBox
    Friend WithEvents PN_BtnFA3 As PN_BtnFA
    Friend WithEvents PN_BtnFA4 As PN_BtnFA
    Friend WithEvents PN_BtnFA5 As PN_BtnFA
    Friend WithEvents btnEntrar As PN_BtnFA
    Friend WithEvents PN_BtnFA6 As PN_BtnFA
    Friend WithEvents pnlMenuL As Panel
    Friend WithEvents btnAVendas As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAReceber As FontAwesome.Sharp.IconButton
    Friend WithEvents btnTitMenuH As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMFechar As PN_BtnFA
    Friend WithEvents btnAOutros As PN_BtnFA
    Friend WithEvents btnACadastro As PN_BtnFA
    Friend WithEvents btnTitMenuL As FontAwesome.Sharp.IconButton
    Friend WithEvents pnlBorda As Panel
    Friend WithEvents btnExcluir As PN_BtnFA
End Class
