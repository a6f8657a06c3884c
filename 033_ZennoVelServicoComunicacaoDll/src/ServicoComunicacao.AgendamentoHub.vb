' Runs scheduled communication with the devices and keeps this service's SignalR link to the hub
' on the API gateway. A polling loop reads today's schedules. For each online device that a
' schedule says is due, it runs the selected send and receive tasks one after another on worker
' threads, then reports the run to the gateway. The hub connection is opened only after an
' authentication token is obtained. The notification methods invoke hub methods only when
' ValidarConexaoHub returns true, and they log failures through GravarErro instead of throwing.
Imports Microsoft.AspNet.SignalR.Client
Imports Newtonsoft.Json
Imports Galnelia.Comunicacao
Imports ZennoVel.Estruturas
Imports System.Configuration
Imports System.Management
Imports System.ServiceProcess

Partial Public Class ServicoComunicacao
    Implements IWcfServicoComunicacao

#Region "Métodos privados"

    ''' <summary>
    ''' Monitora a necessidade de comunicação com os equipamentos
    ''' </summary>
    Private Async Sub MonitorarAgendamentoComunicacao()

        ' Runs until the stop flag is set. Each pass catches and logs its own exceptions, so an
        ' error in one schedule or device does not end the monitoring.
        While Not m_devePararAgendamentoComunicacao

            Try

                Dim agendamentos As IEnumerable(Of AgendamentoComunicacaoEquipamentosDTO)
                ' Schedules are looked up by today's date, formatted as day/month/year.
                agendamentos = BuscarAgendamentosComunicacaoCadastrados(Now.ToString("dd/MM/yyyy"))

                For Each agendamento In agendamentos

                    For Each dadosEquipamento In agendamento.Equipamentos

                        ' A device is considered only if it is in the online configuration
                        ' dictionary and DeveExecutarAgendamento says this schedule is due for it.
                        If m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline.ContainsKey(dadosEquipamento.Id) AndAlso
                           DeveExecutarAgendamento(agendamento, dadosEquipamento) Then

                            Dim ConfiguracoesEquipamento = m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline(dadosEquipamento.Id)
                            Dim intervalo = Now.Subtract(ConfiguracoesEquipamento.DataUltimaComunicacao)

                            ' Skips a device that communicated less than a minute ago. For
                            ' example, a last communication 40 seconds earlier gives TotalMinutes
                            ' of about 0.67, so the device waits for a later pass.
                            If intervalo.TotalMinutes < 1 Then Continue For

                            If Not ConfiguracoesEquipamento.EstaComunicando Then

                                ' The stop flag is checked again before any work starts on a
                                ' device, so a stop request does not launch new tasks.
                                If m_devePararAgendamentoComunicacao Then Return

                                If agendamento.EnviarDataHora Then
                                    ' Each selected task is awaited before the next one starts.
                                    ' The order is date and time, then sending people, then
                                    ' receiving records, then receiving people.
                                    Await Task.Run(Sub()
                                                       EnviarDataHora(dadosEquipamento.Id, TipoTarefa.EnvioAgendadoDataHora)
                                                   End Sub)
                                End If
                                If agendamento.EnviarListaPessoas Then
                                    Await Task.Run(Sub()
                                                       EnviarPessoas(dadosEquipamento.Id, BuscarPessoas(dadosEquipamento.Id, agendamento.NaoEnviarBloqueados, agendamento.SomenteVerificarBiometriaDesmarcado), False, TipoTarefa.EnvioAgendadoPessoas)
                                                   End Sub)
                                End If
                                If agendamento.ReceberRegistros Then
                                    ' The inner Task.Run unwraps the task returned by
                                    ' ReceberRegistrosAsync. Because of this, the loop waits for
                                    ' the whole receipt to finish, not just for it to start.
                                    Await Task.Run(Async Function()
                                                       Await Task.Run(Function() ReceberRegistrosAsync(dadosEquipamento.Id, TipoTarefa.RecebimentoAgendadoRegistros))
                                                   End Function)
                                End If
                                If agendamento.ReceberPessoas Then
                                    Await Task.Run(Sub()
                                                       ReceberPessoas(dadosEquipamento.Id, TipoTarefa.RecebimentoAgendadoPessoas)
                                                   End Sub)
                                End If
                                ' The run is reported after the selected tasks finish, even when
                                ' the schedule selected none of them.
                                EnviarUltimaExecucaoTarefaGateway(agendamento.Id, dadosEquipamento.Id)

                            End If

                        End If

                    Next

                Next

            Catch ex As Exception
                GravarErro(ex)
            End Try

            ' The pause between passes is 1000 delays of 60 ms, roughly 60 seconds. The stop flag
            ' is checked before each delay, so a stop request ends the loop within about one
            ' delay.
            For i = 1 To 1000

                If m_devePararAgendamentoComunicacao Then Return

                Await Task.Delay(60)

            Next

        End While

    End Sub

    ''' <summary>
    ''' Estabelece conexão com o Hub
    ''' </summary>
    Private Async Sub ConectarHub()

        While True

            ' The token request is retried every 5 seconds until it returns without error, with no
            ' limit on attempts.
            Dim response = Me.RequisitarTokenAutenticacao()
            If response.Erro Then
                Await Task.Delay(5000)
            Else
                Exit While
            End If

        End While

        Try

            ' Token, client type 2, language, service version and selected database identifier are
            ' joined with "&" into the query string sent with the hub connection.
            Dim Parametros = String.Join("&", {
                                               $"Bearer={m_requisicao.Token}",
                                               "TipoCliente=2",
                                               $"Language={ModuloGeral.BuscarIdioma()}",
                                               $"Version={ModuloGeral.BuscarVersaoServicoComunicacao()}",
                                               $"BancoIdentificador={m_usuario.BancoIdentificadorSelecionado}"
                                              })

            m_conexao = New HubConnection(ConfigurationManager.AppSettings("CaminhoAPIGateway"), Parametros)
            m_proxy = m_conexao.CreateHubProxy("ComunicacaoHub")

            ' The stop flag is reset and the event handlers are registered before Start, so they
            ' are in place once the connection opens.
            m_pararConexaoHub = False
            Me.RegistrarEventosHub()

            Await m_conexao.Start
        Catch ex As Exception
            ' A failed connection is only logged with its base exception; this method does not
            ' retry.
            GravarErro(ex.GetBaseException)
        End Try

    End Sub

    ''' <summary>
    ''' Dispara o evento de mensagem de comunicação
    ''' </summary>
    Private Async Sub DispararEventoMensagem(equipamentoId As Integer, dadosMensagem As MensagemComunicacao, Optional args() As Object = Nothing)

        If ValidarConexaoHub() Then

            ' The message is translated. When arguments are given, the translated text is used as
            ' the format string for them.
            If args Is Nothing Then
                dadosMensagem.Mensagem = m_traducao.TraduzPalavra(dadosMensagem.Mensagem)
            Else
                dadosMensagem.Mensagem = String.Format(m_traducao.TraduzPalavra(dadosMensagem.Mensagem), args)
            End If

            Try

                Await m_proxy.Invoke("InformarAndamentoComunicacao", equipamentoId, dadosMensagem)

            Catch ex As Exception
                GravarErro(ex.GetBaseException)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Reports the end of a task to the hub. As an Async Sub it cannot be awaited by callers, and
    ''' its errors are only logged.
    ''' </summary>
    Private Async Sub InformarTerminoComunicacaoGatewayAsync(equipamentoId As Integer, tarefa As TipoTarefa, mensagem As String)

        Try

            If ValidarConexaoHub() Then

                Await m_proxy.Invoke("InformarTerminoComunicacao", equipamentoId, tarefa, mensagem)

            End If

        Catch ex As Exception
            GravarErro(ex.GetBaseException)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a Task, so callers can await the status notification, unlike the Async Sub
    ''' notifiers.
    ''' </summary>
    Private Async Function InformarStatusEquipamentoAsync(equipamentoId As Integer, conectado As Boolean) As Task

        Try

            If ValidarConexaoHub() Then

                Await m_proxy.Invoke("InformarStatusEquipamento", equipamentoId, conectado)

            End If

        Catch ex As Exception
            GravarErro(ex.GetBaseException)
        End Try

    End Function

    Private Async Function InformarStatusHamsterAsync(tipoBiometria As TipoBiometria, conectado As Boolean) As Task

        Try

            If ValidarConexaoHub() Then

                Await m_proxy.Invoke("InformarStatusHamster", tipoBiometria, conectado)

            End If

        Catch ex As Exception
            GravarErro(ex.GetBaseException)
        End Try

    End Function

#End Region

End Class
