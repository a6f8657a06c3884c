' Reacts to the SignalR hub connection and runs the loop that performs automatic sends to online
' devices. On connect or reconnect it reports the controlled equipment and their status to the
' hub, then informs the agent. The monitor loop walks the online-device configurations, sends to
' each eligible device in turn, and pauses about a minute between passes. The stop methods set a
' flag that the loop polls, then await the task held in the matching field. The
' online-configuration dictionary is shared state and also serves as the lock for claiming a
' device.
Imports System.ServiceModel
Imports Galnelia.Comunicacao
Imports Galnelia.Comunicacao.Prisma.Lumini
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Galnelia.Comunicacao.TelaoLider
Imports Microsoft.AspNet.SignalR.Client
Imports Galnelia.Comunicacao.Prisma.Apollo
Imports Newtonsoft.Json
Imports ZennoVel.Estruturas
Imports ZennoVel.Estruturas.DTOs.Telao
Imports ZennoVel.Estruturas.DTOs
Imports Galnelia.Traducao
Imports ZennoVel.Estruturas.DTOs.Hamster

Partial Public Class ServicoComunicacao

    ''' <summary>
    ''' Only the Connected state reports equipment and then informs the agent, in that order. Every
    ''' state change reaches the callbacks and is stored in m_eventoHub. Errors are logged so they
    ''' do not escape the Async Sub.
    ''' </summary>
    Private Async Sub ConexaoStateChanged(stateChange As StateChange) Handles m_conexao.StateChanged
        Try
            Select Case stateChange.NewState
                Case Microsoft.AspNet.SignalR.Client.ConnectionState.Connected
                    Await EstabelecerConexaoAgente()

                    Await InformarAgenteConexaoAsync(TipoTarefa.ConexaoGatewayHub)

            End Select

            DispararMetodoCallback(Sub(f As IWcfServicoComunicacaoCallback) f.AtualizarEventoHub(stateChange.NewState))
            m_eventoHub = stateChange.NewState
        Catch exc As Exception
            GravarErro(exc)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same sequence as a fresh connection but uses the reconnect task type, then logs
    ''' a translated message.
    ''' </summary>
    Public Async Sub DispararEventoReconectado() Handles m_conexao.Reconnected
        Try
            Await EstabelecerConexaoAgente()

            Await InformarAgenteConexaoAsync(TipoTarefa.ConexaoGatewayHubReconect)

            GravarLogConexao(m_traducao.TraduzPalavra("Reconectado"))
        Catch exc As Exception
            GravarErro(exc)
        End Try
    End Sub

    ''' <summary>The agent's call: one-way, so the agent does not wait while the gateway is informed.</summary>
    Private Sub EstabelecerConexaoAgenteWcf() Implements IWcfServicoComunicacao.EstabelecerConexaoAgente
        ' The returned task is not awaited, so this method returns at once. Errors are logged
        ' inside EstabelecerConexaoAgente.
        EstabelecerConexaoAgente()
    End Sub

    ''' <summary>
    ''' Does nothing unless ValidarConexaoHub passes. The three hub calls run in order, and a
    ''' failure skips the rest. Only the base exception is logged and nothing is rethrown, so
    ''' callers carry on.
    ''' </summary>
    Public Async Function EstabelecerConexaoAgente() As Task
        Try
            If ValidarConexaoHub() Then
                Dim infConfigs As New InformarEquipamentosDTO With {
                .Instancia = BuscarNomeInstancia(),
                .NomeComputador = BuscarNomeComputador(),
                .VersaoServicoComunicacao = BuscarVersaoServicoComunicacao(),
                .BancoIdentificador = Me.m_usuario.BancoIdentificadorSelecionado,
                .ListaEquipamentos = Me.m_servicoAgente.RetornarListaEquipamentosId()
                }

                Await m_proxy.Invoke("InformarEquipamentosControlados", infConfigs)
                Await InformarStatusConexaoEquipamentosGateway()
                Await InformarStatusConexaoHamstersGateway()
            End If
        Catch exc As Exception
            GravarErro(exc.GetBaseException)
            '' Se o servico comunicacao nao conectar nao deve fazer nada, deixar na memoria de tentar reconectar
        End Try
    End Function

    ''' <summary>
    ''' The flag is set before awaiting, so the loop ends at its next check, within about one 60 ms
    ''' delay. If no task was stored, nothing happens.
    ''' </summary>
    Private Async Sub PararMonitoramentoEnvioAutomatico()
        If Not IsNothing(m_tarefaEnvioAutomatico) Then
            m_devePararEnvioAutomatico = True
            Await m_tarefaEnvioAutomatico
        End If
    End Sub

    Private Async Sub MonitorarEnvioAutomatico()
        ' This instance serves only to ask whether a device type supports automatic send.
        Dim equipamento As New EquipamentoModelo

        Do While Not m_devePararEnvioAutomatico
            Try
                ' ToList takes a snapshot, so the dictionary can change during the awaits below
                ' without breaking the enumeration.
                For Each configuracao In m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline.ToList
                    If m_devePararEnvioAutomatico Then
                        Exit Do
                    Else
                        Dim equipamentoId = configuracao.Key
                        Dim configEquipamento = configuracao.Value

                        ''Verifica se o equipamento suporta envio e se a ultima comunicacao tiver ocorrido a pelo menos 1 minuto
                        Dim duracao = Now.Subtract(configEquipamento.DataUltimaComunicacao)

                        ' A last communication 30 seconds ago gives TotalMinutes 0.5 and is
                        ' skipped. One 90 seconds ago gives 1.5 and qualifies if the other
                        ' conditions hold.
                        If equipamento.SuportaEnvioAutomatico(configEquipamento.Tipo) AndAlso
                            duracao.TotalMinutes >= 1 AndAlso
                            configEquipamento.Conectado AndAlso
                            Not configEquipamento.EstaComunicando AndAlso
                            ExisteEnvioAutomaticoCadastrado(equipamentoId) Then

                            ' The device is marked as communicating before the send, so it shows
                            ' as busy while the send runs. Checked again under the lock, as a task
                            ' may have taken the device since the check above.
                            SyncLock m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline
                                If configEquipamento.EstaComunicando Then Continue For
                                IndicarEquipamentoComunicando(equipamentoId, True, TipoTarefa.EnvioAutomatico)
                            End SyncLock

                            ' The send runs on the thread pool. Awaiting it keeps sends to one
                            ' device at a time.
                            Await Task.Run(Sub()
                                               ServicoAgente.RealizarEnvioAutomatico(equipamentoId)
                                           End Sub)

                            configEquipamento.EstaComunicando = False
                            ' Refreshing the date makes this device wait at least another minute
                            ' before its next send.
                            AtualizarDataUltimaComunicacao(equipamentoId)
                            IndicarEquipamentoComunicando(equipamentoId, False, TipoTarefa.AguardandoProximaComunicacao)
                        End If
                    End If
                Next
            Catch exc As Exception
                GravarErro(exc)
            End Try

            ' 1000 delays of 60 ms give a pause of about 60 seconds between passes. The stop flag
            ' is checked every 60 ms.
            For contador = 1 To 1000
                If m_devePararEnvioAutomatico Then
                    Exit Do
                Else
                    Await Task.Delay(60)
                End If
            Next
        Loop
    End Sub

    ''' <summary>
    ''' Uses the same stop pattern as the automatic send, for the scheduling task.
    ''' </summary>
    Private Async Sub PararMonitoramentoAgendamentoComunicacao()
        If Not IsNothing(m_tarefaAgendamentoComunicacao) Then
            m_devePararAgendamentoComunicacao = True
            Await m_tarefaAgendamentoComunicacao
        End If
    End Sub

End Class
