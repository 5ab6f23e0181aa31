<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PN_Alert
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PN_Alert))
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picTipo = New System.Windows.Forms.PictureBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.picSuccess = New System.Windows.Forms.PictureBox()
        Me.picWarning = New System.Windows.Forms.PictureBox()
        Me.picError = New System.Windows.Forms.PictureBox()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSuccess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picClose
        '
        Me.picClose.Image = CType(resources.GetObject("picClose.Image"), System.Drawing.Image)
        Me.picClose.Location = New System.Drawing.Point(298, 22)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(26, 30)
        Me.picClose.TabIndex = 6
        Me.picClose.TabStop = False
        '
        'picTipo
        '
        Me.picTipo.Image = CType(resources.GetObject("picTipo.Image"), System.Drawing.Image)
        Me.picTipo.Location = New System.Drawing.Point(12, 13)
        Me.picTipo.Name = "picTipo"
        Me.picTipo.Size = New System.Drawing.Size(41, 39)
        Me.picTipo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTipo.TabIndex = 5
        Me.picTipo.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.ForeColor = System.Drawing.Color.White
        Me.lblMsg.Location = New System.Drawing.Point(65, 22)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(137, 25)
        Me.lblMsg.TabIndex = 4
        Me.lblMsg.Text = "Message Text"
        '
        'Timer1
        '
        '
        'picSuccess
        '
        Me.picSuccess.Image = CType(resources.GetObject("picSuccess.Image"), System.Drawing.Image)
        Me.picSuccess.Location = New System.Drawing.Point(12, 58)
        Me.picSuccess.Name = "picSuccess"
        Me.picSuccess.Size = New System.Drawing.Size(22, 24)
        Me.picSuccess.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSuccess.TabIndex = 7
        Me.picSuccess.TabStop = False
        Me.picSuccess.Visible = False
        '
        'picWarning
        '
        Me.picWarning.Image = CType(resources.GetObject("picWarning.Image"), System.Drawing.Image)
        Me.picWarning.Location = New System.Drawing.Point(40, 58)
        Me.picWarning.Name = "picWarning"
        Me.picWarning.Size = New System.Drawing.Size(22, 24)
        Me.picWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWarning.TabIndex = 8
        Me.picWarning.TabStop = False
        Me.picWarning.Visible = False
        '
        'picError
        '
        Me.picError.Image = CType(resources.GetObject("picError.Image"), System.Drawing.Image)
        Me.picError.Location = New System.Drawing.Point(68, 58)
        Me.picError.Name = "picError"
        Me.picError.Size = New System.Drawing.Size(22, 24)
        Me.picError.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picError.TabIndex = 9
        Me.picError.TabStop = False
        Me.picError.Visible = False
        '
        'picInfo
        '
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(96, 58)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(22, 24)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInfo.TabIndex = 10
        Me.picInfo.TabStop = False
        Me.picInfo.Visible = False
        '
        'PN_Alert
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Highlight
        Me.ClientSize = New System.Drawing.Size(347, 74)
        Me.Controls.Add(Me.picInfo)
        Me.Controls.Add(Me.picError)
        Me.Controls.Add(Me.picWarning)
        Me.Controls.Add(Me.picSuccess)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picTipo)
        Me.Controls.Add(Me.lblMsg)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "PN_Alert"
        Me.Text = "Form_Alert"
        Me.TopMost = True
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSuccess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents picClose As PictureBox
    Private WithEvents picTipo As PictureBox
    Private WithEvents lblMsg As Label
    Public WithEvents Timer1 As Timer
    Private WithEvents picSuccess As PictureBox
    Private WithEvents picWarning As PictureBox
    Private WithEvents picError As PictureBox
    Private WithEvents picInfo As PictureBox
End Class
