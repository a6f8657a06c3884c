<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCONFIGURACOES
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCONFIGURACOES))
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnCANCELAR = New Galnelia.ControlsNet.secBOTAO()
        Me.btnCONCLUIR = New Galnelia.ControlsNet.secBOTAO()
        Me.tabSTATUS = New System.Windows.Forms.TabPage()
        Me.lnkLISTAR_STATUS = New System.Windows.Forms.LinkLabel()
        Me.dgvGRADE = New System.Windows.Forms.DataGridView()
        Me.pnlCOMUNICACAO = New Galnelia.ControlsNet.secPANEL()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.tabPERIFERICOS = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudERROS_ALARME = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudALARME_SENSOR = New System.Windows.Forms.NumericUpDown()
        Me.nudATRASO_SENSOR = New System.Windows.Forms.NumericUpDown()
        Me.nudRELE = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboMODO_SENSOR = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tcCONFIGS = New System.Windows.Forms.TabControl()
        Me.tabCOMUNICACAO = New System.Windows.Forms.TabPage()
        Me.cboNUMERO_CARTOES = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTAMANHO_NUMERO = New Galnelia.ControlsNet.secTEXT()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtENDERECO_IP = New Galnelia.ControlsNet.secTEXT()
        Me.lblENDERECO_IP = New System.Windows.Forms.Label()
        Me.cboVELOCIDADE = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.lblVELOCIDADE = New System.Windows.Forms.Label()
        Me.cboTIPO_COMUNICACAO = New Galnelia.ControlsNet.secCOMBOBOX()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCHAVE_COMUNICACAO = New Galnelia.ControlsNet.secTEXT()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPORTA = New Galnelia.ControlsNet.secTEXT()
        Me.lblPORTA = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblCOMPATIVEIS = New System.Windows.Forms.Label()
        Me.lblVERSAO = New System.Windows.Forms.Label()
        Me.btnENVIAR = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.btnRECEBER = New Galnelia.ControlsNet.secFLATBOTAO()
        Me.Label15 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSTATUS.SuspendLayout()
        CType(Me.dgvGRADE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCOMUNICACAO.SuspendLayout()
        Me.tabPERIFERICOS.SuspendLayout()
        CType(Me.nudERROS_ALARME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudALARME_SENSOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudATRASO_SENSOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRELE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcCONFIGS.SuspendLayout()
        Me.tabCOMUNICACAO.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(52, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(260, 18)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Configurações do Equipamento"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.iEQUIPS
        Me.PictureBox2.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 175
        Me.PictureBox2.TabStop = False
        '
        'btnCANCELAR
        '
        Me.btnCANCELAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCANCELAR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCANCELAR.Location = New System.Drawing.Point(98, 430)
        Me.btnCANCELAR.Name = "btnCANCELAR"
        Me.btnCANCELAR.Size = New System.Drawing.Size(84, 20)
        Me.btnCANCELAR.TabIndex = 5
        Me.btnCANCELAR.Text = "Cancelar"
        Me.btnCANCELAR.UseVisualStyleBackColor = True
        '
        'btnCONCLUIR
        '
        Me.btnCONCLUIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCONCLUIR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCONCLUIR.Location = New System.Drawing.Point(8, 430)
        Me.btnCONCLUIR.Name = "btnCONCLUIR"
        Me.btnCONCLUIR.Size = New System.Drawing.Size(84, 20)
        Me.btnCONCLUIR.TabIndex = 4
        Me.btnCONCLUIR.Text = "Concluir"
        Me.btnCONCLUIR.UseVisualStyleBackColor = True
        '
        'tabSTATUS
        '
        Me.tabSTATUS.Controls.Add(Me.lnkLISTAR_STATUS)
        Me.tabSTATUS.Controls.Add(Me.dgvGRADE)
        Me.tabSTATUS.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.tabSTATUS.Location = New System.Drawing.Point(4, 22)
        Me.tabSTATUS.Name = "tabSTATUS"
        Me.tabSTATUS.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSTATUS.Size = New System.Drawing.Size(593, 340)
        Me.tabSTATUS.TabIndex = 1
        Me.tabSTATUS.Text = "Status do Equipamento"
        Me.tabSTATUS.UseVisualStyleBackColor = True
        '
        'lnkLISTAR_STATUS
        '
        Me.lnkLISTAR_STATUS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkLISTAR_STATUS.AutoSize = True
        Me.lnkLISTAR_STATUS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLISTAR_STATUS.Location = New System.Drawing.Point(15, 315)
        Me.lnkLISTAR_STATUS.Name = "lnkLISTAR_STATUS"
        Me.lnkLISTAR_STATUS.Size = New System.Drawing.Size(78, 13)
        Me.lnkLISTAR_STATUS.TabIndex = 178
        Me.lnkLISTAR_STATUS.TabStop = True
        Me.lnkLISTAR_STATUS.Text = "Listar Status"
        '
        'dgvGRADE
        '
        Me.dgvGRADE.AllowUserToAddRows = False
        Me.dgvGRADE.AllowUserToDeleteRows = False
        Me.dgvGRADE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvGRADE.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvGRADE.BackgroundColor = System.Drawing.Color.White
        Me.dgvGRADE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvGRADE.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGRADE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvGRADE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGRADE.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvGRADE.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvGRADE.GridColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.dgvGRADE.Location = New System.Drawing.Point(18, 14)
        Me.dgvGRADE.Name = "dgvGRADE"
        Me.dgvGRADE.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGRADE.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvGRADE.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvGRADE.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvGRADE.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvGRADE.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvGRADE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvGRADE.Size = New System.Drawing.Size(555, 298)
        Me.dgvGRADE.TabIndex = 177
        '
        'pnlCOMUNICACAO
        '
        Me.pnlCOMUNICACAO.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.pnlCOMUNICACAO.Controls.Add(Me.Label25)
        Me.pnlCOMUNICACAO.Controls.Add(Me.ProgressBar1)
        Me.pnlCOMUNICACAO.Location = New System.Drawing.Point(615, 430)
        Me.pnlCOMUNICACAO.Name = "pnlCOMUNICACAO"
        Me.pnlCOMUNICACAO.Size = New System.Drawing.Size(294, 98)
        Me.pnlCOMUNICACAO.TabIndex = 6
        Me.pnlCOMUNICACAO.Visible = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(3, 7)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(288, 48)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Comunicando"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(22, 58)
        Me.ProgressBar1.MarqueeAnimationSpeed = 50
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(250, 19)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 13
        '
        'tabPERIFERICOS
        '
        Me.tabPERIFERICOS.Controls.Add(Me.Label9)
        Me.tabPERIFERICOS.Controls.Add(Me.Label7)
        Me.tabPERIFERICOS.Controls.Add(Me.Label6)
        Me.tabPERIFERICOS.Controls.Add(Me.nudERROS_ALARME)
        Me.tabPERIFERICOS.Controls.Add(Me.Label5)
        Me.tabPERIFERICOS.Controls.Add(Me.nudALARME_SENSOR)
        Me.tabPERIFERICOS.Controls.Add(Me.nudATRASO_SENSOR)
        Me.tabPERIFERICOS.Controls.Add(Me.nudRELE)
        Me.tabPERIFERICOS.Controls.Add(Me.Label4)
        Me.tabPERIFERICOS.Controls.Add(Me.Label2)
        Me.tabPERIFERICOS.Controls.Add(Me.Label1)
        Me.tabPERIFERICOS.Controls.Add(Me.cboMODO_SENSOR)
        Me.tabPERIFERICOS.Controls.Add(Me.Label3)
        Me.tabPERIFERICOS.Location = New System.Drawing.Point(4, 22)
        Me.tabPERIFERICOS.Name = "tabPERIFERICOS"
        Me.tabPERIFERICOS.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPERIFERICOS.Size = New System.Drawing.Size(593, 340)
        Me.tabPERIFERICOS.TabIndex = 0
        Me.tabPERIFERICOS.Text = "Periféricos"
        Me.tabPERIFERICOS.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(71, 189)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 139
        Me.Label9.Text = "(20ms)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(17, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Sensor de porta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(17, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Outros"
        '
        'nudERROS_ALARME
        '
        Me.nudERROS_ALARME.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.nudERROS_ALARME.Location = New System.Drawing.Point(191, 120)
        Me.nudERROS_ALARME.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudERROS_ALARME.Name = "nudERROS_ALARME"
        Me.nudERROS_ALARME.Size = New System.Drawing.Size(65, 21)
        Me.nudERROS_ALARME.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(33, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "No. de erros do alarme"
        '
        'nudALARME_SENSOR
        '
        Me.nudALARME_SENSOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.nudALARME_SENSOR.Location = New System.Drawing.Point(191, 93)
        Me.nudALARME_SENSOR.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudALARME_SENSOR.Name = "nudALARME_SENSOR"
        Me.nudALARME_SENSOR.Size = New System.Drawing.Size(65, 21)
        Me.nudALARME_SENSOR.TabIndex = 6
        '
        'nudATRASO_SENSOR
        '
        Me.nudATRASO_SENSOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.nudATRASO_SENSOR.Location = New System.Drawing.Point(191, 66)
        Me.nudATRASO_SENSOR.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudATRASO_SENSOR.Name = "nudATRASO_SENSOR"
        Me.nudATRASO_SENSOR.Size = New System.Drawing.Size(65, 21)
        Me.nudATRASO_SENSOR.TabIndex = 4
        '
        'nudRELE
        '
        Me.nudRELE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.nudRELE.Location = New System.Drawing.Point(191, 181)
        Me.nudRELE.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudRELE.Name = "nudRELE"
        Me.nudRELE.Size = New System.Drawing.Size(65, 21)
        Me.nudRELE.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(33, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Alarme do sensor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(33, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Atraso do sensor"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(33, 189)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Relé"
        '
        'cboMODO_SENSOR
        '
        Me.cboMODO_SENSOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMODO_SENSOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cboMODO_SENSOR.FormattingEnabled = True
        Me.cboMODO_SENSOR.Items.AddRange(New Object() {"Normal Aberto", "Normal Fechado", "Nenhum"})
        Me.cboMODO_SENSOR.Location = New System.Drawing.Point(191, 39)
        Me.cboMODO_SENSOR.Name = "cboMODO_SENSOR"
        Me.cboMODO_SENSOR.Size = New System.Drawing.Size(178, 21)
        Me.cboMODO_SENSOR.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(33, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Modo sensor"
        '
        'tcCONFIGS
        '
        Me.tcCONFIGS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcCONFIGS.Controls.Add(Me.tabCOMUNICACAO)
        Me.tcCONFIGS.Controls.Add(Me.tabPERIFERICOS)
        Me.tcCONFIGS.Controls.Add(Me.tabSTATUS)
        Me.tcCONFIGS.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.tcCONFIGS.Location = New System.Drawing.Point(8, 50)
        Me.tcCONFIGS.Name = "tcCONFIGS"
        Me.tcCONFIGS.SelectedIndex = 0
        Me.tcCONFIGS.Size = New System.Drawing.Size(601, 366)
        Me.tcCONFIGS.TabIndex = 3
        '
        'tabCOMUNICACAO
        '
        Me.tabCOMUNICACAO.Controls.Add(Me.cboNUMERO_CARTOES)
        Me.tabCOMUNICACAO.Controls.Add(Me.Label13)
        Me.tabCOMUNICACAO.Controls.Add(Me.txtTAMANHO_NUMERO)
        Me.tabCOMUNICACAO.Controls.Add(Me.Label14)
        Me.tabCOMUNICACAO.Controls.Add(Me.txtENDERECO_IP)
        Me.tabCOMUNICACAO.Controls.Add(Me.lblENDERECO_IP)
        Me.tabCOMUNICACAO.Controls.Add(Me.cboVELOCIDADE)
        Me.tabCOMUNICACAO.Controls.Add(Me.lblVELOCIDADE)
        Me.tabCOMUNICACAO.Controls.Add(Me.cboTIPO_COMUNICACAO)
        Me.tabCOMUNICACAO.Controls.Add(Me.Label12)
        Me.tabCOMUNICACAO.Controls.Add(Me.txtCHAVE_COMUNICACAO)
        Me.tabCOMUNICACAO.Controls.Add(Me.Label8)
        Me.tabCOMUNICACAO.Controls.Add(Me.txtPORTA)
        Me.tabCOMUNICACAO.Controls.Add(Me.lblPORTA)
        Me.tabCOMUNICACAO.Controls.Add(Me.Label10)
        Me.tabCOMUNICACAO.Controls.Add(Me.lblCOMPATIVEIS)
        Me.tabCOMUNICACAO.Location = New System.Drawing.Point(4, 22)
        Me.tabCOMUNICACAO.Name = "tabCOMUNICACAO"
        Me.tabCOMUNICACAO.Size = New System.Drawing.Size(593, 340)
        Me.tabCOMUNICACAO.TabIndex = 2
        Me.tabCOMUNICACAO.Text = "Comunicação"
        Me.tabCOMUNICACAO.UseVisualStyleBackColor = True
        '
        'cboNUMERO_CARTOES
        '
        Me.cboNUMERO_CARTOES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNUMERO_CARTOES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cboNUMERO_CARTOES.FormattingEnabled = True
        Me.cboNUMERO_CARTOES.Items.AddRange(New Object() {"Normal Aberto", "Normal Fechado", "Nenhum"})
        Me.cboNUMERO_CARTOES.Location = New System.Drawing.Point(191, 201)
        Me.cboNUMERO_CARTOES.Name = "cboNUMERO_CARTOES"
        Me.cboNUMERO_CARTOES.Size = New System.Drawing.Size(178, 21)
        Me.cboNUMERO_CARTOES.TabIndex = 144
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(33, 209)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 13)
        Me.Label13.TabIndex = 146
        Me.Label13.Text = "Número para cartões"
        '
        'txtTAMANHO_NUMERO
        '
        Me.txtTAMANHO_NUMERO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtTAMANHO_NUMERO.Location = New System.Drawing.Point(191, 174)
        Me.txtTAMANHO_NUMERO.MaxLength = 1
        Me.txtTAMANHO_NUMERO.Name = "txtTAMANHO_NUMERO"
        Me.txtTAMANHO_NUMERO.ReadOnly = True
        Me.txtTAMANHO_NUMERO.Size = New System.Drawing.Size(81, 21)
        Me.txtTAMANHO_NUMERO.TabIndex = 143
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(33, 182)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 13)
        Me.Label14.TabIndex = 145
        Me.Label14.Text = "Tamanho do número"
        '
        'txtENDERECO_IP
        '
        Me.txtENDERECO_IP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtENDERECO_IP.Location = New System.Drawing.Point(191, 120)
        Me.txtENDERECO_IP.MaxLength = 15
        Me.txtENDERECO_IP.Name = "txtENDERECO_IP"
        Me.txtENDERECO_IP.Size = New System.Drawing.Size(120, 21)
        Me.txtENDERECO_IP.TabIndex = 8
        '
        'lblENDERECO_IP
        '
        Me.lblENDERECO_IP.AutoSize = True
        Me.lblENDERECO_IP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblENDERECO_IP.Location = New System.Drawing.Point(33, 128)
        Me.lblENDERECO_IP.Name = "lblENDERECO_IP"
        Me.lblENDERECO_IP.Size = New System.Drawing.Size(76, 13)
        Me.lblENDERECO_IP.TabIndex = 7
        Me.lblENDERECO_IP.Text = "Endereço IP"
        '
        'cboVELOCIDADE
        '
        Me.cboVELOCIDADE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVELOCIDADE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cboVELOCIDADE.FormattingEnabled = True
        Me.cboVELOCIDADE.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cboVELOCIDADE.Location = New System.Drawing.Point(191, 66)
        Me.cboVELOCIDADE.Name = "cboVELOCIDADE"
        Me.cboVELOCIDADE.Size = New System.Drawing.Size(120, 21)
        Me.cboVELOCIDADE.TabIndex = 4
        '
        'lblVELOCIDADE
        '
        Me.lblVELOCIDADE.AutoSize = True
        Me.lblVELOCIDADE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblVELOCIDADE.Location = New System.Drawing.Point(33, 74)
        Me.lblVELOCIDADE.Name = "lblVELOCIDADE"
        Me.lblVELOCIDADE.Size = New System.Drawing.Size(69, 13)
        Me.lblVELOCIDADE.TabIndex = 3
        Me.lblVELOCIDADE.Text = "Velocidade"
        '
        'cboTIPO_COMUNICACAO
        '
        Me.cboTIPO_COMUNICACAO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTIPO_COMUNICACAO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.cboTIPO_COMUNICACAO.FormattingEnabled = True
        Me.cboTIPO_COMUNICACAO.Items.AddRange(New Object() {"Normal Aberto", "Normal Fechado", "Nenhum"})
        Me.cboTIPO_COMUNICACAO.Location = New System.Drawing.Point(191, 39)
        Me.cboTIPO_COMUNICACAO.Name = "cboTIPO_COMUNICACAO"
        Me.cboTIPO_COMUNICACAO.Size = New System.Drawing.Size(120, 21)
        Me.cboTIPO_COMUNICACAO.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(33, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Comunicação"
        '
        'txtCHAVE_COMUNICACAO
        '
        Me.txtCHAVE_COMUNICACAO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtCHAVE_COMUNICACAO.Location = New System.Drawing.Point(191, 147)
        Me.txtCHAVE_COMUNICACAO.MaxLength = 6
        Me.txtCHAVE_COMUNICACAO.Name = "txtCHAVE_COMUNICACAO"
        Me.txtCHAVE_COMUNICACAO.Size = New System.Drawing.Size(81, 21)
        Me.txtCHAVE_COMUNICACAO.TabIndex = 10
        Me.txtCHAVE_COMUNICACAO.UseSystemPasswordChar = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(33, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Chave de comunicação"
        '
        'txtPORTA
        '
        Me.txtPORTA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtPORTA.Location = New System.Drawing.Point(191, 93)
        Me.txtPORTA.MaxLength = 5
        Me.txtPORTA.Name = "txtPORTA"
        Me.txtPORTA.Size = New System.Drawing.Size(81, 21)
        Me.txtPORTA.TabIndex = 6
        '
        'lblPORTA
        '
        Me.lblPORTA.AutoSize = True
        Me.lblPORTA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblPORTA.Location = New System.Drawing.Point(33, 101)
        Me.lblPORTA.Name = "lblPORTA"
        Me.lblPORTA.Size = New System.Drawing.Size(64, 13)
        Me.lblPORTA.TabIndex = 5
        Me.lblPORTA.Text = "Porta TCP"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(17, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(156, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Dados de comunicação"
        '
        'lblCOMPATIVEIS
        '
        Me.lblCOMPATIVEIS.BackColor = System.Drawing.SystemColors.Info
        Me.lblCOMPATIVEIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCOMPATIVEIS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblCOMPATIVEIS.Location = New System.Drawing.Point(20, 287)
        Me.lblCOMPATIVEIS.Name = "lblCOMPATIVEIS"
        Me.lblCOMPATIVEIS.Size = New System.Drawing.Size(558, 31)
        Me.lblCOMPATIVEIS.TabIndex = 11
        '
        'lblVERSAO
        '
        Me.lblVERSAO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVERSAO.Location = New System.Drawing.Point(530, 429)
        Me.lblVERSAO.Name = "lblVERSAO"
        Me.lblVERSAO.Size = New System.Drawing.Size(79, 21)
        Me.lblVERSAO.TabIndex = 7
        Me.lblVERSAO.Text = "#{0}.{1}.{2}"
        Me.lblVERSAO.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnENVIAR
        '
        Me.btnENVIAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnENVIAR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnENVIAR.FlatAppearance.BorderSize = 0
        Me.btnENVIAR.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnENVIAR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnENVIAR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnENVIAR.Image = My.Resources.Resources.enviar
        Me.btnENVIAR.Location = New System.Drawing.Point(395, 12)
        Me.btnENVIAR.Name = "btnENVIAR"
        Me.btnENVIAR.Size = New System.Drawing.Size(104, 32)
        Me.btnENVIAR.TabIndex = 1
        Me.btnENVIAR.TabStop = False
        Me.btnENVIAR.Text = "Enviar"
        Me.btnENVIAR.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnENVIAR.UseVisualStyleBackColor = True
        '
        'btnRECEBER
        '
        Me.btnRECEBER.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRECEBER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRECEBER.FlatAppearance.BorderSize = 0
        Me.btnRECEBER.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btnRECEBER.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnRECEBER.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRECEBER.Image = My.Resources.Resources.receber
        Me.btnRECEBER.Location = New System.Drawing.Point(505, 12)
        Me.btnRECEBER.Name = "btnRECEBER"
        Me.btnRECEBER.Size = New System.Drawing.Size(104, 32)
        Me.btnRECEBER.TabIndex = 2
        Me.btnRECEBER.TabStop = False
        Me.btnRECEBER.Text = "Receber"
        Me.btnRECEBER.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRECEBER.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Location = New System.Drawing.Point(477, 429)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 21)
        Me.Label15.TabIndex = 176
        Me.Label15.Text = "Versão"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmCONFIGURACOES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(621, 462)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.pnlCOMUNICACAO)
        Me.Controls.Add(Me.btnENVIAR)
        Me.Controls.Add(Me.btnRECEBER)
        Me.Controls.Add(Me.lblVERSAO)
        Me.Controls.Add(Me.tcCONFIGS)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btnCANCELAR)
        Me.Controls.Add(Me.btnCONCLUIR)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(637, 500)
        Me.MinimumSize = New System.Drawing.Size(637, 500)
        Me.Name = "frmCONFIGURACOES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "#Configurações - Linha Biometrix e Outros"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSTATUS.ResumeLayout(False)
        Me.tabSTATUS.PerformLayout()
        CType(Me.dgvGRADE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCOMUNICACAO.ResumeLayout(False)
        Me.tabPERIFERICOS.ResumeLayout(False)
        Me.tabPERIFERICOS.PerformLayout()
        CType(Me.nudERROS_ALARME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudALARME_SENSOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudATRASO_SENSOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRELE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcCONFIGS.ResumeLayout(False)
        Me.tabCOMUNICACAO.ResumeLayout(False)
        Me.tabCOMUNICACAO.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCANCELAR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnCONCLUIR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents pnlCOMUNICANDO As Galnelia.ControlsNet.secPANEL
    Friend WithEvents btnCANCELAR_OP As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents prbCOMUNICANDO As System.Windows.Forms.ProgressBar
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tabSTATUS As System.Windows.Forms.TabPage
    Friend WithEvents tabPERIFERICOS As System.Windows.Forms.TabPage
    Friend WithEvents cboMODO_SENSOR As Galnelia.ControlsNet.secCOMBOBOX
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tcCONFIGS As System.Windows.Forms.TabControl
    Friend WithEvents dgvGRADE As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudERROS_ALARME As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudALARME_SENSOR As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudATRASO_SENSOR As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudRELE As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblVERSAO As System.Windows.Forms.Label
    Friend WithEvents btnENVIAR As Galnelia.ControlsNet.secFLATBOTAO
    Friend WithEvents btnRECEBER As Galnelia.ControlsNet.secFLATBOTAO
    Friend WithEvents lnkLISTAR_STATUS As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnlCOMUNICACAO As Galnelia.ControlsNet.secPANEL
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tabCOMUNICACAO As System.Windows.Forms.TabPage
    Friend WithEvents lblCOMPATIVEIS As System.Windows.Forms.Label
    Friend WithEvents txtCHAVE_COMUNICACAO As Galnelia.ControlsNet.secTEXT
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPORTA As Galnelia.ControlsNet.secTEXT
    Friend WithEvents lblPORTA As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtENDERECO_IP As Galnelia.ControlsNet.secTEXT
    Friend WithEvents lblENDERECO_IP As System.Windows.Forms.Label
    Friend WithEvents cboVELOCIDADE As Galnelia.ControlsNet.secCOMBOBOX
    Friend WithEvents lblVELOCIDADE As System.Windows.Forms.Label
    Friend WithEvents cboTIPO_COMUNICACAO As Galnelia.ControlsNet.secCOMBOBOX
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboNUMERO_CARTOES As Galnelia.ControlsNet.secCOMBOBOX
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTAMANHO_NUMERO As Galnelia.ControlsNet.secTEXT
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
