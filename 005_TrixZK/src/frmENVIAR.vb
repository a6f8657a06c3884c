' Sends the date/time and the employee list to a time-clock device through a communication object
' taken from the application session, and reports the result to the user. When the session says it
' is running from the task manager, the send happens unattended during Load and the application
' then ends. Otherwise each link starts the send on a worker thread that ExecutarThreadComunicacao
' waits on while keeping the form responsive. USB-file communication first requires choosing a
' drive, and it cannot send date and time. The cancel flag, the worker thread and the device
' object are shared between the UI handlers and the worker.
Imports Galnelia.Traducao
Imports System.Threading

Public Class frmENVIAR

    Private WithEvents _equipamentoTrixZk As TrixZK

    Private _threadComunicacao As Thread
    Private _cancelarOperacao As Boolean

    Private Sub frmENVIAR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The object is created here so that AjustarTela and HabilitarCampos can read its
        ' communication type and line. Each send creates a fresh one.
        _equipamentoTrixZk = Aplicacao.RetornarSessao.CriarObjetoComunicacao()

        If Not System.IO.File.Exists(_equipamentoTrixZk.CaminhoArquivoConfiguracao) Then
            Aplicacao.RetornarSessao().ExibirMensagem(_traducao.TraduzPalavra("Arquivo de configurações não encontrado. Antes de comunicar, é necessário configurar o equipamento."), MsgBoxStyle.Critical)

            End
        End If

        ' In unattended mode, only the sends enabled in the session flags run. They run directly
        ' on the calling thread, and the application ends without ever showing the form.
        If Aplicacao.RetornarSessao().ExecutandoViaGerenciadorDeTarefas Then

            If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
                Aplicacao.RetornarSessao().ExibirMensagem(_traducao.TraduzPalavra("Esta tarefa não é suportada por este tipo de comunicação"), MsgBoxStyle.Critical)

            Else
                If Aplicacao.RetornarSessao().DataHoraAutomatico Then
                    EnviarDataHora()
                End If

                If Aplicacao.RetornarSessao().FuncionariosAutomatico Then
                    EnviarFuncionarios()
                End If

            End If

            End
        End If

        AjustarTela()

    End Sub


    '//Enviar data e hora
    Private Sub lnkENVIAR_DATA_HORA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkENVIAR_DATA_HORA.LinkClicked
        ' The date/time send offers no cancel button, so it always runs to completion or error.
        btnCANCELAR_COMUNICACAO.Visible = False

        ExecutarThreadComunicacao(New Thread(AddressOf EnviarDataHora))
    End Sub

    '//Enviar funcionários
    Private Sub lnkENVIAR_FUNCIONARIOS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkENVIAR_FUNCIONARIOS.LinkClicked
        If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
            'Exibe o painel antes dos outros
            Aplicacao.EncherComboDrives(cboDRIVE)
            pnlSELECIONAR_DRIVE.Visible = True
            pnlSELECIONAR_DRIVE.BringToFront()
        Else
            btnCANCELAR_COMUNICACAO.Visible = True
            ExecutarThreadComunicacao(New Thread(AddressOf EnviarFuncionarios))
        End If
    End Sub

    Private Sub btnDRIVE_OK_Click(sender As Object, e As EventArgs) Handles btnDRIVE_OK.Click
        ' A SelectedIndex of -1 means no drive was chosen, so the send does not start.
        If cboDRIVE.SelectedIndex < 0 Then
            MsgBox(_traducao.TraduzPalavra("Você deve selecionar um dispositivo"), MsgBoxStyle.Exclamation)
            cboDRIVE.Focus()

            Exit Sub
        End If

        pnlSELECIONAR_DRIVE.Visible = False
        ' The chosen drive path is stored in the session before the worker starts.
        Aplicacao.RetornarSessao.CaminhoArquivoUsb = cboDRIVE.SelectedValue.ToString()

        ExecutarThreadComunicacao(New Thread(AddressOf EnviarFuncionarios))
    End Sub

    Private Sub btnDRIVE_FECHAR_Click(sender As Object, e As EventArgs) Handles btnDRIVE_FECHAR.Click
        pnlSELECIONAR_DRIVE.Visible = False
    End Sub

    '//Fechar
    Private Sub btnFECHAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFECHAR.Click
        Me.Close()
    End Sub

    '//Cancelar
    Private Sub btnCANCELAR_COMUNICACAO_Click(sender As Object, e As EventArgs) Handles btnCANCELAR_COMUNICACAO.Click
        btnCANCELAR_COMUNICACAO.Enabled = False
        _cancelarOperacao = True
        ' The flag is also set because the worker may replace _equipamentoTrixZk after this call.
        ' EnviarFuncionarios checks the flag to pass the cancel on to the new object.
        _equipamentoTrixZk.CancelarComunicacao()
    End Sub

    '//Atualiza o progresso da comunicação
    Private Sub AtualizarStatusComunicacao(ByVal status As String) Handles _equipamentoTrixZk.AtualizarStatusComunicacao
        ' The device raises this event from the worker thread, so the label update is marshalled
        ' to the UI thread with Invoke. Because the field is WithEvents, assigning a new object to
        ' it moves this handler to that object.
        Me.Invoke(Sub() lblSTATUS_COMUNICACAO.Text = status)
    End Sub

    Private Sub frmENVIAR_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _threadComunicacao IsNot Nothing AndAlso _threadComunicacao.IsAlive Then
            ' Closing is refused while a send is running, since the thread would otherwise keep
            ' using this form's controls through Invoke.
            e.Cancel = True
        End If
    End Sub

    '//Ajustar a tela antes de exibir
    Private Sub AjustarTela()
        '//Traduz a tela
        _traducao.TraduzTela(Me)

        If _equipamentoTrixZk.EhLinhaZk Then
            Me.Text = "Linha ZK"
            lblEQUIPAMENTO.Text = "Linha ZK |"

            ' For the ZK line, the subtitle is moved 7 pixels to the left.
            lblSUBTITULO.Left = lblSUBTITULO.Left - 7
        Else
            Me.Text = "Linha Biometrix e Outros"
            lblEQUIPAMENTO.Text = "Biometrix |"
        End If

        '//Centraliza o painel da comunicação
        Aplicacao.CentralizarObjeto(pnlCOMUNICACAO, Me)

        ' Date/time cannot be sent over USB files, so its link stays disabled. The drive panel is
        ' centred in advance for EnviarFuncionarios.
        If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
            lnkENVIAR_DATA_HORA.Enabled = False
            Aplicacao.CentralizarObjeto(pnlSELECIONAR_DRIVE, Me)
        End If
    End Sub


    Private Sub EnviarDataHora()
        ' Replacing the WithEvents field rewires the status event to the new object. Cancellation
        ' is checked before errors, so a cancelled run shows only the cancel message.
        _equipamentoTrixZk = Aplicacao.RetornarSessao.CriarObjetoComunicacao()

        '//Envia a data e hora
        Dim reposta = _equipamentoTrixZk.EnviarDataHora()

        If reposta.ComunicacaoCancelada Then
            Aplicacao.RetornarSessao().ExibirMensagem(_traducao.TraduzPalavra("Processo cancelado"), MsgBoxStyle.Information)

            Return
        End If

        If reposta.ErroComunicacao Then
            Aplicacao.RetornarSessao().ExibirMensagem(reposta.MensagemErro, MsgBoxStyle.Critical)

        Else
            Aplicacao.RetornarSessao().ExibirMensagem(_traducao.TraduzPalavra("Data e hora enviada com êxito"), MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub EnviarFuncionarios()
        _equipamentoTrixZk = Aplicacao.RetornarSessao.CriarObjetoComunicacao()
        ' A Cancel clicked before the line above reached the previous object, so it is passed on.
        If _cancelarOperacao Then _equipamentoTrixZk.CancelarComunicacao()

        '//Envia os funcionários
        Dim respostaOffline = _equipamentoTrixZk.EnviarFuncionarios()

        If respostaOffline.ComunicacaoCancelada Then
            Aplicacao.RetornarSessao().ExibirMensagem(_traducao.TraduzPalavra("Processo cancelado"), MsgBoxStyle.Information)

            Return
        End If

        If respostaOffline.ErroComunicacao Then
            Aplicacao.RetornarSessao().ExibirMensagem(respostaOffline.MensagemErro, MsgBoxStyle.Critical)

        Else
            If respostaOffline.ListaFuncionariosRejeitados.Count > 0 Then

                ' Unattended runs show only a message and no list, because no dialog can be
                ' answered there.
                If Aplicacao.RetornarSessao().ExecutandoViaGerenciadorDeTarefas Then
                    Aplicacao.RetornarSessao().ExibirMensagem(_traducao.TraduzPalavra("Alguns funcionários não possuem Nº Identificador e por isso não foram enviados"), MsgBoxStyle.Exclamation)
                Else
                    'Exibe a tela de listagem de funcionários rejeitados
                    Me.Invoke(Sub()
                                  Dim _frmREJEITADOS As New frmREJEITADOS()
                                  _frmREJEITADOS.AdicionarListaRejeitados(respostaOffline.ListaFuncionariosRejeitados)
                                  _frmREJEITADOS.ShowDialog()
                              End Sub)
                End If

            Else
                Aplicacao.RetornarSessao().ExibirMensagem(_traducao.TraduzPalavra("Funcionários enviados com êxito"), MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The calling UI handler does not return until the thread ends. DoEvents keeps the form
    ''' repainting and processing clicks (such as Cancel) every 50 ms. The fields are disabled first
    ''' so that those pumped clicks cannot start a second send.
    ''' </summary>
    Private Sub ExecutarThreadComunicacao(ByVal threadComunicacao As Thread)
        HabilitarCampos(False)
        ExibirPainelComunicacao(True)

        _threadComunicacao = threadComunicacao
        _threadComunicacao.Start()

        While _threadComunicacao.IsAlive
            System.Windows.Forms.Application.DoEvents()
            Thread.Sleep(50)
        End While

        ' Clearing the reference lets FormClosing allow the form to close again.
        _threadComunicacao = Nothing

        ExibirPainelComunicacao(False)
        HabilitarCampos(True)
    End Sub

    Private Sub HabilitarCampos(ByVal habilitar As Boolean)
        ' The date/time link is never re-enabled for USB communication, which keeps the rule set
        ' in AjustarTela.
        If _equipamentoTrixZk.TipoDeComunicacao <> TipoComunicacao.ArquivosUsb Then
            lnkENVIAR_DATA_HORA.Enabled = habilitar
        End If

        lnkENVIAR_FUNCIONARIOS.Enabled = habilitar
        btnFECHAR.Enabled = habilitar
    End Sub

    Private Sub ExibirPainelComunicacao(ByVal exibir As Boolean)
        If exibir Then
            btnCANCELAR_COMUNICACAO.Enabled = True
            ' The cancel flag is reset at the start of every send, so a Cancel from a previous run
            ' is not passed on to the next one.
            _cancelarOperacao = False
            pnlCOMUNICACAO.Visible = True
            pnlCOMUNICACAO.BringToFront()
        Else
            pnlCOMUNICACAO.Visible = False
        End If
    End Sub
End Class
