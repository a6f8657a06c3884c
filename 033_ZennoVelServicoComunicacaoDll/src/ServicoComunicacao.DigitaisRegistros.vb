' Runs device and reader tasks for the communication service and tracks the gateway connection:
' receiving fingerprints and clock records from biometric equipment, capturing fingerprints on
' Hamster readers, cancelling or unblocking a device, and reconnecting after the hub connection
' drops. Each equipment task follows the same order: check and mark the device as busy, pause its
' background communication, attach the message handler, do the work, report the end to the
' gateway, then detach, resume and record the last-communication time. Errors are caught inside
' each task and turned into the message sent with the end report, so the cleanup steps after the
' Try block still run.
Imports System.Threading
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Net.Sockets
Imports Newtonsoft.Json
Imports Galnelia.Comunicacao.Classes.LeitoresBiometricos
Imports Galnelia.Comunicacao
Imports Galnelia.Traducao

Partial Class ServicoComunicacao
    Implements IWcfServicoComunicacao

#Region "Campos"
#End Region



#Region "Métodos Privados"

    ''' <summary>
    ''' Does nothing when a task is already running for this device. No end report is sent in that
    ''' case.
    ''' </summary>
    Private Sub ReceberDigitais(equipamentoId As Integer, listaIdentificadores As List(Of String))
        Dim equipamento As IEquipamentoBiometrico = Nothing

        If Not VerificarComunicacaoEmAndamento(equipamentoId, TipoTarefa.ReceberDigitais) Then

            IndicarEquipamentoComunicando(equipamentoId, True, TipoTarefa.ReceberDigitais)

            m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)

            Try
                Dim dados = RequisitarDadosEquipamento(equipamentoId)
                equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamentoBiometrico(dados)

                DispararEventoInformacoesEquipamento(dados)

                If equipamento IsNot Nothing Then

                    ' Forwards the device's progress messages to the service's own event while the
                    ' task runs. The handler is removed after the Try block so it does not stay
                    ' attached to the instance.
                    AddHandler equipamento.Mensagem, AddressOf DispararEventoMensagem

                    DeveReceberConfiguracoes(equipamento, dados)

                    Dim listaPessoas = BuscarListaPessoasPorMatriculaOuPisOuCpf(equipamentoId, listaIdentificadores, dados)

                    Dim digitais = equipamento.ReceberDigitais(dados, listaPessoas, TipoTarefa.ReceberDigitais)

                    If digitais.Count > 0 Then

                        Dim modelo As New EquipamentoModelo

                        ' Whether fingerprints are deleted from the device after reading depends
                        ' on the device type. They are deleted before being sent to the gateway.
                        If modelo.DeveApagarDigitaisReceber(dados.Tipo) Then
                            ApagarDigitais(dados, digitais)
                        End If

                        EnviarDigitaisEquipamentoGateway(digitais, equipamentoId)

                    End If

                End If

                ' An empty message reports success. ComunicacaoException messages are translated,
                ' PessoasException messages are passed as they are, and any other exception is
                ' logged first and reported through MontarMensagemErroComunicacao.
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberDigitais, "")

            Catch ex As ComunicacaoException
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberDigitais, m_traducao.TraduzPalavra(ex.Message, False, False))
            Catch ex As PessoasException
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberDigitais, ex.Message)
            Catch ex As Exception
                ModuloGeral.GravarErro(ex)
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberDigitais, MontarMensagemErroComunicacao(ex))
            End Try

            If equipamento IsNot Nothing Then
                RemoveHandler equipamento.Mensagem, AddressOf DispararEventoMensagem
            End If

            ' Runs whether or not the task failed, because every exception is caught above.
            m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

            IndicarEquipamentoComunicando(equipamentoId, False, TipoTarefa.ReceberDigitais)

            AtualizarDataUltimaComunicacao(equipamentoId)

        End If

    End Sub

    Private Sub CapturarDigitalHamster(tipoBiometria As TipoBiometria, templatesComparar As Byte()())
        ' Pauses the reader's background verification for this biometric type so the capture has
        ' the reader to itself. It is resumed after the Try block whatever the outcome.
        m_gerenciamentoLeitores.PausarVerificacao(tipoBiometria)

        Try
            Dim dados = m_gerenciamentoLeitores.BuscarInstanciaLeitor(tipoBiometria).CapturarDigital(templatesComparar)

            InformarDigitalCapturadaGateway(dados)

        Catch ex As LeitorBiometricoException
            ' Reader errors go back as Hamster notifications, not as an end-of-task report.
            InformarNotificacoesHamster(tipoBiometria, TipoTarefa.CapturarDigital, m_traducao.TraduzPalavra(ex.Message, False, False))
        Catch ex As Exception
            ModuloGeral.GravarErro(ex)
            InformarNotificacoesHamster(tipoBiometria, TipoTarefa.CapturarDigital, ex.Message)
        End Try

        m_gerenciamentoLeitores.ContinuarVerificacao(tipoBiometria)
    End Sub

    ''' <summary>
    ''' Failures are only logged, and nothing is reported to the gateway.
    ''' </summary>
    Private Sub CancelarComunicacao(equipamentoId As Integer)
        Try
            Dim dados = RequisitarDadosEquipamento(equipamentoId)
            m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dados).Cancelar()
        Catch ex As Exception
            ModuloGeral.GravarErro(ex)
        End Try
    End Sub

    Private Sub DesbloquearEquipamento(equipamentoId As Integer)
        Try
            Dim dados = RequisitarDadosEquipamento(equipamentoId)
            Dim equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dados)

            ' Cancels the device's current work, then polls its online configuration to see
            ' whether it stops.
            equipamento.Cancelar()

            Dim config = m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline(equipamentoId)

            Dim tentativas = 0

            ' Polls every 10 ms until EstaComunicando clears or the counter passes 300. That is
            ' about 301 sleeps, roughly three seconds.
            Do
                Thread.Sleep(10)

                If Not config.EstaComunicando Then
                    Exit Do
                End If

                tentativas += 1
            Loop Until tentativas > 300

            ' If the device is still communicating after the wait, its communication is stopped
            ' and started again with fresh data. Otherwise the paused communication is simply
            ' resumed.
            If config.EstaComunicando Then
                equipamento.PararComunicacao()
                equipamento.IniciarComunicacao(dados)
            Else
                equipamento.ContinuarComunicacao()
            End If
        Catch ex As Exception
            ModuloGeral.GravarErro(ex)
        End Try
    End Sub

#End Region


#Region "Eventos"

    ''' <summary>
    ''' Runs when the hub connection closes. It notifies callback clients, starts the reconnect loop
    ''' without waiting for it, and logs the translated text.
    ''' </summary>
    Public Sub DispararEventoDesconectado() Handles m_conexao.Closed
        Try
            DispararMetodoCallback(Sub(cb) cb.StatusConexaoGateway(EstadoConexaoSignalR.Desconectado))
            PersistirQuedaConexao()
            GravarLogConexao(m_traducao.TraduzPalavra("Desconectado", False, False))
        Catch ex As Exception
            ModuloGeral.GravarErro(ex)
        End Try
    End Sub

    Public Sub DispararEventoConexaoInstavel() Handles m_conexao.ConnectionSlow
        GravarLogConexao(m_traducao.TraduzPalavra("Conexão instável", False, False))
    End Sub

    Public Sub DispararEventoProblemasConexao(ex As Exception) Handles m_conexao.Error
        GravarLogConexao(ex.Message)
    End Sub


#End Region

#Region "Private methods"

    ''' <summary>
    ''' Reports each managed reader's connection state one at a time, awaiting each report before
    ''' querying the next reader.
    ''' </summary>
    Private Async Function InformarStatusConexaoHamstersGateway() As Task
        For Each leitores In m_gerenciamentoLeitores.LeitoresGerenciados
            Dim statusConectado = leitores.Value.ConsultarEstadoLeitorBiometrico()
            Await InformarStatusHamsterAsync(leitores.Key, statusConectado)
        Next
    End Function

    ''' <summary>
    ''' Waits up to ten 500 ms intervals, about five seconds, then calls ConectarHub once. The
    ''' counter starts at 1 and the call happens when it reaches 11. Setting m_pararConexaoHub ends
    ''' the loop early without reconnecting.
    ''' </summary>
    Private Async Sub PersistirQuedaConexao()
        Dim tentativas = 1

        While Not m_pararConexaoHub
            Await Task.Delay(500)

            tentativas += 1

            If tentativas > 10 Then
                If Not m_pararConexaoHub Then
                    ConectarHub()
                End If

                Exit While
            End If
        End While
    End Sub

    Private Async Function FinalizarRecebimentoAsync(equipamento As IEquipamento, equipamentoId As Integer,
                                             dados As DadosEquipamento, tarefa As TipoTarefa,
                                             exceptionMessage As String) As Task
        Dim listaRegistros As List(Of DadosRegistroOffline) = Nothing
        Dim listaOfflinePontoMais As List(Of DadosRegistroOffline) = Nothing
        Dim exportacao As DadosConfiguracoesExportacaoArquivo = Nothing
        Dim exportado As Boolean = False

        Try
            ' Returning here still runs the Finally block, so a task whose device or data could
            ' not be obtained still gets its end report with the error message.
            If equipamento Is Nothing OrElse dados Is Nothing Then
                Return
            End If

            listaRegistros = equipamento.BuscarListaRegistros().ToList()
            exportacao = RequisitarDadosConfiguracoesExportacaoArquivo(equipamentoId)

            ' Only records whose TipoEvento is PontoMais are exported and sent. Other records are
            ' dropped when the list is cleared in Finally.
            listaOfflinePontoMais = listaRegistros.Where(Function(x) x.TipoEvento = DadosRegistroOffline.TipoEventoRegistro.PontoMais).ToList()

            If listaOfflinePontoMais.Any() Then
                ' The file export is attempted only when a destination path is configured. The
                ' records are sent to the gateway either way.
                If Not String.IsNullOrWhiteSpace(exportacao?.Caminho) Then
                    exportado = Await ExportarBatidasAsync(listaOfflinePontoMais, dados, exportacao, tarefa)
                End If

                EnviarListaRegistrosOfflineGateway(listaOfflinePontoMais)
            End If
        Catch ex As Exception
            GravarErro(ex)
        Finally
            If equipamento IsNot Nothing Then
                ' The device's offline record list is cleared even after an error, so records are
                ' not sent twice on the next run.
                equipamento.LimparListaRegistrosOffline()
            End If

            ' The end of the task is reported here unless the file was handed to another
            ' computer's agent, which reports it once the file is written.
            If Not exportado Then
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, exceptionMessage)
            End If
        End Try
    End Function

    Private Async Function ReceberRegistrosAsync(equipamentoId As Integer, tarefa As TipoTarefa) As Task
        Dim equipamento As IEquipamento = Nothing
        Dim dados As DadosEquipamento = Nothing
        Dim erro As String = ""

        ' Returns without reporting when a task for this device is already running.
        If VerificarComunicacaoEmAndamento(equipamentoId, tarefa) Then
            Return
        End If

        IndicarEquipamentoComunicando(equipamentoId, True, tarefa)

        m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)

        Try
            dados = RequisitarDadosEquipamento(equipamentoId)
            DispararEventoInformacoesEquipamento(dados)
            equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dados)

            AddHandler equipamento.Mensagem, AddressOf DispararEventoMensagem

            DeveReceberConfiguracoes(equipamento, dados)

            ' Fills the device's offline record list, which FinalizarRecebimentoAsync reads next.
            ' An exception here still leads to finalisation, which then reports the collected
            ' error.
            equipamento.ReceberRegistros(dados, tarefa)

        Catch ex As ComunicacaoException
            erro = m_traducao.TraduzPalavra(ex.Message, False, False)
        Catch ex As Exception
            erro = MontarMensagemErroComunicacao(ex)
            GravarErro(ex)
        End Try

        ' Awaited before the handler is removed and communication resumes, so the export and end
        ' report finish while the device is still marked busy.
        Await FinalizarRecebimentoAsync(equipamento, equipamentoId, dados, tarefa, erro)

        If equipamento IsNot Nothing Then
            RemoveHandler equipamento.Mensagem, AddressOf DispararEventoMensagem
        End If

        m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

        AtualizarDataUltimaComunicacao(equipamentoId)

        IndicarEquipamentoComunicando(equipamentoId, False, tarefa)
    End Function

#End Region

End Class
