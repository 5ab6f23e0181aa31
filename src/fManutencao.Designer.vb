<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fManutencao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fManutencao))
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PN_Tab1 = New TeltaLio.PN_Tab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnCodProdutos = New TeltaLio.PN_BtnFA()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCodClientes = New TeltaLio.PN_BtnFA()
        Me.LblSenha = New System.Windows.Forms.Label()
        Me.chkTecnico = New System.Windows.Forms.CheckBox()
        Me.PN_BtnFA1 = New TeltaLio.PN_BtnFA()
        Me.btnMigReceber = New TeltaLio.PN_BtnFA()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCSVContaPagar = New TeltaLio.PN_BtnFA()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.txtSenha = New TeltaLio.PN_Text()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlMenuL = New System.Windows.Forms.Panel()
        Me.btnAVendas = New FontAwesome.Sharp.IconButton()
        Me.btnAReceber = New FontAwesome.Sharp.IconButton()
        Me.btnTitMenuH = New FontAwesome.Sharp.IconButton()
        Me.btnImportar = New TeltaLio.PN_BtnFA()
        Me.btnMFechar = New TeltaLio.PN_BtnFA()
        Me.btnAMigracao = New TeltaLio.PN_BtnFA()
        Me.btnAReparacao = New TeltaLio.PN_BtnFA()
        Me.btnTitMenuL = New FontAwesome.Sharp.IconButton()
        Me.pnlTitulo.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.tabAbas.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PN_Tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.pnlMenuL.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTitulo
        '
        Me.pnlTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.pnlTitulo.Controls.Add(Me.Label5)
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
        Me.pnlTitulo.Size = New System.Drawing.Size(1188, 58)
        Me.pnlTitulo.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(440, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 15)
        Me.Label5.TabIndex = 4587
        Me.Label5.Text = "Uso da veltatia, geral todos sistemas"
        Me.Label5.Visible = False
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
        Me.btnMenuH.Location = New System.Drawing.Point(975, 0)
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
        Me.btnFlutuar.Location = New System.Drawing.Point(1016, 0)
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
        Me.btnMin.Location = New System.Drawing.Point(1056, 0)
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
        Me.lblTitulo.Size = New System.Drawing.Size(364, 49)
        Me.lblTitulo.TabIndex = 4
        Me.lblTitulo.Text = "Manutenção do Sistema"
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
        Me.picIcon.IconChar = FontAwesome.Sharp.IconChar.Wrench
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
        Me.btnMax.Location = New System.Drawing.Point(1098, 0)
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
        Me.btnFechar.Location = New System.Drawing.Point(1134, 0)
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
        Me.pnlBody.Controls.Add(Me.pnlStatus)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlBody.Location = New System.Drawing.Point(188, 58)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlBody.Size = New System.Drawing.Size(1000, 505)
        Me.pnlBody.TabIndex = 11
        '
        'tabAbas
        '
        Me.tabAbas.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabAbas.Controls.Add(Me.TabPage1)
        Me.tabAbas.Controls.Add(Me.TabPage2)
        Me.tabAbas.Controls.Add(Me.TabPage5)
        Me.tabAbas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAbas.Location = New System.Drawing.Point(1, 1)
        Me.tabAbas.Name = "tabAbas"
        Me.tabAbas.SelectedIndex = 0
        Me.tabAbas.Size = New System.Drawing.Size(998, 441)
        Me.tabAbas.TabIndex = 208
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(998, 428)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.PN_Tab1)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(998, 428)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'PN_Tab1
        '
        Me.PN_Tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.PN_Tab1.Controls.Add(Me.TabPage3)
        Me.PN_Tab1.Controls.Add(Me.TabPage4)
        Me.PN_Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PN_Tab1.Location = New System.Drawing.Point(0, 0)
        Me.PN_Tab1.Name = "PN_Tab1"
        Me.PN_Tab1.SelectedIndex = 0
        Me.PN_Tab1.Size = New System.Drawing.Size(998, 428)
        Me.PN_Tab1.TabIndex = 209
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.btnCodProdutos)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.btnCodClientes)
        Me.TabPage3.Controls.Add(Me.LblSenha)
        Me.TabPage3.Controls.Add(Me.chkTecnico)
        Me.TabPage3.Controls.Add(Me.PN_BtnFA1)
        Me.TabPage3.Controls.Add(Me.btnMigReceber)
        Me.TabPage3.Location = New System.Drawing.Point(0, -4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(998, 415)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "TabPage3"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(251, 278)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(185, 15)
        Me.Label3.TabIndex = 4590
        Me.Label3.Text = "Altera as IDs baseado nos códigos"
        '
        'btnCodProdutos
        '
        Me.btnCodProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnCodProdutos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnCodProdutos.FlatAppearance.BorderSize = 0
        Me.btnCodProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnCodProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnCodProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCodProdutos.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnCodProdutos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCodProdutos.ForeColor = System.Drawing.Color.White
        Me.btnCodProdutos.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.btnCodProdutos.IconColor = System.Drawing.Color.White
        Me.btnCodProdutos.IconSize = 24
        Me.btnCodProdutos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCodProdutos.Location = New System.Drawing.Point(42, 268)
        Me.btnCodProdutos.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCodProdutos.Name = "btnCodProdutos"
        Me.btnCodProdutos.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnCodProdutos.PN_BorderRadius = 4
        Me.btnCodProdutos.PN_BorderSize = 1
        Me.btnCodProdutos.PN_Checked = False
        Me.btnCodProdutos.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnCodProdutos.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnCodProdutos.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnCodProdutos.PN_IsCheck = False
        Me.btnCodProdutos.Rotation = 0R
        Me.btnCodProdutos.Size = New System.Drawing.Size(191, 30)
        Me.btnCodProdutos.TabIndex = 4589
        Me.btnCodProdutos.Text = "IDs Produtos"
        Me.btnCodProdutos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCodProdutos.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(251, 232)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 15)
        Me.Label1.TabIndex = 4588
        Me.Label1.Text = "Altera o código baseado na ID"
        '
        'btnCodClientes
        '
        Me.btnCodClientes.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnCodClientes.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnCodClientes.FlatAppearance.BorderSize = 0
        Me.btnCodClientes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnCodClientes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnCodClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCodClientes.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnCodClientes.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCodClientes.ForeColor = System.Drawing.Color.White
        Me.btnCodClientes.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.btnCodClientes.IconColor = System.Drawing.Color.White
        Me.btnCodClientes.IconSize = 24
        Me.btnCodClientes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCodClientes.Location = New System.Drawing.Point(42, 222)
        Me.btnCodClientes.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCodClientes.Name = "btnCodClientes"
        Me.btnCodClientes.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnCodClientes.PN_BorderRadius = 4
        Me.btnCodClientes.PN_BorderSize = 1
        Me.btnCodClientes.PN_Checked = False
        Me.btnCodClientes.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnCodClientes.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnCodClientes.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnCodClientes.PN_IsCheck = False
        Me.btnCodClientes.Rotation = 0R
        Me.btnCodClientes.Size = New System.Drawing.Size(191, 30)
        Me.btnCodClientes.TabIndex = 4587
        Me.btnCodClientes.Text = "Codificação Clientes"
        Me.btnCodClientes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCodClientes.UseVisualStyleBackColor = False
        '
        'LblSenha
        '
        Me.LblSenha.AutoSize = True
        Me.LblSenha.BackColor = System.Drawing.Color.Transparent
        Me.LblSenha.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSenha.ForeColor = System.Drawing.Color.DarkGray
        Me.LblSenha.Location = New System.Drawing.Point(593, 41)
        Me.LblSenha.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblSenha.Name = "LblSenha"
        Me.LblSenha.Size = New System.Drawing.Size(39, 15)
        Me.LblSenha.TabIndex = 4586
        Me.LblSenha.Text = "Senha"
        Me.LblSenha.Visible = False
        '
        'chkTecnico
        '
        Me.chkTecnico.AutoSize = True
        Me.chkTecnico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTecnico.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTecnico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkTecnico.Location = New System.Drawing.Point(42, 58)
        Me.chkTecnico.Margin = New System.Windows.Forms.Padding(2)
        Me.chkTecnico.Name = "chkTecnico"
        Me.chkTecnico.Size = New System.Drawing.Size(432, 25)
        Me.chkTecnico.TabIndex = 4583
        Me.chkTecnico.Text = "Sou TÉCNICO e tenho conhecimento do que estou fazendo"
        Me.chkTecnico.UseVisualStyleBackColor = True
        '
        'PN_BtnFA1
        '
        Me.PN_BtnFA1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.PN_BtnFA1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.PN_BtnFA1.FlatAppearance.BorderSize = 0
        Me.PN_BtnFA1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.PN_BtnFA1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.PN_BtnFA1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BtnFA1.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.PN_BtnFA1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PN_BtnFA1.ForeColor = System.Drawing.Color.White
        Me.PN_BtnFA1.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.PN_BtnFA1.IconColor = System.Drawing.Color.White
        Me.PN_BtnFA1.IconSize = 24
        Me.PN_BtnFA1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PN_BtnFA1.Location = New System.Drawing.Point(68, 159)
        Me.PN_BtnFA1.Margin = New System.Windows.Forms.Padding(0)
        Me.PN_BtnFA1.Name = "PN_BtnFA1"
        Me.PN_BtnFA1.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.PN_BtnFA1.PN_BorderRadius = 4
        Me.PN_BtnFA1.PN_BorderSize = 1
        Me.PN_BtnFA1.PN_Checked = False
        Me.PN_BtnFA1.PN_ColorChecked = System.Drawing.Color.Empty
        Me.PN_BtnFA1.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.PN_BtnFA1.PN_IconColorHover = System.Drawing.Color.Empty
        Me.PN_BtnFA1.PN_IsCheck = False
        Me.PN_BtnFA1.Rotation = 0R
        Me.PN_BtnFA1.Size = New System.Drawing.Size(155, 30)
        Me.PN_BtnFA1.TabIndex = 4582
        Me.PN_BtnFA1.Text = "cod PC / cod CC"
        Me.PN_BtnFA1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PN_BtnFA1.UseVisualStyleBackColor = False
        '
        'btnMigReceber
        '
        Me.btnMigReceber.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnMigReceber.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnMigReceber.FlatAppearance.BorderSize = 0
        Me.btnMigReceber.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnMigReceber.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnMigReceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMigReceber.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnMigReceber.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMigReceber.ForeColor = System.Drawing.Color.White
        Me.btnMigReceber.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.btnMigReceber.IconColor = System.Drawing.Color.White
        Me.btnMigReceber.IconSize = 24
        Me.btnMigReceber.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMigReceber.Location = New System.Drawing.Point(42, 117)
        Me.btnMigReceber.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMigReceber.Name = "btnMigReceber"
        Me.btnMigReceber.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnMigReceber.PN_BorderRadius = 4
        Me.btnMigReceber.PN_BorderSize = 1
        Me.btnMigReceber.PN_Checked = False
        Me.btnMigReceber.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnMigReceber.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnMigReceber.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnMigReceber.PN_IsCheck = False
        Me.btnMigReceber.Rotation = 0R
        Me.btnMigReceber.Size = New System.Drawing.Size(132, 38)
        Me.btnMigReceber.TabIndex = 4581
        Me.btnMigReceber.Text = "Receber"
        Me.btnMigReceber.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMigReceber.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage4.Location = New System.Drawing.Point(0, -4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(34, 3, 26, 3)
        Me.TabPage4.Size = New System.Drawing.Size(998, 415)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "TabPage4"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.btnCSVContaPagar)
        Me.TabPage5.Location = New System.Drawing.Point(0, -4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(998, 428)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "TabPage5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(191, 74)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 15)
        Me.Label4.TabIndex = 4592
        Me.Label4.Text = "Importa CSV financeiro"
        '
        'btnCSVContaPagar
        '
        Me.btnCSVContaPagar.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnCSVContaPagar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnCSVContaPagar.FlatAppearance.BorderSize = 0
        Me.btnCSVContaPagar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnCSVContaPagar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnCSVContaPagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCSVContaPagar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnCSVContaPagar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCSVContaPagar.ForeColor = System.Drawing.Color.White
        Me.btnCSVContaPagar.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.btnCSVContaPagar.IconColor = System.Drawing.Color.White
        Me.btnCSVContaPagar.IconSize = 24
        Me.btnCSVContaPagar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCSVContaPagar.Location = New System.Drawing.Point(43, 64)
        Me.btnCSVContaPagar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCSVContaPagar.Name = "btnCSVContaPagar"
        Me.btnCSVContaPagar.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnCSVContaPagar.PN_BorderRadius = 4
        Me.btnCSVContaPagar.PN_BorderSize = 1
        Me.btnCSVContaPagar.PN_Checked = False
        Me.btnCSVContaPagar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnCSVContaPagar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnCSVContaPagar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnCSVContaPagar.PN_IsCheck = False
        Me.btnCSVContaPagar.Rotation = 0R
        Me.btnCSVContaPagar.Size = New System.Drawing.Size(143, 30)
        Me.btnCSVContaPagar.TabIndex = 4591
        Me.btnCSVContaPagar.Text = "CSV Contas"
        Me.btnCSVContaPagar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCSVContaPagar.UseVisualStyleBackColor = False
        '
        'pnlStatus
        '
        Me.pnlStatus.Controls.Add(Me.Label13)
        Me.pnlStatus.Controls.Add(Me.lblStatus)
        Me.pnlStatus.Controls.Add(Me.txtSenha)
        Me.pnlStatus.Controls.Add(Me.Label2)
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStatus.Location = New System.Drawing.Point(1, 442)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(998, 62)
        Me.pnlStatus.TabIndex = 209
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkGray
        Me.Label13.Location = New System.Drawing.Point(23, 8)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 15)
        Me.Label13.TabIndex = 205
        Me.Label13.Text = "Status"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.Location = New System.Drawing.Point(25, 25)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(802, 24)
        Me.lblStatus.TabIndex = 202
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSenha
        '
        Me.txtSenha.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSenha.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.Location = New System.Drawing.Point(909, 24)
        Me.txtSenha.Margin = New System.Windows.Forms.Padding(6)
        Me.txtSenha.MultiLineScroll = False
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Password = False
        Me.txtSenha.PN_BackColorText = System.Drawing.Color.White
        Me.txtSenha.PN_BorderColorOn = System.Drawing.Color.MediumTurquoise
        Me.txtSenha.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtSenha.Size = New System.Drawing.Size(66, 24)
        Me.txtSenha.TabIndex = 4584
        Me.txtSenha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(906, 6)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 4585
        Me.Label2.Text = "Senha"
        '
        'pnlMenuL
        '
        Me.pnlMenuL.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.pnlMenuL.Controls.Add(Me.btnAVendas)
        Me.pnlMenuL.Controls.Add(Me.btnAReceber)
        Me.pnlMenuL.Controls.Add(Me.btnTitMenuH)
        Me.pnlMenuL.Controls.Add(Me.btnImportar)
        Me.pnlMenuL.Controls.Add(Me.btnMFechar)
        Me.pnlMenuL.Controls.Add(Me.btnAMigracao)
        Me.pnlMenuL.Controls.Add(Me.btnAReparacao)
        Me.pnlMenuL.Controls.Add(Me.btnTitMenuL)
        Me.pnlMenuL.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenuL.Location = New System.Drawing.Point(0, 58)
        Me.pnlMenuL.Name = "pnlMenuL"
        Me.pnlMenuL.Size = New System.Drawing.Size(188, 505)
        Me.pnlMenuL.TabIndex = 12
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
        Me.btnAVendas.Location = New System.Drawing.Point(0, 216)
        Me.btnAVendas.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAVendas.Name = "btnAVendas"
        Me.btnAVendas.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAVendas.Rotation = 0R
        Me.btnAVendas.Size = New System.Drawing.Size(188, 30)
        Me.btnAVendas.TabIndex = 40
        Me.btnAVendas.Text = "Vendas"
        Me.btnAVendas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAVendas.UseVisualStyleBackColor = False
        Me.btnAVendas.Visible = False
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
        Me.btnAReceber.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.btnAReceber.IconColor = System.Drawing.Color.MediumAquamarine
        Me.btnAReceber.IconSize = 22
        Me.btnAReceber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAReceber.Location = New System.Drawing.Point(0, 186)
        Me.btnAReceber.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAReceber.Name = "btnAReceber"
        Me.btnAReceber.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAReceber.Rotation = 0R
        Me.btnAReceber.Size = New System.Drawing.Size(188, 30)
        Me.btnAReceber.TabIndex = 39
        Me.btnAReceber.Text = "Receber"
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
        Me.btnTitMenuH.IconChar = FontAwesome.Sharp.IconChar.WindowRestore
        Me.btnTitMenuH.IconColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnTitMenuH.IconSize = 28
        Me.btnTitMenuH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTitMenuH.Location = New System.Drawing.Point(0, 144)
        Me.btnTitMenuH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTitMenuH.Name = "btnTitMenuH"
        Me.btnTitMenuH.Rotation = 0R
        Me.btnTitMenuH.Size = New System.Drawing.Size(188, 42)
        Me.btnTitMenuH.TabIndex = 29
        Me.btnTitMenuH.Text = "Atalhos"
        Me.btnTitMenuH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTitMenuH.UseVisualStyleBackColor = False
        Me.btnTitMenuH.Visible = False
        '
        'btnImportar
        '
        Me.btnImportar.BackColor = System.Drawing.Color.Transparent
        Me.btnImportar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnImportar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnImportar.FlatAppearance.BorderSize = 0
        Me.btnImportar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnImportar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnImportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnImportar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportar.ForeColor = System.Drawing.Color.White
        Me.btnImportar.IconChar = FontAwesome.Sharp.IconChar.Wrench
        Me.btnImportar.IconColor = System.Drawing.Color.White
        Me.btnImportar.IconSize = 24
        Me.btnImportar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportar.Location = New System.Drawing.Point(0, 110)
        Me.btnImportar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnImportar.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnImportar.PN_BorderRadius = 0
        Me.btnImportar.PN_BorderSize = 0
        Me.btnImportar.PN_Checked = False
        Me.btnImportar.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnImportar.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnImportar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnImportar.PN_IsCheck = True
        Me.btnImportar.Rotation = 0R
        Me.btnImportar.Size = New System.Drawing.Size(188, 34)
        Me.btnImportar.TabIndex = 41
        Me.btnImportar.Text = "Importações"
        Me.btnImportar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImportar.UseVisualStyleBackColor = False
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
        'btnAMigracao
        '
        Me.btnAMigracao.BackColor = System.Drawing.Color.Transparent
        Me.btnAMigracao.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAMigracao.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAMigracao.FlatAppearance.BorderSize = 0
        Me.btnAMigracao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnAMigracao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAMigracao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAMigracao.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAMigracao.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAMigracao.ForeColor = System.Drawing.Color.White
        Me.btnAMigracao.IconChar = FontAwesome.Sharp.IconChar.Wrench
        Me.btnAMigracao.IconColor = System.Drawing.Color.White
        Me.btnAMigracao.IconSize = 24
        Me.btnAMigracao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAMigracao.Location = New System.Drawing.Point(0, 76)
        Me.btnAMigracao.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAMigracao.Name = "btnAMigracao"
        Me.btnAMigracao.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAMigracao.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAMigracao.PN_BorderRadius = 0
        Me.btnAMigracao.PN_BorderSize = 0
        Me.btnAMigracao.PN_Checked = False
        Me.btnAMigracao.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAMigracao.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAMigracao.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAMigracao.PN_IsCheck = True
        Me.btnAMigracao.Rotation = 0R
        Me.btnAMigracao.Size = New System.Drawing.Size(188, 34)
        Me.btnAMigracao.TabIndex = 10
        Me.btnAMigracao.Text = "Migrações"
        Me.btnAMigracao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAMigracao.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAMigracao.UseVisualStyleBackColor = False
        '
        'btnAReparacao
        '
        Me.btnAReparacao.BackColor = System.Drawing.Color.Transparent
        Me.btnAReparacao.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAReparacao.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAReparacao.FlatAppearance.BorderSize = 0
        Me.btnAReparacao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnAReparacao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAReparacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAReparacao.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnAReparacao.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAReparacao.ForeColor = System.Drawing.Color.White
        Me.btnAReparacao.IconChar = FontAwesome.Sharp.IconChar.Wrench
        Me.btnAReparacao.IconColor = System.Drawing.Color.White
        Me.btnAReparacao.IconSize = 24
        Me.btnAReparacao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAReparacao.Location = New System.Drawing.Point(0, 42)
        Me.btnAReparacao.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAReparacao.Name = "btnAReparacao"
        Me.btnAReparacao.Padding = New System.Windows.Forms.Padding(24, 0, 0, 0)
        Me.btnAReparacao.PN_BorderBackColor = System.Drawing.Color.Transparent
        Me.btnAReparacao.PN_BorderRadius = 0
        Me.btnAReparacao.PN_BorderSize = 0
        Me.btnAReparacao.PN_Checked = False
        Me.btnAReparacao.PN_ColorChecked = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAReparacao.PN_ColorCheckedHover = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAReparacao.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnAReparacao.PN_IsCheck = True
        Me.btnAReparacao.Rotation = 0R
        Me.btnAReparacao.Size = New System.Drawing.Size(188, 34)
        Me.btnAReparacao.TabIndex = 9
        Me.btnAReparacao.Text = "Reparações"
        Me.btnAReparacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAReparacao.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAReparacao.UseVisualStyleBackColor = False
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
        'fManutencao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1188, 563)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlMenuL)
        Me.Controls.Add(Me.pnlTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fManutencao"
        Me.Text = "Manutenção do Sistema"
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlTitulo.PerformLayout()
        Me.pnlBody.ResumeLayout(False)
        Me.tabAbas.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.PN_Tab1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlStatus.PerformLayout()
        Me.pnlMenuL.ResumeLayout(False)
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
    Friend WithEvents tabAbas As PN_Tab
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents pnlMenuL As Panel
    Friend WithEvents btnAVendas As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAReceber As FontAwesome.Sharp.IconButton
    Friend WithEvents btnTitMenuH As FontAwesome.Sharp.IconButton
    Friend WithEvents btnMFechar As PN_BtnFA
    Friend WithEvents btnAMigracao As PN_BtnFA
    Friend WithEvents btnAReparacao As PN_BtnFA
    Friend WithEvents btnTitMenuL As FontAwesome.Sharp.IconButton
    Friend WithEvents PN_Tab1 As PN_Tab
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents btnMigReceber As PN_BtnFA
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents pnlStatus As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents lblStatus As Label
    Friend WithEvents PN_BtnFA1 As PN_BtnFA
    Friend WithEvents chkTecnico As CheckBox
    Friend WithEvents txtSenha As PN_Text
    Friend WithEvents Label2 As Label
    Friend WithEvents LblSenha As Label
    Friend WithEvents btnCodClientes As PN_BtnFA
    Friend WithEvents Label3 As Label
    Friend WithEvents btnCodProdutos As PN_BtnFA
    Friend WithEvents Label1 As Label
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents btnImportar As PN_BtnFA
    Friend WithEvents Label4 As Label
    Friend WithEvents btnCSVContaPagar As PN_BtnFA
    Friend WithEvents Label5 As Label
End Class
