<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmENVIAR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmENVIAR))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SecPANEL1 = New Galnelia.ControlsNet.secPANEL()
        Me.lnkFUNCIONARIOS = New System.Windows.Forms.LinkLabel()
        Me.lnkDATA_HORA = New System.Windows.Forms.LinkLabel()
        Me.pnlCOMUNICANDO = New Galnelia.ControlsNet.secPANEL()
        Me.btnCANCELAR_COMU = New Galnelia.ControlsNet.secBOTAO()
        Me.prbCOMUNICANDO = New System.Windows.Forms.ProgressBar()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btnFECHAR = New Galnelia.ControlsNet.secBOTAO()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecPANEL1.SuspendLayout()
        Me.pnlCOMUNICANDO.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(58, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enviar dados"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.iEQUIPS
        Me.PictureBox1.Location = New System.Drawing.Point(14, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'SecPANEL1
        '
        Me.SecPANEL1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecPANEL1.BackColor = System.Drawing.Color.White
        Me.SecPANEL1.Controls.Add(Me.lnkFUNCIONARIOS)
        Me.SecPANEL1.Controls.Add(Me.lnkDATA_HORA)
        Me.SecPANEL1.Location = New System.Drawing.Point(14, 64)
        Me.SecPANEL1.Name = "SecPANEL1"
        Me.SecPANEL1.Size = New System.Drawing.Size(298, 100)
        Me.SecPANEL1.TabIndex = 3
        '
        'lnkFUNCIONARIOS
        '
        Me.lnkFUNCIONARIOS.AutoSize = True
        Me.lnkFUNCIONARIOS.Location = New System.Drawing.Point(21, 60)
        Me.lnkFUNCIONARIOS.Name = "lnkFUNCIONARIOS"
        Me.lnkFUNCIONARIOS.Size = New System.Drawing.Size(118, 13)
        Me.lnkFUNCIONARIOS.TabIndex = 1
        Me.lnkFUNCIONARIOS.TabStop = True
        Me.lnkFUNCIONARIOS.Text = "Enviar Funcionários"
        '
        'lnkDATA_HORA
        '
        Me.lnkDATA_HORA.AutoSize = True
        Me.lnkDATA_HORA.Location = New System.Drawing.Point(21, 25)
        Me.lnkDATA_HORA.Name = "lnkDATA_HORA"
        Me.lnkDATA_HORA.Size = New System.Drawing.Size(116, 13)
        Me.lnkDATA_HORA.TabIndex = 0
        Me.lnkDATA_HORA.TabStop = True
        Me.lnkDATA_HORA.Text = "Enviar Data e Hora"
        '
        'pnlCOMUNICANDO
        '
        Me.pnlCOMUNICANDO.Controls.Add(Me.btnCANCELAR_COMU)
        Me.pnlCOMUNICANDO.Controls.Add(Me.prbCOMUNICANDO)
        Me.pnlCOMUNICANDO.Controls.Add(Me.Label37)
        Me.pnlCOMUNICANDO.Location = New System.Drawing.Point(215, 37)
        Me.pnlCOMUNICANDO.Name = "pnlCOMUNICANDO"
        Me.pnlCOMUNICANDO.Size = New System.Drawing.Size(290, 124)
        Me.pnlCOMUNICANDO.TabIndex = 4
        Me.pnlCOMUNICANDO.Visible = False
        '
        'btnCANCELAR_COMU
        '
        Me.btnCANCELAR_COMU.Enabled = False
        Me.btnCANCELAR_COMU.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCANCELAR_COMU.Location = New System.Drawing.Point(103, 90)
        Me.btnCANCELAR_COMU.Name = "btnCANCELAR_COMU"
        Me.btnCANCELAR_COMU.Size = New System.Drawing.Size(84, 20)
        Me.btnCANCELAR_COMU.TabIndex = 2
        Me.btnCANCELAR_COMU.Text = "Cancelar"
        Me.btnCANCELAR_COMU.UseVisualStyleBackColor = True
        '
        'prbCOMUNICANDO
        '
        Me.prbCOMUNICANDO.Location = New System.Drawing.Point(21, 56)
        Me.prbCOMUNICANDO.MarqueeAnimationSpeed = 40
        Me.prbCOMUNICANDO.Name = "prbCOMUNICANDO"
        Me.prbCOMUNICANDO.Size = New System.Drawing.Size(246, 21)
        Me.prbCOMUNICANDO.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.prbCOMUNICANDO.TabIndex = 1
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(284, 29)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Comunicando"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFECHAR
        '
        Me.btnFECHAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFECHAR.Location = New System.Drawing.Point(237, 174)
        Me.btnFECHAR.Name = "btnFECHAR"
        Me.btnFECHAR.Size = New System.Drawing.Size(75, 20)
        Me.btnFECHAR.TabIndex = 3
        Me.btnFECHAR.Text = "Fechar"
        Me.btnFECHAR.UseVisualStyleBackColor = True
        '
        'FrmENVIAR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(324, 206)
        Me.Controls.Add(Me.pnlCOMUNICANDO)
        Me.Controls.Add(Me.btnFECHAR)
        Me.Controls.Add(Me.SecPANEL1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmENVIAR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar dados"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecPANEL1.ResumeLayout(False)
        Me.SecPANEL1.PerformLayout()
        Me.pnlCOMUNICANDO.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SecPANEL1 As Galnelia.ControlsNet.secPANEL
    Friend WithEvents lnkFUNCIONARIOS As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDATA_HORA As System.Windows.Forms.LinkLabel
    Friend WithEvents btnFECHAR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents pnlCOMUNICANDO As Galnelia.ControlsNet.secPANEL
    Friend WithEvents btnCANCELAR_COMU As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents prbCOMUNICANDO As System.Windows.Forms.ProgressBar
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
