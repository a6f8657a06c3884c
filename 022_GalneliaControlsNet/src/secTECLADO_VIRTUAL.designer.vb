Partial Class secTECLADO_VIRTUAL
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlNUMERICO = New System.Windows.Forms.Panel
        Me.cmdTEC_NUM_1 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_BS = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_0 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_3 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_PONTO = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_2 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_ABC = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_4 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_VIR = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_HIFEN = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_8 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_6 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_9 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_5 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_BARRA = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_NUM_7 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.pnlTEXTO = New System.Windows.Forms.Panel
        Me.cmdTEC_ABC_NUM = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_P = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_CEDILHA = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_I = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_ESPACO = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_SIMBOLOS = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_R = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_O = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_TIL = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_U = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_E = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_CIRC = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_Y = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_W = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_AGUDO = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_T = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_Q = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_BS = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_K = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_V = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_F = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_L = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_M = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_J = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_C = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_D = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_N = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_H = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_X = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_S = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_B = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_G = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_Z = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_ABC_A = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.pnlSIMBOLOS = New System.Windows.Forms.Panel
        Me.cmdTEC_SIMB_NUM = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_10 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO3 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_8 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO5 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_TEXTO = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_4 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_9 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO9 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_7 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_3 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO12 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_6 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_2 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO15 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_5 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_SIMB_1 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO19 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO21 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO23 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO24 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO25 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO27 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO28 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO29 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO30 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO31 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO32 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO33 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO34 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO35 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO36 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO37 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.SecTECLADO_VIRTUAL_BOTAO38 = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.pnlEMAIL = New System.Windows.Forms.Panel
        Me.cmdTEC_EMAIL_TRACO = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_ARROBA = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_PONTO = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_UNDERLINE = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_NUMERICO = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_P = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_I = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_ESPACO = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_SIMBOLOS = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_R = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_O = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_U = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_E = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_Y = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_W = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_T = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_Q = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_BACKSPACE = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_K = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_V = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_F = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_L = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_M = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_J = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_C = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_D = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_N = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_H = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_X = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_S = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_B = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_G = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_Z = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.cmdTEC_EMAIL_A = New Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
        Me.pnlNUMERICO.SuspendLayout()
        Me.pnlTEXTO.SuspendLayout()
        Me.pnlSIMBOLOS.SuspendLayout()
        Me.pnlEMAIL.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlNUMERICO
        '
        Me.pnlNUMERICO.BackColor = System.Drawing.Color.Transparent
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_1)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_BS)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_0)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_3)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_PONTO)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_2)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_ABC)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_4)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_VIR)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_HIFEN)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_8)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_6)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_9)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_5)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_BARRA)
        Me.pnlNUMERICO.Controls.Add(Me.cmdTEC_NUM_7)
        Me.pnlNUMERICO.Location = New System.Drawing.Point(622, 68)
        Me.pnlNUMERICO.Name = "pnlNUMERICO"
        Me.pnlNUMERICO.Size = New System.Drawing.Size(760, 284)
        Me.pnlNUMERICO.TabIndex = 32
        '
        'cmdTEC_NUM_1
        '
        Me.cmdTEC_NUM_1.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_1.EhBackspace = False
        Me.cmdTEC_NUM_1.EhPressionavel = False
        Me.cmdTEC_NUM_1.Location = New System.Drawing.Point(10, 7)
        Me.cmdTEC_NUM_1.Name = "cmdTEC_NUM_1"
        Me.cmdTEC_NUM_1.Pressionado = False
        Me.cmdTEC_NUM_1.SendKeysAutomatico = True
        Me.cmdTEC_NUM_1.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_1.TabIndex = 21
        Me.cmdTEC_NUM_1.TamanhoFonte = 24
        Me.cmdTEC_NUM_1.Texto = "1"
        '
        'cmdTEC_NUM_BS
        '
        Me.cmdTEC_NUM_BS.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_BS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_BS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_BS.EhBackspace = True
        Me.cmdTEC_NUM_BS.EhPressionavel = False
        Me.cmdTEC_NUM_BS.Location = New System.Drawing.Point(580, 7)
        Me.cmdTEC_NUM_BS.Name = "cmdTEC_NUM_BS"
        Me.cmdTEC_NUM_BS.Pressionado = False
        Me.cmdTEC_NUM_BS.SendKeysAutomatico = True
        Me.cmdTEC_NUM_BS.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_BS.TabIndex = 23
        Me.cmdTEC_NUM_BS.TamanhoFonte = 24
        Me.cmdTEC_NUM_BS.Texto = ""
        '
        'cmdTEC_NUM_0
        '
        Me.cmdTEC_NUM_0.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_0.EhBackspace = False
        Me.cmdTEC_NUM_0.EhPressionavel = False
        Me.cmdTEC_NUM_0.Location = New System.Drawing.Point(200, 217)
        Me.cmdTEC_NUM_0.Name = "cmdTEC_NUM_0"
        Me.cmdTEC_NUM_0.Pressionado = False
        Me.cmdTEC_NUM_0.SendKeysAutomatico = True
        Me.cmdTEC_NUM_0.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_0.TabIndex = 28
        Me.cmdTEC_NUM_0.TamanhoFonte = 24
        Me.cmdTEC_NUM_0.Texto = "0"
        '
        'cmdTEC_NUM_3
        '
        Me.cmdTEC_NUM_3.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_3.EhBackspace = False
        Me.cmdTEC_NUM_3.EhPressionavel = False
        Me.cmdTEC_NUM_3.Location = New System.Drawing.Point(390, 7)
        Me.cmdTEC_NUM_3.Name = "cmdTEC_NUM_3"
        Me.cmdTEC_NUM_3.Pressionado = False
        Me.cmdTEC_NUM_3.SendKeysAutomatico = True
        Me.cmdTEC_NUM_3.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_3.TabIndex = 23
        Me.cmdTEC_NUM_3.TamanhoFonte = 24
        Me.cmdTEC_NUM_3.Texto = "3"
        '
        'cmdTEC_NUM_PONTO
        '
        Me.cmdTEC_NUM_PONTO.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_PONTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_PONTO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_PONTO.EhBackspace = False
        Me.cmdTEC_NUM_PONTO.EhPressionavel = False
        Me.cmdTEC_NUM_PONTO.Location = New System.Drawing.Point(390, 217)
        Me.cmdTEC_NUM_PONTO.Name = "cmdTEC_NUM_PONTO"
        Me.cmdTEC_NUM_PONTO.Pressionado = False
        Me.cmdTEC_NUM_PONTO.SendKeysAutomatico = True
        Me.cmdTEC_NUM_PONTO.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_PONTO.TabIndex = 31
        Me.cmdTEC_NUM_PONTO.TamanhoFonte = 24
        Me.cmdTEC_NUM_PONTO.Texto = "."
        '
        'cmdTEC_NUM_2
        '
        Me.cmdTEC_NUM_2.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_2.EhBackspace = False
        Me.cmdTEC_NUM_2.EhPressionavel = False
        Me.cmdTEC_NUM_2.Location = New System.Drawing.Point(200, 7)
        Me.cmdTEC_NUM_2.Name = "cmdTEC_NUM_2"
        Me.cmdTEC_NUM_2.Pressionado = False
        Me.cmdTEC_NUM_2.SendKeysAutomatico = True
        Me.cmdTEC_NUM_2.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_2.TabIndex = 23
        Me.cmdTEC_NUM_2.TamanhoFonte = 24
        Me.cmdTEC_NUM_2.Texto = "2"
        '
        'cmdTEC_NUM_ABC
        '
        Me.cmdTEC_NUM_ABC.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_ABC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_ABC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_ABC.EhBackspace = False
        Me.cmdTEC_NUM_ABC.EhPressionavel = False
        Me.cmdTEC_NUM_ABC.Location = New System.Drawing.Point(580, 217)
        Me.cmdTEC_NUM_ABC.Name = "cmdTEC_NUM_ABC"
        Me.cmdTEC_NUM_ABC.Pressionado = False
        Me.cmdTEC_NUM_ABC.SendKeysAutomatico = False
        Me.cmdTEC_NUM_ABC.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_ABC.TabIndex = 30
        Me.cmdTEC_NUM_ABC.TamanhoFonte = 24
        Me.cmdTEC_NUM_ABC.Texto = "ABC"
        '
        'cmdTEC_NUM_4
        '
        Me.cmdTEC_NUM_4.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_4.EhBackspace = False
        Me.cmdTEC_NUM_4.EhPressionavel = False
        Me.cmdTEC_NUM_4.Location = New System.Drawing.Point(10, 77)
        Me.cmdTEC_NUM_4.Name = "cmdTEC_NUM_4"
        Me.cmdTEC_NUM_4.Pressionado = False
        Me.cmdTEC_NUM_4.SendKeysAutomatico = True
        Me.cmdTEC_NUM_4.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_4.TabIndex = 21
        Me.cmdTEC_NUM_4.TamanhoFonte = 24
        Me.cmdTEC_NUM_4.Texto = "4"
        '
        'cmdTEC_NUM_VIR
        '
        Me.cmdTEC_NUM_VIR.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_VIR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_VIR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_VIR.EhBackspace = False
        Me.cmdTEC_NUM_VIR.EhPressionavel = False
        Me.cmdTEC_NUM_VIR.Location = New System.Drawing.Point(10, 217)
        Me.cmdTEC_NUM_VIR.Name = "cmdTEC_NUM_VIR"
        Me.cmdTEC_NUM_VIR.Pressionado = False
        Me.cmdTEC_NUM_VIR.SendKeysAutomatico = True
        Me.cmdTEC_NUM_VIR.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_VIR.TabIndex = 29
        Me.cmdTEC_NUM_VIR.TamanhoFonte = 24
        Me.cmdTEC_NUM_VIR.Texto = ","
        '
        'cmdTEC_NUM_HIFEN
        '
        Me.cmdTEC_NUM_HIFEN.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_HIFEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_HIFEN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_HIFEN.EhBackspace = False
        Me.cmdTEC_NUM_HIFEN.EhPressionavel = False
        Me.cmdTEC_NUM_HIFEN.Location = New System.Drawing.Point(580, 77)
        Me.cmdTEC_NUM_HIFEN.Name = "cmdTEC_NUM_HIFEN"
        Me.cmdTEC_NUM_HIFEN.Pressionado = False
        Me.cmdTEC_NUM_HIFEN.SendKeysAutomatico = True
        Me.cmdTEC_NUM_HIFEN.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_HIFEN.TabIndex = 23
        Me.cmdTEC_NUM_HIFEN.TamanhoFonte = 24
        Me.cmdTEC_NUM_HIFEN.Texto = "-"
        '
        'cmdTEC_NUM_8
        '
        Me.cmdTEC_NUM_8.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_8.EhBackspace = False
        Me.cmdTEC_NUM_8.EhPressionavel = False
        Me.cmdTEC_NUM_8.Location = New System.Drawing.Point(200, 147)
        Me.cmdTEC_NUM_8.Name = "cmdTEC_NUM_8"
        Me.cmdTEC_NUM_8.Pressionado = False
        Me.cmdTEC_NUM_8.SendKeysAutomatico = True
        Me.cmdTEC_NUM_8.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_8.TabIndex = 24
        Me.cmdTEC_NUM_8.TamanhoFonte = 24
        Me.cmdTEC_NUM_8.Texto = "8"
        '
        'cmdTEC_NUM_6
        '
        Me.cmdTEC_NUM_6.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_6.EhBackspace = False
        Me.cmdTEC_NUM_6.EhPressionavel = False
        Me.cmdTEC_NUM_6.Location = New System.Drawing.Point(390, 77)
        Me.cmdTEC_NUM_6.Name = "cmdTEC_NUM_6"
        Me.cmdTEC_NUM_6.Pressionado = False
        Me.cmdTEC_NUM_6.SendKeysAutomatico = True
        Me.cmdTEC_NUM_6.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_6.TabIndex = 23
        Me.cmdTEC_NUM_6.TamanhoFonte = 24
        Me.cmdTEC_NUM_6.Texto = "6"
        '
        'cmdTEC_NUM_9
        '
        Me.cmdTEC_NUM_9.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_9.EhBackspace = False
        Me.cmdTEC_NUM_9.EhPressionavel = False
        Me.cmdTEC_NUM_9.Location = New System.Drawing.Point(390, 147)
        Me.cmdTEC_NUM_9.Name = "cmdTEC_NUM_9"
        Me.cmdTEC_NUM_9.Pressionado = False
        Me.cmdTEC_NUM_9.SendKeysAutomatico = True
        Me.cmdTEC_NUM_9.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_9.TabIndex = 27
        Me.cmdTEC_NUM_9.TamanhoFonte = 24
        Me.cmdTEC_NUM_9.Texto = "9"
        '
        'cmdTEC_NUM_5
        '
        Me.cmdTEC_NUM_5.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_5.EhBackspace = False
        Me.cmdTEC_NUM_5.EhPressionavel = False
        Me.cmdTEC_NUM_5.Location = New System.Drawing.Point(200, 77)
        Me.cmdTEC_NUM_5.Name = "cmdTEC_NUM_5"
        Me.cmdTEC_NUM_5.Pressionado = False
        Me.cmdTEC_NUM_5.SendKeysAutomatico = True
        Me.cmdTEC_NUM_5.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_5.TabIndex = 5
        Me.cmdTEC_NUM_5.TamanhoFonte = 24
        Me.cmdTEC_NUM_5.Texto = "5"
        '
        'cmdTEC_NUM_BARRA
        '
        Me.cmdTEC_NUM_BARRA.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_BARRA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_BARRA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_BARRA.EhBackspace = False
        Me.cmdTEC_NUM_BARRA.EhPressionavel = False
        Me.cmdTEC_NUM_BARRA.Location = New System.Drawing.Point(580, 147)
        Me.cmdTEC_NUM_BARRA.Name = "cmdTEC_NUM_BARRA"
        Me.cmdTEC_NUM_BARRA.Pressionado = False
        Me.cmdTEC_NUM_BARRA.SendKeysAutomatico = True
        Me.cmdTEC_NUM_BARRA.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_BARRA.TabIndex = 26
        Me.cmdTEC_NUM_BARRA.TamanhoFonte = 24
        Me.cmdTEC_NUM_BARRA.Texto = "/"
        '
        'cmdTEC_NUM_7
        '
        Me.cmdTEC_NUM_7.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_NUM_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_NUM_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_NUM_7.EhBackspace = False
        Me.cmdTEC_NUM_7.EhPressionavel = False
        Me.cmdTEC_NUM_7.Location = New System.Drawing.Point(10, 147)
        Me.cmdTEC_NUM_7.Name = "cmdTEC_NUM_7"
        Me.cmdTEC_NUM_7.Pressionado = False
        Me.cmdTEC_NUM_7.SendKeysAutomatico = True
        Me.cmdTEC_NUM_7.Size = New System.Drawing.Size(170, 60)
        Me.cmdTEC_NUM_7.TabIndex = 25
        Me.cmdTEC_NUM_7.TamanhoFonte = 24
        Me.cmdTEC_NUM_7.Texto = "7"
        '
        'pnlTEXTO
        '
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_NUM)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_P)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_CEDILHA)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_I)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_ESPACO)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_SIMBOLOS)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_R)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_O)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_TIL)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_U)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_E)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_CIRC)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_Y)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_W)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_AGUDO)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_T)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_Q)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_BS)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_K)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_V)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_F)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_L)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_M)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_J)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_C)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_D)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_N)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_H)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_X)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_S)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_B)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_G)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_Z)
        Me.pnlTEXTO.Controls.Add(Me.cmdTEC_ABC_A)
        Me.pnlTEXTO.Location = New System.Drawing.Point(518, 196)
        Me.pnlTEXTO.Name = "pnlTEXTO"
        Me.pnlTEXTO.Size = New System.Drawing.Size(760, 284)
        Me.pnlTEXTO.TabIndex = 33
        '
        'cmdTEC_ABC_NUM
        '
        Me.cmdTEC_ABC_NUM.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_NUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_NUM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_NUM.EhBackspace = False
        Me.cmdTEC_ABC_NUM.EhPressionavel = False
        Me.cmdTEC_ABC_NUM.Location = New System.Drawing.Point(684, 213)
        Me.cmdTEC_ABC_NUM.Name = "cmdTEC_ABC_NUM"
        Me.cmdTEC_ABC_NUM.Pressionado = False
        Me.cmdTEC_ABC_NUM.SendKeysAutomatico = False
        Me.cmdTEC_ABC_NUM.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_NUM.TabIndex = 40
        Me.cmdTEC_ABC_NUM.TamanhoFonte = 15
        Me.cmdTEC_ABC_NUM.Texto = "123"
        '
        'cmdTEC_ABC_P
        '
        Me.cmdTEC_ABC_P.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_P.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_P.EhBackspace = False
        Me.cmdTEC_ABC_P.EhPressionavel = False
        Me.cmdTEC_ABC_P.Location = New System.Drawing.Point(684, 10)
        Me.cmdTEC_ABC_P.Name = "cmdTEC_ABC_P"
        Me.cmdTEC_ABC_P.Pressionado = False
        Me.cmdTEC_ABC_P.SendKeysAutomatico = True
        Me.cmdTEC_ABC_P.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_P.TabIndex = 40
        Me.cmdTEC_ABC_P.TamanhoFonte = 24
        Me.cmdTEC_ABC_P.Texto = "P"
        '
        'cmdTEC_ABC_CEDILHA
        '
        Me.cmdTEC_ABC_CEDILHA.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_CEDILHA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_CEDILHA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_CEDILHA.EhBackspace = False
        Me.cmdTEC_ABC_CEDILHA.EhPressionavel = False
        Me.cmdTEC_ABC_CEDILHA.Location = New System.Drawing.Point(535, 213)
        Me.cmdTEC_ABC_CEDILHA.Name = "cmdTEC_ABC_CEDILHA"
        Me.cmdTEC_ABC_CEDILHA.Pressionado = False
        Me.cmdTEC_ABC_CEDILHA.SendKeysAutomatico = True
        Me.cmdTEC_ABC_CEDILHA.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_CEDILHA.TabIndex = 40
        Me.cmdTEC_ABC_CEDILHA.TamanhoFonte = 24
        Me.cmdTEC_ABC_CEDILHA.Texto = "Ç"
        '
        'cmdTEC_ABC_I
        '
        Me.cmdTEC_ABC_I.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_I.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_I.EhBackspace = False
        Me.cmdTEC_ABC_I.EhPressionavel = False
        Me.cmdTEC_ABC_I.Location = New System.Drawing.Point(535, 10)
        Me.cmdTEC_ABC_I.Name = "cmdTEC_ABC_I"
        Me.cmdTEC_ABC_I.Pressionado = False
        Me.cmdTEC_ABC_I.SendKeysAutomatico = True
        Me.cmdTEC_ABC_I.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_I.TabIndex = 40
        Me.cmdTEC_ABC_I.TamanhoFonte = 24
        Me.cmdTEC_ABC_I.Texto = "I"
        '
        'cmdTEC_ABC_ESPACO
        '
        Me.cmdTEC_ABC_ESPACO.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_ESPACO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_ESPACO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_ESPACO.EhBackspace = False
        Me.cmdTEC_ABC_ESPACO.EhPressionavel = False
        Me.cmdTEC_ABC_ESPACO.Location = New System.Drawing.Point(234, 213)
        Me.cmdTEC_ABC_ESPACO.Name = "cmdTEC_ABC_ESPACO"
        Me.cmdTEC_ABC_ESPACO.Pressionado = False
        Me.cmdTEC_ABC_ESPACO.SendKeysAutomatico = True
        Me.cmdTEC_ABC_ESPACO.Size = New System.Drawing.Size(285, 60)
        Me.cmdTEC_ABC_ESPACO.TabIndex = 40
        Me.cmdTEC_ABC_ESPACO.TamanhoFonte = 24
        Me.cmdTEC_ABC_ESPACO.Texto = " "
        '
        'cmdTEC_ABC_SIMBOLOS
        '
        Me.cmdTEC_ABC_SIMBOLOS.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_SIMBOLOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_SIMBOLOS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_SIMBOLOS.EhBackspace = False
        Me.cmdTEC_ABC_SIMBOLOS.EhPressionavel = False
        Me.cmdTEC_ABC_SIMBOLOS.Location = New System.Drawing.Point(610, 213)
        Me.cmdTEC_ABC_SIMBOLOS.Name = "cmdTEC_ABC_SIMBOLOS"
        Me.cmdTEC_ABC_SIMBOLOS.Pressionado = False
        Me.cmdTEC_ABC_SIMBOLOS.SendKeysAutomatico = False
        Me.cmdTEC_ABC_SIMBOLOS.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_SIMBOLOS.TabIndex = 40
        Me.cmdTEC_ABC_SIMBOLOS.TamanhoFonte = 15
        Me.cmdTEC_ABC_SIMBOLOS.Texto = ",.!"
        '
        'cmdTEC_ABC_R
        '
        Me.cmdTEC_ABC_R.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_R.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_R.EhBackspace = False
        Me.cmdTEC_ABC_R.EhPressionavel = False
        Me.cmdTEC_ABC_R.Location = New System.Drawing.Point(234, 10)
        Me.cmdTEC_ABC_R.Name = "cmdTEC_ABC_R"
        Me.cmdTEC_ABC_R.Pressionado = False
        Me.cmdTEC_ABC_R.SendKeysAutomatico = True
        Me.cmdTEC_ABC_R.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_R.TabIndex = 40
        Me.cmdTEC_ABC_R.TamanhoFonte = 24
        Me.cmdTEC_ABC_R.Texto = "R"
        '
        'cmdTEC_ABC_O
        '
        Me.cmdTEC_ABC_O.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_O.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_O.EhBackspace = False
        Me.cmdTEC_ABC_O.EhPressionavel = False
        Me.cmdTEC_ABC_O.Location = New System.Drawing.Point(610, 10)
        Me.cmdTEC_ABC_O.Name = "cmdTEC_ABC_O"
        Me.cmdTEC_ABC_O.Pressionado = False
        Me.cmdTEC_ABC_O.SendKeysAutomatico = True
        Me.cmdTEC_ABC_O.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_O.TabIndex = 40
        Me.cmdTEC_ABC_O.TamanhoFonte = 24
        Me.cmdTEC_ABC_O.Texto = "O"
        '
        'cmdTEC_ABC_TIL
        '
        Me.cmdTEC_ABC_TIL.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_TIL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_TIL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_TIL.EhBackspace = False
        Me.cmdTEC_ABC_TIL.EhPressionavel = True
        Me.cmdTEC_ABC_TIL.Location = New System.Drawing.Point(161, 213)
        Me.cmdTEC_ABC_TIL.Name = "cmdTEC_ABC_TIL"
        Me.cmdTEC_ABC_TIL.Pressionado = False
        Me.cmdTEC_ABC_TIL.SendKeysAutomatico = True
        Me.cmdTEC_ABC_TIL.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_TIL.TabIndex = 40
        Me.cmdTEC_ABC_TIL.TamanhoFonte = 24
        Me.cmdTEC_ABC_TIL.Texto = "~"
        '
        'cmdTEC_ABC_U
        '
        Me.cmdTEC_ABC_U.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_U.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_U.EhBackspace = False
        Me.cmdTEC_ABC_U.EhPressionavel = False
        Me.cmdTEC_ABC_U.Location = New System.Drawing.Point(461, 10)
        Me.cmdTEC_ABC_U.Name = "cmdTEC_ABC_U"
        Me.cmdTEC_ABC_U.Pressionado = False
        Me.cmdTEC_ABC_U.SendKeysAutomatico = True
        Me.cmdTEC_ABC_U.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_U.TabIndex = 40
        Me.cmdTEC_ABC_U.TamanhoFonte = 24
        Me.cmdTEC_ABC_U.Texto = "U"
        '
        'cmdTEC_ABC_E
        '
        Me.cmdTEC_ABC_E.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_E.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_E.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_E.EhBackspace = False
        Me.cmdTEC_ABC_E.EhPressionavel = False
        Me.cmdTEC_ABC_E.Location = New System.Drawing.Point(161, 10)
        Me.cmdTEC_ABC_E.Name = "cmdTEC_ABC_E"
        Me.cmdTEC_ABC_E.Pressionado = False
        Me.cmdTEC_ABC_E.SendKeysAutomatico = True
        Me.cmdTEC_ABC_E.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_E.TabIndex = 40
        Me.cmdTEC_ABC_E.TamanhoFonte = 24
        Me.cmdTEC_ABC_E.Texto = "E"
        '
        'cmdTEC_ABC_CIRC
        '
        Me.cmdTEC_ABC_CIRC.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_CIRC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_CIRC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_CIRC.EhBackspace = False
        Me.cmdTEC_ABC_CIRC.EhPressionavel = True
        Me.cmdTEC_ABC_CIRC.Location = New System.Drawing.Point(85, 213)
        Me.cmdTEC_ABC_CIRC.Name = "cmdTEC_ABC_CIRC"
        Me.cmdTEC_ABC_CIRC.Pressionado = False
        Me.cmdTEC_ABC_CIRC.SendKeysAutomatico = True
        Me.cmdTEC_ABC_CIRC.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_CIRC.TabIndex = 40
        Me.cmdTEC_ABC_CIRC.TamanhoFonte = 24
        Me.cmdTEC_ABC_CIRC.Texto = "^"
        '
        'cmdTEC_ABC_Y
        '
        Me.cmdTEC_ABC_Y.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_Y.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_Y.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_Y.EhBackspace = False
        Me.cmdTEC_ABC_Y.EhPressionavel = False
        Me.cmdTEC_ABC_Y.Location = New System.Drawing.Point(385, 10)
        Me.cmdTEC_ABC_Y.Name = "cmdTEC_ABC_Y"
        Me.cmdTEC_ABC_Y.Pressionado = False
        Me.cmdTEC_ABC_Y.SendKeysAutomatico = True
        Me.cmdTEC_ABC_Y.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_Y.TabIndex = 40
        Me.cmdTEC_ABC_Y.TamanhoFonte = 24
        Me.cmdTEC_ABC_Y.Texto = "Y"
        '
        'cmdTEC_ABC_W
        '
        Me.cmdTEC_ABC_W.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_W.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_W.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_W.EhBackspace = False
        Me.cmdTEC_ABC_W.EhPressionavel = False
        Me.cmdTEC_ABC_W.Location = New System.Drawing.Point(85, 10)
        Me.cmdTEC_ABC_W.Name = "cmdTEC_ABC_W"
        Me.cmdTEC_ABC_W.Pressionado = False
        Me.cmdTEC_ABC_W.SendKeysAutomatico = True
        Me.cmdTEC_ABC_W.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_W.TabIndex = 40
        Me.cmdTEC_ABC_W.TamanhoFonte = 24
        Me.cmdTEC_ABC_W.Texto = "W"
        '
        'cmdTEC_ABC_AGUDO
        '
        Me.cmdTEC_ABC_AGUDO.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_AGUDO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_AGUDO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_AGUDO.EhBackspace = False
        Me.cmdTEC_ABC_AGUDO.EhPressionavel = True
        Me.cmdTEC_ABC_AGUDO.Location = New System.Drawing.Point(10, 213)
        Me.cmdTEC_ABC_AGUDO.Name = "cmdTEC_ABC_AGUDO"
        Me.cmdTEC_ABC_AGUDO.Pressionado = False
        Me.cmdTEC_ABC_AGUDO.SendKeysAutomatico = True
        Me.cmdTEC_ABC_AGUDO.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_AGUDO.TabIndex = 40
        Me.cmdTEC_ABC_AGUDO.TamanhoFonte = 24
        Me.cmdTEC_ABC_AGUDO.Texto = "´"
        '
        'cmdTEC_ABC_T
        '
        Me.cmdTEC_ABC_T.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_T.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_T.EhBackspace = False
        Me.cmdTEC_ABC_T.EhPressionavel = False
        Me.cmdTEC_ABC_T.Location = New System.Drawing.Point(310, 10)
        Me.cmdTEC_ABC_T.Name = "cmdTEC_ABC_T"
        Me.cmdTEC_ABC_T.Pressionado = False
        Me.cmdTEC_ABC_T.SendKeysAutomatico = True
        Me.cmdTEC_ABC_T.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_T.TabIndex = 40
        Me.cmdTEC_ABC_T.TamanhoFonte = 24
        Me.cmdTEC_ABC_T.Texto = "T"
        '
        'cmdTEC_ABC_Q
        '
        Me.cmdTEC_ABC_Q.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_Q.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_Q.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_Q.EhBackspace = False
        Me.cmdTEC_ABC_Q.EhPressionavel = False
        Me.cmdTEC_ABC_Q.Location = New System.Drawing.Point(10, 10)
        Me.cmdTEC_ABC_Q.Name = "cmdTEC_ABC_Q"
        Me.cmdTEC_ABC_Q.Pressionado = False
        Me.cmdTEC_ABC_Q.SendKeysAutomatico = True
        Me.cmdTEC_ABC_Q.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_Q.TabIndex = 40
        Me.cmdTEC_ABC_Q.TamanhoFonte = 24
        Me.cmdTEC_ABC_Q.Texto = "Q"
        '
        'cmdTEC_ABC_BS
        '
        Me.cmdTEC_ABC_BS.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_BS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_BS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_BS.EhBackspace = True
        Me.cmdTEC_ABC_BS.EhPressionavel = False
        Me.cmdTEC_ABC_BS.Location = New System.Drawing.Point(609, 144)
        Me.cmdTEC_ABC_BS.Name = "cmdTEC_ABC_BS"
        Me.cmdTEC_ABC_BS.Pressionado = False
        Me.cmdTEC_ABC_BS.SendKeysAutomatico = True
        Me.cmdTEC_ABC_BS.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_BS.TabIndex = 40
        Me.cmdTEC_ABC_BS.TamanhoFonte = 24
        Me.cmdTEC_ABC_BS.Texto = ""
        '
        'cmdTEC_ABC_K
        '
        Me.cmdTEC_ABC_K.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_K.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_K.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_K.EhBackspace = False
        Me.cmdTEC_ABC_K.EhPressionavel = False
        Me.cmdTEC_ABC_K.Location = New System.Drawing.Point(572, 77)
        Me.cmdTEC_ABC_K.Name = "cmdTEC_ABC_K"
        Me.cmdTEC_ABC_K.Pressionado = False
        Me.cmdTEC_ABC_K.SendKeysAutomatico = True
        Me.cmdTEC_ABC_K.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_K.TabIndex = 40
        Me.cmdTEC_ABC_K.TamanhoFonte = 24
        Me.cmdTEC_ABC_K.Texto = "K"
        '
        'cmdTEC_ABC_V
        '
        Me.cmdTEC_ABC_V.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_V.EhBackspace = False
        Me.cmdTEC_ABC_V.EhPressionavel = False
        Me.cmdTEC_ABC_V.Location = New System.Drawing.Point(308, 144)
        Me.cmdTEC_ABC_V.Name = "cmdTEC_ABC_V"
        Me.cmdTEC_ABC_V.Pressionado = False
        Me.cmdTEC_ABC_V.SendKeysAutomatico = True
        Me.cmdTEC_ABC_V.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_V.TabIndex = 40
        Me.cmdTEC_ABC_V.TamanhoFonte = 24
        Me.cmdTEC_ABC_V.Texto = "V"
        '
        'cmdTEC_ABC_F
        '
        Me.cmdTEC_ABC_F.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_F.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_F.EhBackspace = False
        Me.cmdTEC_ABC_F.EhPressionavel = False
        Me.cmdTEC_ABC_F.Location = New System.Drawing.Point(271, 77)
        Me.cmdTEC_ABC_F.Name = "cmdTEC_ABC_F"
        Me.cmdTEC_ABC_F.Pressionado = False
        Me.cmdTEC_ABC_F.SendKeysAutomatico = True
        Me.cmdTEC_ABC_F.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_F.TabIndex = 40
        Me.cmdTEC_ABC_F.TamanhoFonte = 24
        Me.cmdTEC_ABC_F.Texto = "F"
        '
        'cmdTEC_ABC_L
        '
        Me.cmdTEC_ABC_L.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_L.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_L.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_L.EhBackspace = False
        Me.cmdTEC_ABC_L.EhPressionavel = False
        Me.cmdTEC_ABC_L.Location = New System.Drawing.Point(647, 77)
        Me.cmdTEC_ABC_L.Name = "cmdTEC_ABC_L"
        Me.cmdTEC_ABC_L.Pressionado = False
        Me.cmdTEC_ABC_L.SendKeysAutomatico = True
        Me.cmdTEC_ABC_L.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_L.TabIndex = 40
        Me.cmdTEC_ABC_L.TamanhoFonte = 24
        Me.cmdTEC_ABC_L.Texto = "L"
        '
        'cmdTEC_ABC_M
        '
        Me.cmdTEC_ABC_M.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_M.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_M.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_M.EhBackspace = False
        Me.cmdTEC_ABC_M.EhPressionavel = False
        Me.cmdTEC_ABC_M.Location = New System.Drawing.Point(535, 144)
        Me.cmdTEC_ABC_M.Name = "cmdTEC_ABC_M"
        Me.cmdTEC_ABC_M.Pressionado = False
        Me.cmdTEC_ABC_M.SendKeysAutomatico = True
        Me.cmdTEC_ABC_M.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_M.TabIndex = 40
        Me.cmdTEC_ABC_M.TamanhoFonte = 24
        Me.cmdTEC_ABC_M.Texto = "M"
        '
        'cmdTEC_ABC_J
        '
        Me.cmdTEC_ABC_J.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_J.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_J.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_J.EhBackspace = False
        Me.cmdTEC_ABC_J.EhPressionavel = False
        Me.cmdTEC_ABC_J.Location = New System.Drawing.Point(498, 77)
        Me.cmdTEC_ABC_J.Name = "cmdTEC_ABC_J"
        Me.cmdTEC_ABC_J.Pressionado = False
        Me.cmdTEC_ABC_J.SendKeysAutomatico = True
        Me.cmdTEC_ABC_J.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_J.TabIndex = 40
        Me.cmdTEC_ABC_J.TamanhoFonte = 24
        Me.cmdTEC_ABC_J.Texto = "J"
        '
        'cmdTEC_ABC_C
        '
        Me.cmdTEC_ABC_C.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_C.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_C.EhBackspace = False
        Me.cmdTEC_ABC_C.EhPressionavel = False
        Me.cmdTEC_ABC_C.Location = New System.Drawing.Point(235, 144)
        Me.cmdTEC_ABC_C.Name = "cmdTEC_ABC_C"
        Me.cmdTEC_ABC_C.Pressionado = False
        Me.cmdTEC_ABC_C.SendKeysAutomatico = True
        Me.cmdTEC_ABC_C.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_C.TabIndex = 40
        Me.cmdTEC_ABC_C.TamanhoFonte = 24
        Me.cmdTEC_ABC_C.Texto = "C"
        '
        'cmdTEC_ABC_D
        '
        Me.cmdTEC_ABC_D.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_D.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_D.EhBackspace = False
        Me.cmdTEC_ABC_D.EhPressionavel = False
        Me.cmdTEC_ABC_D.Location = New System.Drawing.Point(198, 77)
        Me.cmdTEC_ABC_D.Name = "cmdTEC_ABC_D"
        Me.cmdTEC_ABC_D.Pressionado = False
        Me.cmdTEC_ABC_D.SendKeysAutomatico = True
        Me.cmdTEC_ABC_D.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_D.TabIndex = 40
        Me.cmdTEC_ABC_D.TamanhoFonte = 24
        Me.cmdTEC_ABC_D.Texto = "D"
        '
        'cmdTEC_ABC_N
        '
        Me.cmdTEC_ABC_N.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_N.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_N.EhBackspace = False
        Me.cmdTEC_ABC_N.EhPressionavel = False
        Me.cmdTEC_ABC_N.Location = New System.Drawing.Point(459, 144)
        Me.cmdTEC_ABC_N.Name = "cmdTEC_ABC_N"
        Me.cmdTEC_ABC_N.Pressionado = False
        Me.cmdTEC_ABC_N.SendKeysAutomatico = True
        Me.cmdTEC_ABC_N.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_N.TabIndex = 40
        Me.cmdTEC_ABC_N.TamanhoFonte = 24
        Me.cmdTEC_ABC_N.Texto = "N"
        '
        'cmdTEC_ABC_H
        '
        Me.cmdTEC_ABC_H.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_H.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_H.EhBackspace = False
        Me.cmdTEC_ABC_H.EhPressionavel = False
        Me.cmdTEC_ABC_H.Location = New System.Drawing.Point(422, 77)
        Me.cmdTEC_ABC_H.Name = "cmdTEC_ABC_H"
        Me.cmdTEC_ABC_H.Pressionado = False
        Me.cmdTEC_ABC_H.SendKeysAutomatico = True
        Me.cmdTEC_ABC_H.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_H.TabIndex = 40
        Me.cmdTEC_ABC_H.TamanhoFonte = 24
        Me.cmdTEC_ABC_H.Texto = "H"
        '
        'cmdTEC_ABC_X
        '
        Me.cmdTEC_ABC_X.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_X.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_X.EhBackspace = False
        Me.cmdTEC_ABC_X.EhPressionavel = False
        Me.cmdTEC_ABC_X.Location = New System.Drawing.Point(159, 144)
        Me.cmdTEC_ABC_X.Name = "cmdTEC_ABC_X"
        Me.cmdTEC_ABC_X.Pressionado = False
        Me.cmdTEC_ABC_X.SendKeysAutomatico = True
        Me.cmdTEC_ABC_X.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_X.TabIndex = 40
        Me.cmdTEC_ABC_X.TamanhoFonte = 24
        Me.cmdTEC_ABC_X.Texto = "X"
        '
        'cmdTEC_ABC_S
        '
        Me.cmdTEC_ABC_S.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_S.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_S.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_S.EhBackspace = False
        Me.cmdTEC_ABC_S.EhPressionavel = False
        Me.cmdTEC_ABC_S.Location = New System.Drawing.Point(122, 77)
        Me.cmdTEC_ABC_S.Name = "cmdTEC_ABC_S"
        Me.cmdTEC_ABC_S.Pressionado = False
        Me.cmdTEC_ABC_S.SendKeysAutomatico = True
        Me.cmdTEC_ABC_S.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_S.TabIndex = 40
        Me.cmdTEC_ABC_S.TamanhoFonte = 24
        Me.cmdTEC_ABC_S.Texto = "S"
        '
        'cmdTEC_ABC_B
        '
        Me.cmdTEC_ABC_B.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_B.EhBackspace = False
        Me.cmdTEC_ABC_B.EhPressionavel = False
        Me.cmdTEC_ABC_B.Location = New System.Drawing.Point(384, 144)
        Me.cmdTEC_ABC_B.Name = "cmdTEC_ABC_B"
        Me.cmdTEC_ABC_B.Pressionado = False
        Me.cmdTEC_ABC_B.SendKeysAutomatico = True
        Me.cmdTEC_ABC_B.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_B.TabIndex = 40
        Me.cmdTEC_ABC_B.TamanhoFonte = 24
        Me.cmdTEC_ABC_B.Texto = "B"
        '
        'cmdTEC_ABC_G
        '
        Me.cmdTEC_ABC_G.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_G.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_G.EhBackspace = False
        Me.cmdTEC_ABC_G.EhPressionavel = False
        Me.cmdTEC_ABC_G.Location = New System.Drawing.Point(347, 77)
        Me.cmdTEC_ABC_G.Name = "cmdTEC_ABC_G"
        Me.cmdTEC_ABC_G.Pressionado = False
        Me.cmdTEC_ABC_G.SendKeysAutomatico = True
        Me.cmdTEC_ABC_G.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_G.TabIndex = 40
        Me.cmdTEC_ABC_G.TamanhoFonte = 24
        Me.cmdTEC_ABC_G.Texto = "G"
        '
        'cmdTEC_ABC_Z
        '
        Me.cmdTEC_ABC_Z.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_Z.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_Z.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_Z.EhBackspace = False
        Me.cmdTEC_ABC_Z.EhPressionavel = False
        Me.cmdTEC_ABC_Z.Location = New System.Drawing.Point(84, 144)
        Me.cmdTEC_ABC_Z.Name = "cmdTEC_ABC_Z"
        Me.cmdTEC_ABC_Z.Pressionado = False
        Me.cmdTEC_ABC_Z.SendKeysAutomatico = True
        Me.cmdTEC_ABC_Z.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_Z.TabIndex = 40
        Me.cmdTEC_ABC_Z.TamanhoFonte = 24
        Me.cmdTEC_ABC_Z.Texto = "Z"
        '
        'cmdTEC_ABC_A
        '
        Me.cmdTEC_ABC_A.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_ABC_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_ABC_A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_ABC_A.EhBackspace = False
        Me.cmdTEC_ABC_A.EhPressionavel = False
        Me.cmdTEC_ABC_A.Location = New System.Drawing.Point(47, 77)
        Me.cmdTEC_ABC_A.Name = "cmdTEC_ABC_A"
        Me.cmdTEC_ABC_A.Pressionado = False
        Me.cmdTEC_ABC_A.SendKeysAutomatico = True
        Me.cmdTEC_ABC_A.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_ABC_A.TabIndex = 40
        Me.cmdTEC_ABC_A.TamanhoFonte = 24
        Me.cmdTEC_ABC_A.Texto = "A"
        '
        'pnlSIMBOLOS
        '
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_NUM)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_10)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO3)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_8)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO5)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_TEXTO)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_4)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_9)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO9)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_7)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_3)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO12)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_6)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_2)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO15)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_5)
        Me.pnlSIMBOLOS.Controls.Add(Me.cmdTEC_SIMB_1)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO19)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO21)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO23)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO24)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO25)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO27)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO28)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO29)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO30)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO31)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO32)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO33)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO34)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO35)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO36)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO37)
        Me.pnlSIMBOLOS.Controls.Add(Me.SecTECLADO_VIRTUAL_BOTAO38)
        Me.pnlSIMBOLOS.Location = New System.Drawing.Point(579, 120)
        Me.pnlSIMBOLOS.Name = "pnlSIMBOLOS"
        Me.pnlSIMBOLOS.Size = New System.Drawing.Size(760, 284)
        Me.pnlSIMBOLOS.TabIndex = 34
        '
        'cmdTEC_SIMB_NUM
        '
        Me.cmdTEC_SIMB_NUM.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_NUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_NUM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_NUM.EhBackspace = False
        Me.cmdTEC_SIMB_NUM.EhPressionavel = False
        Me.cmdTEC_SIMB_NUM.Location = New System.Drawing.Point(684, 213)
        Me.cmdTEC_SIMB_NUM.Name = "cmdTEC_SIMB_NUM"
        Me.cmdTEC_SIMB_NUM.Pressionado = False
        Me.cmdTEC_SIMB_NUM.SendKeysAutomatico = False
        Me.cmdTEC_SIMB_NUM.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_NUM.TabIndex = 40
        Me.cmdTEC_SIMB_NUM.TamanhoFonte = 15
        Me.cmdTEC_SIMB_NUM.Texto = "123"
        '
        'cmdTEC_SIMB_10
        '
        Me.cmdTEC_SIMB_10.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_10.EhBackspace = False
        Me.cmdTEC_SIMB_10.EhPressionavel = False
        Me.cmdTEC_SIMB_10.Location = New System.Drawing.Point(684, 10)
        Me.cmdTEC_SIMB_10.Name = "cmdTEC_SIMB_10"
        Me.cmdTEC_SIMB_10.Pressionado = False
        Me.cmdTEC_SIMB_10.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_10.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_10.TabIndex = 40
        Me.cmdTEC_SIMB_10.TamanhoFonte = 24
        Me.cmdTEC_SIMB_10.Texto = "-"
        '
        'SecTECLADO_VIRTUAL_BOTAO3
        '
        Me.SecTECLADO_VIRTUAL_BOTAO3.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO3.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO3.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO3.Location = New System.Drawing.Point(535, 213)
        Me.SecTECLADO_VIRTUAL_BOTAO3.Name = "SecTECLADO_VIRTUAL_BOTAO3"
        Me.SecTECLADO_VIRTUAL_BOTAO3.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO3.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO3.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO3.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO3.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO3.Texto = "º"
        '
        'cmdTEC_SIMB_8
        '
        Me.cmdTEC_SIMB_8.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_8.EhBackspace = False
        Me.cmdTEC_SIMB_8.EhPressionavel = False
        Me.cmdTEC_SIMB_8.Location = New System.Drawing.Point(535, 10)
        Me.cmdTEC_SIMB_8.Name = "cmdTEC_SIMB_8"
        Me.cmdTEC_SIMB_8.Pressionado = False
        Me.cmdTEC_SIMB_8.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_8.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_8.TabIndex = 40
        Me.cmdTEC_SIMB_8.TamanhoFonte = 24
        Me.cmdTEC_SIMB_8.Texto = "("
        '
        'SecTECLADO_VIRTUAL_BOTAO5
        '
        Me.SecTECLADO_VIRTUAL_BOTAO5.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO5.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO5.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO5.Location = New System.Drawing.Point(234, 213)
        Me.SecTECLADO_VIRTUAL_BOTAO5.Name = "SecTECLADO_VIRTUAL_BOTAO5"
        Me.SecTECLADO_VIRTUAL_BOTAO5.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO5.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO5.Size = New System.Drawing.Size(295, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO5.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO5.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO5.Texto = " "
        '
        'cmdTEC_SIMB_TEXTO
        '
        Me.cmdTEC_SIMB_TEXTO.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_TEXTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_TEXTO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_TEXTO.EhBackspace = False
        Me.cmdTEC_SIMB_TEXTO.EhPressionavel = False
        Me.cmdTEC_SIMB_TEXTO.Location = New System.Drawing.Point(610, 213)
        Me.cmdTEC_SIMB_TEXTO.Name = "cmdTEC_SIMB_TEXTO"
        Me.cmdTEC_SIMB_TEXTO.Pressionado = False
        Me.cmdTEC_SIMB_TEXTO.SendKeysAutomatico = False
        Me.cmdTEC_SIMB_TEXTO.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_TEXTO.TabIndex = 40
        Me.cmdTEC_SIMB_TEXTO.TamanhoFonte = 15
        Me.cmdTEC_SIMB_TEXTO.Texto = "ABC"
        '
        'cmdTEC_SIMB_4
        '
        Me.cmdTEC_SIMB_4.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_4.EhBackspace = False
        Me.cmdTEC_SIMB_4.EhPressionavel = False
        Me.cmdTEC_SIMB_4.Location = New System.Drawing.Point(234, 10)
        Me.cmdTEC_SIMB_4.Name = "cmdTEC_SIMB_4"
        Me.cmdTEC_SIMB_4.Pressionado = False
        Me.cmdTEC_SIMB_4.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_4.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_4.TabIndex = 40
        Me.cmdTEC_SIMB_4.TamanhoFonte = 24
        Me.cmdTEC_SIMB_4.Texto = "$"
        '
        'cmdTEC_SIMB_9
        '
        Me.cmdTEC_SIMB_9.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_9.EhBackspace = False
        Me.cmdTEC_SIMB_9.EhPressionavel = False
        Me.cmdTEC_SIMB_9.Location = New System.Drawing.Point(610, 10)
        Me.cmdTEC_SIMB_9.Name = "cmdTEC_SIMB_9"
        Me.cmdTEC_SIMB_9.Pressionado = False
        Me.cmdTEC_SIMB_9.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_9.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_9.TabIndex = 40
        Me.cmdTEC_SIMB_9.TamanhoFonte = 24
        Me.cmdTEC_SIMB_9.Texto = ")"
        '
        'SecTECLADO_VIRTUAL_BOTAO9
        '
        Me.SecTECLADO_VIRTUAL_BOTAO9.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO9.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO9.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO9.Location = New System.Drawing.Point(161, 213)
        Me.SecTECLADO_VIRTUAL_BOTAO9.Name = "SecTECLADO_VIRTUAL_BOTAO9"
        Me.SecTECLADO_VIRTUAL_BOTAO9.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO9.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO9.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO9.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO9.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO9.Texto = "?"
        '
        'cmdTEC_SIMB_7
        '
        Me.cmdTEC_SIMB_7.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_7.EhBackspace = False
        Me.cmdTEC_SIMB_7.EhPressionavel = False
        Me.cmdTEC_SIMB_7.Location = New System.Drawing.Point(461, 10)
        Me.cmdTEC_SIMB_7.Name = "cmdTEC_SIMB_7"
        Me.cmdTEC_SIMB_7.Pressionado = False
        Me.cmdTEC_SIMB_7.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_7.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_7.TabIndex = 40
        Me.cmdTEC_SIMB_7.TamanhoFonte = 24
        Me.cmdTEC_SIMB_7.Texto = "*"
        '
        'cmdTEC_SIMB_3
        '
        Me.cmdTEC_SIMB_3.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_3.EhBackspace = False
        Me.cmdTEC_SIMB_3.EhPressionavel = False
        Me.cmdTEC_SIMB_3.Location = New System.Drawing.Point(161, 10)
        Me.cmdTEC_SIMB_3.Name = "cmdTEC_SIMB_3"
        Me.cmdTEC_SIMB_3.Pressionado = False
        Me.cmdTEC_SIMB_3.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_3.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_3.TabIndex = 40
        Me.cmdTEC_SIMB_3.TamanhoFonte = 24
        Me.cmdTEC_SIMB_3.Texto = "#"
        '
        'SecTECLADO_VIRTUAL_BOTAO12
        '
        Me.SecTECLADO_VIRTUAL_BOTAO12.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO12.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO12.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO12.Location = New System.Drawing.Point(85, 213)
        Me.SecTECLADO_VIRTUAL_BOTAO12.Name = "SecTECLADO_VIRTUAL_BOTAO12"
        Me.SecTECLADO_VIRTUAL_BOTAO12.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO12.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO12.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO12.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO12.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO12.Texto = ">"
        '
        'cmdTEC_SIMB_6
        '
        Me.cmdTEC_SIMB_6.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_6.EhBackspace = False
        Me.cmdTEC_SIMB_6.EhPressionavel = False
        Me.cmdTEC_SIMB_6.Location = New System.Drawing.Point(385, 10)
        Me.cmdTEC_SIMB_6.Name = "cmdTEC_SIMB_6"
        Me.cmdTEC_SIMB_6.Pressionado = False
        Me.cmdTEC_SIMB_6.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_6.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_6.TabIndex = 40
        Me.cmdTEC_SIMB_6.TamanhoFonte = 24
        Me.cmdTEC_SIMB_6.Texto = "&&"
        '
        'cmdTEC_SIMB_2
        '
        Me.cmdTEC_SIMB_2.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_2.EhBackspace = False
        Me.cmdTEC_SIMB_2.EhPressionavel = False
        Me.cmdTEC_SIMB_2.Location = New System.Drawing.Point(85, 10)
        Me.cmdTEC_SIMB_2.Name = "cmdTEC_SIMB_2"
        Me.cmdTEC_SIMB_2.Pressionado = False
        Me.cmdTEC_SIMB_2.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_2.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_2.TabIndex = 40
        Me.cmdTEC_SIMB_2.TamanhoFonte = 24
        Me.cmdTEC_SIMB_2.Texto = "@"
        '
        'SecTECLADO_VIRTUAL_BOTAO15
        '
        Me.SecTECLADO_VIRTUAL_BOTAO15.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO15.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO15.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO15.Location = New System.Drawing.Point(10, 213)
        Me.SecTECLADO_VIRTUAL_BOTAO15.Name = "SecTECLADO_VIRTUAL_BOTAO15"
        Me.SecTECLADO_VIRTUAL_BOTAO15.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO15.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO15.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO15.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO15.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO15.Texto = "<"
        '
        'cmdTEC_SIMB_5
        '
        Me.cmdTEC_SIMB_5.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_5.EhBackspace = False
        Me.cmdTEC_SIMB_5.EhPressionavel = False
        Me.cmdTEC_SIMB_5.Location = New System.Drawing.Point(310, 10)
        Me.cmdTEC_SIMB_5.Name = "cmdTEC_SIMB_5"
        Me.cmdTEC_SIMB_5.Pressionado = False
        Me.cmdTEC_SIMB_5.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_5.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_5.TabIndex = 40
        Me.cmdTEC_SIMB_5.TamanhoFonte = 24
        Me.cmdTEC_SIMB_5.Texto = "%"
        '
        'cmdTEC_SIMB_1
        '
        Me.cmdTEC_SIMB_1.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_SIMB_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_SIMB_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_SIMB_1.EhBackspace = False
        Me.cmdTEC_SIMB_1.EhPressionavel = False
        Me.cmdTEC_SIMB_1.Location = New System.Drawing.Point(10, 10)
        Me.cmdTEC_SIMB_1.Name = "cmdTEC_SIMB_1"
        Me.cmdTEC_SIMB_1.Pressionado = False
        Me.cmdTEC_SIMB_1.SendKeysAutomatico = True
        Me.cmdTEC_SIMB_1.Size = New System.Drawing.Size(70, 60)
        Me.cmdTEC_SIMB_1.TabIndex = 40
        Me.cmdTEC_SIMB_1.TamanhoFonte = 24
        Me.cmdTEC_SIMB_1.Texto = "!"
        '
        'SecTECLADO_VIRTUAL_BOTAO19
        '
        Me.SecTECLADO_VIRTUAL_BOTAO19.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO19.EhBackspace = True
        Me.SecTECLADO_VIRTUAL_BOTAO19.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO19.Location = New System.Drawing.Point(609, 144)
        Me.SecTECLADO_VIRTUAL_BOTAO19.Name = "SecTECLADO_VIRTUAL_BOTAO19"
        Me.SecTECLADO_VIRTUAL_BOTAO19.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO19.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO19.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO19.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO19.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO19.Texto = ""
        '
        'SecTECLADO_VIRTUAL_BOTAO21
        '
        Me.SecTECLADO_VIRTUAL_BOTAO21.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO21.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO21.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO21.Location = New System.Drawing.Point(572, 77)
        Me.SecTECLADO_VIRTUAL_BOTAO21.Name = "SecTECLADO_VIRTUAL_BOTAO21"
        Me.SecTECLADO_VIRTUAL_BOTAO21.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO21.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO21.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO21.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO21.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO21.Texto = "\"
        '
        'SecTECLADO_VIRTUAL_BOTAO23
        '
        Me.SecTECLADO_VIRTUAL_BOTAO23.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO23.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO23.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO23.Location = New System.Drawing.Point(308, 144)
        Me.SecTECLADO_VIRTUAL_BOTAO23.Name = "SecTECLADO_VIRTUAL_BOTAO23"
        Me.SecTECLADO_VIRTUAL_BOTAO23.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO23.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO23.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO23.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO23.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO23.Texto = """"
        '
        'SecTECLADO_VIRTUAL_BOTAO24
        '
        Me.SecTECLADO_VIRTUAL_BOTAO24.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO24.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO24.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO24.Location = New System.Drawing.Point(271, 77)
        Me.SecTECLADO_VIRTUAL_BOTAO24.Name = "SecTECLADO_VIRTUAL_BOTAO24"
        Me.SecTECLADO_VIRTUAL_BOTAO24.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO24.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO24.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO24.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO24.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO24.Texto = "{"
        '
        'SecTECLADO_VIRTUAL_BOTAO25
        '
        Me.SecTECLADO_VIRTUAL_BOTAO25.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO25.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO25.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO25.Location = New System.Drawing.Point(647, 77)
        Me.SecTECLADO_VIRTUAL_BOTAO25.Name = "SecTECLADO_VIRTUAL_BOTAO25"
        Me.SecTECLADO_VIRTUAL_BOTAO25.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO25.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO25.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO25.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO25.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO25.Texto = "|"
        '
        'SecTECLADO_VIRTUAL_BOTAO27
        '
        Me.SecTECLADO_VIRTUAL_BOTAO27.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO27.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO27.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO27.Location = New System.Drawing.Point(535, 144)
        Me.SecTECLADO_VIRTUAL_BOTAO27.Name = "SecTECLADO_VIRTUAL_BOTAO27"
        Me.SecTECLADO_VIRTUAL_BOTAO27.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO27.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO27.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO27.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO27.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO27.Texto = "/"
        '
        'SecTECLADO_VIRTUAL_BOTAO28
        '
        Me.SecTECLADO_VIRTUAL_BOTAO28.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO28.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO28.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO28.Location = New System.Drawing.Point(498, 77)
        Me.SecTECLADO_VIRTUAL_BOTAO28.Name = "SecTECLADO_VIRTUAL_BOTAO28"
        Me.SecTECLADO_VIRTUAL_BOTAO28.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO28.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO28.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO28.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO28.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO28.Texto = "]"
        '
        'SecTECLADO_VIRTUAL_BOTAO29
        '
        Me.SecTECLADO_VIRTUAL_BOTAO29.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO29.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO29.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO29.Location = New System.Drawing.Point(235, 144)
        Me.SecTECLADO_VIRTUAL_BOTAO29.Name = "SecTECLADO_VIRTUAL_BOTAO29"
        Me.SecTECLADO_VIRTUAL_BOTAO29.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO29.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO29.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO29.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO29.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO29.Texto = "'"
        '
        'SecTECLADO_VIRTUAL_BOTAO30
        '
        Me.SecTECLADO_VIRTUAL_BOTAO30.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO30.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO30.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO30.Location = New System.Drawing.Point(198, 77)
        Me.SecTECLADO_VIRTUAL_BOTAO30.Name = "SecTECLADO_VIRTUAL_BOTAO30"
        Me.SecTECLADO_VIRTUAL_BOTAO30.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO30.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO30.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO30.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO30.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO30.Texto = "+"
        '
        'SecTECLADO_VIRTUAL_BOTAO31
        '
        Me.SecTECLADO_VIRTUAL_BOTAO31.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO31.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO31.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO31.Location = New System.Drawing.Point(459, 144)
        Me.SecTECLADO_VIRTUAL_BOTAO31.Name = "SecTECLADO_VIRTUAL_BOTAO31"
        Me.SecTECLADO_VIRTUAL_BOTAO31.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO31.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO31.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO31.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO31.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO31.Texto = "."
        '
        'SecTECLADO_VIRTUAL_BOTAO32
        '
        Me.SecTECLADO_VIRTUAL_BOTAO32.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO32.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO32.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO32.Location = New System.Drawing.Point(422, 77)
        Me.SecTECLADO_VIRTUAL_BOTAO32.Name = "SecTECLADO_VIRTUAL_BOTAO32"
        Me.SecTECLADO_VIRTUAL_BOTAO32.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO32.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO32.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO32.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO32.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO32.Texto = "["
        '
        'SecTECLADO_VIRTUAL_BOTAO33
        '
        Me.SecTECLADO_VIRTUAL_BOTAO33.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO33.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO33.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO33.Location = New System.Drawing.Point(159, 144)
        Me.SecTECLADO_VIRTUAL_BOTAO33.Name = "SecTECLADO_VIRTUAL_BOTAO33"
        Me.SecTECLADO_VIRTUAL_BOTAO33.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO33.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO33.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO33.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO33.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO33.Texto = ":"
        '
        'SecTECLADO_VIRTUAL_BOTAO34
        '
        Me.SecTECLADO_VIRTUAL_BOTAO34.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO34.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO34.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO34.Location = New System.Drawing.Point(122, 77)
        Me.SecTECLADO_VIRTUAL_BOTAO34.Name = "SecTECLADO_VIRTUAL_BOTAO34"
        Me.SecTECLADO_VIRTUAL_BOTAO34.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO34.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO34.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO34.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO34.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO34.Texto = "="
        '
        'SecTECLADO_VIRTUAL_BOTAO35
        '
        Me.SecTECLADO_VIRTUAL_BOTAO35.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO35.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO35.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO35.Location = New System.Drawing.Point(384, 144)
        Me.SecTECLADO_VIRTUAL_BOTAO35.Name = "SecTECLADO_VIRTUAL_BOTAO35"
        Me.SecTECLADO_VIRTUAL_BOTAO35.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO35.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO35.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO35.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO35.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO35.Texto = ","
        '
        'SecTECLADO_VIRTUAL_BOTAO36
        '
        Me.SecTECLADO_VIRTUAL_BOTAO36.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO36.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO36.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO36.Location = New System.Drawing.Point(347, 77)
        Me.SecTECLADO_VIRTUAL_BOTAO36.Name = "SecTECLADO_VIRTUAL_BOTAO36"
        Me.SecTECLADO_VIRTUAL_BOTAO36.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO36.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO36.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO36.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO36.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO36.Texto = "}"
        '
        'SecTECLADO_VIRTUAL_BOTAO37
        '
        Me.SecTECLADO_VIRTUAL_BOTAO37.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO37.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO37.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO37.Location = New System.Drawing.Point(84, 144)
        Me.SecTECLADO_VIRTUAL_BOTAO37.Name = "SecTECLADO_VIRTUAL_BOTAO37"
        Me.SecTECLADO_VIRTUAL_BOTAO37.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO37.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO37.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO37.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO37.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO37.Texto = ";"
        '
        'SecTECLADO_VIRTUAL_BOTAO38
        '
        Me.SecTECLADO_VIRTUAL_BOTAO38.BackColor = System.Drawing.Color.DimGray
        Me.SecTECLADO_VIRTUAL_BOTAO38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecTECLADO_VIRTUAL_BOTAO38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecTECLADO_VIRTUAL_BOTAO38.EhBackspace = False
        Me.SecTECLADO_VIRTUAL_BOTAO38.EhPressionavel = False
        Me.SecTECLADO_VIRTUAL_BOTAO38.Location = New System.Drawing.Point(47, 77)
        Me.SecTECLADO_VIRTUAL_BOTAO38.Name = "SecTECLADO_VIRTUAL_BOTAO38"
        Me.SecTECLADO_VIRTUAL_BOTAO38.Pressionado = False
        Me.SecTECLADO_VIRTUAL_BOTAO38.SendKeysAutomatico = True
        Me.SecTECLADO_VIRTUAL_BOTAO38.Size = New System.Drawing.Size(70, 60)
        Me.SecTECLADO_VIRTUAL_BOTAO38.TabIndex = 40
        Me.SecTECLADO_VIRTUAL_BOTAO38.TamanhoFonte = 24
        Me.SecTECLADO_VIRTUAL_BOTAO38.Texto = "_"
        '
        'pnlEMAIL
        '
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_TRACO)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_ARROBA)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_PONTO)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_UNDERLINE)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_NUMERICO)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_P)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_I)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_ESPACO)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_SIMBOLOS)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_R)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_O)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_U)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_E)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_Y)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_W)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_T)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_Q)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_BACKSPACE)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_K)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_V)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_F)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_L)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_M)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_J)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_C)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_D)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_N)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_H)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_X)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_S)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_B)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_G)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_Z)
        Me.pnlEMAIL.Controls.Add(Me.cmdTEC_EMAIL_A)
        Me.pnlEMAIL.Location = New System.Drawing.Point(3, 3)
        Me.pnlEMAIL.Name = "pnlEMAIL"
        Me.pnlEMAIL.Size = New System.Drawing.Size(760, 284)
        Me.pnlEMAIL.TabIndex = 41
        '
        'cmdTEC_EMAIL_TRACO
        '
        Me.cmdTEC_EMAIL_TRACO.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_TRACO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_TRACO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_TRACO.EhBackspace = False
        Me.cmdTEC_EMAIL_TRACO.EhPressionavel = False
        Me.cmdTEC_EMAIL_TRACO.Location = New System.Drawing.Point(10, 213)
        Me.cmdTEC_EMAIL_TRACO.Name = "cmdTEC_EMAIL_TRACO"
        Me.cmdTEC_EMAIL_TRACO.Pressionado = False
        Me.cmdTEC_EMAIL_TRACO.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_TRACO.Size = New System.Drawing.Size(60, 58)
        Me.cmdTEC_EMAIL_TRACO.TabIndex = 44
        Me.cmdTEC_EMAIL_TRACO.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_TRACO.Texto = "-"
        '
        'cmdTEC_EMAIL_ARROBA
        '
        Me.cmdTEC_EMAIL_ARROBA.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_ARROBA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_ARROBA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_ARROBA.EhBackspace = False
        Me.cmdTEC_EMAIL_ARROBA.EhPressionavel = False
        Me.cmdTEC_EMAIL_ARROBA.Location = New System.Drawing.Point(83, 213)
        Me.cmdTEC_EMAIL_ARROBA.Name = "cmdTEC_EMAIL_ARROBA"
        Me.cmdTEC_EMAIL_ARROBA.Pressionado = False
        Me.cmdTEC_EMAIL_ARROBA.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_ARROBA.Size = New System.Drawing.Size(61, 58)
        Me.cmdTEC_EMAIL_ARROBA.TabIndex = 41
        Me.cmdTEC_EMAIL_ARROBA.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_ARROBA.Texto = "@"
        '
        'cmdTEC_EMAIL_PONTO
        '
        Me.cmdTEC_EMAIL_PONTO.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_PONTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_PONTO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_PONTO.EhBackspace = False
        Me.cmdTEC_EMAIL_PONTO.EhPressionavel = False
        Me.cmdTEC_EMAIL_PONTO.Location = New System.Drawing.Point(159, 213)
        Me.cmdTEC_EMAIL_PONTO.Name = "cmdTEC_EMAIL_PONTO"
        Me.cmdTEC_EMAIL_PONTO.Pressionado = False
        Me.cmdTEC_EMAIL_PONTO.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_PONTO.Size = New System.Drawing.Size(60, 58)
        Me.cmdTEC_EMAIL_PONTO.TabIndex = 42
        Me.cmdTEC_EMAIL_PONTO.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_PONTO.Texto = "."
        '
        'cmdTEC_EMAIL_UNDERLINE
        '
        Me.cmdTEC_EMAIL_UNDERLINE.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_UNDERLINE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_UNDERLINE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_UNDERLINE.EhBackspace = False
        Me.cmdTEC_EMAIL_UNDERLINE.EhPressionavel = False
        Me.cmdTEC_EMAIL_UNDERLINE.Location = New System.Drawing.Point(535, 213)
        Me.cmdTEC_EMAIL_UNDERLINE.Name = "cmdTEC_EMAIL_UNDERLINE"
        Me.cmdTEC_EMAIL_UNDERLINE.Pressionado = False
        Me.cmdTEC_EMAIL_UNDERLINE.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_UNDERLINE.Size = New System.Drawing.Size(60, 58)
        Me.cmdTEC_EMAIL_UNDERLINE.TabIndex = 43
        Me.cmdTEC_EMAIL_UNDERLINE.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_UNDERLINE.Texto = "_"
        '
        'cmdTEC_EMAIL_NUMERICO
        '
        Me.cmdTEC_EMAIL_NUMERICO.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_NUMERICO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_NUMERICO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_NUMERICO.EhBackspace = False
        Me.cmdTEC_EMAIL_NUMERICO.EhPressionavel = False
        Me.cmdTEC_EMAIL_NUMERICO.Location = New System.Drawing.Point(684, 213)
        Me.cmdTEC_EMAIL_NUMERICO.Name = "cmdTEC_EMAIL_NUMERICO"
        Me.cmdTEC_EMAIL_NUMERICO.Pressionado = False
        Me.cmdTEC_EMAIL_NUMERICO.SendKeysAutomatico = False
        Me.cmdTEC_EMAIL_NUMERICO.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_NUMERICO.TabIndex = 40
        Me.cmdTEC_EMAIL_NUMERICO.TamanhoFonte = 15
        Me.cmdTEC_EMAIL_NUMERICO.Texto = "123"
        '
        'cmdTEC_EMAIL_P
        '
        Me.cmdTEC_EMAIL_P.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_P.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_P.EhBackspace = False
        Me.cmdTEC_EMAIL_P.EhPressionavel = False
        Me.cmdTEC_EMAIL_P.Location = New System.Drawing.Point(684, 10)
        Me.cmdTEC_EMAIL_P.Name = "cmdTEC_EMAIL_P"
        Me.cmdTEC_EMAIL_P.Pressionado = False
        Me.cmdTEC_EMAIL_P.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_P.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_P.TabIndex = 40
        Me.cmdTEC_EMAIL_P.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_P.Texto = "P"
        '
        'cmdTEC_EMAIL_I
        '
        Me.cmdTEC_EMAIL_I.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_I.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_I.EhBackspace = False
        Me.cmdTEC_EMAIL_I.EhPressionavel = False
        Me.cmdTEC_EMAIL_I.Location = New System.Drawing.Point(535, 10)
        Me.cmdTEC_EMAIL_I.Name = "cmdTEC_EMAIL_I"
        Me.cmdTEC_EMAIL_I.Pressionado = False
        Me.cmdTEC_EMAIL_I.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_I.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_I.TabIndex = 40
        Me.cmdTEC_EMAIL_I.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_I.Texto = "I"
        '
        'cmdTEC_EMAIL_ESPACO
        '
        Me.cmdTEC_EMAIL_ESPACO.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_ESPACO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_ESPACO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_ESPACO.EhBackspace = False
        Me.cmdTEC_EMAIL_ESPACO.EhPressionavel = False
        Me.cmdTEC_EMAIL_ESPACO.Location = New System.Drawing.Point(234, 213)
        Me.cmdTEC_EMAIL_ESPACO.Name = "cmdTEC_EMAIL_ESPACO"
        Me.cmdTEC_EMAIL_ESPACO.Pressionado = False
        Me.cmdTEC_EMAIL_ESPACO.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_ESPACO.Size = New System.Drawing.Size(285, 60)
        Me.cmdTEC_EMAIL_ESPACO.TabIndex = 40
        Me.cmdTEC_EMAIL_ESPACO.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_ESPACO.Texto = " "
        '
        'cmdTEC_EMAIL_SIMBOLOS
        '
        Me.cmdTEC_EMAIL_SIMBOLOS.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_SIMBOLOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_SIMBOLOS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_SIMBOLOS.EhBackspace = False
        Me.cmdTEC_EMAIL_SIMBOLOS.EhPressionavel = False
        Me.cmdTEC_EMAIL_SIMBOLOS.Location = New System.Drawing.Point(610, 213)
        Me.cmdTEC_EMAIL_SIMBOLOS.Name = "cmdTEC_EMAIL_SIMBOLOS"
        Me.cmdTEC_EMAIL_SIMBOLOS.Pressionado = False
        Me.cmdTEC_EMAIL_SIMBOLOS.SendKeysAutomatico = False
        Me.cmdTEC_EMAIL_SIMBOLOS.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_SIMBOLOS.TabIndex = 40
        Me.cmdTEC_EMAIL_SIMBOLOS.TamanhoFonte = 15
        Me.cmdTEC_EMAIL_SIMBOLOS.Texto = ",.!"
        '
        'cmdTEC_EMAIL_R
        '
        Me.cmdTEC_EMAIL_R.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_R.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_R.EhBackspace = False
        Me.cmdTEC_EMAIL_R.EhPressionavel = False
        Me.cmdTEC_EMAIL_R.Location = New System.Drawing.Point(234, 10)
        Me.cmdTEC_EMAIL_R.Name = "cmdTEC_EMAIL_R"
        Me.cmdTEC_EMAIL_R.Pressionado = False
        Me.cmdTEC_EMAIL_R.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_R.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_R.TabIndex = 40
        Me.cmdTEC_EMAIL_R.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_R.Texto = "R"
        '
        'cmdTEC_EMAIL_O
        '
        Me.cmdTEC_EMAIL_O.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_O.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_O.EhBackspace = False
        Me.cmdTEC_EMAIL_O.EhPressionavel = False
        Me.cmdTEC_EMAIL_O.Location = New System.Drawing.Point(610, 10)
        Me.cmdTEC_EMAIL_O.Name = "cmdTEC_EMAIL_O"
        Me.cmdTEC_EMAIL_O.Pressionado = False
        Me.cmdTEC_EMAIL_O.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_O.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_O.TabIndex = 40
        Me.cmdTEC_EMAIL_O.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_O.Texto = "O"
        '
        'cmdTEC_EMAIL_U
        '
        Me.cmdTEC_EMAIL_U.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_U.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_U.EhBackspace = False
        Me.cmdTEC_EMAIL_U.EhPressionavel = False
        Me.cmdTEC_EMAIL_U.Location = New System.Drawing.Point(461, 10)
        Me.cmdTEC_EMAIL_U.Name = "cmdTEC_EMAIL_U"
        Me.cmdTEC_EMAIL_U.Pressionado = False
        Me.cmdTEC_EMAIL_U.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_U.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_U.TabIndex = 40
        Me.cmdTEC_EMAIL_U.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_U.Texto = "U"
        '
        'cmdTEC_EMAIL_E
        '
        Me.cmdTEC_EMAIL_E.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_E.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_E.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_E.EhBackspace = False
        Me.cmdTEC_EMAIL_E.EhPressionavel = False
        Me.cmdTEC_EMAIL_E.Location = New System.Drawing.Point(161, 10)
        Me.cmdTEC_EMAIL_E.Name = "cmdTEC_EMAIL_E"
        Me.cmdTEC_EMAIL_E.Pressionado = False
        Me.cmdTEC_EMAIL_E.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_E.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_E.TabIndex = 40
        Me.cmdTEC_EMAIL_E.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_E.Texto = "E"
        '
        'cmdTEC_EMAIL_Y
        '
        Me.cmdTEC_EMAIL_Y.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_Y.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_Y.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_Y.EhBackspace = False
        Me.cmdTEC_EMAIL_Y.EhPressionavel = False
        Me.cmdTEC_EMAIL_Y.Location = New System.Drawing.Point(385, 10)
        Me.cmdTEC_EMAIL_Y.Name = "cmdTEC_EMAIL_Y"
        Me.cmdTEC_EMAIL_Y.Pressionado = False
        Me.cmdTEC_EMAIL_Y.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_Y.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_Y.TabIndex = 40
        Me.cmdTEC_EMAIL_Y.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_Y.Texto = "Y"
        '
        'cmdTEC_EMAIL_W
        '
        Me.cmdTEC_EMAIL_W.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_W.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_W.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_W.EhBackspace = False
        Me.cmdTEC_EMAIL_W.EhPressionavel = False
        Me.cmdTEC_EMAIL_W.Location = New System.Drawing.Point(85, 10)
        Me.cmdTEC_EMAIL_W.Name = "cmdTEC_EMAIL_W"
        Me.cmdTEC_EMAIL_W.Pressionado = False
        Me.cmdTEC_EMAIL_W.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_W.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_W.TabIndex = 40
        Me.cmdTEC_EMAIL_W.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_W.Texto = "W"
        '
        'cmdTEC_EMAIL_T
        '
        Me.cmdTEC_EMAIL_T.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_T.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_T.EhBackspace = False
        Me.cmdTEC_EMAIL_T.EhPressionavel = False
        Me.cmdTEC_EMAIL_T.Location = New System.Drawing.Point(310, 10)
        Me.cmdTEC_EMAIL_T.Name = "cmdTEC_EMAIL_T"
        Me.cmdTEC_EMAIL_T.Pressionado = False
        Me.cmdTEC_EMAIL_T.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_T.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_T.TabIndex = 40
        Me.cmdTEC_EMAIL_T.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_T.Texto = "T"
        '
        'cmdTEC_EMAIL_Q
        '
        Me.cmdTEC_EMAIL_Q.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_Q.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_Q.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_Q.EhBackspace = False
        Me.cmdTEC_EMAIL_Q.EhPressionavel = False
        Me.cmdTEC_EMAIL_Q.Location = New System.Drawing.Point(10, 10)
        Me.cmdTEC_EMAIL_Q.Name = "cmdTEC_EMAIL_Q"
        Me.cmdTEC_EMAIL_Q.Pressionado = False
        Me.cmdTEC_EMAIL_Q.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_Q.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_Q.TabIndex = 40
        Me.cmdTEC_EMAIL_Q.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_Q.Texto = "Q"
        '
        'cmdTEC_EMAIL_BACKSPACE
        '
        Me.cmdTEC_EMAIL_BACKSPACE.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_BACKSPACE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_BACKSPACE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_BACKSPACE.EhBackspace = True
        Me.cmdTEC_EMAIL_BACKSPACE.EhPressionavel = False
        Me.cmdTEC_EMAIL_BACKSPACE.Location = New System.Drawing.Point(609, 144)
        Me.cmdTEC_EMAIL_BACKSPACE.Name = "cmdTEC_EMAIL_BACKSPACE"
        Me.cmdTEC_EMAIL_BACKSPACE.Pressionado = False
        Me.cmdTEC_EMAIL_BACKSPACE.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_BACKSPACE.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_BACKSPACE.TabIndex = 40
        Me.cmdTEC_EMAIL_BACKSPACE.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_BACKSPACE.Texto = ""
        '
        'cmdTEC_EMAIL_K
        '
        Me.cmdTEC_EMAIL_K.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_K.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_K.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_K.EhBackspace = False
        Me.cmdTEC_EMAIL_K.EhPressionavel = False
        Me.cmdTEC_EMAIL_K.Location = New System.Drawing.Point(572, 77)
        Me.cmdTEC_EMAIL_K.Name = "cmdTEC_EMAIL_K"
        Me.cmdTEC_EMAIL_K.Pressionado = False
        Me.cmdTEC_EMAIL_K.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_K.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_K.TabIndex = 40
        Me.cmdTEC_EMAIL_K.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_K.Texto = "K"
        '
        'cmdTEC_EMAIL_V
        '
        Me.cmdTEC_EMAIL_V.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_V.EhBackspace = False
        Me.cmdTEC_EMAIL_V.EhPressionavel = False
        Me.cmdTEC_EMAIL_V.Location = New System.Drawing.Point(308, 144)
        Me.cmdTEC_EMAIL_V.Name = "cmdTEC_EMAIL_V"
        Me.cmdTEC_EMAIL_V.Pressionado = False
        Me.cmdTEC_EMAIL_V.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_V.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_V.TabIndex = 40
        Me.cmdTEC_EMAIL_V.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_V.Texto = "V"
        '
        'cmdTEC_EMAIL_F
        '
        Me.cmdTEC_EMAIL_F.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_F.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_F.EhBackspace = False
        Me.cmdTEC_EMAIL_F.EhPressionavel = False
        Me.cmdTEC_EMAIL_F.Location = New System.Drawing.Point(271, 77)
        Me.cmdTEC_EMAIL_F.Name = "cmdTEC_EMAIL_F"
        Me.cmdTEC_EMAIL_F.Pressionado = False
        Me.cmdTEC_EMAIL_F.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_F.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_F.TabIndex = 40
        Me.cmdTEC_EMAIL_F.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_F.Texto = "F"
        '
        'cmdTEC_EMAIL_L
        '
        Me.cmdTEC_EMAIL_L.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_L.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_L.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_L.EhBackspace = False
        Me.cmdTEC_EMAIL_L.EhPressionavel = False
        Me.cmdTEC_EMAIL_L.Location = New System.Drawing.Point(647, 77)
        Me.cmdTEC_EMAIL_L.Name = "cmdTEC_EMAIL_L"
        Me.cmdTEC_EMAIL_L.Pressionado = False
        Me.cmdTEC_EMAIL_L.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_L.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_L.TabIndex = 40
        Me.cmdTEC_EMAIL_L.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_L.Texto = "L"
        '
        'cmdTEC_EMAIL_M
        '
        Me.cmdTEC_EMAIL_M.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_M.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_M.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_M.EhBackspace = False
        Me.cmdTEC_EMAIL_M.EhPressionavel = False
        Me.cmdTEC_EMAIL_M.Location = New System.Drawing.Point(535, 144)
        Me.cmdTEC_EMAIL_M.Name = "cmdTEC_EMAIL_M"
        Me.cmdTEC_EMAIL_M.Pressionado = False
        Me.cmdTEC_EMAIL_M.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_M.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_M.TabIndex = 40
        Me.cmdTEC_EMAIL_M.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_M.Texto = "M"
        '
        'cmdTEC_EMAIL_J
        '
        Me.cmdTEC_EMAIL_J.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_J.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_J.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_J.EhBackspace = False
        Me.cmdTEC_EMAIL_J.EhPressionavel = False
        Me.cmdTEC_EMAIL_J.Location = New System.Drawing.Point(498, 77)
        Me.cmdTEC_EMAIL_J.Name = "cmdTEC_EMAIL_J"
        Me.cmdTEC_EMAIL_J.Pressionado = False
        Me.cmdTEC_EMAIL_J.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_J.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_J.TabIndex = 40
        Me.cmdTEC_EMAIL_J.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_J.Texto = "J"
        '
        'cmdTEC_EMAIL_C
        '
        Me.cmdTEC_EMAIL_C.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_C.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_C.EhBackspace = False
        Me.cmdTEC_EMAIL_C.EhPressionavel = False
        Me.cmdTEC_EMAIL_C.Location = New System.Drawing.Point(235, 144)
        Me.cmdTEC_EMAIL_C.Name = "cmdTEC_EMAIL_C"
        Me.cmdTEC_EMAIL_C.Pressionado = False
        Me.cmdTEC_EMAIL_C.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_C.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_C.TabIndex = 40
        Me.cmdTEC_EMAIL_C.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_C.Texto = "C"
        '
        'cmdTEC_EMAIL_D
        '
        Me.cmdTEC_EMAIL_D.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_D.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_D.EhBackspace = False
        Me.cmdTEC_EMAIL_D.EhPressionavel = False
        Me.cmdTEC_EMAIL_D.Location = New System.Drawing.Point(198, 77)
        Me.cmdTEC_EMAIL_D.Name = "cmdTEC_EMAIL_D"
        Me.cmdTEC_EMAIL_D.Pressionado = False
        Me.cmdTEC_EMAIL_D.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_D.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_D.TabIndex = 40
        Me.cmdTEC_EMAIL_D.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_D.Texto = "D"
        '
        'cmdTEC_EMAIL_N
        '
        Me.cmdTEC_EMAIL_N.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_N.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_N.EhBackspace = False
        Me.cmdTEC_EMAIL_N.EhPressionavel = False
        Me.cmdTEC_EMAIL_N.Location = New System.Drawing.Point(459, 144)
        Me.cmdTEC_EMAIL_N.Name = "cmdTEC_EMAIL_N"
        Me.cmdTEC_EMAIL_N.Pressionado = False
        Me.cmdTEC_EMAIL_N.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_N.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_N.TabIndex = 40
        Me.cmdTEC_EMAIL_N.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_N.Texto = "N"
        '
        'cmdTEC_EMAIL_H
        '
        Me.cmdTEC_EMAIL_H.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_H.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_H.EhBackspace = False
        Me.cmdTEC_EMAIL_H.EhPressionavel = False
        Me.cmdTEC_EMAIL_H.Location = New System.Drawing.Point(422, 77)
        Me.cmdTEC_EMAIL_H.Name = "cmdTEC_EMAIL_H"
        Me.cmdTEC_EMAIL_H.Pressionado = False
        Me.cmdTEC_EMAIL_H.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_H.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_H.TabIndex = 40
        Me.cmdTEC_EMAIL_H.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_H.Texto = "H"
        '
        'cmdTEC_EMAIL_X
        '
        Me.cmdTEC_EMAIL_X.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_X.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_X.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_X.EhBackspace = False
        Me.cmdTEC_EMAIL_X.EhPressionavel = False
        Me.cmdTEC_EMAIL_X.Location = New System.Drawing.Point(159, 144)
        Me.cmdTEC_EMAIL_X.Name = "cmdTEC_EMAIL_X"
        Me.cmdTEC_EMAIL_X.Pressionado = False
        Me.cmdTEC_EMAIL_X.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_X.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_X.TabIndex = 40
        Me.cmdTEC_EMAIL_X.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_X.Texto = "X"
        '
        'cmdTEC_EMAIL_S
        '
        Me.cmdTEC_EMAIL_S.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_S.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_S.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_S.EhBackspace = False
        Me.cmdTEC_EMAIL_S.EhPressionavel = False
        Me.cmdTEC_EMAIL_S.Location = New System.Drawing.Point(122, 77)
        Me.cmdTEC_EMAIL_S.Name = "cmdTEC_EMAIL_S"
        Me.cmdTEC_EMAIL_S.Pressionado = False
        Me.cmdTEC_EMAIL_S.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_S.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_S.TabIndex = 40
        Me.cmdTEC_EMAIL_S.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_S.Texto = "S"
        '
        'cmdTEC_EMAIL_B
        '
        Me.cmdTEC_EMAIL_B.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_B.EhBackspace = False
        Me.cmdTEC_EMAIL_B.EhPressionavel = False
        Me.cmdTEC_EMAIL_B.Location = New System.Drawing.Point(384, 144)
        Me.cmdTEC_EMAIL_B.Name = "cmdTEC_EMAIL_B"
        Me.cmdTEC_EMAIL_B.Pressionado = False
        Me.cmdTEC_EMAIL_B.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_B.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_B.TabIndex = 40
        Me.cmdTEC_EMAIL_B.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_B.Texto = "B"
        '
        'cmdTEC_EMAIL_G
        '
        Me.cmdTEC_EMAIL_G.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_G.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_G.EhBackspace = False
        Me.cmdTEC_EMAIL_G.EhPressionavel = False
        Me.cmdTEC_EMAIL_G.Location = New System.Drawing.Point(347, 77)
        Me.cmdTEC_EMAIL_G.Name = "cmdTEC_EMAIL_G"
        Me.cmdTEC_EMAIL_G.Pressionado = False
        Me.cmdTEC_EMAIL_G.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_G.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_G.TabIndex = 40
        Me.cmdTEC_EMAIL_G.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_G.Texto = "G"
        '
        'cmdTEC_EMAIL_Z
        '
        Me.cmdTEC_EMAIL_Z.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_Z.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_Z.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_Z.EhBackspace = False
        Me.cmdTEC_EMAIL_Z.EhPressionavel = False
        Me.cmdTEC_EMAIL_Z.Location = New System.Drawing.Point(84, 144)
        Me.cmdTEC_EMAIL_Z.Name = "cmdTEC_EMAIL_Z"
        Me.cmdTEC_EMAIL_Z.Pressionado = False
        Me.cmdTEC_EMAIL_Z.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_Z.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_Z.TabIndex = 40
        Me.cmdTEC_EMAIL_Z.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_Z.Texto = "Z"
        '
        'cmdTEC_EMAIL_A
        '
        Me.cmdTEC_EMAIL_A.BackColor = System.Drawing.Color.DimGray
        Me.cmdTEC_EMAIL_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdTEC_EMAIL_A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTEC_EMAIL_A.EhBackspace = False
        Me.cmdTEC_EMAIL_A.EhPressionavel = False
        Me.cmdTEC_EMAIL_A.Location = New System.Drawing.Point(47, 77)
        Me.cmdTEC_EMAIL_A.Name = "cmdTEC_EMAIL_A"
        Me.cmdTEC_EMAIL_A.Pressionado = False
        Me.cmdTEC_EMAIL_A.SendKeysAutomatico = True
        Me.cmdTEC_EMAIL_A.Size = New System.Drawing.Size(60, 60)
        Me.cmdTEC_EMAIL_A.TabIndex = 40
        Me.cmdTEC_EMAIL_A.TamanhoFonte = 24
        Me.cmdTEC_EMAIL_A.Texto = "A"
        '
        'secTECLADO_VIRTUAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlEMAIL)
        Me.Controls.Add(Me.pnlTEXTO)
        Me.Controls.Add(Me.pnlSIMBOLOS)
        Me.Controls.Add(Me.pnlNUMERICO)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "secTECLADO_VIRTUAL"
        Me.Size = New System.Drawing.Size(761, 284)
        Me.pnlNUMERICO.ResumeLayout(False)
        Me.pnlTEXTO.ResumeLayout(False)
        Me.pnlSIMBOLOS.ResumeLayout(False)
        Me.pnlEMAIL.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
