<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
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
  'Ele pode ser modificado usando o Windows Form Designer.  
  'Não o modifique usando o editor de códigos.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
    Me.lstHistorico = New System.Windows.Forms.ListBox
    Me.pnlConfiguracoes = New System.Windows.Forms.Panel
    Me.txtNumeroDigitais = New System.Windows.Forms.TextBox
    Me.lblminimodigitais = New System.Windows.Forms.Label
    Me.lnkRestaurar = New System.Windows.Forms.LinkLabel
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.txt4 = New System.Windows.Forms.TextBox
    Me.txt3 = New System.Windows.Forms.TextBox
    Me.lblrota2 = New System.Windows.Forms.Label
    Me.lblseme2 = New System.Windows.Forms.Label
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.txt2 = New System.Windows.Forms.TextBox
    Me.txt1 = New System.Windows.Forms.TextBox
    Me.lbltolrot = New System.Windows.Forms.Label
    Me.lblpontoseme = New System.Windows.Forms.Label
    Me.cmdCancelar = New System.Windows.Forms.Button
    Me.cmdSalvar = New System.Windows.Forms.Button
    Me.lblconfig = New System.Windows.Forms.Label
    Me.picDIG_PRINCIPAL = New System.Windows.Forms.PictureBox
    Me.cmdCadastro = New System.Windows.Forms.Button
    Me.cmdConfig = New System.Windows.Forms.Button
    Me.lblInformacoesPrincipal = New System.Windows.Forms.Label
    Me.lstDispositivos = New System.Windows.Forms.ListBox
    Me.lblListaDispositivos = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.lblInfoPrincipal = New System.Windows.Forms.Label
    Me.tmrInformacoes = New System.Windows.Forms.Timer(Me.components)
    Me.mNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
    Me.pnlConfiguracoes.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.picDIG_PRINCIPAL, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lstHistorico
    '
    Me.lstHistorico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lstHistorico.FormattingEnabled = True
    Me.lstHistorico.Location = New System.Drawing.Point(12, 254)
    Me.lstHistorico.Name = "lstHistorico"
    Me.lstHistorico.Size = New System.Drawing.Size(355, 108)
    Me.lstHistorico.TabIndex = 3
    '
    'pnlConfiguracoes
    '
    Me.pnlConfiguracoes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlConfiguracoes.Controls.Add(Me.txtNumeroDigitais)
    Me.pnlConfiguracoes.Controls.Add(Me.lblminimodigitais)
    Me.pnlConfiguracoes.Controls.Add(Me.lnkRestaurar)
    Me.pnlConfiguracoes.Controls.Add(Me.GroupBox2)
    Me.pnlConfiguracoes.Controls.Add(Me.GroupBox1)
    Me.pnlConfiguracoes.Controls.Add(Me.cmdCancelar)
    Me.pnlConfiguracoes.Controls.Add(Me.cmdSalvar)
    Me.pnlConfiguracoes.Controls.Add(Me.lblconfig)
    Me.pnlConfiguracoes.Location = New System.Drawing.Point(373, 354)
    Me.pnlConfiguracoes.Name = "pnlConfiguracoes"
    Me.pnlConfiguracoes.Size = New System.Drawing.Size(356, 357)
    Me.pnlConfiguracoes.TabIndex = 6
    Me.pnlConfiguracoes.Visible = False
    '
    'txtNumeroDigitais
    '
    Me.txtNumeroDigitais.Location = New System.Drawing.Point(252, 257)
    Me.txtNumeroDigitais.Name = "txtNumeroDigitais"
    Me.txtNumeroDigitais.Size = New System.Drawing.Size(41, 20)
    Me.txtNumeroDigitais.TabIndex = 18
    Me.txtNumeroDigitais.Text = "3"
    '
    'lblminimodigitais
    '
    Me.lblminimodigitais.AutoSize = True
    Me.lblminimodigitais.Location = New System.Drawing.Point(17, 264)
    Me.lblminimodigitais.Name = "lblminimodigitais"
    Me.lblminimodigitais.Size = New System.Drawing.Size(160, 13)
    Me.lblminimodigitais.TabIndex = 17
    Me.lblminimodigitais.Text = "Mínimo de digitais para cadastro"
    '
    'lnkRestaurar
    '
    Me.lnkRestaurar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lnkRestaurar.AutoSize = True
    Me.lnkRestaurar.Location = New System.Drawing.Point(12, 327)
    Me.lnkRestaurar.Name = "lnkRestaurar"
    Me.lnkRestaurar.Size = New System.Drawing.Size(159, 13)
    Me.lnkRestaurar.TabIndex = 16
    Me.lnkRestaurar.TabStop = True
    Me.lnkRestaurar.Text = "Restaurar configurações padrão"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.txt4)
    Me.GroupBox2.Controls.Add(Me.txt3)
    Me.GroupBox2.Controls.Add(Me.lblrota2)
    Me.GroupBox2.Controls.Add(Me.lblseme2)
    Me.GroupBox2.Location = New System.Drawing.Point(14, 165)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(329, 76)
    Me.GroupBox2.TabIndex = 15
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Verificação"
    '
    'txt4
    '
    Me.txt4.Location = New System.Drawing.Point(238, 46)
    Me.txt4.Name = "txt4"
    Me.txt4.Size = New System.Drawing.Size(72, 20)
    Me.txt4.TabIndex = 14
    Me.txt4.Text = "180"
    '
    'txt3
    '
    Me.txt3.Location = New System.Drawing.Point(238, 19)
    Me.txt3.Name = "txt3"
    Me.txt3.Size = New System.Drawing.Size(72, 20)
    Me.txt3.TabIndex = 13
    Me.txt3.Text = "20"
    '
    'lblrota2
    '
    Me.lblrota2.AutoSize = True
    Me.lblrota2.Location = New System.Drawing.Point(4, 53)
    Me.lblrota2.Name = "lblrota2"
    Me.lblrota2.Size = New System.Drawing.Size(116, 13)
    Me.lblrota2.TabIndex = 12
    Me.lblrota2.Text = "Tolerância de Rotação"
    '
    'lblseme2
    '
    Me.lblseme2.AutoSize = True
    Me.lblseme2.Location = New System.Drawing.Point(4, 26)
    Me.lblseme2.Name = "lblseme2"
    Me.lblseme2.Size = New System.Drawing.Size(115, 13)
    Me.lblseme2.TabIndex = 11
    Me.lblseme2.Text = "Pontos de semalhança"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.txt2)
    Me.GroupBox1.Controls.Add(Me.txt1)
    Me.GroupBox1.Controls.Add(Me.lbltolrot)
    Me.GroupBox1.Controls.Add(Me.lblpontoseme)
    Me.GroupBox1.Location = New System.Drawing.Point(14, 69)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(329, 73)
    Me.GroupBox1.TabIndex = 12
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Identificação"
    '
    'txt2
    '
    Me.txt2.Location = New System.Drawing.Point(238, 45)
    Me.txt2.Name = "txt2"
    Me.txt2.Size = New System.Drawing.Size(72, 20)
    Me.txt2.TabIndex = 14
    Me.txt2.Text = "180"
    '
    'txt1
    '
    Me.txt1.Location = New System.Drawing.Point(238, 19)
    Me.txt1.Name = "txt1"
    Me.txt1.Size = New System.Drawing.Size(72, 20)
    Me.txt1.TabIndex = 13
    Me.txt1.Text = "35"
    '
    'lbltolrot
    '
    Me.lbltolrot.AutoSize = True
    Me.lbltolrot.Location = New System.Drawing.Point(6, 52)
    Me.lbltolrot.Name = "lbltolrot"
    Me.lbltolrot.Size = New System.Drawing.Size(116, 13)
    Me.lbltolrot.TabIndex = 12
    Me.lbltolrot.Text = "Tolerância de Rotação"
    '
    'lblpontoseme
    '
    Me.lblpontoseme.AutoSize = True
    Me.lblpontoseme.Location = New System.Drawing.Point(4, 26)
    Me.lblpontoseme.Name = "lblpontoseme"
    Me.lblpontoseme.Size = New System.Drawing.Size(115, 13)
    Me.lblpontoseme.TabIndex = 11
    Me.lblpontoseme.Text = "Pontos de semalhança"
    '
    'cmdCancelar
    '
    Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCancelar.Location = New System.Drawing.Point(268, 322)
    Me.cmdCancelar.Name = "cmdCancelar"
    Me.cmdCancelar.Size = New System.Drawing.Size(75, 23)
    Me.cmdCancelar.TabIndex = 3
    Me.cmdCancelar.Text = "Cancelar"
    Me.cmdCancelar.UseVisualStyleBackColor = True
    '
    'cmdSalvar
    '
    Me.cmdSalvar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdSalvar.Location = New System.Drawing.Point(187, 322)
    Me.cmdSalvar.Name = "cmdSalvar"
    Me.cmdSalvar.Size = New System.Drawing.Size(75, 23)
    Me.cmdSalvar.TabIndex = 2
    Me.cmdSalvar.Text = "Salvar"
    Me.cmdSalvar.UseVisualStyleBackColor = True
    '
    'lblconfig
    '
    Me.lblconfig.AutoSize = True
    Me.lblconfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblconfig.Location = New System.Drawing.Point(11, 16)
    Me.lblconfig.Name = "lblconfig"
    Me.lblconfig.Size = New System.Drawing.Size(125, 20)
    Me.lblconfig.TabIndex = 0
    Me.lblconfig.Text = "Configurações"
    '
    'picDIG_PRINCIPAL
    '
    Me.picDIG_PRINCIPAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.picDIG_PRINCIPAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.picDIG_PRINCIPAL.Location = New System.Drawing.Point(275, 20)
    Me.picDIG_PRINCIPAL.Name = "picDIG_PRINCIPAL"
    Me.picDIG_PRINCIPAL.Size = New System.Drawing.Size(92, 113)
    Me.picDIG_PRINCIPAL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.picDIG_PRINCIPAL.TabIndex = 4
    Me.picDIG_PRINCIPAL.TabStop = False
    '
    'cmdCadastro
    '
    Me.cmdCadastro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCadastro.Location = New System.Drawing.Point(156, 81)
    Me.cmdCadastro.Name = "cmdCadastro"
    Me.cmdCadastro.Size = New System.Drawing.Size(102, 23)
    Me.cmdCadastro.TabIndex = 24
    Me.cmdCadastro.Text = "Cadastro"
    Me.cmdCadastro.UseVisualStyleBackColor = True
    '
    'cmdConfig
    '
    Me.cmdConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdConfig.Location = New System.Drawing.Point(156, 110)
    Me.cmdConfig.Name = "cmdConfig"
    Me.cmdConfig.Size = New System.Drawing.Size(102, 23)
    Me.cmdConfig.TabIndex = 23
    Me.cmdConfig.Text = "Configurações"
    Me.cmdConfig.UseVisualStyleBackColor = True
    '
    'lblInformacoesPrincipal
    '
    Me.lblInformacoesPrincipal.AutoSize = True
    Me.lblInformacoesPrincipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblInformacoesPrincipal.Location = New System.Drawing.Point(19, 29)
    Me.lblInformacoesPrincipal.Name = "lblInformacoesPrincipal"
    Me.lblInformacoesPrincipal.Size = New System.Drawing.Size(76, 13)
    Me.lblInformacoesPrincipal.TabIndex = 29
    Me.lblInformacoesPrincipal.Text = "Informações"
    '
    'lstDispositivos
    '
    Me.lstDispositivos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lstDispositivos.FormattingEnabled = True
    Me.lstDispositivos.Location = New System.Drawing.Point(12, 168)
    Me.lstDispositivos.Name = "lstDispositivos"
    Me.lstDispositivos.Size = New System.Drawing.Size(355, 56)
    Me.lstDispositivos.TabIndex = 30
    '
    'lblListaDispositivos
    '
    Me.lblListaDispositivos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.lblListaDispositivos.AutoSize = True
    Me.lblListaDispositivos.Location = New System.Drawing.Point(9, 152)
    Me.lblListaDispositivos.Name = "lblListaDispositivos"
    Me.lblListaDispositivos.Size = New System.Drawing.Size(66, 13)
    Me.lblListaDispositivos.TabIndex = 31
    Me.lblListaDispositivos.Text = "Dispositivos:"
    '
    'Label11
    '
    Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(12, 238)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(51, 13)
    Me.Label11.TabIndex = 32
    Me.Label11.Text = "Histórico:"
    '
    'lblInfoPrincipal
    '
    Me.lblInfoPrincipal.AutoSize = True
    Me.lblInfoPrincipal.Location = New System.Drawing.Point(50, 49)
    Me.lblInfoPrincipal.Name = "lblInfoPrincipal"
    Me.lblInfoPrincipal.Size = New System.Drawing.Size(108, 13)
    Me.lblInfoPrincipal.TabIndex = 33
    Me.lblInfoPrincipal.Text = "Digitais cadastradas: "
    '
    'mNotifyIcon
    '
    Me.mNotifyIcon.Visible = True
    '
    'frmPrincipal
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(379, 374)
    Me.Controls.Add(Me.pnlConfiguracoes)
    Me.Controls.Add(Me.lstDispositivos)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.lstHistorico)
    Me.Controls.Add(Me.cmdConfig)
    Me.Controls.Add(Me.lblListaDispositivos)
    Me.Controls.Add(Me.cmdCadastro)
    Me.Controls.Add(Me.picDIG_PRINCIPAL)
    Me.Controls.Add(Me.lblInfoPrincipal)
    Me.Controls.Add(Me.lblInformacoesPrincipal)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "frmPrincipal"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Tag = ""
    Me.Text = "Galnelia Servidor Biométrico"
    Me.pnlConfiguracoes.ResumeLayout(False)
    Me.pnlConfiguracoes.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.picDIG_PRINCIPAL, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lstHistorico As System.Windows.Forms.ListBox
  Friend WithEvents picDIG_PRINCIPAL As System.Windows.Forms.PictureBox
  Friend WithEvents pnlConfiguracoes As System.Windows.Forms.Panel
  Friend WithEvents cmdCancelar As System.Windows.Forms.Button
  Friend WithEvents cmdSalvar As System.Windows.Forms.Button
  Friend WithEvents lblconfig As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents txt4 As System.Windows.Forms.TextBox
  Friend WithEvents txt3 As System.Windows.Forms.TextBox
  Friend WithEvents lblrota2 As System.Windows.Forms.Label
  Friend WithEvents lblseme2 As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents txt2 As System.Windows.Forms.TextBox
  Friend WithEvents txt1 As System.Windows.Forms.TextBox
  Friend WithEvents lbltolrot As System.Windows.Forms.Label
  Friend WithEvents lblpontoseme As System.Windows.Forms.Label
  Friend WithEvents lnkRestaurar As System.Windows.Forms.LinkLabel
  Friend WithEvents txtNumeroDigitais As System.Windows.Forms.TextBox
  Friend WithEvents lblminimodigitais As System.Windows.Forms.Label
  Friend WithEvents cmdCadastro As System.Windows.Forms.Button
  Friend WithEvents cmdConfig As System.Windows.Forms.Button
  Friend WithEvents lblInformacoesPrincipal As System.Windows.Forms.Label
  Friend WithEvents lstDispositivos As System.Windows.Forms.ListBox
  Friend WithEvents lblListaDispositivos As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents lblInfoPrincipal As System.Windows.Forms.Label
  Friend WithEvents tmrInformacoes As System.Windows.Forms.Timer
  Friend WithEvents mNotifyIcon As System.Windows.Forms.NotifyIcon

End Class
