<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fUsuarios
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fUsuarios))
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.btnMenuH = New PN_BtnFA()
        Me.btnFlutuar = New PN_BtnFA()
        Me.btnMin = New PN_BtnFA()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.picIcon = New FontAwesome.Sharp.IconButton()
        Me.btnMax = New PN_BtnFA()
        Me.btnFechar = New PN_BtnFA()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.tabAbas = New PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnGravar = New PN_BtnFA()
        Me.cboSetor = New System.Windows.Forms.ComboBox()
        Me.btnDesfazer = New PN_BtnFA()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkVendedor = New System.Windows.Forms.CheckBox()
        Me.txtSenha = New PN_Text()
        Me.chkAdmin = New System.Windows.Forms.CheckBox()
        Me.chkGrupo = New System.Windows.Forms.CheckBox()
        Me.txtGrupo = New PN_Text()
        Me.btnFindGrupo = New PN_BtnFA()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grdAcessos = New System.Windows.Forms.DataGridView()
        Me.colbCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbSetor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbTela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbCodFuncao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbAcesso = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnClone = New PN_BtnFA()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnFindUsuarioC = New PN_BtnFA()
        Me.lblUsuarioC = New System.Windows.Forms.Label()
        Me.txtUsuarioC = New PN_Text()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboATela = New System.Windows.Forms.ComboBox()
        Me.btnAtualizar = New PN_BtnFA()
        Me.txtPesquisa = New PN_Text()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboASetor = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnASalvar = New PN_BtnFA()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblID = New System.Windows.Forms.Label()
        Me.chkAtivo = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnFindUsuario = New PN_BtnFA()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNome = New PN_Text()
        Me.txtCodUsuario = New PN_Text()
        Me.pnlMenuL = New System.Windows.Forms.Panel()
        Me.btnAReceber = New FontAwesome.Sharp.IconButton()
        Me.btnTitMenuH = New FontAwesome.Sharp.IconButton()
        Me.btnMFechar = New PN_BtnFA()
        Me.btnAAcessos = New PN_BtnFA()
        Me.btnACadastro = New PN_BtnFA()
        Me.btnTitMenuL = New FontAwesome.Sharp.IconButton()
        Me.pnlBorda = New System.Windows.Forms.Panel()
        Me.pnlTitulo.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.tabAbas.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdAcessos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.pnlTitulo.Size = New System.Drawing.Size(912, 58)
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
        Me.btnMenuH.IconChar = CType(61641, FontAwesome.Sharp.IconChar)
        Me.btnMenuH.IconColor = System.Drawing.Color.White
        Me.btnMenuH.IconSize = 32
        Me.btnMenuH.Location = New System.Drawing.Point(699, 0)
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
        Me.btnMenuH.Rotation = 0.0R
        Me.btnMenuH.Size = New System.Drawing.Size(41, 58)
        Me.btnMenuH.TabIndex = 7
        Me.btnMenuH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMenuH.UseVisualStyleBackColor = False
        Me.btnMenuH.Visible = False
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
        Me.btnFlutuar.IconChar = CType(62301, FontAwesome.Sharp.IconChar)
        Me.btnFlutuar.IconColor = System.Drawing.Color.White
        Me.btnFlutuar.IconSize = 32
        Me.btnFlutuar.Location = New System.Drawing.Point(740, 0)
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
        Me.btnFlutuar.Rotation = 0.0R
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
        Me.btnMin.IconChar = CType(61544, FontAwesome.Sharp.IconChar)
        Me.btnMin.IconColor = System.Drawing.Color.White
        Me.btnMin.IconSize = 32
        Me.btnMin.Location = New System.Drawing.Point(780, 0)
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
        Me.btnMin.Rotation = 0.0R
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
        Me.lblTitulo.Text = "Cadastro de Usuários"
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
        Me.picIcon.IconChar = CType(62145, FontAwesome.Sharp.IconChar)
        Me.picIcon.IconColor = System.Drawing.Color.White
        Me.picIcon.IconSize = 48
        Me.picIcon.Location = New System.Drawing.Point(0, 0)
        Me.picIcon.Margin = New System.Windows.Forms.Padding(0)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.picIcon.Rotation = 0.0R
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
        Me.btnMax.IconChar = CType(62160, FontAwesome.Sharp.IconChar)
        Me.btnMax.IconColor = System.Drawing.Color.White
        Me.btnMax.IconSize = 32
        Me.btnMax.Location = New System.Drawing.Point(822, 0)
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
        Me.btnMax.Rotation = 0.0R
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
        Me.btnFechar.IconChar = CType(61527, FontAwesome.Sharp.IconChar)
        Me.btnFechar.IconColor = System.Drawing.Color.White
        Me.btnFechar.IconSize = 42
        Me.btnFechar.Location = New System.Drawing.Point(858, 0)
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
        Me.btnFechar.Rotation = 0.0R
        Me.btnFechar.Size = New System.Drawing.Size(54, 58)
        Me.btnFechar.TabIndex = 2
        Me.btnFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFechar.UseVisualStyleBackColor = False
        '
        'pnlBody
        '
        Me.pnlBody.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlBody.Controls.Add(Me.tabAbas)
        Me.pnlBody.Controls.Add(Me.Panel2)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlBody.Location = New System.Drawing.Point(1, 1)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(722, 340)
        Me.pnlBody.TabIndex = 8
        '
        'tabAbas
        '
        Me.tabAbas.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabAbas.Controls.Add(Me.TabPage1)
        Me.tabAbas.Controls.Add(Me.TabPage2)
        Me.tabAbas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAbas.Location = New System.Drawing.Point(0, 87)
        Me.tabAbas.Name = "tabAbas"
        Me.tabAbas.SelectedIndex = 0
        Me.tabAbas.Size = New System.Drawing.Size(722, 253)
        Me.tabAbas.TabIndex = 334
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.btnGravar)
        Me.TabPage1.Controls.Add(Me.cboSetor)
        Me.TabPage1.Controls.Add(Me.btnDesfazer)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.chkVendedor)
        Me.TabPage1.Controls.Add(Me.txtSenha)
        Me.TabPage1.Controls.Add(Me.chkAdmin)
        Me.TabPage1.Controls.Add(Me.chkGrupo)
        Me.TabPage1.Controls.Add(Me.txtGrupo)
        Me.TabPage1.Controls.Add(Me.btnFindGrupo)
        Me.TabPage1.Controls.Add(Me.lblGrupo)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(722, 240)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkGray
        Me.Label10.Location = New System.Drawing.Point(49, 21)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 15)
        Me.Label10.TabIndex = 208
        Me.Label10.Text = "Grupo de usuários"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(49, 111)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 15)
        Me.Label4.TabIndex = 333
        Me.Label4.Text = "Setor inicial"
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnGravar.FlatAppearance.BorderColor = System.Drawing.Color.SeaGreen
        Me.btnGravar.FlatAppearance.BorderSize = 0
        Me.btnGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnGravar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.IconChar = CType(61452, FontAwesome.Sharp.IconChar)
        Me.btnGravar.IconColor = System.Drawing.Color.White
        Me.btnGravar.IconSize = 24
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.Location = New System.Drawing.Point(218, 190)
        Me.btnGravar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnGravar.PN_BorderRadius = 4
        Me.btnGravar.PN_BorderSize = 1
        Me.btnGravar.PN_Checked = False
        Me.btnGravar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnGravar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnGravar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnGravar.PN_IsCheck = False
        Me.btnGravar.Rotation = 0.0R
        Me.btnGravar.Size = New System.Drawing.Size(132, 38)
        Me.btnGravar.TabIndex = 193
        Me.btnGravar.Text = "Salvar"
        Me.btnGravar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'cboSetor
        '
        Me.cboSetor.BackColor = System.Drawing.Color.White
        Me.cboSetor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSetor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboSetor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSetor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboSetor.FormattingEnabled = True
        Me.cboSetor.Items.AddRange(New Object() {"Administrativo", "Financeiro", "Vendas", "Caixa", "Estoque", "Recargas", "Serviços"})
        Me.cboSetor.Location = New System.Drawing.Point(52, 129)
        Me.cboSetor.Margin = New System.Windows.Forms.Padding(2)
        Me.cboSetor.Name = "cboSetor"
        Me.cboSetor.Size = New System.Drawing.Size(134, 25)
        Me.cboSetor.TabIndex = 332
        '
        'btnDesfazer
        '
        Me.btnDesfazer.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(72, Byte), Integer))
        Me.btnDesfazer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.btnDesfazer.FlatAppearance.BorderSize = 0
        Me.btnDesfazer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnDesfazer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.btnDesfazer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesfazer.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnDesfazer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesfazer.ForeColor = System.Drawing.Color.White
        Me.btnDesfazer.IconChar = CType(61666, FontAwesome.Sharp.IconChar)
        Me.btnDesfazer.IconColor = System.Drawing.Color.White
        Me.btnDesfazer.IconSize = 24
        Me.btnDesfazer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDesfazer.Location = New System.Drawing.Point(367, 190)
        Me.btnDesfazer.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDesfazer.Name = "btnDesfazer"
        Me.btnDesfazer.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnDesfazer.PN_BorderRadius = 4
        Me.btnDesfazer.PN_BorderSize = 1
        Me.btnDesfazer.PN_Checked = False
        Me.btnDesfazer.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnDesfazer.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnDesfazer.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnDesfazer.PN_IsCheck = False
        Me.btnDesfazer.Rotation = 0.0R
        Me.btnDesfazer.Size = New System.Drawing.Size(132, 38)
        Me.btnDesfazer.TabIndex = 197
        Me.btnDesfazer.Text = "Desfazer"
        Me.btnDesfazer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDesfazer.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(202, 111)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 15)
        Me.Label5.TabIndex = 213
        Me.Label5.Text = "Senha inicial"
        '
        'chkVendedor
        '
        Me.chkVendedor.AutoSize = True
        Me.chkVendedor.Checked = True
        Me.chkVendedor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVendedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkVendedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVendedor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.chkVendedor.Location = New System.Drawing.Point(453, 61)
        Me.chkVendedor.Margin = New System.Windows.Forms.Padding(2)
        Me.chkVendedor.Name = "chkVendedor"
        Me.chkVendedor.Size = New System.Drawing.Size(93, 25)
        Me.chkVendedor.TabIndex = 205
        Me.chkVendedor.Text = "Vendedor"
        Me.chkVendedor.UseVisualStyleBackColor = True
        '
        'txtSenha
        '
        Me.txtSenha.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSenha.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.Location = New System.Drawing.Point(205, 128)
        Me.txtSenha.Margin = New System.Windows.Forms.Padding(6)
        Me.txtSenha.MultiLineScroll = False
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Password = True
        Me.txtSenha.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtSenha.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtSenha.PNFormato = PN_Text.TextFormato.PString
        Me.txtSenha.Size = New System.Drawing.Size(79, 24)
        Me.txtSenha.TabIndex = 212
        Me.txtSenha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAdmin
        '
        Me.chkAdmin.AutoSize = True
        Me.chkAdmin.Checked = True
        Me.chkAdmin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAdmin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.chkAdmin.Location = New System.Drawing.Point(453, 32)
        Me.chkAdmin.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(126, 25)
        Me.chkAdmin.TabIndex = 206
        Me.chkAdmin.Text = "Administrador"
        Me.chkAdmin.UseVisualStyleBackColor = True
        '
        'chkGrupo
        '
        Me.chkGrupo.AutoSize = True
        Me.chkGrupo.Enabled = False
        Me.chkGrupo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkGrupo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGrupo.ForeColor = System.Drawing.Color.Silver
        Me.chkGrupo.Location = New System.Drawing.Point(97, 70)
        Me.chkGrupo.Margin = New System.Windows.Forms.Padding(2)
        Me.chkGrupo.Name = "chkGrupo"
        Me.chkGrupo.Size = New System.Drawing.Size(219, 25)
        Me.chkGrupo.TabIndex = 211
        Me.chkGrupo.Text = "Utilizar acessos deste grupo"
        Me.chkGrupo.UseVisualStyleBackColor = True
        Me.chkGrupo.Visible = False
        '
        'txtGrupo
        '
        Me.txtGrupo.BackColor = System.Drawing.Color.Gainsboro
        Me.txtGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrupo.Location = New System.Drawing.Point(52, 38)
        Me.txtGrupo.Margin = New System.Windows.Forms.Padding(6)
        Me.txtGrupo.MultiLineScroll = False
        Me.txtGrupo.Name = "txtGrupo"
        Me.txtGrupo.Password = False
        Me.txtGrupo.PN_BackColorText = System.Drawing.Color.White
        Me.txtGrupo.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtGrupo.PNFormato = PN_Text.TextFormato.PString
        Me.txtGrupo.Size = New System.Drawing.Size(78, 24)
        Me.txtGrupo.TabIndex = 207
        Me.txtGrupo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnFindGrupo
        '
        Me.btnFindGrupo.BackColor = System.Drawing.Color.Transparent
        Me.btnFindGrupo.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFindGrupo.FlatAppearance.BorderSize = 0
        Me.btnFindGrupo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFindGrupo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFindGrupo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindGrupo.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFindGrupo.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindGrupo.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFindGrupo.IconChar = CType(61442, FontAwesome.Sharp.IconChar)
        Me.btnFindGrupo.IconColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFindGrupo.IconSize = 24
        Me.btnFindGrupo.Location = New System.Drawing.Point(391, 32)
        Me.btnFindGrupo.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFindGrupo.Name = "btnFindGrupo"
        Me.btnFindGrupo.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnFindGrupo.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFindGrupo.PN_BorderRadius = 0
        Me.btnFindGrupo.PN_BorderSize = 0
        Me.btnFindGrupo.PN_Checked = False
        Me.btnFindGrupo.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFindGrupo.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFindGrupo.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFindGrupo.PN_IsCheck = False
        Me.btnFindGrupo.Rotation = 0.0R
        Me.btnFindGrupo.Size = New System.Drawing.Size(30, 30)
        Me.btnFindGrupo.TabIndex = 210
        Me.btnFindGrupo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindGrupo.UseVisualStyleBackColor = False
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.lblGrupo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblGrupo.ForeColor = System.Drawing.Color.Black
        Me.lblGrupo.Location = New System.Drawing.Point(132, 38)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(256, 24)
        Me.lblGrupo.TabIndex = 209
        Me.lblGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.grdAcessos)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me.TabPage2.Size = New System.Drawing.Size(722, 240)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'grdAcessos
        '
        Me.grdAcessos.AllowUserToAddRows = False
        Me.grdAcessos.AllowUserToDeleteRows = False
        Me.grdAcessos.AllowUserToResizeRows = False
        Me.grdAcessos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.grdAcessos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdAcessos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.grdAcessos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(176, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(176, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAcessos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAcessos.ColumnHeadersHeight = 35
        Me.grdAcessos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdAcessos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbCodigo, Me.colbSetor, Me.colbTela, Me.colbCodFuncao, Me.colbDescricao, Me.colbAcesso})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAcessos.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdAcessos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAcessos.EnableHeadersVisualStyles = False
        Me.grdAcessos.GridColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.grdAcessos.Location = New System.Drawing.Point(30, 123)
        Me.grdAcessos.MultiSelect = False
        Me.grdAcessos.Name = "grdAcessos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAcessos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAcessos.RowHeadersVisible = False
        Me.grdAcessos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.5!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAcessos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdAcessos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAcessos.RowTemplate.Height = 28
        Me.grdAcessos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdAcessos.ShowEditingIcon = False
        Me.grdAcessos.Size = New System.Drawing.Size(662, 54)
        Me.grdAcessos.TabIndex = 4628
        '
        'colbCodigo
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colbCodigo.DefaultCellStyle = DataGridViewCellStyle5
        Me.colbCodigo.HeaderText = "Código"
        Me.colbCodigo.Name = "colbCodigo"
        Me.colbCodigo.Visible = False
        Me.colbCodigo.Width = 90
        '
        'colbSetor
        '
        Me.colbSetor.DataPropertyName = "Setor"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colbSetor.DefaultCellStyle = DataGridViewCellStyle6
        Me.colbSetor.HeaderText = "Setor"
        Me.colbSetor.Name = "colbSetor"
        Me.colbSetor.ReadOnly = True
        Me.colbSetor.Visible = False
        Me.colbSetor.Width = 60
        '
        'colbTela
        '
        Me.colbTela.DataPropertyName = "NomeTela"
        Me.colbTela.HeaderText = "Tela"
        Me.colbTela.Name = "colbTela"
        Me.colbTela.ReadOnly = True
        Me.colbTela.Width = 180
        '
        'colbCodFuncao
        '
        Me.colbCodFuncao.DataPropertyName = "CodigoFuncao"
        Me.colbCodFuncao.HeaderText = "Código Função"
        Me.colbCodFuncao.Name = "colbCodFuncao"
        Me.colbCodFuncao.Visible = False
        '
        'colbDescricao
        '
        Me.colbDescricao.DataPropertyName = "Descricao"
        Me.colbDescricao.HeaderText = "Descrição"
        Me.colbDescricao.Name = "colbDescricao"
        Me.colbDescricao.ReadOnly = True
        Me.colbDescricao.Width = 400
        '
        'colbAcesso
        '
        Me.colbAcesso.HeaderText = "Acesso"
        Me.colbAcesso.Name = "colbAcesso"
        Me.colbAcesso.Width = 60
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.btnClone)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.btnFindUsuarioC)
        Me.Panel3.Controls.Add(Me.lblUsuarioC)
        Me.Panel3.Controls.Add(Me.txtUsuarioC)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.cboATela)
        Me.Panel3.Controls.Add(Me.btnAtualizar)
        Me.Panel3.Controls.Add(Me.txtPesquisa)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.cboASetor)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(30, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Panel3.Size = New System.Drawing.Size(662, 120)
        Me.Panel3.TabIndex = 4634
        '
        'btnClone
        '
        Me.btnClone.BackColor = System.Drawing.Color.Transparent
        Me.btnClone.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnClone.FlatAppearance.BorderSize = 0
        Me.btnClone.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnClone.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnClone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClone.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnClone.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClone.ForeColor = System.Drawing.SystemColors.Control
        Me.btnClone.IconChar = CType(62720, FontAwesome.Sharp.IconChar)
        Me.btnClone.IconColor = System.Drawing.Color.DimGray
        Me.btnClone.IconSize = 34
        Me.btnClone.Location = New System.Drawing.Point(114, 70)
        Me.btnClone.Margin = New System.Windows.Forms.Padding(0)
        Me.btnClone.Name = "btnClone"
        Me.btnClone.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnClone.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnClone.PN_BorderRadius = 0
        Me.btnClone.PN_BorderSize = 0
        Me.btnClone.PN_Checked = False
        Me.btnClone.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnClone.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnClone.PN_IconColorHover = System.Drawing.Color.DimGray
        Me.btnClone.PN_IsCheck = False
        Me.btnClone.Rotation = 0.0R
        Me.btnClone.Size = New System.Drawing.Size(30, 30)
        Me.btnClone.TabIndex = 4636
        Me.btnClone.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClone.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkGray
        Me.Label17.Location = New System.Drawing.Point(149, 61)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(115, 15)
        Me.Label17.TabIndex = 4633
        Me.Label17.Text = "Clonar deste usuário"
        '
        'btnFindUsuarioC
        '
        Me.btnFindUsuarioC.BackColor = System.Drawing.Color.Transparent
        Me.btnFindUsuarioC.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFindUsuarioC.FlatAppearance.BorderSize = 0
        Me.btnFindUsuarioC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFindUsuarioC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFindUsuarioC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindUsuarioC.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFindUsuarioC.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindUsuarioC.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFindUsuarioC.IconChar = CType(61442, FontAwesome.Sharp.IconChar)
        Me.btnFindUsuarioC.IconColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFindUsuarioC.IconSize = 24
        Me.btnFindUsuarioC.Location = New System.Drawing.Point(416, 70)
        Me.btnFindUsuarioC.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFindUsuarioC.Name = "btnFindUsuarioC"
        Me.btnFindUsuarioC.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnFindUsuarioC.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFindUsuarioC.PN_BorderRadius = 0
        Me.btnFindUsuarioC.PN_BorderSize = 0
        Me.btnFindUsuarioC.PN_Checked = False
        Me.btnFindUsuarioC.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFindUsuarioC.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFindUsuarioC.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFindUsuarioC.PN_IsCheck = False
        Me.btnFindUsuarioC.Rotation = 0.0R
        Me.btnFindUsuarioC.Size = New System.Drawing.Size(30, 30)
        Me.btnFindUsuarioC.TabIndex = 4635
        Me.btnFindUsuarioC.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindUsuarioC.UseVisualStyleBackColor = False
        '
        'lblUsuarioC
        '
        Me.lblUsuarioC.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.lblUsuarioC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblUsuarioC.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblUsuarioC.ForeColor = System.Drawing.Color.Black
        Me.lblUsuarioC.Location = New System.Drawing.Point(197, 77)
        Me.lblUsuarioC.Name = "lblUsuarioC"
        Me.lblUsuarioC.Size = New System.Drawing.Size(216, 24)
        Me.lblUsuarioC.TabIndex = 4634
        Me.lblUsuarioC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUsuarioC
        '
        Me.txtUsuarioC.BackColor = System.Drawing.Color.Gainsboro
        Me.txtUsuarioC.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuarioC.Location = New System.Drawing.Point(151, 77)
        Me.txtUsuarioC.Margin = New System.Windows.Forms.Padding(6)
        Me.txtUsuarioC.MultiLineScroll = False
        Me.txtUsuarioC.Name = "txtUsuarioC"
        Me.txtUsuarioC.Password = False
        Me.txtUsuarioC.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtUsuarioC.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtUsuarioC.PNFormato = PN_Text.TextFormato.PInteiro
        Me.txtUsuarioC.Size = New System.Drawing.Size(44, 24)
        Me.txtUsuarioC.TabIndex = 4632
        Me.txtUsuarioC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(10, 18)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label6.Size = New System.Drawing.Size(78, 29)
        Me.Label6.TabIndex = 339
        Me.Label6.Text = "Acessos"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cboATela
        '
        Me.cboATela.BackColor = System.Drawing.Color.White
        Me.cboATela.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboATela.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboATela.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboATela.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboATela.FormattingEnabled = True
        Me.cboATela.Location = New System.Drawing.Point(251, 24)
        Me.cboATela.Margin = New System.Windows.Forms.Padding(2)
        Me.cboATela.Name = "cboATela"
        Me.cboATela.Size = New System.Drawing.Size(195, 25)
        Me.cboATela.TabIndex = 344
        '
        'btnAtualizar
        '
        Me.btnAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnAtualizar.FlatAppearance.BorderSize = 0
        Me.btnAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtualizar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAtualizar.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtualizar.ForeColor = System.Drawing.SystemColors.Control
        Me.btnAtualizar.IconChar = CType(61473, FontAwesome.Sharp.IconChar)
        Me.btnAtualizar.IconColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAtualizar.IconSize = 24
        Me.btnAtualizar.Location = New System.Drawing.Point(629, 18)
        Me.btnAtualizar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnAtualizar.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.PN_BorderRadius = 0
        Me.btnAtualizar.PN_BorderSize = 0
        Me.btnAtualizar.PN_Checked = False
        Me.btnAtualizar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnAtualizar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnAtualizar.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnAtualizar.PN_IsCheck = False
        Me.btnAtualizar.Rotation = 0.0R
        Me.btnAtualizar.Size = New System.Drawing.Size(30, 30)
        Me.btnAtualizar.TabIndex = 4629
        Me.btnAtualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAtualizar.UseVisualStyleBackColor = False
        '
        'txtPesquisa
        '
        Me.txtPesquisa.BackColor = System.Drawing.Color.Gainsboro
        Me.txtPesquisa.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesquisa.Location = New System.Drawing.Point(483, 24)
        Me.txtPesquisa.Margin = New System.Windows.Forms.Padding(6)
        Me.txtPesquisa.MultiLineScroll = False
        Me.txtPesquisa.Name = "txtPesquisa"
        Me.txtPesquisa.Password = False
        Me.txtPesquisa.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtPesquisa.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtPesquisa.PNFormato = PN_Text.TextFormato.PString
        Me.txtPesquisa.Size = New System.Drawing.Size(140, 24)
        Me.txtPesquisa.TabIndex = 4630
        Me.txtPesquisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkGray
        Me.Label7.Location = New System.Drawing.Point(248, 7)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 15)
        Me.Label7.TabIndex = 343
        Me.Label7.Text = "Tela"
        '
        'cboASetor
        '
        Me.cboASetor.BackColor = System.Drawing.Color.White
        Me.cboASetor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASetor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboASetor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboASetor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboASetor.FormattingEnabled = True
        Me.cboASetor.Location = New System.Drawing.Point(106, 24)
        Me.cboASetor.Margin = New System.Windows.Forms.Padding(2)
        Me.cboASetor.Name = "cboASetor"
        Me.cboASetor.Size = New System.Drawing.Size(134, 25)
        Me.cboASetor.TabIndex = 342
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(103, 7)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 15)
        Me.Label1.TabIndex = 341
        Me.Label1.Text = "Setor"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkGray
        Me.Label8.Location = New System.Drawing.Point(480, 7)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 15)
        Me.Label8.TabIndex = 4631
        Me.Label8.Text = "Pesquisar"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnASalvar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(30, 177)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Panel1.Size = New System.Drawing.Size(662, 60)
        Me.Panel1.TabIndex = 4633
        '
        'btnASalvar
        '
        Me.btnASalvar.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnASalvar.FlatAppearance.BorderColor = System.Drawing.Color.SeaGreen
        Me.btnASalvar.FlatAppearance.BorderSize = 0
        Me.btnASalvar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnASalvar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.btnASalvar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnASalvar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnASalvar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnASalvar.ForeColor = System.Drawing.Color.White
        Me.btnASalvar.IconChar = CType(61452, FontAwesome.Sharp.IconChar)
        Me.btnASalvar.IconColor = System.Drawing.Color.White
        Me.btnASalvar.IconSize = 24
        Me.btnASalvar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnASalvar.Location = New System.Drawing.Point(260, 10)
        Me.btnASalvar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnASalvar.Name = "btnASalvar"
        Me.btnASalvar.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnASalvar.PN_BorderRadius = 4
        Me.btnASalvar.PN_BorderSize = 1
        Me.btnASalvar.PN_Checked = False
        Me.btnASalvar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnASalvar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnASalvar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnASalvar.PN_IsCheck = False
        Me.btnASalvar.Rotation = 0.0R
        Me.btnASalvar.Size = New System.Drawing.Size(132, 38)
        Me.btnASalvar.TabIndex = 4632
        Me.btnASalvar.Text = "Salvar"
        Me.btnASalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnASalvar.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.lblID)
        Me.Panel2.Controls.Add(Me.chkAtivo)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.btnFindUsuario)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtNome)
        Me.Panel2.Controls.Add(Me.txtCodUsuario)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(722, 87)
        Me.Panel2.TabIndex = 335
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.Color.Silver
        Me.lblID.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblID.Location = New System.Drawing.Point(3, 18)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(27, 20)
        Me.lblID.TabIndex = 192
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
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
        Me.chkAtivo.Location = New System.Drawing.Point(591, 18)
        Me.chkAtivo.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(118, 25)
        Me.chkAtivo.TabIndex = 162
        Me.chkAtivo.Text = "Usuário ativo"
        Me.chkAtivo.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(129, 35)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 15)
        Me.Label3.TabIndex = 164
        Me.Label3.Text = "Nome"
        '
        'btnFindUsuario
        '
        Me.btnFindUsuario.BackColor = System.Drawing.Color.Transparent
        Me.btnFindUsuario.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFindUsuario.FlatAppearance.BorderSize = 0
        Me.btnFindUsuario.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFindUsuario.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFindUsuario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindUsuario.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnFindUsuario.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindUsuario.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFindUsuario.IconChar = CType(61442, FontAwesome.Sharp.IconChar)
        Me.btnFindUsuario.IconColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFindUsuario.IconSize = 42
        Me.btnFindUsuario.Location = New System.Drawing.Point(501, 40)
        Me.btnFindUsuario.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFindUsuario.Name = "btnFindUsuario"
        Me.btnFindUsuario.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.btnFindUsuario.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnFindUsuario.PN_BorderRadius = 0
        Me.btnFindUsuario.PN_BorderSize = 0
        Me.btnFindUsuario.PN_Checked = False
        Me.btnFindUsuario.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnFindUsuario.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnFindUsuario.PN_IconColorHover = System.Drawing.Color.DarkOrange
        Me.btnFindUsuario.PN_IsCheck = False
        Me.btnFindUsuario.Rotation = 0.0R
        Me.btnFindUsuario.Size = New System.Drawing.Size(44, 44)
        Me.btnFindUsuario.TabIndex = 183
        Me.btnFindUsuario.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindUsuario.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(49, 36)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 15)
        Me.Label2.TabIndex = 163
        Me.Label2.Text = "Código"
        '
        'txtNome
        '
        Me.txtNome.BackColor = System.Drawing.Color.Gainsboro
        Me.txtNome.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(132, 53)
        Me.txtNome.Margin = New System.Windows.Forms.Padding(6)
        Me.txtNome.MultiLineScroll = False
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Password = False
        Me.txtNome.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtNome.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtNome.PNFormato = PN_Text.TextFormato.PString
        Me.txtNome.Size = New System.Drawing.Size(355, 24)
        Me.txtNome.TabIndex = 2
        Me.txtNome.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtCodUsuario
        '
        Me.txtCodUsuario.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCodUsuario.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodUsuario.Location = New System.Drawing.Point(52, 53)
        Me.txtCodUsuario.Margin = New System.Windows.Forms.Padding(6)
        Me.txtCodUsuario.MultiLineScroll = False
        Me.txtCodUsuario.Name = "txtCodUsuario"
        Me.txtCodUsuario.Password = False
        Me.txtCodUsuario.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtCodUsuario.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtCodUsuario.PNFormato = PN_Text.TextFormato.PString
        Me.txtCodUsuario.Size = New System.Drawing.Size(66, 24)
        Me.txtCodUsuario.TabIndex = 1
        Me.txtCodUsuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlMenuL
        '
        Me.pnlMenuL.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.pnlMenuL.Controls.Add(Me.btnAReceber)
        Me.pnlMenuL.Controls.Add(Me.btnTitMenuH)
        Me.pnlMenuL.Controls.Add(Me.btnMFechar)
        Me.pnlMenuL.Controls.Add(Me.btnAAcessos)
        Me.pnlMenuL.Controls.Add(Me.btnACadastro)
        Me.pnlMenuL.Controls.Add(Me.btnTitMenuL)
        Me.pnlMenuL.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenuL.Location = New System.Drawing.Point(0, 58)
        Me.pnlMenuL.Name = "pnlMenuL"
        Me.pnlMenuL.Size = New System.Drawing.Size(188, 342)
        Me.pnlMenuL.TabIndex = 10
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
        Me.btnAReceber.IconChar = CType(62781, FontAwesome.Sharp.IconChar)
        Me.btnAReceber.IconColor = System.Drawing.Color.MediumAquamarine
        Me.btnAReceber.IconSize = 22
        Me.btnAReceber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAReceber.Location = New System.Drawing.Point(0, 152)
        Me.btnAReceber.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAReceber.Name = "btnAReceber"
        Me.btnAReceber.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAReceber.Rotation = 0.0R
        Me.btnAReceber.Size = New System.Drawing.Size(188, 30)
        Me.btnAReceber.TabIndex = 39
        Me.btnAReceber.Text = "Logs"
        Me.btnAReceber.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAReceber.UseVisualStyleBackColor = False
        Me.btnAReceber.Visible = False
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
        Me.btnTitMenuH.IconChar = CType(62162, FontAwesome.Sharp.IconChar)
        Me.btnTitMenuH.IconColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnTitMenuH.IconSize = 28
        Me.btnTitMenuH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTitMenuH.Location = New System.Drawing.Point(0, 110)
        Me.btnTitMenuH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTitMenuH.Name = "btnTitMenuH"
        Me.btnTitMenuH.Rotation = 0.0R
        Me.btnTitMenuH.Size = New System.Drawing.Size(188, 42)
        Me.btnTitMenuH.TabIndex = 29
        Me.btnTitMenuH.Text = "Atalhos"
        Me.btnTitMenuH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTitMenuH.UseVisualStyleBackColor = False
        Me.btnTitMenuH.Visible = False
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
        Me.btnMFechar.IconChar = CType(61453, FontAwesome.Sharp.IconChar)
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
        Me.btnMFechar.Rotation = 0.0R
        Me.btnMFechar.Size = New System.Drawing.Size(30, 30)
        Me.btnMFechar.TabIndex = 28
        Me.btnMFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMFechar.UseVisualStyleBackColor = False
        Me.btnMFechar.Visible = False
        '
        'btnAAcessos
        '
        Me.btnAAcessos.BackColor = System.Drawing.Color.Transparent
        Me.btnAAcessos.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAAcessos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAAcessos.FlatAppearance.BorderSize = 0
        Me.btnAAcessos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnAAcessos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAAcessos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAAcessos.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAAcessos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAAcessos.ForeColor = System.Drawing.Color.White
        Me.btnAAcessos.IconChar = CType(61758, FontAwesome.Sharp.IconChar)
        Me.btnAAcessos.IconColor = System.Drawing.Color.White
        Me.btnAAcessos.IconSize = 24
        Me.btnAAcessos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAAcessos.Location = New System.Drawing.Point(0, 76)
        Me.btnAAcessos.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAAcessos.Name = "btnAAcessos"
        Me.btnAAcessos.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAAcessos.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAAcessos.PN_BorderRadius = 0
        Me.btnAAcessos.PN_BorderSize = 0
        Me.btnAAcessos.PN_Checked = False
        Me.btnAAcessos.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAAcessos.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAAcessos.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAAcessos.PN_IsCheck = True
        Me.btnAAcessos.Rotation = 0.0R
        Me.btnAAcessos.Size = New System.Drawing.Size(188, 34)
        Me.btnAAcessos.TabIndex = 10
        Me.btnAAcessos.Text = "Acessos"
        Me.btnAAcessos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAAcessos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAAcessos.UseVisualStyleBackColor = False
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
        Me.btnACadastro.IconChar = CType(61508, FontAwesome.Sharp.IconChar)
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
        Me.btnACadastro.Rotation = 0.0R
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
        Me.btnTitMenuL.IconChar = CType(61762, FontAwesome.Sharp.IconChar)
        Me.btnTitMenuL.IconColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnTitMenuL.IconSize = 28
        Me.btnTitMenuL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTitMenuL.Location = New System.Drawing.Point(0, 0)
        Me.btnTitMenuL.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTitMenuL.Name = "btnTitMenuL"
        Me.btnTitMenuL.Rotation = 0.0R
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
        Me.pnlBorda.Size = New System.Drawing.Size(724, 342)
        Me.pnlBorda.TabIndex = 11
        '
        'fUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 400)
        Me.Controls.Add(Me.pnlBorda)
        Me.Controls.Add(Me.pnlMenuL)
        Me.Controls.Add(Me.pnlTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fUsuarios"
        Me.Text = "Cadastro de Usuários"
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        Me.tabAbas.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.grdAcessos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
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
    Friend WithEvents btnGravar As PN_BtnFA
    Friend WithEvents lblID As Label
    Friend WithEvents btnFindUsuario As PN_BtnFA
    Friend WithEvents txtNome As PN_Text
    Friend WithEvents txtCodUsuario As PN_Text
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents chkAtivo As CheckBox
    Friend WithEvents btnDesfazer As PN_BtnFA
    Friend WithEvents pnlMenuL As Panel
    Friend WithEvents btnAReceber As FontAwesome.Sharp.IconButton
    Friend WithEvents btnTitMenuH As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMFechar As PN_BtnFA
    Friend WithEvents btnAAcessos As PN_BtnFA
    Friend WithEvents btnACadastro As PN_BtnFA
    Friend WithEvents btnTitMenuL As FontAwesome.Sharp.IconButton
    Friend WithEvents pnlBorda As Panel
    Friend WithEvents chkVendedor As CheckBox
    Friend WithEvents chkAdmin As CheckBox
    Friend WithEvents chkGrupo As CheckBox
    Friend WithEvents btnFindGrupo As PN_BtnFA
    Friend WithEvents lblGrupo As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtGrupo As PN_Text
    Friend WithEvents Label5 As Label
    Friend WithEvents txtSenha As PN_Text
    Friend WithEvents Label4 As Label
    Friend WithEvents cboSetor As ComboBox
    Friend WithEvents tabAbas As PN_Tab
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents cboATela As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cboASetor As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents grdAcessos As DataGridView
    Friend WithEvents txtPesquisa As PN_Text
    Friend WithEvents Label8 As Label
    Friend WithEvents btnAtualizar As PN_BtnFA
    Friend WithEvents btnASalvar As PN_BtnFA
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnClone As PN_BtnFA
    Friend WithEvents Label17 As Label
    Friend WithEvents btnFindUsuarioC As PN_BtnFA
    Friend WithEvents lblUsuarioC As Label
    Friend WithEvents txtUsuarioC As PN_Text
    Friend WithEvents colbCodigo As DataGridViewTextBoxColumn
    Friend WithEvents colbSetor As DataGridViewTextBoxColumn
    Friend WithEvents colbTela As DataGridViewTextBoxColumn
    Friend WithEvents colbCodFuncao As DataGridViewTextBoxColumn
    Friend WithEvents colbDescricao As DataGridViewTextBoxColumn
    Friend WithEvents colbAcesso As DataGridViewCheckBoxColumn
End Class
