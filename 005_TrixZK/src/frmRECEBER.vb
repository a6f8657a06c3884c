''' <summary>
''' Collects the device's punch records once, through ReceberMarcacoes, and then ends the whole
''' application with End. Load checks for the configuration file and, when
''' ExecutandoViaGerenciadorDeTarefas is set, collects straight away with no visible form. Otherwise
''' Shown either starts collection at once or, for USB files, waits for a drive choice. Receber runs
''' on a worker thread while the UI thread pumps messages, so status events and the cancel button
''' still work. The worker and the UI thread share _cancelarOperacao and _equipamentoTrixZk.
''' </summary>
Public Class frmRECEBER

    WithEvents _equipamentoTrixZk As TrixZK
    Dim _threadComunicacao As Threading.Thread
    ''' <summary>
    ''' Set by the cancel button on the UI thread and read by Receber on the worker. It is never
    ''' reset, because each run ends the process.
    ''' </summary>
    Dim _cancelarOperacao As Boolean

    Private Sub frmRECEBER_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _equipamentoTrixZk = Aplicacao.RetornarSessao.CriarObjetoComunicacao

        ' Without the configuration file no communication is attempted, and End stops the
        ' application at once.
        If Not IO.File.Exists(_equipamentoTrixZk.CaminhoArquivoConfiguracao) Then
            Aplicacao.RetornarSessao.ExibirMensagem(Traducao._traducao.TraduzPalavra("Arquivo de configurações não encontrado. Antes de comunicar, é necessário configurar o equipamento.", False, False), MsgBoxStyle.Critical)

            End
        End If

        ' In an unattended run, Receber is called directly on the UI thread and the process ends
        ' whatever the result. USB files need a drive choice, so they are refused here.
        If Aplicacao.RetornarSessao.ExecutandoViaGerenciadorDeTarefas Then

            If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
                Aplicacao.RetornarSessao.ExibirMensagem(Traducao._traducao.TraduzPalavra("Esta tarefa não é suportada por este tipo de comunicação", False, False), MsgBoxStyle.Critical)
            Else
                Receber()
            End If

            End
        End If

        AjustarTela()
    End Sub

    Private Sub frmRECEBER_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' For USB, collection waits until btnDRIVE_OK is clicked.
        If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
            pnlSELECIONAR_DRIVE.Visible = True
            pnlSELECIONAR_DRIVE.BringToFront()

        Else
            _threadComunicacao = New Threading.Thread(AddressOf Receber)
            _threadComunicacao.Start()

            ' DoEvents lets the UI thread run the status handler's Invoke calls and cancel clicks
            ' while the worker runs. The 50 ms sleep limits CPU use.
            While _threadComunicacao.IsAlive
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While

            _threadComunicacao = Nothing
            End
        End If

    End Sub

    Private Sub btnDRIVE_OK_Click(sender As Object, e As EventArgs) Handles btnDRIVE_OK.Click

        ' An index of -1 means no drive was picked, so the panel stays open.
        If cboDRIVE.SelectedIndex < 0 Then

            Call MsgBox(Traducao._traducao.TraduzPalavra("Você deve selecionar um dispositivo", False, False), MsgBoxStyle.Exclamation)
            cboDRIVE.Focus()

        Else

            pnlSELECIONAR_DRIVE.Visible = False

            ' The path is stored on the session before the worker starts.
            Aplicacao.RetornarSessao.CaminhoArquivoUsb = cboDRIVE.SelectedValue.ToString

            _threadComunicacao = New Threading.Thread(AddressOf Receber)
            _threadComunicacao.Start()

            While _threadComunicacao.IsAlive
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While

            _threadComunicacao = Nothing
            End
        End If
    End Sub

    Private Sub btnDRIVE_FECHAR_Click(sender As Object, e As EventArgs) Handles btnDRIVE_FECHAR.Click
        End
    End Sub

    Private Sub AtualizarStatusComunicacao(status As String) Handles _equipamentoTrixZk.AtualizarStatusComunicacao
        ' This runs on the worker thread, so the label update is marshalled to the UI thread. The
        ' worker waits until the DoEvents loop processes it.
        Me.Invoke(New MethodInvoker(Sub() Me.lblSTATUS_COMUNICACAO.Text = status))
    End Sub

    Private Sub btnCANCELAR_COMUNICACAO_Click(sender As Object, e As EventArgs) Handles btnCANCELAR_COMUNICACAO.Click
        ' The button is disabled so the cancel is sent only once.
        Me.btnCANCELAR_COMUNICACAO.Enabled = False
        _cancelarOperacao = True
        _equipamentoTrixZk.CancelarComunicacao()
    End Sub

    Private Sub frmRECEBER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' The form cannot close while collection is still running.
        If _threadComunicacao IsNot Nothing AndAlso _threadComunicacao.IsAlive Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

#Region " Rotinas "

    Private Sub AjustarTela()

        Traducao._traducao.TraduzTela(Me, Nothing, False, False)

        If _equipamentoTrixZk.EhLinhaZk Then
            Me.Text = "Linha ZK"
            lblEQUIPAMENTO.Text = "Linha ZK |"
            lblSUBTITULO.Left -= 7
        Else
            Me.Text = "Linha Biometrix e Outros"
            lblEQUIPAMENTO.Text = "Biometrix |"
        End If

        ' The drive combo is filled here so it is ready when Shown reveals the panel.
        If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
            Aplicacao.CentralizarObjeto(pnlSELECIONAR_DRIVE, Me)
            Aplicacao.EncherComboDrives(cboDRIVE)

            pnlSELECIONAR_DRIVE.Left -= 3
            pnlSELECIONAR_DRIVE.Top += 25
        End If

    End Sub

    Private Sub Receber()
        ' Reassigning this WithEvents field moves the status handler and later Cancel calls to the
        ' new object. A Cancel clicked before that reached the previous object, so it is passed on.
        _equipamentoTrixZk = Aplicacao.RetornarSessao.CriarObjetoComunicacao()
        If _cancelarOperacao Then _equipamentoTrixZk.CancelarComunicacao()

        Dim resp As RespostaOffline = _equipamentoTrixZk.ReceberMarcacoes()

        ' Cancellation is checked first, so a cancelled run is reported as cancelled even if
        ' ErroComunicacao is also set.
        If resp.ComunicacaoCancelada Then 'Cancelado pelo usuário
            Aplicacao.RetornarSessao.ExibirMensagem(Traducao._traducao.TraduzPalavra("Processo cancelado", False, False), MsgBoxStyle.Information)
        ElseIf resp.ErroComunicacao Then 'Erro de comunicação
            Aplicacao.RetornarSessao.ExibirMensagem(resp.MensagemErro, MsgBoxStyle.Critical)
        Else 'Sucesso
            Aplicacao.RetornarSessao.ExibirMensagem(Traducao._traducao.TraduzPalavra("Coleta concluída com êxito", False, False), MsgBoxStyle.Information)
        End If

    End Sub

#End Region

End Class
