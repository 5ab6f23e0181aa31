<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fPrincipal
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
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.picLogoIcon = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.btnMin = New TeltaLio.PN_BtnFA()
        Me.btnFechar = New TeltaLio.PN_BtnFA()
        Me.pnlMenuLFixo = New System.Windows.Forms.Panel()
        Me.btnMHome = New TeltaLio.PN_BtnFA()
        Me.btnMWhats = New TeltaLio.PN_BtnFA()
        Me.btnMSIWeb = New TeltaLio.PN_BtnFA()
        Me.btnMConfig = New TeltaLio.PN_BtnFA()
        Me.btnMUsuarios = New TeltaLio.PN_BtnFA()
        Me.btnMGrupos = New TeltaLio.PN_BtnFA()
        Me.btnMProdutos = New TeltaLio.PN_BtnFA()
        Me.btnUser = New TeltaLio.PN_BtnFA()
        Me.lstContatos = New System.Windows.Forms.ListBox()
        Me.lblLancar = New System.Windows.Forms.Label()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlTitulo.SuspendLayout()
        Me.pnlMenuLFixo.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTitulo
        '
        Me.pnlTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.pnlTitulo.Controls.Add(Me.lblTitulo)
        Me.pnlTitulo.Controls.Add(Me.picLogoIcon)
        Me.pnlTitulo.Controls.Add(Me.btnMin)
        Me.pnlTitulo.Controls.Add(Me.btnFechar)
        Me.pnlTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitulo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitulo.Name = "pnlTitulo"
        Me.pnlTitulo.Size = New System.Drawing.Size(1280, 58)
        Me.pnlTitulo.TabIndex = 0
        '
        'picLogoIcon
        '
        Me.picLogoIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.picLogoIcon.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLogoIcon.Name = "picLogoIcon"
        Me.picLogoIcon.Size = New System.Drawing.Size(58, 58)
        Me.picLogoIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogoIcon.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Text = "Veltatia"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMin
        '
        Me.btnMin.BackColor = System.Drawing.Color.Transparent
        Me.btnMin.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMin.IconChar = FontAwesome.Sharp.IconChar.Minus
        Me.btnMin.IconSize = 32
        Me.btnMin.Name = "btnMin"
        Me.btnMin.Size = New System.Drawing.Size(41, 58)
        Me.btnMin.Text = "_"
        '
        'btnFechar
        '
        Me.btnFechar.BackColor = System.Drawing.Color.Transparent
        Me.btnFechar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFechar.IconChar = FontAwesome.Sharp.IconChar.Times
        Me.btnFechar.IconSize = 32
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(41, 58)
        Me.btnFechar.Text = "X"
        '
        'pnlMenuLFixo
        '
        Me.pnlMenuLFixo.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.pnlMenuLFixo.Controls.Add(Me.lstContatos)
        Me.pnlMenuLFixo.Controls.Add(Me.lblLancar)
        Me.pnlMenuLFixo.Controls.Add(Me.btnUser)
        Me.pnlMenuLFixo.Controls.Add(Me.btnMProdutos)
        Me.pnlMenuLFixo.Controls.Add(Me.btnMGrupos)
        Me.pnlMenuLFixo.Controls.Add(Me.btnMUsuarios)
        Me.pnlMenuLFixo.Controls.Add(Me.btnMConfig)
        Me.pnlMenuLFixo.Controls.Add(Me.btnMSIWeb)
        Me.pnlMenuLFixo.Controls.Add(Me.btnMWhats)
        Me.pnlMenuLFixo.Controls.Add(Me.btnMHome)
        '
        'btnMHome
        '
        Me.btnMHome.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMHome.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.btnMHome.IconChar = FontAwesome.Sharp.IconChar.Desktop
        Me.btnMHome.IconSize = 24
        Me.btnMHome.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMHome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMHome.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMHome.Name = "btnMHome"
        Me.btnMHome.Size = New System.Drawing.Size(200, 46)
        Me.btnMHome.TabIndex = 0
        Me.btnMHome.Text = "Início"
        '
        'btnMWhats
        '
        Me.btnMWhats.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMWhats.Enabled = False
        Me.btnMWhats.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.btnMWhats.IconChar = FontAwesome.Sharp.IconChar.Whatsapp
        Me.btnMWhats.IconSize = 24
        Me.btnMWhats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMWhats.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMWhats.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMWhats.Name = "btnMWhats"
        Me.btnMWhats.Size = New System.Drawing.Size(200, 46)
        Me.btnMWhats.TabIndex = 1
        Me.btnMWhats.Text = "WhatsApp"
        '
        'btnMSIWeb
        '
        Me.btnMSIWeb.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMSIWeb.Enabled = False
        Me.btnMSIWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.btnMSIWeb.IconChar = FontAwesome.Sharp.IconChar.Microchip
        Me.btnMSIWeb.IconSize = 24
        Me.btnMSIWeb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMSIWeb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMSIWeb.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMSIWeb.Name = "btnMSIWeb"
        Me.btnMSIWeb.Size = New System.Drawing.Size(200, 46)
        Me.btnMSIWeb.TabIndex = 2
        Me.btnMSIWeb.Text = "SIWeb"
        '
        'btnMConfig
        '
        Me.btnMConfig.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.btnMConfig.IconChar = FontAwesome.Sharp.IconChar.Cogs
        Me.btnMConfig.IconSize = 24
        Me.btnMConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMConfig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMConfig.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMConfig.Name = "btnMConfig"
        Me.btnMConfig.Size = New System.Drawing.Size(200, 46)
        Me.btnMConfig.TabIndex = 3
        Me.btnMConfig.Text = "Configurações"
        '
        'btnMUsuarios
        '
        Me.btnMUsuarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMUsuarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.btnMUsuarios.IconChar = FontAwesome.Sharp.IconChar.Edit
        Me.btnMUsuarios.IconSize = 24
        Me.btnMUsuarios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMUsuarios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMUsuarios.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMUsuarios.Name = "btnMUsuarios"
        Me.btnMUsuarios.Size = New System.Drawing.Size(200, 46)
        Me.btnMUsuarios.TabIndex = 4
        Me.btnMUsuarios.Text = "Usuários"
        '
        'btnMGrupos
        '
        Me.btnMGrupos.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMGrupos.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.btnMGrupos.IconChar = FontAwesome.Sharp.IconChar.Boxes
        Me.btnMGrupos.IconSize = 24
        Me.btnMGrupos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMGrupos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMGrupos.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMGrupos.Name = "btnMGrupos"
        Me.btnMGrupos.Size = New System.Drawing.Size(200, 46)
        Me.btnMGrupos.TabIndex = 5
        Me.btnMGrupos.Text = "Grupos"
        '
        'btnMProdutos
        '
        Me.btnMProdutos.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.btnMProdutos.IconChar = FontAwesome.Sharp.IconChar.ShoppingCart
        Me.btnMProdutos.IconSize = 24
        Me.btnMProdutos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMProdutos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMProdutos.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMProdutos.Name = "btnMProdutos"
        Me.btnMProdutos.Size = New System.Drawing.Size(200, 46)
        Me.btnMProdutos.TabIndex = 6
        Me.btnMProdutos.Text = "Produtos"
        '
        'btnUser
        '
        Me.btnUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.btnUser.IconChar = FontAwesome.Sharp.IconChar.SignInAlt
        Me.btnUser.IconSize = 24
        Me.btnUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUser.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(200, 46)
        Me.btnUser.TabIndex = 7
        Me.btnUser.Text = "(sem atendente)"
        Me.pnlMenuLFixo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenuLFixo.Name = "pnlMenuLFixo"
        Me.pnlMenuLFixo.Size = New System.Drawing.Size(200, 742)
        Me.pnlMenuLFixo.TabIndex = 1
        '
        'lblLancar
        '
        Me.lblLancar.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLancar.ForeColor = System.Drawing.Color.White
        Me.lblLancar.Name = "lblLancar"
        Me.lblLancar.Size = New System.Drawing.Size(200, 40)
        Me.lblLancar.Text = "Lançar atendimentos"
        Me.lblLancar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLancar.Visible = False
        '
        'lstContatos
        '
        Me.lstContatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstContatos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstContatos.Name = "lstContatos"
        Me.lstContatos.TabIndex = 20
        '
        'pnlBody
        '
        Me.pnlBody.BackColor = System.Drawing.Color.White
        Me.pnlBody.Controls.Add(Me.lblStatus)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(1080, 742)
        Me.pnlBody.TabIndex = 2
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.DimGray
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(1080, 30)
        Me.lblStatus.Text = "Iniciando..."
        '
        'fPrincipal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1280, 800)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlMenuLFixo)
        Me.Controls.Add(Me.pnlTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Veltatia"
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlMenuLFixo.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTitulo As System.Windows.Forms.Panel
    Friend WithEvents picLogoIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents btnMin As TeltaLio.PN_BtnFA
    Friend WithEvents btnFechar As TeltaLio.PN_BtnFA
    Friend WithEvents pnlMenuLFixo As System.Windows.Forms.Panel
    Friend WithEvents btnMHome As TeltaLio.PN_BtnFA
    Friend WithEvents btnMWhats As TeltaLio.PN_BtnFA
    Friend WithEvents btnMSIWeb As TeltaLio.PN_BtnFA
    Friend WithEvents btnMConfig As TeltaLio.PN_BtnFA
    Friend WithEvents btnMUsuarios As TeltaLio.PN_BtnFA
    Friend WithEvents btnMGrupos As TeltaLio.PN_BtnFA
    Friend WithEvents btnMProdutos As TeltaLio.PN_BtnFA
    Friend WithEvents btnUser As TeltaLio.PN_BtnFA
    Friend WithEvents lstContatos As System.Windows.Forms.ListBox
    Friend WithEvents lblLancar As System.Windows.Forms.Label
    Friend WithEvents pnlBody As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
