<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUSUARIOS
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
        Dim DataGridViewCellStyleGRADE_HEADERSTYLE As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleGRADE_DEFAULTSTYLE As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleGRADE_ROWHEADERSTYLE As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleDGV_SELECIONADO As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUSUARIOS))
        Me.dgvGRADE = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdVisu = New Galnelia.ControlsNet.secBOTAO()
        Me.pnlSenhas = New System.Windows.Forms.Panel()
        Me.cmdFechar = New Galnelia.ControlsNet.secBOTAO()
        Me.lblCadastramento = New System.Windows.Forms.Label()
        Me.lblVisualizacao = New System.Windows.Forms.Label()
        Me.lblComunicacao = New System.Windows.Forms.Label()
        Me.lblAlteracao = New System.Windows.Forms.Label()
        Me.lblEntrada = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SecBOTAO1 = New Galnelia.ControlsNet.secBOTAO()
        Me.pnlAVISO = New Galnelia.ControlsNet.secPANEL()
        Me.btnAVISO_PACOTE_MOSTRAR = New Galnelia.ControlsNet.secBOTAO()
        Me.SecPANEL1 = New Galnelia.ControlsNet.secPANEL()
        Me.lnkMAIS_INFORMACOES = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblExclusao = New System.Windows.Forms.Label()
        CType(Me.dgvGRADE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSenhas.SuspendLayout()
        Me.pnlAVISO.SuspendLayout()
        Me.SecPANEL1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvGRADE
        '
        Me.dgvGRADE.AllowUserToAddRows = False
        Me.dgvGRADE.AllowUserToDeleteRows = False
        Me.dgvGRADE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvGRADE.BackgroundColor = System.Drawing.Color.White
        Me.dgvGRADE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvGRADE.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyleGRADE_HEADERSTYLE.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyleGRADE_HEADERSTYLE.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyleGRADE_HEADERSTYLE.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyleGRADE_HEADERSTYLE.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyleGRADE_HEADERSTYLE.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyleGRADE_HEADERSTYLE.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyleGRADE_HEADERSTYLE.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGRADE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyleGRADE_HEADERSTYLE
        Me.dgvGRADE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGRADE.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyleGRADE_DEFAULTSTYLE.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyleGRADE_DEFAULTSTYLE.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyleGRADE_DEFAULTSTYLE.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyleGRADE_DEFAULTSTYLE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyleGRADE_DEFAULTSTYLE.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyleGRADE_DEFAULTSTYLE.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyleGRADE_DEFAULTSTYLE.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvGRADE.DefaultCellStyle = DataGridViewCellStyleGRADE_DEFAULTSTYLE
        Me.dgvGRADE.GridColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.dgvGRADE.Location = New System.Drawing.Point(105, 58)
        Me.dgvGRADE.Name = "dgvGRADE"
        Me.dgvGRADE.ReadOnly = True
        DataGridViewCellStyleGRADE_ROWHEADERSTYLE.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyleGRADE_ROWHEADERSTYLE.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyleGRADE_ROWHEADERSTYLE.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyleGRADE_ROWHEADERSTYLE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyleGRADE_ROWHEADERSTYLE.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyleGRADE_ROWHEADERSTYLE.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyleGRADE_ROWHEADERSTYLE.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGRADE.RowHeadersDefaultCellStyle = DataGridViewCellStyleGRADE_ROWHEADERSTYLE
        Me.dgvGRADE.RowHeadersVisible = False
        DataGridViewCellStyleDGV_SELECIONADO.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyleDGV_SELECIONADO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvGRADE.RowsDefaultCellStyle = DataGridViewCellStyleDGV_SELECIONADO
        Me.dgvGRADE.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvGRADE.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.dgvGRADE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvGRADE.Size = New System.Drawing.Size(509, 289)
        Me.dgvGRADE.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Senhas"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'cmdVisu
        '
        Me.cmdVisu.Location = New System.Drawing.Point(12, 58)
        Me.cmdVisu.Name = "cmdVisu"
        Me.cmdVisu.Size = New System.Drawing.Size(85, 20)
        Me.cmdVisu.TabIndex = 7
        Me.cmdVisu.Text = "Visualizar"
        Me.cmdVisu.UseVisualStyleBackColor = True
        '
        'pnlSenhas
        '
        Me.pnlSenhas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSenhas.Controls.Add(Me.cmdFechar)
        Me.pnlSenhas.Controls.Add(Me.lblExclusao)
        Me.pnlSenhas.Controls.Add(Me.lblCadastramento)
        Me.pnlSenhas.Controls.Add(Me.lblVisualizacao)
        Me.pnlSenhas.Controls.Add(Me.lblComunicacao)
        Me.pnlSenhas.Controls.Add(Me.lblAlteracao)
        Me.pnlSenhas.Controls.Add(Me.lblEntrada)
        Me.pnlSenhas.Controls.Add(Me.Label2)
        Me.pnlSenhas.Controls.Add(Me.Label4)
        Me.pnlSenhas.Controls.Add(Me.Label5)
        Me.pnlSenhas.Controls.Add(Me.Label6)
        Me.pnlSenhas.Controls.Add(Me.Label10)
        Me.pnlSenhas.Controls.Add(Me.Label3)
        Me.pnlSenhas.Location = New System.Drawing.Point(68, 123)
        Me.pnlSenhas.Name = "pnlSenhas"
        Me.pnlSenhas.Size = New System.Drawing.Size(396, 206)
        Me.pnlSenhas.TabIndex = 17
        Me.pnlSenhas.Visible = False
        '
        'cmdFechar
        '
        Me.cmdFechar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFechar.Location = New System.Drawing.Point(301, 176)
        Me.cmdFechar.Name = "cmdFechar"
        Me.cmdFechar.Size = New System.Drawing.Size(85, 20)
        Me.cmdFechar.TabIndex = 32
        Me.cmdFechar.Text = "Fechar"
        Me.cmdFechar.UseVisualStyleBackColor = True
        '
        'lblCadastramento
        '
        Me.lblCadastramento.AutoSize = True
        Me.lblCadastramento.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.lblCadastramento.ForeColor = System.Drawing.Color.Blue
        Me.lblCadastramento.Location = New System.Drawing.Point(167, 113)
        Me.lblCadastramento.Name = "lblCadastramento"
        Me.lblCadastramento.Size = New System.Drawing.Size(46, 13)
        Me.lblCadastramento.TabIndex = 31
        Me.lblCadastramento.Text = "Limpar"
        '
        'lblVisualizacao
        '
        Me.lblVisualizacao.AutoSize = True
        Me.lblVisualizacao.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.lblVisualizacao.ForeColor = System.Drawing.Color.Blue
        Me.lblVisualizacao.Location = New System.Drawing.Point(167, 90)
        Me.lblVisualizacao.Name = "lblVisualizacao"
        Me.lblVisualizacao.Size = New System.Drawing.Size(46, 13)
        Me.lblVisualizacao.TabIndex = 30
        Me.lblVisualizacao.Text = "Limpar"
        '
        'lblComunicacao
        '
        Me.lblComunicacao.AutoSize = True
        Me.lblComunicacao.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.lblComunicacao.ForeColor = System.Drawing.Color.Blue
        Me.lblComunicacao.Location = New System.Drawing.Point(167, 67)
        Me.lblComunicacao.Name = "lblComunicacao"
        Me.lblComunicacao.Size = New System.Drawing.Size(46, 13)
        Me.lblComunicacao.TabIndex = 29
        Me.lblComunicacao.Text = "Limpar"
        '
        'lblAlteracao
        '
        Me.lblAlteracao.AutoSize = True
        Me.lblAlteracao.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlteracao.ForeColor = System.Drawing.Color.Blue
        Me.lblAlteracao.Location = New System.Drawing.Point(167, 44)
        Me.lblAlteracao.Name = "lblAlteracao"
        Me.lblAlteracao.Size = New System.Drawing.Size(46, 13)
        Me.lblAlteracao.TabIndex = 28
        Me.lblAlteracao.Text = "Limpar"
        '
        'lblEntrada
        '
        Me.lblEntrada.AutoSize = True
        Me.lblEntrada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEntrada.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntrada.ForeColor = System.Drawing.Color.Blue
        Me.lblEntrada.Location = New System.Drawing.Point(167, 21)
        Me.lblEntrada.Name = "lblEntrada"
        Me.lblEntrada.Size = New System.Drawing.Size(46, 13)
        Me.lblEntrada.TabIndex = 27
        Me.lblEntrada.Text = "Limpar"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(19, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Cadastramento"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(19, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Visualização Ponto"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(19, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Comunicação"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(19, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Alteração Ponto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(19, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Entrada"
        '
        'SecBOTAO1
        '
        Me.SecBOTAO1.Location = New System.Drawing.Point(12, 84)
        Me.SecBOTAO1.Name = "SecBOTAO1"
        Me.SecBOTAO1.Size = New System.Drawing.Size(85, 20)
        Me.SecBOTAO1.TabIndex = 18
        Me.SecBOTAO1.Text = "Fechar"
        Me.SecBOTAO1.UseVisualStyleBackColor = True
        '
        'pnlAVISO
        '
        Me.pnlAVISO.Controls.Add(Me.btnAVISO_PACOTE_MOSTRAR)
        Me.pnlAVISO.Controls.Add(Me.SecPANEL1)
        Me.pnlAVISO.Location = New System.Drawing.Point(12, 335)
        Me.pnlAVISO.Name = "pnlAVISO"
        Me.pnlAVISO.Size = New System.Drawing.Size(290, 237)
        Me.pnlAVISO.TabIndex = 19
        Me.pnlAVISO.Visible = False
        '
        'btnAVISO_PACOTE_MOSTRAR
        '
        Me.btnAVISO_PACOTE_MOSTRAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAVISO_PACOTE_MOSTRAR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAVISO_PACOTE_MOSTRAR.Location = New System.Drawing.Point(195, 200)
        Me.btnAVISO_PACOTE_MOSTRAR.Name = "btnAVISO_PACOTE_MOSTRAR"
        Me.btnAVISO_PACOTE_MOSTRAR.Size = New System.Drawing.Size(81, 20)
        Me.btnAVISO_PACOTE_MOSTRAR.TabIndex = 14
        Me.btnAVISO_PACOTE_MOSTRAR.Text = "Fechar"
        Me.btnAVISO_PACOTE_MOSTRAR.UseVisualStyleBackColor = True
        '
        'SecPANEL1
        '
        Me.SecPANEL1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecPANEL1.BackColor = System.Drawing.Color.White
        Me.SecPANEL1.Controls.Add(Me.lnkMAIS_INFORMACOES)
        Me.SecPANEL1.Controls.Add(Me.Label7)
        Me.SecPANEL1.Controls.Add(Me.Label8)
        Me.SecPANEL1.Controls.Add(Me.PictureBox2)
        Me.SecPANEL1.Location = New System.Drawing.Point(12, 12)
        Me.SecPANEL1.Name = "SecPANEL1"
        Me.SecPANEL1.Size = New System.Drawing.Size(264, 168)
        Me.SecPANEL1.TabIndex = 7
        '
        'lnkMAIS_INFORMACOES
        '
        Me.lnkMAIS_INFORMACOES.AutoSize = True
        Me.lnkMAIS_INFORMACOES.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkMAIS_INFORMACOES.Location = New System.Drawing.Point(13, 134)
        Me.lnkMAIS_INFORMACOES.Name = "lnkMAIS_INFORMACOES"
        Me.lnkMAIS_INFORMACOES.Size = New System.Drawing.Size(106, 13)
        Me.lnkMAIS_INFORMACOES.TabIndex = 6
        Me.lnkMAIS_INFORMACOES.TabStop = True
        Me.lnkMAIS_INFORMACOES.Text = "Mais informações"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(238, 79)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "De acordo com nossa ""Politica de Privacidade"", este programa não mais exibe as se" & _
    "nhas dos usuários, mas sim, permite limpá-las para que sejam geradas novas senha" & _
    "s."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(41, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Aviso importante"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.iDICA
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(19, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Exclusão"
        '
        'lblExclusao
        '
        Me.lblExclusao.AutoSize = True
        Me.lblExclusao.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.lblExclusao.ForeColor = System.Drawing.Color.Blue
        Me.lblExclusao.Location = New System.Drawing.Point(167, 136)
        Me.lblExclusao.Name = "lblExclusao"
        Me.lblExclusao.Size = New System.Drawing.Size(46, 13)
        Me.lblExclusao.TabIndex = 31
        Me.lblExclusao.Text = "Limpar"
        '
        'frmUSUARIOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(626, 359)
        Me.Controls.Add(Me.pnlAVISO)
        Me.Controls.Add(Me.SecBOTAO1)
        Me.Controls.Add(Me.pnlSenhas)
        Me.Controls.Add(Me.cmdVisu)
        Me.Controls.Add(Me.dgvGRADE)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUSUARIOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lembrador"
        CType(Me.dgvGRADE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSenhas.ResumeLayout(False)
        Me.pnlSenhas.PerformLayout()
        Me.pnlAVISO.ResumeLayout(False)
        Me.SecPANEL1.ResumeLayout(False)
        Me.SecPANEL1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvGRADE As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdVisu As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents pnlSenhas As System.Windows.Forms.Panel
    Friend WithEvents lblCadastramento As System.Windows.Forms.Label
    Friend WithEvents lblVisualizacao As System.Windows.Forms.Label
    Friend WithEvents lblComunicacao As System.Windows.Forms.Label
    Friend WithEvents lblAlteracao As System.Windows.Forms.Label
    Friend WithEvents lblEntrada As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdFechar As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents SecBOTAO1 As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents pnlAVISO As Galnelia.ControlsNet.secPANEL
    Friend WithEvents btnAVISO_PACOTE_MOSTRAR As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents SecPANEL1 As Galnelia.ControlsNet.secPANEL
    Friend WithEvents lnkMAIS_INFORMACOES As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblExclusao As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
