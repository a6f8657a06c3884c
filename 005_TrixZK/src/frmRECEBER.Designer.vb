<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRECEBER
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRECEBER))
        Me.lblSUBTITULO = New System.Windows.Forms.Label()
        Me.lblEQUIPAMENTO = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SecPANEL1 = New Galnelia.ControlsNet.secPANEL()
        Me.lblSTATUS_COMUNICACAO = New System.Windows.Forms.Label()
        Me.btnCANCELAR_COMUNICACAO = New Galnelia.ControlsNet.secBOTAO()
        Me.prbCOMUNICANDO = New System.Windows.Forms.ProgressBar()
        Me.pnlSELECIONAR_DRIVE = New Galnelia.ControlsNet.secPANEL()
        Me.cboDRIVE = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnDRIVE_FECHAR = New Galnelia.ControlsNet.secBOTAO()
        Me.btnDRIVE_OK = New Galnelia.ControlsNet.secBOTAO()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecPANEL1.SuspendLayout()
        Me.pnlSELECIONAR_DRIVE.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSUBTITULO
        '
        Me.lblSUBTITULO.AutoSize = True
        Me.lblSUBTITULO.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSUBTITULO.Location = New System.Drawing.Point(156, 31)
        Me.lblSUBTITULO.Name = "lblSUBTITULO"
        Me.lblSUBTITULO.Size = New System.Drawing.Size(92, 13)
        Me.lblSUBTITULO.TabIndex = 1
        Me.lblSUBTITULO.Text = "Receber dados"
        '
        'lblEQUIPAMENTO
        '
        Me.lblEQUIPAMENTO.AutoSize = True
        Me.lblEQUIPAMENTO.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQUIPAMENTO.Location = New System.Drawing.Point(50, 26)
        Me.lblEQUIPAMENTO.Name = "lblEQUIPAMENTO"
        Me.lblEQUIPAMENTO.Size = New System.Drawing.Size(113, 18)
        Me.lblEQUIPAMENTO.TabIndex = 0
        Me.lblEQUIPAMENTO.Text = "#Biometrix |"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.TrixZK.My.Resources.Resources.iEQUIPS
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 41
        Me.PictureBox1.TabStop = False
        '
        'SecPANEL1
        '
        Me.SecPANEL1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecPANEL1.BackColor = System.Drawing.Color.White
        Me.SecPANEL1.Controls.Add(Me.lblSTATUS_COMUNICACAO)
        Me.SecPANEL1.Controls.Add(Me.btnCANCELAR_COMUNICACAO)
        Me.SecPANEL1.Controls.Add(Me.prbCOMUNICANDO)
        Me.SecPANEL1.Location = New System.Drawing.Point(12, 60)
        Me.SecPANEL1.Name = "SecPANEL1"
        Me.SecPANEL1.Size = New System.Drawing.Size(340, 118)
        Me.SecPANEL1.TabIndex = 2
        '
        'lblSTATUS_COMUNICACAO
        '
        Me.lblSTATUS_COMUNICACAO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSTATUS_COMUNICACAO.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTATUS_COMUNICACAO.Location = New System.Drawing.Point(76, 24)
        Me.lblSTATUS_COMUNICACAO.Name = "lblSTATUS_COMUNICACAO"
        Me.lblSTATUS_COMUNICACAO.Size = New System.Drawing.Size(187, 13)
        Me.lblSTATUS_COMUNICACAO.TabIndex = 0
        Me.lblSTATUS_COMUNICACAO.Text = "Recebendo dados..."
        Me.lblSTATUS_COMUNICACAO.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnCANCELAR_COMUNICACAO
        '
        Me.btnCANCELAR_COMUNICACAO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCELAR_COMUNICACAO.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCANCELAR_COMUNICACAO.Location = New System.Drawing.Point(128, 83)
        Me.btnCANCELAR_COMUNICACAO.Name = "btnCANCELAR_COMUNICACAO"
        Me.btnCANCELAR_COMUNICACAO.Size = New System.Drawing.Size(84, 20)
        Me.btnCANCELAR_COMUNICACAO.TabIndex = 2
        Me.btnCANCELAR_COMUNICACAO.TabStop = False
        Me.btnCANCELAR_COMUNICACAO.Text = "Cancelar"
        Me.btnCANCELAR_COMUNICACAO.UseVisualStyleBackColor = True
        '
        'prbCOMUNICANDO
        '
        Me.prbCOMUNICANDO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbCOMUNICANDO.Location = New System.Drawing.Point(14, 46)
        Me.prbCOMUNICANDO.MarqueeAnimationSpeed = 40
        Me.prbCOMUNICANDO.Name = "prbCOMUNICANDO"
        Me.prbCOMUNICANDO.Size = New System.Drawing.Size(312, 21)
        Me.prbCOMUNICANDO.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.prbCOMUNICANDO.TabIndex = 1
        '
        'pnlSELECIONAR_DRIVE
        '
        Me.pnlSELECIONAR_DRIVE.Controls.Add(Me.cboDRIVE)
        Me.pnlSELECIONAR_DRIVE.Controls.Add(Me.Label3)
        Me.pnlSELECIONAR_DRIVE.Controls.Add(Me.Label2)
        Me.pnlSELECIONAR_DRIVE.Controls.Add(Me.btnDRIVE_FECHAR)
        Me.pnlSELECIONAR_DRIVE.Controls.Add(Me.btnDRIVE_OK)
        Me.pnlSELECIONAR_DRIVE.Location = New System.Drawing.Point(290, 31)
        Me.pnlSELECIONAR_DRIVE.Name = "pnlSELECIONAR_DRIVE"
        Me.pnlSELECIONAR_DRIVE.Size = New System.Drawing.Size(350, 100)
        Me.pnlSELECIONAR_DRIVE.TabIndex = 77
        Me.pnlSELECIONAR_DRIVE.Visible = False
        '
        'cboDRIVE
        '
        Me.cboDRIVE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDRIVE.FormattingEnabled = True
        Me.cboDRIVE.Location = New System.Drawing.Point(95, 36)
        Me.cboDRIVE.Name = "cboDRIVE"
        Me.cboDRIVE.Size = New System.Drawing.Size(241, 21)
        Me.cboDRIVE.TabIndex = 43
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Selecione o dispositivo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Dispositivo"
        '
        'btnDRIVE_FECHAR
        '
        Me.btnDRIVE_FECHAR.Location = New System.Drawing.Point(104, 70)
        Me.btnDRIVE_FECHAR.Name = "btnDRIVE_FECHAR"
        Me.btnDRIVE_FECHAR.Size = New System.Drawing.Size(84, 20)
        Me.btnDRIVE_FECHAR.TabIndex = 1
        Me.btnDRIVE_FECHAR.Text = "Fechar"
        Me.btnDRIVE_FECHAR.UseVisualStyleBackColor = True
        '
        'btnDRIVE_OK
        '
        Me.btnDRIVE_OK.Location = New System.Drawing.Point(14, 70)
        Me.btnDRIVE_OK.Name = "btnDRIVE_OK"
        Me.btnDRIVE_OK.Size = New System.Drawing.Size(84, 20)
        Me.btnDRIVE_OK.TabIndex = 0
        Me.btnDRIVE_OK.Text = "OK"
        Me.btnDRIVE_OK.UseVisualStyleBackColor = True
        '
        'frmRECEBER
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(364, 192)
        Me.Controls.Add(Me.pnlSELECIONAR_DRIVE)
        Me.Controls.Add(Me.SecPANEL1)
        Me.Controls.Add(Me.lblSUBTITULO)
        Me.Controls.Add(Me.lblEQUIPAMENTO)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmRECEBER"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "#Linha Biometrix e Outros"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecPANEL1.ResumeLayout(False)
        Me.pnlSELECIONAR_DRIVE.ResumeLayout(False)
        Me.pnlSELECIONAR_DRIVE.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSUBTITULO As System.Windows.Forms.Label
    Friend WithEvents lblEQUIPAMENTO As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SecPANEL1 As Galnelia.ControlsNet.secPANEL
    Friend WithEvents lblSTATUS_COMUNICACAO As System.Windows.Forms.Label
    Friend WithEvents btnCANCELAR_COMUNICACAO As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents prbCOMUNICANDO As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlSELECIONAR_DRIVE As Galnelia.ControlsNet.secPANEL
    Friend WithEvents cboDRIVE As Galnelia.ControlsNet.secCOMBOBOX
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDRIVE_FECHAR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnDRIVE_OK As Galnelia.ControlsNet.secBOTAO
End Class
