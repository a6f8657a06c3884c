<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDIGITAIS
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDIGITAIS))
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnAPAGAR_LOCAL = New Galnelia.ControlsNet.secBOTAO()
        Me.btnENVIAR = New Galnelia.ControlsNet.secBOTAO()
        Me.pnlCOMUNICACAO = New Galnelia.ControlsNet.secPANEL()
        Me.btnCANCELAR_COMUNICACAO = New Galnelia.ControlsNet.secBOTAO()
        Me.prbPROC = New System.Windows.Forms.ProgressBar()
        Me.lblSTATUS_COMUNICACAO = New System.Windows.Forms.Label()
        Me.dgvLOCAIS = New System.Windows.Forms.DataGridView()
        Me.btnRECEBER = New Galnelia.ControlsNet.secBOTAO()
        Me.btnLISTAR = New Galnelia.ControlsNet.secBOTAO()
        Me.btnAPAGAR_EQUIP = New Galnelia.ControlsNet.secBOTAO()
        Me.btnDESMARCAR_LOCAL = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.btnMARCAR_LOCAL = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.dgvEQUIP = New System.Windows.Forms.DataGridView()
        Me.btnDESMARCAR_EQUIP = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.btnMARCAR_EQUIP = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.lblTOTAL_BIO_EQUIP = New System.Windows.Forms.Label()
        Me.lblTOTAL_BIO_LOCAL = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnMARCAR = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.SecFLATBOTAO2 = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.btnCANCELAR = New Galnelia.ControlsNet.secBOTAO()
        Me.pnlSELECIONAR_DRIVE_SALVAR = New Galnelia.ControlsNet.secPANEL()
        Me.cboDRIVE_SALVAR = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.lblMSG_DISPO_USB = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnDRIVE_SALVAR_FECHAR = New Galnelia.ControlsNet.secBOTAO()
        Me.btnDRIVE_SALVAR_OK = New Galnelia.ControlsNet.secBOTAO()
        Me.pnlSELECIONAR_DRIVE_LISTAR = New Galnelia.ControlsNet.secPANEL()
        Me.cboDRIVE_LISTAR = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnDRIVE_LISTAR_FECHAR = New Galnelia.ControlsNet.secBOTAO()
        Me.btnDRIVE_LISTAR_OK = New Galnelia.ControlsNet.secBOTAO()
        Me.btnSALVAR_ARQUIVO_USB = New Galnelia.ControlsNet.secBOTAO()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCOMUNICACAO.SuspendLayout()
        CType(Me.dgvLOCAIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEQUIP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSELECIONAR_DRIVE_SALVAR.SuspendLayout()
        Me.pnlSELECIONAR_DRIVE_LISTAR.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(50, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(225, 18)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Manutenção de Biometrias"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.iDIGITAL
        Me.PictureBox2.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'btnAPAGAR_LOCAL
        '
        Me.btnAPAGAR_LOCAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAPAGAR_LOCAL.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAPAGAR_LOCAL.Location = New System.Drawing.Point(102, 484)
        Me.btnAPAGAR_LOCAL.Name = "btnAPAGAR_LOCAL"
        Me.btnAPAGAR_LOCAL.Size = New System.Drawing.Size(84, 20)
        Me.btnAPAGAR_LOCAL.TabIndex = 6
        Me.btnAPAGAR_LOCAL.Text = "Apagar"
        Me.btnAPAGAR_LOCAL.UseVisualStyleBackColor = True
        '
        'btnENVIAR
        '
        Me.btnENVIAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnENVIAR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnENVIAR.Location = New System.Drawing.Point(12, 484)
        Me.btnENVIAR.Name = "btnENVIAR"
        Me.btnENVIAR.Size = New System.Drawing.Size(84, 20)
        Me.btnENVIAR.TabIndex = 5
        Me.btnENVIAR.Text = "Enviar"
        Me.btnENVIAR.UseVisualStyleBackColor = True
        '
        'pnlCOMUNICACAO
        '
        Me.pnlCOMUNICACAO.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.pnlCOMUNICACAO.Controls.Add(Me.btnCANCELAR_COMUNICACAO)
        Me.pnlCOMUNICACAO.Controls.Add(Me.prbPROC)
        Me.pnlCOMUNICACAO.Controls.Add(Me.lblSTATUS_COMUNICACAO)
        Me.pnlCOMUNICACAO.Location = New System.Drawing.Point(706, 12)
        Me.pnlCOMUNICACAO.Name = "pnlCOMUNICACAO"
        Me.pnlCOMUNICACAO.Size = New System.Drawing.Size(305, 107)
        Me.pnlCOMUNICACAO.TabIndex = 16
        Me.pnlCOMUNICACAO.Visible = False
        '
        'btnCANCELAR_COMUNICACAO
        '
        Me.btnCANCELAR_COMUNICACAO.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCANCELAR_COMUNICACAO.Location = New System.Drawing.Point(109, 76)
        Me.btnCANCELAR_COMUNICACAO.Name = "btnCANCELAR_COMUNICACAO"
        Me.btnCANCELAR_COMUNICACAO.Size = New System.Drawing.Size(84, 20)
        Me.btnCANCELAR_COMUNICACAO.TabIndex = 2
        Me.btnCANCELAR_COMUNICACAO.Text = "Cancelar"
        Me.btnCANCELAR_COMUNICACAO.UseVisualStyleBackColor = True
        '
        'prbPROC
        '
        Me.prbPROC.Location = New System.Drawing.Point(31, 54)
        Me.prbPROC.MarqueeAnimationSpeed = 50
        Me.prbPROC.Name = "prbPROC"
        Me.prbPROC.Size = New System.Drawing.Size(245, 16)
        Me.prbPROC.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.prbPROC.TabIndex = 1
        '
        'lblSTATUS_COMUNICACAO
        '
        Me.lblSTATUS_COMUNICACAO.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTATUS_COMUNICACAO.Location = New System.Drawing.Point(3, 10)
        Me.lblSTATUS_COMUNICACAO.Name = "lblSTATUS_COMUNICACAO"
        Me.lblSTATUS_COMUNICACAO.Size = New System.Drawing.Size(299, 22)
        Me.lblSTATUS_COMUNICACAO.TabIndex = 0
        Me.lblSTATUS_COMUNICACAO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvLOCAIS
        '
        Me.dgvLOCAIS.AllowUserToAddRows = False
        Me.dgvLOCAIS.AllowUserToDeleteRows = False
        Me.dgvLOCAIS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvLOCAIS.BackgroundColor = System.Drawing.Color.White
        Me.dgvLOCAIS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvLOCAIS.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvLOCAIS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvLOCAIS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLOCAIS.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvLOCAIS.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvLOCAIS.GridColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.dgvLOCAIS.Location = New System.Drawing.Point(12, 66)
        Me.dgvLOCAIS.Name = "dgvLOCAIS"
        Me.dgvLOCAIS.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvLOCAIS.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvLOCAIS.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvLOCAIS.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvLOCAIS.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvLOCAIS.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvLOCAIS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLOCAIS.Size = New System.Drawing.Size(480, 412)
        Me.dgvLOCAIS.TabIndex = 2
        Me.dgvLOCAIS.TabStop = False
        '
        'btnRECEBER
        '
        Me.btnRECEBER.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRECEBER.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRECEBER.Location = New System.Drawing.Point(539, 484)
        Me.btnRECEBER.Name = "btnRECEBER"
        Me.btnRECEBER.Size = New System.Drawing.Size(81, 20)
        Me.btnRECEBER.TabIndex = 12
        Me.btnRECEBER.Text = "Receber"
        Me.btnRECEBER.UseVisualStyleBackColor = True
        '
        'btnLISTAR
        '
        Me.btnLISTAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLISTAR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLISTAR.Location = New System.Drawing.Point(626, 484)
        Me.btnLISTAR.Name = "btnLISTAR"
        Me.btnLISTAR.Size = New System.Drawing.Size(81, 20)
        Me.btnLISTAR.TabIndex = 13
        Me.btnLISTAR.Text = "Listar"
        Me.btnLISTAR.UseVisualStyleBackColor = True
        '
        'btnAPAGAR_EQUIP
        '
        Me.btnAPAGAR_EQUIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAPAGAR_EQUIP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAPAGAR_EQUIP.Location = New System.Drawing.Point(713, 484)
        Me.btnAPAGAR_EQUIP.Name = "btnAPAGAR_EQUIP"
        Me.btnAPAGAR_EQUIP.Size = New System.Drawing.Size(81, 20)
        Me.btnAPAGAR_EQUIP.TabIndex = 14
        Me.btnAPAGAR_EQUIP.Text = "Apagar"
        Me.btnAPAGAR_EQUIP.UseVisualStyleBackColor = True
        '
        'btnDESMARCAR_LOCAL
        '
        Me.btnDESMARCAR_LOCAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDESMARCAR_LOCAL.BackgroundImage = My.Resources.Resources.desmarcar
        Me.btnDESMARCAR_LOCAL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDESMARCAR_LOCAL.FlatAppearance.BorderSize = 0
        Me.btnDESMARCAR_LOCAL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnDESMARCAR_LOCAL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnDESMARCAR_LOCAL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDESMARCAR_LOCAL.Location = New System.Drawing.Point(498, 90)
        Me.btnDESMARCAR_LOCAL.Name = "btnDESMARCAR_LOCAL"
        Me.btnDESMARCAR_LOCAL.Size = New System.Drawing.Size(18, 18)
        Me.btnDESMARCAR_LOCAL.TabIndex = 4
        Me.btnDESMARCAR_LOCAL.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnDESMARCAR_LOCAL, "Desmarcar todos")
        Me.btnDESMARCAR_LOCAL.UseVisualStyleBackColor = True
        '
        'btnMARCAR_LOCAL
        '
        Me.btnMARCAR_LOCAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMARCAR_LOCAL.BackgroundImage = My.Resources.Resources.marcar
        Me.btnMARCAR_LOCAL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMARCAR_LOCAL.FlatAppearance.BorderSize = 0
        Me.btnMARCAR_LOCAL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnMARCAR_LOCAL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnMARCAR_LOCAL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMARCAR_LOCAL.Location = New System.Drawing.Point(498, 66)
        Me.btnMARCAR_LOCAL.Name = "btnMARCAR_LOCAL"
        Me.btnMARCAR_LOCAL.Size = New System.Drawing.Size(18, 18)
        Me.btnMARCAR_LOCAL.TabIndex = 3
        Me.btnMARCAR_LOCAL.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnMARCAR_LOCAL, "Marcar todos")
        Me.btnMARCAR_LOCAL.UseVisualStyleBackColor = True
        '
        'dgvEQUIP
        '
        Me.dgvEQUIP.AllowUserToAddRows = False
        Me.dgvEQUIP.AllowUserToDeleteRows = False
        Me.dgvEQUIP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEQUIP.BackgroundColor = System.Drawing.Color.White
        Me.dgvEQUIP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEQUIP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEQUIP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEQUIP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEQUIP.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEQUIP.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvEQUIP.GridColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.dgvEQUIP.Location = New System.Drawing.Point(539, 66)
        Me.dgvEQUIP.Name = "dgvEQUIP"
        Me.dgvEQUIP.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEQUIP.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvEQUIP.RowHeadersVisible = False
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvEQUIP.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvEQUIP.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEQUIP.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvEQUIP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEQUIP.Size = New System.Drawing.Size(480, 412)
        Me.dgvEQUIP.TabIndex = 9
        Me.dgvEQUIP.TabStop = False
        '
        'btnDESMARCAR_EQUIP
        '
        Me.btnDESMARCAR_EQUIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDESMARCAR_EQUIP.BackgroundImage = My.Resources.Resources.desmarcar
        Me.btnDESMARCAR_EQUIP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDESMARCAR_EQUIP.FlatAppearance.BorderSize = 0
        Me.btnDESMARCAR_EQUIP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnDESMARCAR_EQUIP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnDESMARCAR_EQUIP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDESMARCAR_EQUIP.Location = New System.Drawing.Point(1025, 90)
        Me.btnDESMARCAR_EQUIP.Name = "btnDESMARCAR_EQUIP"
        Me.btnDESMARCAR_EQUIP.Size = New System.Drawing.Size(18, 18)
        Me.btnDESMARCAR_EQUIP.TabIndex = 11
        Me.btnDESMARCAR_EQUIP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnDESMARCAR_EQUIP, "Desmarcar todos")
        Me.btnDESMARCAR_EQUIP.UseVisualStyleBackColor = True
        '
        'btnMARCAR_EQUIP
        '
        Me.btnMARCAR_EQUIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMARCAR_EQUIP.BackgroundImage = My.Resources.Resources.marcar
        Me.btnMARCAR_EQUIP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMARCAR_EQUIP.FlatAppearance.BorderSize = 0
        Me.btnMARCAR_EQUIP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnMARCAR_EQUIP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnMARCAR_EQUIP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMARCAR_EQUIP.Location = New System.Drawing.Point(1025, 66)
        Me.btnMARCAR_EQUIP.Name = "btnMARCAR_EQUIP"
        Me.btnMARCAR_EQUIP.Size = New System.Drawing.Size(18, 18)
        Me.btnMARCAR_EQUIP.TabIndex = 10
        Me.btnMARCAR_EQUIP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnMARCAR_EQUIP, "Marcar todos")
        Me.btnMARCAR_EQUIP.UseVisualStyleBackColor = True
        '
        'lblTOTAL_BIO_EQUIP
        '
        Me.lblTOTAL_BIO_EQUIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTOTAL_BIO_EQUIP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOTAL_BIO_EQUIP.Location = New System.Drawing.Point(946, 481)
        Me.lblTOTAL_BIO_EQUIP.Name = "lblTOTAL_BIO_EQUIP"
        Me.lblTOTAL_BIO_EQUIP.Size = New System.Drawing.Size(73, 22)
        Me.lblTOTAL_BIO_EQUIP.TabIndex = 15
        Me.lblTOTAL_BIO_EQUIP.Text = "0"
        Me.lblTOTAL_BIO_EQUIP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTOTAL_BIO_LOCAL
        '
        Me.lblTOTAL_BIO_LOCAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTOTAL_BIO_LOCAL.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOTAL_BIO_LOCAL.Location = New System.Drawing.Point(419, 481)
        Me.lblTOTAL_BIO_LOCAL.Name = "lblTOTAL_BIO_LOCAL"
        Me.lblTOTAL_BIO_LOCAL.Size = New System.Drawing.Size(73, 22)
        Me.lblTOTAL_BIO_LOCAL.TabIndex = 7
        Me.lblTOTAL_BIO_LOCAL.Text = "0"
        Me.lblTOTAL_BIO_LOCAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Biometrias do sistema"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(536, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Biometrias do equipamento"
        '
        'btnMARCAR
        '
        Me.btnMARCAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMARCAR.BackgroundImage = My.Resources.Resources.marcar
        Me.btnMARCAR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMARCAR.FlatAppearance.BorderSize = 0
        Me.btnMARCAR.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnMARCAR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnMARCAR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMARCAR.Location = New System.Drawing.Point(498, 66)
        Me.btnMARCAR.Name = "btnMARCAR"
        Me.btnMARCAR.Size = New System.Drawing.Size(18, 18)
        Me.btnMARCAR.TabIndex = 82
        Me.btnMARCAR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnMARCAR, "Marcar todos")
        Me.btnMARCAR.UseVisualStyleBackColor = True
        '
        'SecFLATBOTAO2
        '
        Me.SecFLATBOTAO2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecFLATBOTAO2.BackgroundImage = My.Resources.Resources.marcar
        Me.SecFLATBOTAO2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SecFLATBOTAO2.FlatAppearance.BorderSize = 0
        Me.SecFLATBOTAO2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.SecFLATBOTAO2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SecFLATBOTAO2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SecFLATBOTAO2.Location = New System.Drawing.Point(1025, 66)
        Me.SecFLATBOTAO2.Name = "SecFLATBOTAO2"
        Me.SecFLATBOTAO2.Size = New System.Drawing.Size(18, 18)
        Me.SecFLATBOTAO2.TabIndex = 85
        Me.SecFLATBOTAO2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SecFLATBOTAO2, "Marcar todos")
        Me.SecFLATBOTAO2.UseVisualStyleBackColor = True
        '
        'btnCANCELAR
        '
        Me.btnCANCELAR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCANCELAR.Location = New System.Drawing.Point(109, 76)
        Me.btnCANCELAR.Name = "btnCANCELAR"
        Me.btnCANCELAR.Size = New System.Drawing.Size(84, 20)
        Me.btnCANCELAR.TabIndex = 14
        Me.btnCANCELAR.Text = "Cancelar"
        Me.btnCANCELAR.UseVisualStyleBackColor = True
        Me.btnCANCELAR.Visible = False
        '
        'pnlSELECIONAR_DRIVE_SALVAR
        '
        Me.pnlSELECIONAR_DRIVE_SALVAR.Controls.Add(Me.cboDRIVE_SALVAR)
        Me.pnlSELECIONAR_DRIVE_SALVAR.Controls.Add(Me.lblMSG_DISPO_USB)
        Me.pnlSELECIONAR_DRIVE_SALVAR.Controls.Add(Me.Label4)
        Me.pnlSELECIONAR_DRIVE_SALVAR.Controls.Add(Me.btnDRIVE_SALVAR_FECHAR)
        Me.pnlSELECIONAR_DRIVE_SALVAR.Controls.Add(Me.btnDRIVE_SALVAR_OK)
        Me.pnlSELECIONAR_DRIVE_SALVAR.Location = New System.Drawing.Point(321, 22)
        Me.pnlSELECIONAR_DRIVE_SALVAR.Name = "pnlSELECIONAR_DRIVE_SALVAR"
        Me.pnlSELECIONAR_DRIVE_SALVAR.Size = New System.Drawing.Size(350, 100)
        Me.pnlSELECIONAR_DRIVE_SALVAR.TabIndex = 77
        Me.pnlSELECIONAR_DRIVE_SALVAR.Visible = False
        '
        'cboDRIVE_SALVAR
        '
        Me.cboDRIVE_SALVAR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDRIVE_SALVAR.FormattingEnabled = True
        Me.cboDRIVE_SALVAR.Location = New System.Drawing.Point(95, 36)
        Me.cboDRIVE_SALVAR.Name = "cboDRIVE_SALVAR"
        Me.cboDRIVE_SALVAR.Size = New System.Drawing.Size(241, 21)
        Me.cboDRIVE_SALVAR.TabIndex = 43
        '
        'lblMSG_DISPO_USB
        '
        Me.lblMSG_DISPO_USB.AutoSize = True
        Me.lblMSG_DISPO_USB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSG_DISPO_USB.Location = New System.Drawing.Point(11, 12)
        Me.lblMSG_DISPO_USB.Name = "lblMSG_DISPO_USB"
        Me.lblMSG_DISPO_USB.Size = New System.Drawing.Size(269, 13)
        Me.lblMSG_DISPO_USB.TabIndex = 42
        Me.lblMSG_DISPO_USB.Text = "Em qual dispositivo você deseja salvar?"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Dispositivo"
        '
        'btnDRIVE_SALVAR_FECHAR
        '
        Me.btnDRIVE_SALVAR_FECHAR.Location = New System.Drawing.Point(104, 70)
        Me.btnDRIVE_SALVAR_FECHAR.Name = "btnDRIVE_SALVAR_FECHAR"
        Me.btnDRIVE_SALVAR_FECHAR.Size = New System.Drawing.Size(84, 20)
        Me.btnDRIVE_SALVAR_FECHAR.TabIndex = 1
        Me.btnDRIVE_SALVAR_FECHAR.Text = "Fechar"
        Me.btnDRIVE_SALVAR_FECHAR.UseVisualStyleBackColor = True
        '
        'btnDRIVE_SALVAR_OK
        '
        Me.btnDRIVE_SALVAR_OK.Location = New System.Drawing.Point(14, 70)
        Me.btnDRIVE_SALVAR_OK.Name = "btnDRIVE_SALVAR_OK"
        Me.btnDRIVE_SALVAR_OK.Size = New System.Drawing.Size(84, 20)
        Me.btnDRIVE_SALVAR_OK.TabIndex = 0
        Me.btnDRIVE_SALVAR_OK.Text = "OK"
        Me.btnDRIVE_SALVAR_OK.UseVisualStyleBackColor = True
        '
        'pnlSELECIONAR_DRIVE_LISTAR
        '
        Me.pnlSELECIONAR_DRIVE_LISTAR.Controls.Add(Me.cboDRIVE_LISTAR)
        Me.pnlSELECIONAR_DRIVE_LISTAR.Controls.Add(Me.Label3)
        Me.pnlSELECIONAR_DRIVE_LISTAR.Controls.Add(Me.Label5)
        Me.pnlSELECIONAR_DRIVE_LISTAR.Controls.Add(Me.btnDRIVE_LISTAR_FECHAR)
        Me.pnlSELECIONAR_DRIVE_LISTAR.Controls.Add(Me.btnDRIVE_LISTAR_OK)
        Me.pnlSELECIONAR_DRIVE_LISTAR.Location = New System.Drawing.Point(510, 179)
        Me.pnlSELECIONAR_DRIVE_LISTAR.Name = "pnlSELECIONAR_DRIVE_LISTAR"
        Me.pnlSELECIONAR_DRIVE_LISTAR.Size = New System.Drawing.Size(350, 100)
        Me.pnlSELECIONAR_DRIVE_LISTAR.TabIndex = 78
        Me.pnlSELECIONAR_DRIVE_LISTAR.Visible = False
        '
        'cboDRIVE_LISTAR
        '
        Me.cboDRIVE_LISTAR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDRIVE_LISTAR.FormattingEnabled = True
        Me.cboDRIVE_LISTAR.Location = New System.Drawing.Point(95, 36)
        Me.cboDRIVE_LISTAR.Name = "cboDRIVE_LISTAR"
        Me.cboDRIVE_LISTAR.Size = New System.Drawing.Size(241, 21)
        Me.cboDRIVE_LISTAR.TabIndex = 43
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
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Dispositivo"
        '
        'btnDRIVE_LISTAR_FECHAR
        '
        Me.btnDRIVE_LISTAR_FECHAR.Location = New System.Drawing.Point(104, 70)
        Me.btnDRIVE_LISTAR_FECHAR.Name = "btnDRIVE_LISTAR_FECHAR"
        Me.btnDRIVE_LISTAR_FECHAR.Size = New System.Drawing.Size(84, 20)
        Me.btnDRIVE_LISTAR_FECHAR.TabIndex = 1
        Me.btnDRIVE_LISTAR_FECHAR.Text = "Fechar"
        Me.btnDRIVE_LISTAR_FECHAR.UseVisualStyleBackColor = True
        '
        'btnDRIVE_LISTAR_OK
        '
        Me.btnDRIVE_LISTAR_OK.Location = New System.Drawing.Point(14, 70)
        Me.btnDRIVE_LISTAR_OK.Name = "btnDRIVE_LISTAR_OK"
        Me.btnDRIVE_LISTAR_OK.Size = New System.Drawing.Size(84, 20)
        Me.btnDRIVE_LISTAR_OK.TabIndex = 0
        Me.btnDRIVE_LISTAR_OK.Text = "OK"
        Me.btnDRIVE_LISTAR_OK.UseVisualStyleBackColor = True
        '
        'btnSALVAR_ARQUIVO_USB
        '
        Me.btnSALVAR_ARQUIVO_USB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSALVAR_ARQUIVO_USB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSALVAR_ARQUIVO_USB.Location = New System.Drawing.Point(800, 484)
        Me.btnSALVAR_ARQUIVO_USB.Name = "btnSALVAR_ARQUIVO_USB"
        Me.btnSALVAR_ARQUIVO_USB.Size = New System.Drawing.Size(120, 20)
        Me.btnSALVAR_ARQUIVO_USB.TabIndex = 79
        Me.btnSALVAR_ARQUIVO_USB.Text = "Salvar Arquivo"
        Me.btnSALVAR_ARQUIVO_USB.UseVisualStyleBackColor = True
        Me.btnSALVAR_ARQUIVO_USB.Visible = False
        '
        'frmDIGITAIS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1052, 515)
        Me.Controls.Add(Me.btnSALVAR_ARQUIVO_USB)
        Me.Controls.Add(Me.pnlSELECIONAR_DRIVE_LISTAR)
        Me.Controls.Add(Me.pnlCOMUNICACAO)
        Me.Controls.Add(Me.pnlSELECIONAR_DRIVE_SALVAR)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTOTAL_BIO_LOCAL)
        Me.Controls.Add(Me.lblTOTAL_BIO_EQUIP)
        Me.Controls.Add(Me.btnDESMARCAR_EQUIP)
        Me.Controls.Add(Me.btnMARCAR_EQUIP)
        Me.Controls.Add(Me.dgvEQUIP)
        Me.Controls.Add(Me.btnDESMARCAR_LOCAL)
        Me.Controls.Add(Me.btnMARCAR_LOCAL)
        Me.Controls.Add(Me.dgvLOCAIS)
        Me.Controls.Add(Me.btnRECEBER)
        Me.Controls.Add(Me.btnLISTAR)
        Me.Controls.Add(Me.btnAPAGAR_EQUIP)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnENVIAR)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btnAPAGAR_LOCAL)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(850, 200)
        Me.Name = "frmDIGITAIS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manutenção de Biometrias"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCOMUNICACAO.ResumeLayout(False)
        CType(Me.dgvLOCAIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEQUIP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSELECIONAR_DRIVE_SALVAR.ResumeLayout(False)
        Me.pnlSELECIONAR_DRIVE_SALVAR.PerformLayout()
        Me.pnlSELECIONAR_DRIVE_LISTAR.ResumeLayout(False)
        Me.pnlSELECIONAR_DRIVE_LISTAR.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAPAGAR_LOCAL As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnENVIAR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents pnlCOMUNICACAO As Galnelia.ControlsNet.secPANEL
    Friend WithEvents lblSTATUS_COMUNICACAO As System.Windows.Forms.Label
    Friend WithEvents prbPROC As System.Windows.Forms.ProgressBar
    Friend WithEvents dgvLOCAIS As System.Windows.Forms.DataGridView
    Friend WithEvents btnRECEBER As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnLISTAR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnAPAGAR_EQUIP As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnDESMARCAR_LOCAL As Galnelia.ControlsNet.secFLATBOTAO
    Friend WithEvents btnMARCAR_LOCAL As Galnelia.ControlsNet.secFLATBOTAO
    Friend WithEvents dgvEQUIP As System.Windows.Forms.DataGridView
    Friend WithEvents btnDESMARCAR_EQUIP As Galnelia.ControlsNet.secFLATBOTAO
    Friend WithEvents btnMARCAR_EQUIP As Galnelia.ControlsNet.secFLATBOTAO
    Friend WithEvents btnCANCELAR_COMUNICACAO As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents lblTOTAL_BIO_EQUIP As System.Windows.Forms.Label
    Friend WithEvents lblTOTAL_BIO_LOCAL As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnMARCAR As Galnelia.ControlsNet.secFLATBOTAO
    Friend WithEvents SecFLATBOTAO2 As Galnelia.ControlsNet.secFLATBOTAO
    Friend WithEvents btnCANCELAR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents pnlSELECIONAR_DRIVE_SALVAR As Galnelia.ControlsNet.secPANEL
    Friend WithEvents cboDRIVE_SALVAR As Galnelia.ControlsNet.secCOMBOBOX
    Friend WithEvents lblMSG_DISPO_USB As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnDRIVE_SALVAR_FECHAR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnDRIVE_SALVAR_OK As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents pnlSELECIONAR_DRIVE_LISTAR As Galnelia.ControlsNet.secPANEL
    Friend WithEvents cboDRIVE_LISTAR As Galnelia.ControlsNet.secCOMBOBOX
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnDRIVE_LISTAR_FECHAR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnDRIVE_LISTAR_OK As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnSALVAR_ARQUIVO_USB As Galnelia.ControlsNet.secBOTAO
End Class
