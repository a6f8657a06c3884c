Partial Class frmAGENTE
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado utilizando-se o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAGENTE))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlPRINCIPAL = New Galnelia.ControlsNet.secPANEL()
        Me.btnATUALIZAR_BANCOS = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.cboBANCOS = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.lblVERSAO = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblHAMSTER = New System.Windows.Forms.Label()
        Me.lblESTADO_HAMSTER = New System.Windows.Forms.Label()
        Me.imgSTATUS_SERVIDOR = New System.Windows.Forms.PictureBox()
        Me.lblNOME_COMPUTADOR = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSERVICO_COMUNICACAO = New System.Windows.Forms.Label()
        Me.lblSTATUS_SERVIDOR = New System.Windows.Forms.Label()
        Me.dgvEQUIPAMENTOS_SELECIONADOS = New System.Windows.Forms.DataGridView()
        Me.lblSTATUS = New System.Windows.Forms.Label()
        Me.btnCONFIG = New Galnelia.ControlsNet.secBOTAO()
        Me.btnPARAR = New Galnelia.ControlsNet.secBOTAO()
        Me.btnINICIAR = New Galnelia.ControlsNet.secBOTAO()
        Me.imgSTATUS_SERVICO = New System.Windows.Forms.PictureBox()
        Me.btnADICIONAREQUIPAMENTO = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.btnREMOVEREQUIPAMENTO = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lnkEDITAR = New System.Windows.Forms.LinkLabel()
        Me.txtUSUARIO = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboLEITOR_BIOMETRICO = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.pnlPROCESSANDO = New Galnelia.ControlsNet.secPANEL()
        Me.prbCOMUNICANDO = New System.Windows.Forms.ProgressBar()
        Me.lblPROCESSANDO = New System.Windows.Forms.Label()
        Me.pnlLOGIN = New Galnelia.ControlsNet.secPANEL()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSENHA = New Galnelia.ControlsNet.secTEXT()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtEMAIL = New Galnelia.ControlsNet.secTEXT()
        Me.btnOKLOGIN = New Galnelia.ControlsNet.secBOTAO()
        Me.btnCANCELARLOGIN = New Galnelia.ControlsNet.secBOTAO()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnlEQUIPAMENTOS = New Galnelia.ControlsNet.secPANEL()
        Me.dgvEQUIPAMENTOS_CADASTRADOS = New System.Windows.Forms.DataGridView()
        Me.btnOKEQUIP = New Galnelia.ControlsNet.secBOTAO()
        Me.btnCANCELAREQUIP = New Galnelia.ControlsNet.secBOTAO()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlCONFIG = New Galnelia.ControlsNet.secPANEL()
        Me.lblMODELOLEITORBIO = New System.Windows.Forms.Label()
        Me.lnkDESINSTALAR = New System.Windows.Forms.LinkLabel()
        Me.lnkINSTALAR = New System.Windows.Forms.LinkLabel()
        Me.btnCONFIG_FECHAR = New Galnelia.ControlsNet.secBOTAO()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbTIPOSERVICO = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.mNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlDOWNLOAD = New Galnelia.ControlsNet.secPANEL()
        Me.lblPORCENTAGEM_DOWNLOAD = New System.Windows.Forms.Label()
        Me.prbDOWNLOAD = New System.Windows.Forms.ProgressBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pnlPRINCIPAL.SuspendLayout()
        CType(Me.imgSTATUS_SERVIDOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEQUIPAMENTOS_SELECIONADOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSTATUS_SERVICO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPROCESSANDO.SuspendLayout()
        Me.pnlLOGIN.SuspendLayout()
        Me.pnlEQUIPAMENTOS.SuspendLayout()
        CType(Me.dgvEQUIPAMENTOS_CADASTRADOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCONFIG.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDOWNLOAD.SuspendLayout()
        Me.SuspendLayout()
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(50, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 18)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Galnelia Gateway |"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(238, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(211, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Agente do Serviço de Comunicação"
        'pnlPRINCIPAL
        Me.pnlPRINCIPAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlPRINCIPAL.BackColor = System.Drawing.Color.White
        Me.pnlPRINCIPAL.Controls.Add(Me.btnATUALIZAR_BANCOS)
        Me.pnlPRINCIPAL.Controls.Add(Me.cboBANCOS)
        Me.pnlPRINCIPAL.Controls.Add(Me.lblVERSAO)
        Me.pnlPRINCIPAL.Controls.Add(Me.Label7)
        Me.pnlPRINCIPAL.Controls.Add(Me.lblHAMSTER)
        Me.pnlPRINCIPAL.Controls.Add(Me.lblESTADO_HAMSTER)
        Me.pnlPRINCIPAL.Controls.Add(Me.imgSTATUS_SERVIDOR)
        Me.pnlPRINCIPAL.Controls.Add(Me.lblNOME_COMPUTADOR)
        Me.pnlPRINCIPAL.Controls.Add(Me.Label16)
        Me.pnlPRINCIPAL.Controls.Add(Me.Label6)
        Me.pnlPRINCIPAL.Controls.Add(Me.Label15)
        Me.pnlPRINCIPAL.Controls.Add(Me.lblSERVICO_COMUNICACAO)
        Me.pnlPRINCIPAL.Controls.Add(Me.lblSTATUS_SERVIDOR)
        Me.pnlPRINCIPAL.Controls.Add(Me.dgvEQUIPAMENTOS_SELECIONADOS)
        Me.pnlPRINCIPAL.Controls.Add(Me.lblSTATUS)
        Me.pnlPRINCIPAL.Controls.Add(Me.btnCONFIG)
        Me.pnlPRINCIPAL.Controls.Add(Me.btnPARAR)
        Me.pnlPRINCIPAL.Controls.Add(Me.btnINICIAR)
        Me.pnlPRINCIPAL.Controls.Add(Me.imgSTATUS_SERVICO)
        Me.pnlPRINCIPAL.Controls.Add(Me.btnADICIONAREQUIPAMENTO)
        Me.pnlPRINCIPAL.Controls.Add(Me.btnREMOVEREQUIPAMENTO)
        Me.pnlPRINCIPAL.Controls.Add(Me.Label5)
        Me.pnlPRINCIPAL.Controls.Add(Me.lnkEDITAR)
        Me.pnlPRINCIPAL.Controls.Add(Me.txtUSUARIO)
        Me.pnlPRINCIPAL.Controls.Add(Me.Label4)
        Me.pnlPRINCIPAL.Controls.Add(Me.Label3)
        Me.pnlPRINCIPAL.Location = New System.Drawing.Point(12, 62)
        Me.pnlPRINCIPAL.Name = "pnlPRINCIPAL"
        Me.pnlPRINCIPAL.Size = New System.Drawing.Size(738, 533)
        Me.pnlPRINCIPAL.TabIndex = 126
        'btnATUALIZAR_BANCOS
        Me.btnATUALIZAR_BANCOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnATUALIZAR_BANCOS.BackColor = System.Drawing.Color.Transparent
        Me.btnATUALIZAR_BANCOS.BackgroundImage = My.Resources.Resources.atualizar
        Me.btnATUALIZAR_BANCOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnATUALIZAR_BANCOS.FlatAppearance.BorderSize = 0
        Me.btnATUALIZAR_BANCOS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnATUALIZAR_BANCOS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnATUALIZAR_BANCOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnATUALIZAR_BANCOS.Location = New System.Drawing.Point(680, 77)
        Me.btnATUALIZAR_BANCOS.Name = "btnATUALIZAR_BANCOS"
        Me.btnATUALIZAR_BANCOS.Size = New System.Drawing.Size(21, 21)
        Me.btnATUALIZAR_BANCOS.TabIndex = 155
        Me.btnATUALIZAR_BANCOS.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnATUALIZAR_BANCOS, "Atualizar lista de banco de dados")
        Me.btnATUALIZAR_BANCOS.UseVisualStyleBackColor = False
        'cboBANCOS
        Me.cboBANCOS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBANCOS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBANCOS.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.cboBANCOS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cboBANCOS.FormattingEnabled = True
        Me.cboBANCOS.Location = New System.Drawing.Point(132, 77)
        Me.cboBANCOS.Name = "cboBANCOS"
        Me.cboBANCOS.Size = New System.Drawing.Size(542, 21)
        Me.cboBANCOS.TabIndex = 154
        'lblVERSAO
        Me.lblVERSAO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVERSAO.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblVERSAO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblVERSAO.Location = New System.Drawing.Point(618, 507)
        Me.lblVERSAO.Name = "lblVERSAO"
        Me.lblVERSAO.Size = New System.Drawing.Size(102, 13)
        Me.lblVERSAO.TabIndex = 153
        Me.lblVERSAO.Text = "#Versão"
        Me.lblVERSAO.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(16, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.TabIndex = 152
        Me.Label7.Text = "Banco de Dados"
        'lblHAMSTER
        Me.lblHAMSTER.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHAMSTER.AutoSize = True
        Me.lblHAMSTER.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblHAMSTER.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblHAMSTER.Location = New System.Drawing.Point(17, 507)
        Me.lblHAMSTER.Name = "lblHAMSTER"
        Me.lblHAMSTER.Size = New System.Drawing.Size(104, 13)
        Me.lblHAMSTER.TabIndex = 149
        Me.lblHAMSTER.Text = "Leitor Biométrico"
        'lblESTADO_HAMSTER
        Me.lblESTADO_HAMSTER.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblESTADO_HAMSTER.AutoSize = True
        Me.lblESTADO_HAMSTER.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblESTADO_HAMSTER.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblESTADO_HAMSTER.Location = New System.Drawing.Point(213, 507)
        Me.lblESTADO_HAMSTER.Name = "lblESTADO_HAMSTER"
        Me.lblESTADO_HAMSTER.Size = New System.Drawing.Size(138, 13)
        Me.lblESTADO_HAMSTER.TabIndex = 148
        Me.lblESTADO_HAMSTER.Text = "Serviço está parado"
        'imgSTATUS_SERVIDOR
        Me.imgSTATUS_SERVIDOR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.imgSTATUS_SERVIDOR.BackColor = System.Drawing.Color.Transparent
        Me.imgSTATUS_SERVIDOR.Image = My.Resources.Resources.desconectado
        Me.imgSTATUS_SERVIDOR.Location = New System.Drawing.Point(175, 418)
        Me.imgSTATUS_SERVIDOR.Name = "imgSTATUS_SERVIDOR"
        Me.imgSTATUS_SERVIDOR.Size = New System.Drawing.Size(32, 32)
        Me.imgSTATUS_SERVIDOR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgSTATUS_SERVIDOR.TabIndex = 146
        Me.imgSTATUS_SERVIDOR.TabStop = False
        'lblNOME_COMPUTADOR
        Me.lblNOME_COMPUTADOR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNOME_COMPUTADOR.AutoSize = True
        Me.lblNOME_COMPUTADOR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNOME_COMPUTADOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblNOME_COMPUTADOR.Location = New System.Drawing.Point(213, 472)
        Me.lblNOME_COMPUTADOR.Name = "lblNOME_COMPUTADOR"
        Me.lblNOME_COMPUTADOR.Size = New System.Drawing.Size(16, 13)
        Me.lblNOME_COMPUTADOR.TabIndex = 145
        Me.lblNOME_COMPUTADOR.Text = "#"
        'Label16
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(16, 472)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(133, 13)
        Me.Label16.TabIndex = 144
        Me.Label16.Text = "Nome do Computador"
        'Label6
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(16, 437)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 143
        Me.Label6.Text = "Servidor"
        'Label15
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(16, 399)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 142
        Me.Label15.Text = "Status"
        'lblSERVICO_COMUNICACAO
        Me.lblSERVICO_COMUNICACAO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSERVICO_COMUNICACAO.AutoSize = True
        Me.lblSERVICO_COMUNICACAO.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblSERVICO_COMUNICACAO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblSERVICO_COMUNICACAO.Location = New System.Drawing.Point(16, 341)
        Me.lblSERVICO_COMUNICACAO.Name = "lblSERVICO_COMUNICACAO"
        Me.lblSERVICO_COMUNICACAO.Size = New System.Drawing.Size(220, 18)
        Me.lblSERVICO_COMUNICACAO.TabIndex = 141
        Me.lblSERVICO_COMUNICACAO.Text = "Serviço de Comunicação"
        'lblSTATUS_SERVIDOR
        Me.lblSTATUS_SERVIDOR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSTATUS_SERVIDOR.AutoSize = True
        Me.lblSTATUS_SERVIDOR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTATUS_SERVIDOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblSTATUS_SERVIDOR.Location = New System.Drawing.Point(213, 437)
        Me.lblSTATUS_SERVIDOR.Name = "lblSTATUS_SERVIDOR"
        Me.lblSTATUS_SERVIDOR.Size = New System.Drawing.Size(98, 13)
        Me.lblSTATUS_SERVIDOR.TabIndex = 140
        Me.lblSTATUS_SERVIDOR.Text = "Desconectado"
        'dgvEQUIPAMENTOS_SELECIONADOS
        Me.dgvEQUIPAMENTOS_SELECIONADOS.AllowUserToAddRows = False
        Me.dgvEQUIPAMENTOS_SELECIONADOS.AllowUserToDeleteRows = False
        Me.dgvEQUIPAMENTOS_SELECIONADOS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEQUIPAMENTOS_SELECIONADOS.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvEQUIPAMENTOS_SELECIONADOS.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvEQUIPAMENTOS_SELECIONADOS.BackgroundColor = System.Drawing.Color.White
        Me.dgvEQUIPAMENTOS_SELECIONADOS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEQUIPAMENTOS_SELECIONADOS.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEQUIPAMENTOS_SELECIONADOS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEQUIPAMENTOS_SELECIONADOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEQUIPAMENTOS_SELECIONADOS.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEQUIPAMENTOS_SELECIONADOS.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEQUIPAMENTOS_SELECIONADOS.GridColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.dgvEQUIPAMENTOS_SELECIONADOS.Location = New System.Drawing.Point(19, 143)
        Me.dgvEQUIPAMENTOS_SELECIONADOS.Name = "dgvEQUIPAMENTOS_SELECIONADOS"
        Me.dgvEQUIPAMENTOS_SELECIONADOS.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEQUIPAMENTOS_SELECIONADOS.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvEQUIPAMENTOS_SELECIONADOS.RowHeadersVisible = False
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvEQUIPAMENTOS_SELECIONADOS.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvEQUIPAMENTOS_SELECIONADOS.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEQUIPAMENTOS_SELECIONADOS.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvEQUIPAMENTOS_SELECIONADOS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEQUIPAMENTOS_SELECIONADOS.Size = New System.Drawing.Size(701, 174)
        Me.dgvEQUIPAMENTOS_SELECIONADOS.TabIndex = 5
        'lblSTATUS
        Me.lblSTATUS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSTATUS.AutoSize = True
        Me.lblSTATUS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTATUS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblSTATUS.Location = New System.Drawing.Point(213, 399)
        Me.lblSTATUS.Name = "lblSTATUS"
        Me.lblSTATUS.Size = New System.Drawing.Size(102, 13)
        Me.lblSTATUS.TabIndex = 137
        Me.lblSTATUS.Text = "#Verificando..."
        'btnCONFIG
        Me.btnCONFIG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCONFIG.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnCONFIG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnCONFIG.Location = New System.Drawing.Point(640, 392)
        Me.btnCONFIG.Name = "btnCONFIG"
        Me.btnCONFIG.Size = New System.Drawing.Size(80, 20)
        Me.btnCONFIG.TabIndex = 8
        Me.btnCONFIG.Text = "Configurar"
        Me.btnCONFIG.UseVisualStyleBackColor = True
        'btnPARAR
        Me.btnPARAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPARAR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPARAR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnPARAR.Location = New System.Drawing.Point(554, 392)
        Me.btnPARAR.Name = "btnPARAR"
        Me.btnPARAR.Size = New System.Drawing.Size(80, 20)
        Me.btnPARAR.TabIndex = 7
        Me.btnPARAR.Text = "Parar"
        Me.btnPARAR.UseVisualStyleBackColor = True
        'btnINICIAR
        Me.btnINICIAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnINICIAR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnINICIAR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnINICIAR.Location = New System.Drawing.Point(468, 392)
        Me.btnINICIAR.Name = "btnINICIAR"
        Me.btnINICIAR.Size = New System.Drawing.Size(80, 20)
        Me.btnINICIAR.TabIndex = 6
        Me.btnINICIAR.Text = "Iniciar"
        Me.btnINICIAR.UseVisualStyleBackColor = True
        'imgSTATUS_SERVICO
        Me.imgSTATUS_SERVICO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.imgSTATUS_SERVICO.BackColor = System.Drawing.Color.Transparent
        Me.imgSTATUS_SERVICO.Image = CType(resources.GetObject("imgSTATUS_SERVICO.Image"), System.Drawing.Image)
        Me.imgSTATUS_SERVICO.Location = New System.Drawing.Point(175, 380)
        Me.imgSTATUS_SERVICO.Name = "imgSTATUS_SERVICO"
        Me.imgSTATUS_SERVICO.Size = New System.Drawing.Size(32, 32)
        Me.imgSTATUS_SERVICO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgSTATUS_SERVICO.TabIndex = 133
        Me.imgSTATUS_SERVICO.TabStop = False
        'btnADICIONAREQUIPAMENTO
        Me.btnADICIONAREQUIPAMENTO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnADICIONAREQUIPAMENTO.BackColor = System.Drawing.Color.Transparent
        Me.btnADICIONAREQUIPAMENTO.BackgroundImage = CType(resources.GetObject("btnADICIONAREQUIPAMENTO.BackgroundImage"), System.Drawing.Image)
        Me.btnADICIONAREQUIPAMENTO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnADICIONAREQUIPAMENTO.FlatAppearance.BorderSize = 0
        Me.btnADICIONAREQUIPAMENTO.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnADICIONAREQUIPAMENTO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnADICIONAREQUIPAMENTO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnADICIONAREQUIPAMENTO.Location = New System.Drawing.Point(672, 115)
        Me.btnADICIONAREQUIPAMENTO.Name = "btnADICIONAREQUIPAMENTO"
        Me.btnADICIONAREQUIPAMENTO.Size = New System.Drawing.Size(21, 21)
        Me.btnADICIONAREQUIPAMENTO.TabIndex = 3
        Me.btnADICIONAREQUIPAMENTO.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnADICIONAREQUIPAMENTO, "Adicionar equipamento")
        Me.btnADICIONAREQUIPAMENTO.UseVisualStyleBackColor = False
        'btnREMOVEREQUIPAMENTO
        Me.btnREMOVEREQUIPAMENTO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnREMOVEREQUIPAMENTO.BackColor = System.Drawing.Color.Transparent
        Me.btnREMOVEREQUIPAMENTO.BackgroundImage = CType(resources.GetObject("btnREMOVEREQUIPAMENTO.BackgroundImage"), System.Drawing.Image)
        Me.btnREMOVEREQUIPAMENTO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnREMOVEREQUIPAMENTO.FlatAppearance.BorderSize = 0
        Me.btnREMOVEREQUIPAMENTO.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnREMOVEREQUIPAMENTO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnREMOVEREQUIPAMENTO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnREMOVEREQUIPAMENTO.Location = New System.Drawing.Point(699, 115)
        Me.btnREMOVEREQUIPAMENTO.Name = "btnREMOVEREQUIPAMENTO"
        Me.btnREMOVEREQUIPAMENTO.Size = New System.Drawing.Size(21, 21)
        Me.btnREMOVEREQUIPAMENTO.TabIndex = 4
        Me.btnREMOVEREQUIPAMENTO.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnREMOVEREQUIPAMENTO, "Remover equipamento")
        Me.btnREMOVEREQUIPAMENTO.UseVisualStyleBackColor = False
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(16, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 18)
        Me.Label5.TabIndex = 128
        Me.Label5.Text = "Equipamentos"
        'lnkEDITAR
        Me.lnkEDITAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkEDITAR.AutoSize = True
        Me.lnkEDITAR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lnkEDITAR.Location = New System.Drawing.Point(680, 57)
        Me.lnkEDITAR.Name = "lnkEDITAR"
        Me.lnkEDITAR.Size = New System.Drawing.Size(40, 13)
        Me.lnkEDITAR.TabIndex = 1
        Me.lnkEDITAR.TabStop = True
        Me.lnkEDITAR.Text = "Editar"
        'txtUSUARIO
        Me.txtUSUARIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUSUARIO.Enabled = False
        Me.txtUSUARIO.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.txtUSUARIO.Location = New System.Drawing.Point(132, 50)
        Me.txtUSUARIO.Name = "txtUSUARIO"
        Me.txtUSUARIO.Size = New System.Drawing.Size(542, 21)
        Me.txtUSUARIO.TabIndex = 0
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(16, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Usuário"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(16, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 18)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "Dados da Conta"
        'cboLEITOR_BIOMETRICO
        Me.cboLEITOR_BIOMETRICO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLEITOR_BIOMETRICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLEITOR_BIOMETRICO.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.cboLEITOR_BIOMETRICO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cboLEITOR_BIOMETRICO.FormattingEnabled = True
        Me.cboLEITOR_BIOMETRICO.Location = New System.Drawing.Point(12, 106)
        Me.cboLEITOR_BIOMETRICO.Name = "cboLEITOR_BIOMETRICO"
        Me.cboLEITOR_BIOMETRICO.Size = New System.Drawing.Size(230, 21)
        Me.cboLEITOR_BIOMETRICO.TabIndex = 155
        'pnlPROCESSANDO
        Me.pnlPROCESSANDO.Controls.Add(Me.prbCOMUNICANDO)
        Me.pnlPROCESSANDO.Controls.Add(Me.lblPROCESSANDO)
        Me.pnlPROCESSANDO.Location = New System.Drawing.Point(431, 7)
        Me.pnlPROCESSANDO.Name = "pnlPROCESSANDO"
        Me.pnlPROCESSANDO.Size = New System.Drawing.Size(290, 109)
        Me.pnlPROCESSANDO.TabIndex = 129
        Me.pnlPROCESSANDO.Visible = False
        'prbCOMUNICANDO
        Me.prbCOMUNICANDO.Location = New System.Drawing.Point(22, 56)
        Me.prbCOMUNICANDO.MarqueeAnimationSpeed = 40
        Me.prbCOMUNICANDO.Name = "prbCOMUNICANDO"
        Me.prbCOMUNICANDO.Size = New System.Drawing.Size(246, 21)
        Me.prbCOMUNICANDO.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.prbCOMUNICANDO.TabIndex = 79
        'lblPROCESSANDO
        Me.lblPROCESSANDO.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPROCESSANDO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblPROCESSANDO.Location = New System.Drawing.Point(3, 16)
        Me.lblPROCESSANDO.Name = "lblPROCESSANDO"
        Me.lblPROCESSANDO.Size = New System.Drawing.Size(284, 29)
        Me.lblPROCESSANDO.TabIndex = 78
        Me.lblPROCESSANDO.Text = "Carregando dados"
        Me.lblPROCESSANDO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlLOGIN
        Me.pnlLOGIN.Controls.Add(Me.Label9)
        Me.pnlLOGIN.Controls.Add(Me.txtSENHA)
        Me.pnlLOGIN.Controls.Add(Me.Label11)
        Me.pnlLOGIN.Controls.Add(Me.txtEMAIL)
        Me.pnlLOGIN.Controls.Add(Me.btnOKLOGIN)
        Me.pnlLOGIN.Controls.Add(Me.btnCANCELARLOGIN)
        Me.pnlLOGIN.Controls.Add(Me.Label12)
        Me.pnlLOGIN.Location = New System.Drawing.Point(756, 13)
        Me.pnlLOGIN.Name = "pnlLOGIN"
        Me.pnlLOGIN.Size = New System.Drawing.Size(414, 162)
        Me.pnlLOGIN.TabIndex = 127
        Me.pnlLOGIN.Visible = False
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(14, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Senha"
        'txtSENHA
        Me.txtSENHA.AutoTab = True
        Me.txtSENHA.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSENHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtSENHA.Location = New System.Drawing.Point(111, 74)
        Me.txtSENHA.MaxLength = 100
        Me.txtSENHA.Name = "txtSENHA"
        Me.txtSENHA.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSENHA.Size = New System.Drawing.Size(149, 21)
        Me.txtSENHA.TabIndex = 15
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(14, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Email"
        'txtEMAIL
        Me.txtEMAIL.AutoTab = True
        Me.txtEMAIL.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMAIL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtEMAIL.Location = New System.Drawing.Point(111, 49)
        Me.txtEMAIL.MaxLength = 100
        Me.txtEMAIL.Name = "txtEMAIL"
        Me.txtEMAIL.Size = New System.Drawing.Size(289, 21)
        Me.txtEMAIL.TabIndex = 13
        'btnOKLOGIN
        Me.btnOKLOGIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOKLOGIN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOKLOGIN.Location = New System.Drawing.Point(17, 125)
        Me.btnOKLOGIN.Name = "btnOKLOGIN"
        Me.btnOKLOGIN.Size = New System.Drawing.Size(81, 20)
        Me.btnOKLOGIN.TabIndex = 16
        Me.btnOKLOGIN.Text = "OK"
        Me.btnOKLOGIN.UseVisualStyleBackColor = True
        'btnCANCELARLOGIN
        Me.btnCANCELARLOGIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCELARLOGIN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCANCELARLOGIN.Location = New System.Drawing.Point(104, 125)
        Me.btnCANCELARLOGIN.Name = "btnCANCELARLOGIN"
        Me.btnCANCELARLOGIN.Size = New System.Drawing.Size(81, 20)
        Me.btnCANCELARLOGIN.TabIndex = 17
        Me.btnCANCELARLOGIN.Text = "Cancelar"
        Me.btnCANCELARLOGIN.UseVisualStyleBackColor = True
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(14, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(189, 16)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Conta Galnelia Gateway"
        'pnlEQUIPAMENTOS
        Me.pnlEQUIPAMENTOS.Controls.Add(Me.dgvEQUIPAMENTOS_CADASTRADOS)
        Me.pnlEQUIPAMENTOS.Controls.Add(Me.btnOKEQUIP)
        Me.pnlEQUIPAMENTOS.Controls.Add(Me.btnCANCELAREQUIP)
        Me.pnlEQUIPAMENTOS.Controls.Add(Me.Label10)
        Me.pnlEQUIPAMENTOS.Location = New System.Drawing.Point(756, 434)
        Me.pnlEQUIPAMENTOS.Name = "pnlEQUIPAMENTOS"
        Me.pnlEQUIPAMENTOS.Size = New System.Drawing.Size(549, 224)
        Me.pnlEQUIPAMENTOS.TabIndex = 128
        Me.pnlEQUIPAMENTOS.Visible = False
        'dgvEQUIPAMENTOS_CADASTRADOS
        Me.dgvEQUIPAMENTOS_CADASTRADOS.AllowUserToAddRows = False
        Me.dgvEQUIPAMENTOS_CADASTRADOS.AllowUserToDeleteRows = False
        Me.dgvEQUIPAMENTOS_CADASTRADOS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEQUIPAMENTOS_CADASTRADOS.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvEQUIPAMENTOS_CADASTRADOS.BackgroundColor = System.Drawing.Color.White
        Me.dgvEQUIPAMENTOS_CADASTRADOS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEQUIPAMENTOS_CADASTRADOS.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEQUIPAMENTOS_CADASTRADOS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEQUIPAMENTOS_CADASTRADOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEQUIPAMENTOS_CADASTRADOS.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEQUIPAMENTOS_CADASTRADOS.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEQUIPAMENTOS_CADASTRADOS.GridColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.dgvEQUIPAMENTOS_CADASTRADOS.Location = New System.Drawing.Point(16, 34)
        Me.dgvEQUIPAMENTOS_CADASTRADOS.Name = "dgvEQUIPAMENTOS_CADASTRADOS"
        Me.dgvEQUIPAMENTOS_CADASTRADOS.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEQUIPAMENTOS_CADASTRADOS.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEQUIPAMENTOS_CADASTRADOS.RowHeadersVisible = False
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvEQUIPAMENTOS_CADASTRADOS.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvEQUIPAMENTOS_CADASTRADOS.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEQUIPAMENTOS_CADASTRADOS.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvEQUIPAMENTOS_CADASTRADOS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEQUIPAMENTOS_CADASTRADOS.Size = New System.Drawing.Size(517, 138)
        Me.dgvEQUIPAMENTOS_CADASTRADOS.TabIndex = 123
        'btnOKEQUIP
        Me.btnOKEQUIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOKEQUIP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOKEQUIP.Location = New System.Drawing.Point(16, 191)
        Me.btnOKEQUIP.Name = "btnOKEQUIP"
        Me.btnOKEQUIP.Size = New System.Drawing.Size(81, 20)
        Me.btnOKEQUIP.TabIndex = 121
        Me.btnOKEQUIP.Text = "OK"
        Me.btnOKEQUIP.UseVisualStyleBackColor = True
        'btnCANCELAREQUIP
        Me.btnCANCELAREQUIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCELAREQUIP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCANCELAREQUIP.Location = New System.Drawing.Point(103, 191)
        Me.btnCANCELAREQUIP.Name = "btnCANCELAREQUIP"
        Me.btnCANCELAREQUIP.Size = New System.Drawing.Size(81, 20)
        Me.btnCANCELAREQUIP.TabIndex = 122
        Me.btnCANCELAREQUIP.Text = "Cancelar"
        Me.btnCANCELAREQUIP.UseVisualStyleBackColor = True
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(13, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(208, 16)
        Me.Label10.TabIndex = 120
        Me.Label10.Text = "Equipamentos Cadastrados"
        'pnlCONFIG
        Me.pnlCONFIG.Controls.Add(Me.lblMODELOLEITORBIO)
        Me.pnlCONFIG.Controls.Add(Me.lnkDESINSTALAR)
        Me.pnlCONFIG.Controls.Add(Me.cboLEITOR_BIOMETRICO)
        Me.pnlCONFIG.Controls.Add(Me.lnkINSTALAR)
        Me.pnlCONFIG.Controls.Add(Me.btnCONFIG_FECHAR)
        Me.pnlCONFIG.Controls.Add(Me.Label8)
        Me.pnlCONFIG.Controls.Add(Me.cmbTIPOSERVICO)
        Me.pnlCONFIG.Controls.Add(Me.Label13)
        Me.pnlCONFIG.Location = New System.Drawing.Point(756, 181)
        Me.pnlCONFIG.Name = "pnlCONFIG"
        Me.pnlCONFIG.Size = New System.Drawing.Size(256, 231)
        Me.pnlCONFIG.TabIndex = 130
        Me.pnlCONFIG.Visible = False
        'lblMODELOLEITORBIO
        Me.lblMODELOLEITORBIO.AutoSize = True
        Me.lblMODELOLEITORBIO.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblMODELOLEITORBIO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblMODELOLEITORBIO.Location = New System.Drawing.Point(9, 89)
        Me.lblMODELOLEITORBIO.Name = "lblMODELOLEITORBIO"
        Me.lblMODELOLEITORBIO.Size = New System.Drawing.Size(148, 13)
        Me.lblMODELOLEITORBIO.TabIndex = 156
        Me.lblMODELOLEITORBIO.Text = "Modelo Leitor Biometrico"
        'lnkDESINSTALAR
        Me.lnkDESINSTALAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkDESINSTALAR.AutoSize = True
        Me.lnkDESINSTALAR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lnkDESINSTALAR.Location = New System.Drawing.Point(12, 167)
        Me.lnkDESINSTALAR.Name = "lnkDESINSTALAR"
        Me.lnkDESINSTALAR.Size = New System.Drawing.Size(116, 13)
        Me.lnkDESINSTALAR.TabIndex = 122
        Me.lnkDESINSTALAR.TabStop = True
        Me.lnkDESINSTALAR.Text = "Desinstalar serviço"
        'lnkINSTALAR
        Me.lnkINSTALAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkINSTALAR.AutoSize = True
        Me.lnkINSTALAR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lnkINSTALAR.Location = New System.Drawing.Point(14, 139)
        Me.lnkINSTALAR.Name = "lnkINSTALAR"
        Me.lnkINSTALAR.Size = New System.Drawing.Size(96, 13)
        Me.lnkINSTALAR.TabIndex = 121
        Me.lnkINSTALAR.TabStop = True
        Me.lnkINSTALAR.Text = "Instalar serviço"
        'btnCONFIG_FECHAR
        Me.btnCONFIG_FECHAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCONFIG_FECHAR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnCONFIG_FECHAR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnCONFIG_FECHAR.Location = New System.Drawing.Point(167, 200)
        Me.btnCONFIG_FECHAR.Name = "btnCONFIG_FECHAR"
        Me.btnCONFIG_FECHAR.Size = New System.Drawing.Size(75, 20)
        Me.btnCONFIG_FECHAR.TabIndex = 6
        Me.btnCONFIG_FECHAR.Text = "Fechar"
        Me.btnCONFIG_FECHAR.UseVisualStyleBackColor = True
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(9, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(184, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Tipo de inicialização do serviço"
        'cmbTIPOSERVICO
        Me.cmbTIPOSERVICO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTIPOSERVICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIPOSERVICO.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.cmbTIPOSERVICO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cmbTIPOSERVICO.FormattingEnabled = True
        Me.cmbTIPOSERVICO.Location = New System.Drawing.Point(12, 54)
        Me.cmbTIPOSERVICO.Name = "cmbTIPOSERVICO"
        Me.cmbTIPOSERVICO.Size = New System.Drawing.Size(230, 21)
        Me.cmbTIPOSERVICO.TabIndex = 3
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(9, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Configurações"
        'mNotifyIcon
        Me.mNotifyIcon.Text = "NotifyIcon1"
        Me.mNotifyIcon.Visible = True
        'PictureBox1
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 37
        Me.PictureBox1.TabStop = False
        'pnlDOWNLOAD
        Me.pnlDOWNLOAD.Controls.Add(Me.lblPORCENTAGEM_DOWNLOAD)
        Me.pnlDOWNLOAD.Controls.Add(Me.prbDOWNLOAD)
        Me.pnlDOWNLOAD.Controls.Add(Me.Label14)
        Me.pnlDOWNLOAD.Location = New System.Drawing.Point(122, 7)
        Me.pnlDOWNLOAD.Name = "pnlDOWNLOAD"
        Me.pnlDOWNLOAD.Size = New System.Drawing.Size(290, 109)
        Me.pnlDOWNLOAD.TabIndex = 130
        Me.pnlDOWNLOAD.Visible = False
        'lblPORCENTAGEM_DOWNLOAD
        Me.lblPORCENTAGEM_DOWNLOAD.AutoSize = True
        Me.lblPORCENTAGEM_DOWNLOAD.Location = New System.Drawing.Point(137, 83)
        Me.lblPORCENTAGEM_DOWNLOAD.Name = "lblPORCENTAGEM_DOWNLOAD"
        Me.lblPORCENTAGEM_DOWNLOAD.Size = New System.Drawing.Size(21, 13)
        Me.lblPORCENTAGEM_DOWNLOAD.TabIndex = 80
        Me.lblPORCENTAGEM_DOWNLOAD.Text = "0%"
        'prbDOWNLOAD
        Me.prbDOWNLOAD.Location = New System.Drawing.Point(22, 55)
        Me.prbDOWNLOAD.MarqueeAnimationSpeed = 40
        Me.prbDOWNLOAD.Name = "prbDOWNLOAD"
        Me.prbDOWNLOAD.Size = New System.Drawing.Size(246, 21)
        Me.prbDOWNLOAD.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prbDOWNLOAD.TabIndex = 79
        'Label14
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(3, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(284, 29)
        Me.Label14.TabIndex = 78
        Me.Label14.Text = "Efetuando download do atualizador"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'frmAGENTE
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(762, 608)
        Me.Controls.Add(Me.pnlDOWNLOAD)
        Me.Controls.Add(Me.pnlPROCESSANDO)
        Me.Controls.Add(Me.pnlCONFIG)
        Me.Controls.Add(Me.pnlEQUIPAMENTOS)
        Me.Controls.Add(Me.pnlLOGIN)
        Me.Controls.Add(Me.pnlPRINCIPAL)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(641, 525)
        Me.Name = "frmAGENTE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Galnelia Gateway - Agente do Serviço de Comunicação"
        Me.pnlPRINCIPAL.ResumeLayout(False)
        Me.pnlPRINCIPAL.PerformLayout()
        CType(Me.imgSTATUS_SERVIDOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEQUIPAMENTOS_SELECIONADOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSTATUS_SERVICO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPROCESSANDO.ResumeLayout(False)
        Me.pnlLOGIN.ResumeLayout(False)
        Me.pnlLOGIN.PerformLayout()
        Me.pnlEQUIPAMENTOS.ResumeLayout(False)
        Me.pnlEQUIPAMENTOS.PerformLayout()
        CType(Me.dgvEQUIPAMENTOS_CADASTRADOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCONFIG.ResumeLayout(False)
        Me.pnlCONFIG.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDOWNLOAD.ResumeLayout(False)
        Me.pnlDOWNLOAD.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
