<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pGeral
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pGeral))
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.picIcon = New FontAwesome.Sharp.IconButton()
        Me.btnFechar = New TeltaLio.PN_BtnFA()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSelecionar = New TeltaLio.PN_BtnFA()
        Me.txtPesquisa = New TeltaLio.PN_Text()
        Me.lblDescricao = New System.Windows.Forms.Label()
        Me.btnFind = New TeltaLio.PN_BtnFA()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.grdPesquisa = New System.Windows.Forms.DataGridView()
        Me.pnlTitulo.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdPesquisa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTitulo
        '
        Me.pnlTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.pnlTitulo.Controls.Add(Me.lblTitulo)
        Me.pnlTitulo.Controls.Add(Me.picIcon)
        Me.pnlTitulo.Controls.Add(Me.btnFechar)
        Me.pnlTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitulo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitulo.Name = "pnlTitulo"
        Me.pnlTitulo.Size = New System.Drawing.Size(496, 58)
        Me.pnlTitulo.TabIndex = 4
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
        Me.lblTitulo.Size = New System.Drawing.Size(392, 58)
        Me.lblTitulo.TabIndex = 4
        Me.lblTitulo.Text = "Pesquisa"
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
        Me.picIcon.IconChar = FontAwesome.Sharp.IconChar.Search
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
        Me.btnFechar.Location = New System.Drawing.Point(442, 0)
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
        Me.pnlBody.Controls.Add(Me.Panel1)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlBody.Location = New System.Drawing.Point(0, 58)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlBody.Size = New System.Drawing.Size(496, 546)
        Me.pnlBody.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btnSelecionar)
        Me.Panel1.Controls.Add(Me.txtPesquisa)
        Me.Panel1.Controls.Add(Me.lblDescricao)
        Me.Panel1.Controls.Add(Me.btnFind)
        Me.Panel1.Controls.Add(Me.lblCodigo)
        Me.Panel1.Controls.Add(Me.grdPesquisa)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(494, 544)
        Me.Panel1.TabIndex = 320
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(24, 36)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 15)
        Me.Label4.TabIndex = 174
        Me.Label4.Text = "Pesquisar..."
        '
        'btnSelecionar
        '
        Me.btnSelecionar.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnSelecionar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnSelecionar.FlatAppearance.BorderSize = 0
        Me.btnSelecionar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.btnSelecionar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.btnSelecionar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelecionar.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.btnSelecionar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelecionar.ForeColor = System.Drawing.Color.White
        Me.btnSelecionar.IconChar = FontAwesome.Sharp.IconChar.ArrowLeft
        Me.btnSelecionar.IconColor = System.Drawing.Color.White
        Me.btnSelecionar.IconSize = 24
        Me.btnSelecionar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSelecionar.Location = New System.Drawing.Point(178, 486)
        Me.btnSelecionar.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSelecionar.Name = "btnSelecionar"
        Me.btnSelecionar.PN_BorderBackColor = System.Drawing.SystemColors.Control
        Me.btnSelecionar.PN_BorderRadius = 4
        Me.btnSelecionar.PN_BorderSize = 1
        Me.btnSelecionar.PN_Checked = False
        Me.btnSelecionar.PN_ColorChecked = System.Drawing.Color.Empty
        Me.btnSelecionar.PN_ColorCheckedHover = System.Drawing.Color.Empty
        Me.btnSelecionar.PN_IconColorHover = System.Drawing.Color.Empty
        Me.btnSelecionar.PN_IsCheck = False
        Me.btnSelecionar.Rotation = 0.0R
        Me.btnSelecionar.Size = New System.Drawing.Size(132, 38)
        Me.btnSelecionar.TabIndex = 319
        Me.btnSelecionar.Text = "Selecionar"
        Me.btnSelecionar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelecionar.UseVisualStyleBackColor = False
        '
        'txtPesquisa
        '
        Me.txtPesquisa.BackColor = System.Drawing.Color.Gainsboro
        Me.txtPesquisa.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesquisa.Location = New System.Drawing.Point(26, 53)
        Me.txtPesquisa.Margin = New System.Windows.Forms.Padding(6)
        Me.txtPesquisa.MultiLineScroll = False
        Me.txtPesquisa.Name = "txtPesquisa"
        Me.txtPesquisa.Password = False
        Me.txtPesquisa.PN_BackColorText = System.Drawing.SystemColors.Window
        Me.txtPesquisa.PN_BorderColorOn = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.txtPesquisa.PNFormato = TeltaLio.PN_Text.TextFormato.PString
        Me.txtPesquisa.Size = New System.Drawing.Size(383, 24)
        Me.txtPesquisa.TabIndex = 0
        Me.txtPesquisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblDescricao
        '
        Me.lblDescricao.AutoSize = True
        Me.lblDescricao.BackColor = System.Drawing.Color.Transparent
        Me.lblDescricao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDescricao.Location = New System.Drawing.Point(271, 25)
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Size = New System.Drawing.Size(25, 13)
        Me.lblDescricao.TabIndex = 318
        Me.lblDescricao.Text = "000"
        Me.lblDescricao.Visible = False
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
        Me.btnFind.IconChar = FontAwesome.Sharp.IconChar.Sync
        Me.btnFind.IconColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFind.IconSize = 42
        Me.btnFind.Location = New System.Drawing.Point(415, 35)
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
        Me.btnFind.Rotation = 0.0R
        Me.btnFind.Size = New System.Drawing.Size(44, 44)
        Me.btnFind.TabIndex = 183
        Me.btnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodigo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCodigo.Location = New System.Drawing.Point(222, 25)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(25, 13)
        Me.lblCodigo.TabIndex = 317
        Me.lblCodigo.Text = "000"
        Me.lblCodigo.Visible = False
        '
        'grdPesquisa
        '
        Me.grdPesquisa.AllowUserToAddRows = False
        Me.grdPesquisa.AllowUserToOrderColumns = True
        Me.grdPesquisa.AllowUserToResizeRows = False
        Me.grdPesquisa.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.grdPesquisa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdPesquisa.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.grdPesquisa.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPesquisa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdPesquisa.ColumnHeadersHeight = 35
        Me.grdPesquisa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPesquisa.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdPesquisa.EnableHeadersVisualStyles = False
        Me.grdPesquisa.GridColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.grdPesquisa.Location = New System.Drawing.Point(26, 89)
        Me.grdPesquisa.MultiSelect = False
        Me.grdPesquisa.Name = "grdPesquisa"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPesquisa.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdPesquisa.RowHeadersVisible = False
        Me.grdPesquisa.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.5!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPesquisa.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdPesquisa.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPesquisa.RowTemplate.Height = 28
        Me.grdPesquisa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdPesquisa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPesquisa.ShowEditingIcon = False
        Me.grdPesquisa.Size = New System.Drawing.Size(440, 380)
        Me.grdPesquisa.TabIndex = 316
        '
        'pGeral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 604)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "pGeral"
        Me.Text = "Pesquisa"
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdPesquisa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTitulo As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents picIcon As FontAwesome.Sharp.IconButton
    Friend WithEvents btnFechar As PN_BtnFA
    Friend WithEvents pnlBody As Panel
    Friend WithEvents btnFind As PN_BtnFA
    Friend WithEvents Label4 As Label
    Friend WithEvents txtPesquisa As PN_Text
    Friend WithEvents grdPesquisa As DataGridView
    Friend WithEvents lblDescricao As Label
    Friend WithEvents lblCodigo As Label
    Friend WithEvents btnSelecionar As PN_BtnFA
    Friend WithEvents Panel1 As Panel
End Class
