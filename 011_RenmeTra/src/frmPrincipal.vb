Imports System.Text

Partial Public Class frmPrincipal

#Region "Variaveis Privadas"

  Private WithEvents objPELVARIX As PelvaRix
  Private jCADASTRO As frmCADASTRO
  Private objSK_ENVIAR As New ESSender
  Private WithEvents objSK_RECEBER As New EsListener

#End Region

#Region "Form Events"

  Public Sub New()

    InitializeComponent()

    AddHandler Me.FormClosing, AddressOf frmPrincipal_FormClosing

  End Sub

  Private Sub frmPRINCIPAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    'Seta o caminho dos executáveis o banco de dados e a DLL para o App.comando
    My.Application.CaminhoSistema = Application.StartupPath & "\"

    'Informa ao icone da bandeja qual icone ele deve mostrar
    mNotifyIcon.Icon = Me.Icon
    mNotifyIcon.Text = Me.Text

    'Cria um objeto classe PelvaRix para inicializar o equipamento biometrico
    objPELVARIX = New PelvaRix(PelvaRix.Fabricantes.Griaule)

    'Lê as configurações do arquivo e atualiza na DLL
    Ler_Config(False, False)

    'Verifica a versão do driver usado
    objPELVARIX.MensagemVersao()

    'OBJETO SOCKET RECEBE ARQUIVO COMANDOS DO SYSTEMA
    objSK_RECEBER.LocalPort = 2103
    objSK_RECEBER.Listen()

    'OBJETO SOCKET ENVIA ARQUIVO COMANDOS PARA SYSTEMA
    objSK_ENVIAR.RemoteIP = "127.0.0.1"
    objSK_ENVIAR.RemotePort = 3103
    objSK_ENVIAR.ConnectionTimeout = 1

    'Inicia o timer para capturar as informações das digitais a cada 3 segundos
    tmrInformacoes.Interval = 3000
    tmrInformacoes.Enabled = True


    'Fecha o Aguarde
    My.Application.MensagemAguarde(False, "")

  End Sub

  Private Sub frmPrincipal_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)

    'Libera o leitor biométrico
    objPELVARIX.FinalizaDLL()

  End Sub

#End Region

#Region "Botões"

  Private Sub cmdConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfig.Click

    'Mostra as configurações na tela e traz o painel para a frente
    With pnlConfiguracoes
      .Location = New Point(12, 8)
      .Visible = True
      .BringToFront()
    End With

  End Sub

  Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

    Ler_Config(False, True)

    'Esconde o painel de configurações
    Me.pnlConfiguracoes.Visible = False

  End Sub

  Private Sub cmdSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalvar.Click

    Salva_Confg()

  End Sub

  Private Sub Salva_Confg()

    Try    'tenta salvar em arquivo

      Dim mArquivo As System.IO.StreamWriter

      Dim mDado As String = ""
      'local de onde esta app.exe.net está
      mArquivo = New System.IO.StreamWriter(My.Application.CaminhoSistema & "cfg_pelvarix.ini")

      mArquivo.WriteLine(Me.txt1.Text)
      mArquivo.WriteLine(Me.txt2.Text)
      mArquivo.WriteLine(Me.txt3.Text)
      mArquivo.WriteLine(Me.txt4.Text)

      mArquivo.WriteLine(Me.txtNumeroDigitais.Text)

      mArquivo.Close()

      Ler_Config()

      Me.pnlConfiguracoes.Visible = False

    Catch erro As Exception
      MsgBox("Houve um erro ao gravar as configurações" & vbCr & erro.Message, MsgBoxStyle.Critical)
    End Try

  End Sub

  Private Sub Digita_Numeros_Config(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1.KeyPress, txtNumeroDigitais.KeyPress, txt4.KeyPress, txt3.KeyPress, txt2.KeyPress

    'Somente aceita números na digitação, o resto é ignorando
    If Not IsNumeric(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True

  End Sub

#End Region

#Region "Procedures Privadas"

  Private Sub Escreve_log(ByVal Descricao As String, ByVal Erro As Boolean)
    'Escreve um log no listBOX

    'Verifica se é uma mensagem normal ou uma mensagem de erro
    If Erro = False Then
      'Imprime o log no historico
      lstHistorico.Items.Add(Now.ToString("HH:mm:ss") & " " & Descricao)
      lstHistorico.SelectedIndex = lstHistorico.Items.Count - 1
    Else
      'Mostra o erro e finaliza o programa
      MessageBox.Show(Descricao, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      objPELVARIX.FinalizaDLL()
      Me.Close()
    End If

    'Limpa o listbox quando chega A 4000 itens
    If lstHistorico.Items.Count > 4000 Then lstHistorico.Items.Clear()

  End Sub

  Private Sub Ler_Config(Optional ByVal NaoAbrirArquivo As Boolean = False, Optional ByVal NaoAtualizarDLL As Boolean = False)
    'Lê as configurações do arquivo e atualiza na DLL

    Try

      'Tenta abrir o arquivo de configurações caso exista
      If NaoAbrirArquivo = False Then

        Dim mDado As String = ""

        If System.IO.File.Exists(My.Application.CaminhoSistema & "cfg_pelvarix.ini") Then

          Dim JARQUIVO As System.IO.StreamReader
          JARQUIVO = New System.IO.StreamReader(My.Application.CaminhoSistema & "cfg_pelvarix.ini")

          txt1.Text = JARQUIVO.ReadLine()
          txt2.Text = JARQUIVO.ReadLine()
          txt3.Text = JARQUIVO.ReadLine()
          txt4.Text = JARQUIVO.ReadLine()
          mDado = JARQUIVO.ReadLine()
          If mDado IsNot Nothing Then txtNumeroDigitais.Text = mDado
          JARQUIVO.Close()

        End If

      End If

      If CInt(txt2.Text) > 180 Then txt2.Text = "180"
      If CInt(txt4.Text) > 180 Then txt4.Text = "180"

      'Verifica se tem as configruações e atualiza na DLL
      If NaoAtualizarDLL = False Then

        If Not Integer.TryParse(txt1.Text, objPELVARIX.IdentificacaoThreshold) Then
          objPELVARIX.IdentificacaoThreshold = 35
        End If

        If Not Byte.TryParse(txt2.Text, objPELVARIX.IdentificacaoRotacao) Or Integer.Parse(txt2.Text) > 180 Then
          objPELVARIX.IdentificacaoRotacao = 180
        End If

        If Not Integer.TryParse(txt3.Text, objPELVARIX.VerificacaoThreshold) Then
          objPELVARIX.VerificacaoThreshold = 20
        End If

        If Not Byte.TryParse(txt4.Text, objPELVARIX.VerificacaoRotacao) Or Integer.Parse(txt4.Text) > 180 Then
          objPELVARIX.VerificacaoRotacao = 180
        End If

        Byte.TryParse(txtNumeroDigitais.Text, objPELVARIX.MinimoDigitaisCadastro)

        'Seta o objeto com os parametros atualizados
        objPELVARIX.Seta_Paramentros()

      End If

    Catch ex As Exception
      'CASO HAJA ALGUM ERRO
      My.Application.Grava_Log_Erro(ex)
    End Try

  End Sub


  Private Sub lnkRestaurar_LinkClicked() Handles lnkRestaurar.LinkClicked

    txt1.Text = "35"
    txt2.Text = "180"
    txt3.Text = "20"
    txt4.Text = "180"
    txtNumeroDigitais.Text = "3"
    Salva_Confg()


  End Sub

  Private Sub tmrInformacoes_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrInformacoes.Tick
    'Serve para atualização das informacões na tela principal


    If Me.Visible = True Then

      'Seleciona o ultimo item do listbox 
      'e queer o comportamento de uma unica 
      'coluna cm scroll horizontal
      lstDispositivos.Items.Clear()

      'Atualiza as informações das digitais
      lblInfoPrincipal.Text = "Digitais cadastradas: " & objPELVARIX.QuantidadeDigitaisCadastradas().ToString()
      lstDispositivos.SelectedIndex = lstDispositivos.Items.Count - 1
    End If

  End Sub

#End Region

#Region "Cadastro"

  Private Sub cmdCadastro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCadastro.Click
    'Abre o formulário de cadastro

    AbrirCadastro()

  End Sub


#End Region

#Region " ICONE DA BANDEJA "

  Private Sub frmPrincipal_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

    If Me.WindowState = FormWindowState.Minimized Then
      Me.Visible = False
    Else
      'Ajusta o tamanho do form para a minima caso tenha apareceno uma digital na figura
      Me.Size = New Size(387, 408)
    End If

  End Sub

  Private Sub AbrirCadastro(Optional ByVal NIdentificador As String = "")
    'ABRE FORMULÁRIO DE CADASTRO

    jCADASTRO = New frmCADASTRO
    jCADASTRO.InformaObjtetoPelvaRix(objPELVARIX)
    jCADASTRO.InformaNIdentificador(NIdentificador)
    jCADASTRO.Show()
    jCADASTRO.Hide()
    jCADASTRO.Show()
    jCADASTRO.Activate()
    jCADASTRO.BringToFront()

  End Sub

#End Region

#Region " ClsSocket "

  'RECEBE COMANDOS ENVIADOS DO SYSTEMA
  Private Sub objSK_RECEBER_DataArrival(ByVal ESData As String) Handles objSK_RECEBER.DataArrival
    Me.Invoke(New dlgRECEBE_TEXTO_SOCKET(AddressOf RecebeDadosSocket), New Object() {ESData})
  End Sub

  Private Sub RecebeDadosSocket(ByVal ESData As String)

    Dim Comando As String = ESData.ToUpper

    Try

      If Comando.Equals("FECHAR") Then
        'FECHA O EXECUTÁVEL ATIVO
        Me.Close()

      ElseIf Comando.StartsWith("CADASTRAR") Then
        'COMANDO PARA CADASTRAR DIGITAL

        AbrirCadastro(ESData.Substring(10))

      ElseIf Comando.StartsWith("EXCLUIR") Then
        'EXCLUI UM NIDENTIFICADOR

        objPELVARIX.ExcluirDigitais(ESData.Substring(8))
      ElseIf Comando.StartsWith("ALTERAR") Then
        'FAZ A TROCA DE DOIS NIDENTIFICADOR

        Dim MTroca() As String = ESData.Substring(8).Split(" "c)

        objPELVARIX.AlterarNIdentificador(MTroca(0), MTroca(1))

      ElseIf Comando.StartsWith("ACIONAR") Then
        'PARA O CASO DE HAVER A NECESSIDADE DE UM ACIONAR UM DISPOSITIVO AUXLIAR

        'VARIAVELS DE USO
        Dim MAcionamento As TipoAcionamento
        Dim MMensagem As String
        Dim MPorta As TipoComunicacao
        Dim POrta As Integer

        'PEGA AS VARIAVEL DE MODELO DE CONTROLE, PORTA E TIPO DE COMUNICAÇÃO
        Dim MTroca() As String = ESData.Substring(8).Split(" "c)

        'INSTANCIA MENSAGEM DE ENVIO
        MMensagem = ""

        'OBTEM O TIPO DE PORTA
        If MTroca(0).ToUpper = "COM" Then MPorta = TipoComunicacao.COMSerial Else MPorta = TipoComunicacao.LPTParalela

        'OBTEM A PORTA DE COMUNICAÇÃO
        Integer.TryParse(MTroca(1), POrta)

        'OBTEM O MODELO DE CONTROLA 
        If MTroca(3) = "001" Then
          MAcionamento = TipoAcionamento.GarvedexSemiEletronica
        ElseIf MTroca(3) = "002" Then
          MAcionamento = TipoAcionamento.TrixXPLite
        Else
          MAcionamento = TipoAcionamento.OpcaoAvancada
        End If

        'OBTEM A MENSAGEM CASO A PLACA SEJA PROGRAMÁVEL
        If ESData.Length > 19 Then MMensagem = ESData.Substring(20)

        'ENVIA COMANDO DE ACIONAMENTO
        objPELVARIX.AcionarEquipamento(MPorta, POrta, MAcionamento, MMensagem)

      End If

    Catch ex As Exception
      'CASO HAJA ALGUM ERRO
      My.Application.Grava_Log_Erro(ex)
      Me.Escreve_log("Erro ao receber comando", False)

    End Try

  End Sub

  Private Sub mNotifyIcon_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mNotifyIcon.MouseDoubleClick
    'EVENTO QUE DEFINE AÇÃO DO ICONE DO MENU

    Me.Visible = True
    Me.WindowState = FormWindowState.Normal
    Me.Focus()

  End Sub

  Private Sub frmPrincipal_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    'DA UM COMANDO IMEDIATO DE MINIMIZAR

    Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
    frmPrincipal_Resize(Nothing, Nothing)

  End Sub

#End Region

#Region " DELEGATES "

  Private Delegate Sub dlgPASSO_CADASTRO(ByVal Passo As PelvaRix.TipoPassoCadastro)
  Private Delegate Sub dlgRECEBE_TEXTO_SOCKET(ByVal Dados As String)
  Private Delegate Sub dlgGera_Log(ByVal Descricao As String, ByVal Erro As Boolean)

#End Region


#Region "Eventos PelvaRix"

  Private Sub objPELVARIX_Gera_Log(ByVal Descricao As String, ByVal Erro As Boolean) Handles objPELVARIX.Gera_Log

    Me.Invoke(New dlgGera_Log(AddressOf Escreve_log), New Object() {Descricao, Erro})

  End Sub

  Private Sub objPELVARIX_Identificado(ByVal IDScanner As String, ByVal Dados As RespostaIdentificacao) Handles objPELVARIX.Identificado

    Dim MStringBilder As New StringBuilder

    'Escreve no Historico
    MStringBilder.Append("Scanner: ")
    MStringBilder.Append(IDScanner)

    MStringBilder.Append(" "c, 5)

    If Dados.Localizado = True Then
      MStringBilder.Append("N.Ident.: ")
      MStringBilder.Append(Dados.NIdentificador)

      MStringBilder.Append(" "c, 5)
      MStringBilder.Append("Sem.: ")
      MStringBilder.Append(Dados.Semelhanca)
    Else
      MStringBilder.Append("Digital não encontrada")
    End If

    Me.Invoke(New dlgGera_Log(AddressOf Escreve_log), New Object() {MStringBilder.ToString, False})

    MStringBilder.Length = 0

    MStringBilder.Append("PELVARIX ")
    MStringBilder.Append("001 ")

    If Dados.NIdentificador Is Nothing Then
      MStringBilder.Append("0"c, 20)
    Else
      MStringBilder.Append(Dados.NIdentificador.PadLeft(20, "0"c))
    End If

    MStringBilder.Append(" ")
    MStringBilder.Append(Dados.Dedo)

    'Envia o resultado da identificação para o sistema
    objSK_ENVIAR.SendData(MStringBilder.ToString(), "", 0)


  End Sub

  Private Sub objPELVARIX_StatusScanner(ByVal IDScanner As String, ByVal Status As TipoStatusScanner) Handles objPELVARIX.StatusScanner

    If Status = TipoStatusScanner.DedoRemovido Then Exit Sub

    Dim MStringBilder As New StringBuilder

    'Escreve no Historico
    MStringBilder.Append("Scanner: ")
    MStringBilder.Append(IDScanner)

    MStringBilder.Append(" "c, 5)

    If Status = TipoStatusScanner.DedoColocado Then
      MStringBilder.Append("imagem inserida")
    ElseIf Status = TipoStatusScanner.Desplugado Then
      MStringBilder.Append("desconectado")
    ElseIf Status = TipoStatusScanner.Plugado Then
      MStringBilder.Append("conectado")
    End If

    Me.Invoke(New dlgGera_Log(AddressOf Escreve_log), New Object() {MStringBilder.ToString, False})

  End Sub

#End Region

End Class
