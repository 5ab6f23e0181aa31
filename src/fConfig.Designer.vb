<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fConfig))
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnMenuH = New TeltaLio.PN_BtnFA()
        Me.btnFlutuar = New TeltaLio.PN_BtnFA()
        Me.btnMin = New TeltaLio.PN_BtnFA()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.picIcon = New FontAwesome.Sharp.IconButton()
        Me.btnMax = New TeltaLio.PN_BtnFA()
        Me.btnFechar = New TeltaLio.PN_BtnFA()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.tabAbas = New TeltaLio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txtNFe = New TeltaLio.PN_Text()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNFCe = New TeltaLio.PN_Text()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkOpVenda = New System.Windows.Forms.CheckBox()
        Me.chkOpCondicional = New System.Windows.Forms.CheckBox()
        Me.chkOpPreVenda = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkOpOrcamento = New System.Windows.Forms.CheckBox()
        Me.chkPgtoPIX = New System.Windows.Forms.CheckBox()
        Me.chkPgtoPrazo = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkPgtoCartao = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtObservacaoVnd = New TeltaLio.PN_Text()
        Me.btnGravarVd = New TeltaLio.PN_BtnFA()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtObservacaoOrc = New TeltaLio.PN_Text()
        Me.LblOperacao = New System.Windows.Forms.Label()
        Me.txtDesconto = New TeltaLio.PN_Text()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblPathBalancas = New System.Windows.Forms.Label()
        Me.btnFindGI = New TeltaLio.PN_BtnFA()
        Me.chkBalancas = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlMenuL = New System.Windows.Forms.Panel()
        Me.btnLAVendas = New TeltaLio.PN_BtnFA()
        Me.btnAEstoque = New TeltaLio.PN_BtnFA()
        Me.btnMFechar = New TeltaLio.PN_BtnFA()
        Me.btnAPesquisa = New TeltaLio.PN_BtnFA()
        Me.btnACadastro = New TeltaLio.PN_BtnFA()
        Me.btnTitMenuL = New FontAwesome.Sharp.IconButton()
        Me.pnlBorda = New System.Windows.Forms.Panel()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblWS = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnlTitulo.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.tabAbas.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.pnlMenuL.SuspendLayout()
        Me.pnlBorda.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTitulo
        '
        Me.pnlTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.pnlTitulo.Controls.Add(Me.Label9)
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGray
        Me.Label9.Location = New System.Drawing.Point(477, 22)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 15)
        Me.Label9.TabIndex = 4588
        Me.Label9.Text = "do sistema em si"
        Me.Label9.Visible = False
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
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(58, 0)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lblTitulo.Size = New System.Drawing.Size(391, 49)
        Me.lblTitulo.TabIndex = 4
        Me.lblTitulo.Text = "Configurações do Sistema"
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
        Me.picIcon.IconChar = FontAwesome.Sharp.IconChar.Cogs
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
        Me.pnlBody.Controls.Add(Me.tabAbas)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlBody.Location = New System.Drawing.Point(1, 1)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(808, 489)
        Me.pnlBody.TabIndex = 8
        '
        'tabAbas
        '
        Me.tabAbas.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabAbas.Controls.Add(Me.TabPage1)
        Me.tabAbas.Controls.Add(Me.TabPage2)
        Me.tabAbas.Controls.Add(Me.TabPage3)
        Me.tabAbas.Controls.Add(Me.TabPage4)
        Me.tabAbas.Controls.Add(Me.TabPage5)
        Me.tabAbas.Controls.Add(Me.TabPage6)
        Me.tabAbas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAbas.ItemSize = New System.Drawing.Size(20, 20)
        Me.tabAbas.Location = New System.Drawing.Point(0, 0)
        Me.tabAbas.Name = "tabAbas"
        Me.tabAbas.PN_MostraAbas = True
        Me.tabAbas.SelectedIndex = 0
        Me.tabAbas.Size = New System.Drawing.Size(808, 489)
        Me.tabAbas.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(808, 474)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label4.Size = New System.Drawing.Size(75, 36)
        Me.Label4.TabIndex = 4590
        Me.Label4.Text = "Geral"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(808, 474)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(357, 231)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 15)
        Me.Label2.TabIndex = 4589
        Me.Label2.Text = "Pesquisa"
        Me.Label2.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(0, -4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(808, 474)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Adm"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(0, -4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(808, 474)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Fin"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.lblWS)
        Me.TabPage5.Controls.Add(Me.txtNFe)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.txtNFCe)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.chkOpVenda)
        Me.TabPage5.Controls.Add(Me.chkOpCondicional)
        Me.TabPage5.Controls.Add(Me.chkOpPreVenda)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.chkOpOrcamento)
        Me.TabPage5.Controls.Add(Me.chkPgtoPIX)
        Me.TabPage5.Controls.Add(Me.chkPgtoPrazo)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.chkPgtoCartao)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.txtObservacaoVnd)
        Me.TabPage5.Controls.Add(Me.btnGravarVd)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.txtObservacaoOrc)
        Me.TabPage5.Controls.Add(Me.LblOperacao)
        Me.TabPage5.Controls.Add(Me.txtDesconto)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Location = New System.Drawing.Point(0, -4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(808, 474)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Vendas"
        '
        'txtNFe
        '
        Me.txtNFe.BackColor = System.Drawing.Color.Gainsboro
        Me.txtNFe.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNFe.Location = New System.Drawing.Point(214, 339)
        Me.txtNFe.Margin = New System.Windows.Forms.Padding(6)
        Me.txtNFe.MultiLineScroll = False
        Me.txtNFe.Name = "txtNFe"
        Me.txtNFe.Password = False
        Me.txtNFe.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtNFe.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtNFe.PNFormato = TeltaLio.PN_Text.TextFormato.PMoeda
        Me.txtNFe.Size = New System.Drawing.Size(57, 24)
        Me.txtNFe.TabIndex = 4649
        Me.txtNFe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkGray
        Me.Label12.Location = New System.Drawing.Point(114, 344)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 15)
        Me.Label12.TabIndex = 4650
        Me.Label12.Text = "Série fiscal NF-e"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(69, 283)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label11.Size = New System.Drawing.Size(121, 26)
        Me.Label11.TabIndex = 4648
        Me.Label11.Text = "Neste Terminal"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNFCe
        '
        Me.txtNFCe.BackColor = System.Drawing.Color.Gainsboro
        Me.txtNFCe.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNFCe.Location = New System.Drawing.Point(214, 309)
        Me.txtNFCe.Margin = New System.Windows.Forms.Padding(6)
        Me.txtNFCe.MultiLineScroll = False
        Me.txtNFCe.Name = "txtNFCe"
        Me.txtNFCe.Password = False
        Me.txtNFCe.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtNFCe.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtNFCe.PNFormato = TeltaLio.PN_Text.TextFormato.PMoeda
        Me.txtNFCe.Size = New System.Drawing.Size(57, 24)
        Me.txtNFCe.TabIndex = 4646
        Me.txtNFCe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkGray
        Me.Label8.Location = New System.Drawing.Point(106, 314)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 15)
        Me.Label8.TabIndex = 4647
        Me.Label8.Text = "Série fiscal NFC-e"
        '
        'chkOpVenda
        '
        Me.chkOpVenda.AutoSize = True
        Me.chkOpVenda.Checked = True
        Me.chkOpVenda.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOpVenda.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpVenda.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkOpVenda.Location = New System.Drawing.Point(573, 221)
        Me.chkOpVenda.Margin = New System.Windows.Forms.Padding(2)
        Me.chkOpVenda.Name = "chkOpVenda"
        Me.chkOpVenda.Size = New System.Drawing.Size(69, 25)
        Me.chkOpVenda.TabIndex = 4645
        Me.chkOpVenda.Text = "Venda"
        Me.chkOpVenda.UseVisualStyleBackColor = True
        '
        'chkOpCondicional
        '
        Me.chkOpCondicional.AutoSize = True
        Me.chkOpCondicional.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOpCondicional.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpCondicional.ForeColor = System.Drawing.Color.DimGray
        Me.chkOpCondicional.Location = New System.Drawing.Point(573, 196)
        Me.chkOpCondicional.Margin = New System.Windows.Forms.Padding(2)
        Me.chkOpCondicional.Name = "chkOpCondicional"
        Me.chkOpCondicional.Size = New System.Drawing.Size(108, 25)
        Me.chkOpCondicional.TabIndex = 4644
        Me.chkOpCondicional.Text = "Condicional"
        Me.chkOpCondicional.UseVisualStyleBackColor = True
        '
        'chkOpPreVenda
        '
        Me.chkOpPreVenda.AutoSize = True
        Me.chkOpPreVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOpPreVenda.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpPreVenda.ForeColor = System.Drawing.Color.DimGray
        Me.chkOpPreVenda.Location = New System.Drawing.Point(573, 171)
        Me.chkOpPreVenda.Margin = New System.Windows.Forms.Padding(2)
        Me.chkOpPreVenda.Name = "chkOpPreVenda"
        Me.chkOpPreVenda.Size = New System.Drawing.Size(104, 25)
        Me.chkOpPreVenda.TabIndex = 4643
        Me.chkOpPreVenda.Text = "Pré-vendas"
        Me.chkOpPreVenda.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(544, 115)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label7.Size = New System.Drawing.Size(201, 26)
        Me.Label7.TabIndex = 4642
        Me.Label7.Text = "Operações realizadas (terminal)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkOpOrcamento
        '
        Me.chkOpOrcamento.AutoSize = True
        Me.chkOpOrcamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOpOrcamento.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpOrcamento.ForeColor = System.Drawing.Color.DimGray
        Me.chkOpOrcamento.Location = New System.Drawing.Point(573, 146)
        Me.chkOpOrcamento.Margin = New System.Windows.Forms.Padding(2)
        Me.chkOpOrcamento.Name = "chkOpOrcamento"
        Me.chkOpOrcamento.Size = New System.Drawing.Size(111, 25)
        Me.chkOpOrcamento.TabIndex = 4641
        Me.chkOpOrcamento.Text = "Orçamentos"
        Me.chkOpOrcamento.UseVisualStyleBackColor = True
        '
        'chkPgtoPIX
        '
        Me.chkPgtoPIX.AutoSize = True
        Me.chkPgtoPIX.Checked = True
        Me.chkPgtoPIX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPgtoPIX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPgtoPIX.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPgtoPIX.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkPgtoPIX.Location = New System.Drawing.Point(573, 332)
        Me.chkPgtoPIX.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPgtoPIX.Name = "chkPgtoPIX"
        Me.chkPgtoPIX.Size = New System.Drawing.Size(48, 25)
        Me.chkPgtoPIX.TabIndex = 4640
        Me.chkPgtoPIX.Text = "PIX"
        Me.chkPgtoPIX.UseVisualStyleBackColor = True
        '
        'chkPgtoPrazo
        '
        Me.chkPgtoPrazo.AutoSize = True
        Me.chkPgtoPrazo.Checked = True
        Me.chkPgtoPrazo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPgtoPrazo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPgtoPrazo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPgtoPrazo.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkPgtoPrazo.Location = New System.Drawing.Point(573, 307)
        Me.chkPgtoPrazo.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPgtoPrazo.Name = "chkPgtoPrazo"
        Me.chkPgtoPrazo.Size = New System.Drawing.Size(181, 25)
        Me.chkPgtoPrazo.TabIndex = 4639
        Me.chkPgtoPrazo.Text = "Prazo (parcelamentos)"
        Me.chkPgtoPrazo.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(544, 251)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label6.Size = New System.Drawing.Size(201, 26)
        Me.Label6.TabIndex = 4638
        Me.Label6.Text = "Formas de recebimento"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkPgtoCartao
        '
        Me.chkPgtoCartao.AutoSize = True
        Me.chkPgtoCartao.Checked = True
        Me.chkPgtoCartao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPgtoCartao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPgtoCartao.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPgtoCartao.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkPgtoCartao.Location = New System.Drawing.Point(573, 282)
        Me.chkPgtoCartao.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPgtoCartao.Name = "chkPgtoCartao"
        Me.chkPgtoCartao.Size = New System.Drawing.Size(72, 25)
        Me.chkPgtoCartao.TabIndex = 4614
        Me.chkPgtoCartao.Text = "Cartão"
        Me.chkPgtoCartao.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(75, 227)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 15)
        Me.Label5.TabIndex = 4613
        Me.Label5.Text = "Observação fixa Vendas"
        '
        'txtObservacaoVnd
        '
        Me.txtObservacaoVnd.BackColor = System.Drawing.Color.Gainsboro
        Me.txtObservacaoVnd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacaoVnd.Location = New System.Drawing.Point(214, 222)
        Me.txtObservacaoVnd.Margin = New System.Windows.Forms.Padding(6)
        Me.txtObservacaoVnd.MultiLineScroll = True
        Me.txtObservacaoVnd.Name = "txtObservacaoVnd"
        Me.txtObservacaoVnd.Password = False
        Me.txtObservacaoVnd.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtObservacaoVnd.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtObservacaoVnd.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtObservacaoVnd.Size = New System.Drawing.Size(275, 46)
        Me.txtObservacaoVnd.TabIndex = 4612
        Me.txtObservacaoVnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'btnGravarVd
        '
        Me.btnGravarVd.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnGravarVd.FlatAppearance.BorderColor = System.Drawing.Color.SeaGreen
        Me.btnGravarVd.FlatAppearance.BorderSize = 0
        Me.btnGravarVd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnGravarVd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.btnGravarVd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravarVd.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnGravarVd.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravarVd.ForeColor = System.Drawing.Color.White
        Me.btnGravarVd.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnGravarVd.IconColor = System.Drawing.Color.White
        Me.btnGravarVd.IconSize = 24
        Me.btnGravarVd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravarVd.Location = New System.Drawing.Point(338, 438)
        Me.btnGravarVd.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGravarVd.Name = "btnGravarVd"
        Me.btnGravarVd.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnGravarVd.PN_BorderRadius = 4
        Me.btnGravarVd.PN_BorderSize = 1
        Me.btnGravarVd.PN_Checked = False
        Me.btnGravarVd.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnGravarVd.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnGravarVd.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnGravarVd.PN_IsCheck = False
        Me.btnGravarVd.Rotation = 0R
        Me.btnGravarVd.Size = New System.Drawing.Size(132, 38)
        Me.btnGravarVd.TabIndex = 4611
        Me.btnGravarVd.Text = "Salvar"
        Me.btnGravarVd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGravarVd.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkGray
        Me.Label18.Location = New System.Drawing.Point(38, 170)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(171, 15)
        Me.Label18.TabIndex = 4610
        Me.Label18.Text = "Observação fixa do Orçamento"
        '
        'txtObservacaoOrc
        '
        Me.txtObservacaoOrc.BackColor = System.Drawing.Color.Gainsboro
        Me.txtObservacaoOrc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacaoOrc.Location = New System.Drawing.Point(214, 165)
        Me.txtObservacaoOrc.Margin = New System.Windows.Forms.Padding(6)
        Me.txtObservacaoOrc.MultiLineScroll = True
        Me.txtObservacaoOrc.Name = "txtObservacaoOrc"
        Me.txtObservacaoOrc.Password = False
        Me.txtObservacaoOrc.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtObservacaoOrc.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtObservacaoOrc.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtObservacaoOrc.Size = New System.Drawing.Size(275, 46)
        Me.txtObservacaoOrc.TabIndex = 4609
        Me.txtObservacaoOrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'LblOperacao
        '
        Me.LblOperacao.AutoSize = True
        Me.LblOperacao.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOperacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.LblOperacao.Location = New System.Drawing.Point(24, 24)
        Me.LblOperacao.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblOperacao.Name = "LblOperacao"
        Me.LblOperacao.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.LblOperacao.Size = New System.Drawing.Size(163, 36)
        Me.LblOperacao.TabIndex = 215
        Me.LblOperacao.Text = "Setor Vendas"
        Me.LblOperacao.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDesconto
        '
        Me.txtDesconto.BackColor = System.Drawing.Color.Gainsboro
        Me.txtDesconto.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesconto.Location = New System.Drawing.Point(214, 127)
        Me.txtDesconto.Margin = New System.Windows.Forms.Padding(6)
        Me.txtDesconto.MultiLineScroll = False
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Password = False
        Me.txtDesconto.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtDesconto.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtDesconto.PNFormato = TeltaLio.PN_Text.TextFormato.PMoeda
        Me.txtDesconto.Size = New System.Drawing.Size(57, 24)
        Me.txtDesconto.TabIndex = 164
        Me.txtDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(50, 132)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 15)
        Me.Label3.TabIndex = 165
        Me.Label3.Text = "Desconto máximo permitido"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Controls.Add(Me.lblPathBalancas)
        Me.TabPage6.Controls.Add(Me.btnFindGI)
        Me.TabPage6.Controls.Add(Me.chkBalancas)
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Location = New System.Drawing.Point(0, -4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(808, 474)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Estoque"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkGray
        Me.Label10.Location = New System.Drawing.Point(84, 113)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(154, 15)
        Me.Label10.TabIndex = 219
        Me.Label10.Text = "Local para gerar os arquivos"
        '
        'lblPathBalancas
        '
        Me.lblPathBalancas.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.lblPathBalancas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPathBalancas.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblPathBalancas.ForeColor = System.Drawing.Color.Black
        Me.lblPathBalancas.Location = New System.Drawing.Point(85, 128)
        Me.lblPathBalancas.Name = "lblPathBalancas"
        Me.lblPathBalancas.Size = New System.Drawing.Size(306, 24)
        Me.lblPathBalancas.TabIndex = 220
        Me.lblPathBalancas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.btnFindGI.IconColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFindGI.IconSize = 24
        Me.btnFindGI.Location = New System.Drawing.Point(394, 122)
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
        Me.btnFindGI.TabIndex = 221
        Me.btnFindGI.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFindGI.UseVisualStyleBackColor = False
        '
        'chkBalancas
        '
        Me.chkBalancas.AutoSize = True
        Me.chkBalancas.Checked = True
        Me.chkBalancas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBalancas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBalancas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBalancas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.chkBalancas.Location = New System.Drawing.Point(57, 84)
        Me.chkBalancas.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBalancas.Name = "chkBalancas"
        Me.chkBalancas.Size = New System.Drawing.Size(308, 25)
        Me.chkBalancas.TabIndex = 217
        Me.chkBalancas.Text = "Integração com balanças Filizola / Toledo"
        Me.chkBalancas.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label1.Size = New System.Drawing.Size(173, 36)
        Me.Label1.TabIndex = 216
        Me.Label1.Text = "Setor Estoque"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pnlMenuL
        '
        Me.pnlMenuL.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.pnlMenuL.Controls.Add(Me.btnLAVendas)
        Me.pnlMenuL.Controls.Add(Me.btnAEstoque)
        Me.pnlMenuL.Controls.Add(Me.btnMFechar)
        Me.pnlMenuL.Controls.Add(Me.btnAPesquisa)
        Me.pnlMenuL.Controls.Add(Me.btnACadastro)
        Me.pnlMenuL.Controls.Add(Me.btnTitMenuL)
        Me.pnlMenuL.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenuL.Location = New System.Drawing.Point(0, 58)
        Me.pnlMenuL.Name = "pnlMenuL"
        Me.pnlMenuL.Size = New System.Drawing.Size(188, 491)
        Me.pnlMenuL.TabIndex = 10
        '
        'btnLAVendas
        '
        Me.btnLAVendas.BackColor = System.Drawing.Color.Transparent
        Me.btnLAVendas.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnLAVendas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnLAVendas.FlatAppearance.BorderSize = 0
        Me.btnLAVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnLAVendas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnLAVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLAVendas.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnLAVendas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLAVendas.ForeColor = System.Drawing.Color.White
        Me.btnLAVendas.IconChar = FontAwesome.Sharp.IconChar.ShoppingCart
        Me.btnLAVendas.IconColor = System.Drawing.Color.White
        Me.btnLAVendas.IconSize = 24
        Me.btnLAVendas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLAVendas.Location = New System.Drawing.Point(0, 144)
        Me.btnLAVendas.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLAVendas.Name = "btnLAVendas"
        Me.btnLAVendas.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnLAVendas.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnLAVendas.PN_BorderRadius = 0
        Me.btnLAVendas.PN_BorderSize = 0
        Me.btnLAVendas.PN_Checked = False
        Me.btnLAVendas.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnLAVendas.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnLAVendas.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnLAVendas.PN_IsCheck = True
        Me.btnLAVendas.Rotation = 0R
        Me.btnLAVendas.Size = New System.Drawing.Size(188, 34)
        Me.btnLAVendas.TabIndex = 29
        Me.btnLAVendas.Text = "Setor Vendas"
        Me.btnLAVendas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLAVendas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLAVendas.UseVisualStyleBackColor = False
        '
        'btnAEstoque
        '
        Me.btnAEstoque.BackColor = System.Drawing.Color.Transparent
        Me.btnAEstoque.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAEstoque.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAEstoque.FlatAppearance.BorderSize = 0
        Me.btnAEstoque.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnAEstoque.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAEstoque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAEstoque.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAEstoque.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAEstoque.ForeColor = System.Drawing.Color.White
        Me.btnAEstoque.IconChar = FontAwesome.Sharp.IconChar.Boxes
        Me.btnAEstoque.IconColor = System.Drawing.Color.White
        Me.btnAEstoque.IconSize = 24
        Me.btnAEstoque.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAEstoque.Location = New System.Drawing.Point(0, 110)
        Me.btnAEstoque.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAEstoque.Name = "btnAEstoque"
        Me.btnAEstoque.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAEstoque.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAEstoque.PN_BorderRadius = 0
        Me.btnAEstoque.PN_BorderSize = 0
        Me.btnAEstoque.PN_Checked = False
        Me.btnAEstoque.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAEstoque.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAEstoque.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAEstoque.PN_IsCheck = True
        Me.btnAEstoque.Rotation = 0R
        Me.btnAEstoque.Size = New System.Drawing.Size(188, 34)
        Me.btnAEstoque.TabIndex = 30
        Me.btnAEstoque.Text = "Estoque"
        Me.btnAEstoque.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAEstoque.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAEstoque.UseVisualStyleBackColor = False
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
        'btnAPesquisa
        '
        Me.btnAPesquisa.BackColor = System.Drawing.Color.Transparent
        Me.btnAPesquisa.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAPesquisa.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAPesquisa.FlatAppearance.BorderSize = 0
        Me.btnAPesquisa.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnAPesquisa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAPesquisa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAPesquisa.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAPesquisa.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAPesquisa.ForeColor = System.Drawing.Color.White
        Me.btnAPesquisa.IconChar = FontAwesome.Sharp.IconChar.Search
        Me.btnAPesquisa.IconColor = System.Drawing.Color.White
        Me.btnAPesquisa.IconSize = 24
        Me.btnAPesquisa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAPesquisa.Location = New System.Drawing.Point(0, 76)
        Me.btnAPesquisa.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAPesquisa.Name = "btnAPesquisa"
        Me.btnAPesquisa.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAPesquisa.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAPesquisa.PN_BorderRadius = 0
        Me.btnAPesquisa.PN_BorderSize = 0
        Me.btnAPesquisa.PN_Checked = False
        Me.btnAPesquisa.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAPesquisa.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAPesquisa.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAPesquisa.PN_IsCheck = True
        Me.btnAPesquisa.Rotation = 0R
        Me.btnAPesquisa.Size = New System.Drawing.Size(188, 34)
        Me.btnAPesquisa.TabIndex = 10
        Me.btnAPesquisa.Text = "Pesquisa"
        Me.btnAPesquisa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAPesquisa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAPesquisa.UseVisualStyleBackColor = False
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
        Me.btnACadastro.Text = "Geral"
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
        'lblWS
        '
        Me.lblWS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWS.ForeColor = System.Drawing.Color.Black
        Me.lblWS.Location = New System.Drawing.Point(401, 309)
        Me.lblWS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWS.Name = "lblWS"
        Me.lblWS.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lblWS.Size = New System.Drawing.Size(88, 20)
        Me.lblWS.TabIndex = 4651
        Me.lblWS.Text = "--"
        Me.lblWS.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkGray
        Me.Label13.Location = New System.Drawing.Point(422, 294)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 15)
        Me.Label13.TabIndex = 4652
        Me.Label13.Text = "Destino WS"
        '
        'fConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 549)
        Me.Controls.Add(Me.pnlBorda)
        Me.Controls.Add(Me.pnlMenuL)
        Me.Controls.Add(Me.pnlTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fConfig"
        Me.Text = "Configuração do Sistema"
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlTitulo.PerformLayout()
        Me.pnlBody.ResumeLayout(False)
        Me.tabAbas.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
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
    Friend WithEvents pnlMenuL As Panel
    Friend WithEvents btnMFechar As PN_BtnFA
    Friend WithEvents btnAPesquisa As PN_BtnFA
    Friend WithEvents btnACadastro As PN_BtnFA
    Friend WithEvents btnTitMenuL As FontAwesome.Sharp.IconButton
    Friend WithEvents pnlBorda As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents btnLAVendas As PN_BtnFA
    Friend WithEvents tabAbas As PN_Tab
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label2 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents txtDesconto As PN_Text
    Friend WithEvents Label3 As Label
    Friend WithEvents LblOperacao As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents txtObservacaoOrc As PN_Text
    Friend WithEvents btnGravarVd As PN_BtnFA
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents btnAEstoque As PN_BtnFA
    Friend WithEvents Label1 As Label
    Friend WithEvents chkBalancas As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents lblPathBalancas As Label
    Friend WithEvents btnFindGI As PN_BtnFA
    Friend WithEvents fbd As FolderBrowserDialog
    Friend WithEvents Label5 As Label
    Friend WithEvents txtObservacaoVnd As PN_Text
    Friend WithEvents chkPgtoCartao As CheckBox
    Friend WithEvents chkPgtoPIX As CheckBox
    Friend WithEvents chkPgtoPrazo As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents chkOpCondicional As CheckBox
    Friend WithEvents chkOpPreVenda As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents chkOpOrcamento As CheckBox
    Friend WithEvents chkOpVenda As CheckBox
    Friend WithEvents txtNFe As PN_Text
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents txtNFCe As PN_Text
    Friend WithEvents Label8 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lblWS As Label
End Class
