' Runs background tasks for the communication service: exporting punch records to a file,
' reporting connection status, listing a device's people and exchanging additional settings with a
' device. Listing people and exchanging settings follow the same sequence: claim the device for
' the task unless that communication is already running, pause its regular communication, work
' with the device while forwarding its Mensagem events, report the end of the task to the gateway,
' then unhook, resume and release the device. The export builds lines in the default or AFD
' layout, then either saves them locally or passes them to another agent through the hub proxy.
' Failures are logged and turned into user messages or end-of-task reports instead of being
' thrown.
Imports Galnelia.Comunicacao

Partial Public Class ServicoComunicacao
    Implements IWcfServicoComunicacao

#Region "Exportar Batidas"

    ''' <summary>
    ''' Every failure is caught here: the user gets a translated error message for this task and
    ''' the exception is logged, so callers never see it. True only when the file was handed to
    ''' another agent, which then reports the end of the task.
    ''' </summary>
    Private Async Function ExportarBatidasAsync(ByVal listaRegistros As List(Of DadosRegistroOffline), ByVal dadosEquipamento As DadosEquipamento, ByVal dadosConfiguracoesArquivo As DadosConfiguracoesExportacaoArquivo, ByVal tarefa As TipoTarefa) As Task(Of Boolean)
        Dim pegarRegistros = New ServicoExportacaoRegistros()
        Dim servicoAfd = New ServicoAFD()

        Try
            Dim listaPessoas = BuscarPessoas(dadosEquipamento.Id, False, False)
            Dim nomeArquivo = pegarRegistros.FormatarNomeArquivo(dadosEquipamento, dadosConfiguracoesArquivo)

            Dim listaArquivo As List(Of String)

            ' Computed once and used both when merging with an existing file and when building the
            ' AFD, so both steps agree on the layout.
            Dim layoutPortariaNovo = (New EquipamentoModelo).EhEquipamentoUsaCPF(dadosEquipamento.Tipo)

            'Adicionando registros offline e ao arquivo se necessário
            If (dadosConfiguracoesArquivo.AdicionarAoArquivoExistente) Then
                ' The merged list replaces the incoming one, so the rewritten file also holds the
                ' records already in the existing file.
                Dim arquivoAtual = LerArquivoExistente(nomeArquivo)
                listaRegistros = AdicionarRegistros(listaRegistros, arquivoAtual, dadosEquipamento, dadosConfiguracoesArquivo.Formato, layoutPortariaNovo)
            End If

            ' With no records, even after merging, nothing is written and no message is raised;
            ' the function just returns False.
            If listaRegistros.Count > 0 Then
                ' Any format other than Padrao is built as AFD.
                If dadosConfiguracoesArquivo.Formato = Dominios.FormatoLayoutArquivoExportarBatidas.Padrao Then
                    listaArquivo = pegarRegistros.ExportarArquivo(listaRegistros, dadosEquipamento.Descricao, listaPessoas)
                Else
                    'Formato AFD (Portaria 1510)
                    Dim empregador = RequisitarDadosEmpregador(dadosEquipamento.Id)
                    Dim serial = m_gerenciamentoComunicacao.BuscarInstanciaEquipamentoRep(dadosEquipamento).BuscarNumeroSerial(dadosEquipamento)

                    ' Fills a missing PIS from the equipment's people list by PessoaId. For
                    ' example, a record with PessoaId 7 and an empty PIS takes the Pis of the
                    ' person whose Id is 7. When no person matches, PIS becomes Nothing.
                    For Each item In listaRegistros
                        If String.IsNullOrEmpty(item.PIS) Then
                            Dim pessoa = listaPessoas.FirstOrDefault(Function(p) p.Id = item.PessoaId)

                            item.PIS = pessoa?.Pis
                        End If
                    Next

                    ' The header-and-footer flag comes from IncluirRodape.
                    Dim configuracoesArquivo = New DadosAfd() With {
                        .IncluirCabecalhoRodape = dadosConfiguracoesArquivo.IncluirRodape,
                        .ListaRegistros = listaRegistros,
                        .NumeroSerial = serial,
                        .DadosEmpregador = empregador,
                        .UsaLayoutPortaria671 = layoutPortariaNovo,
                        .TipoEquipamento = dadosEquipamento.Tipo
                    }
                    listaArquivo = servicoAfd.MontarArquivoAFD(configuracoesArquivo)
                End If

                ' A name made only of spaces counts as no name, so the file is saved locally.
                If (Not String.IsNullOrWhiteSpace(dadosConfiguracoesArquivo.NomeOutroComputador)) Then
                    Return Await EnviarArquivoDeBatidasParaOutroAgente(listaArquivo, dadosConfiguracoesArquivo.NomeOutroComputador, nomeArquivo, dadosEquipamento.Id, tarefa)
                Else
                    SalvarArquivoDeBatidas(dadosEquipamento.Id, tarefa, listaArquivo, nomeArquivo)
                End If
            End If
        Catch ex As Exception
            DispararEventoMensagem(dadosEquipamento.Id, New MensagemComunicacao(m_traducao.TraduzPalavra("Não foi possível gerar arquivo de batidas."), tarefa, MensagemComunicacao.TipoMensagem.Erro))
            GravarErro(ex)
        End Try

        Return False
    End Function

#End Region

    Private Async Function EnviarArquivoDeBatidasParaOutroAgente(ByVal arquivo As List(Of String), ByVal nomeComputador As String, ByVal caminho As String, ByVal equipamentoId As Integer, ByVal tarefa As TipoTarefa) As Task(Of Boolean)
        Try
            ' When the hub connection is not valid, or the call fails, the file is not sent
            ' and the user gets an error message for this task.
            If ValidarConexaoHub() Then
                ' Arguments are passed by position to the hub method named here, so their order
                ' must match that method.
                Await m_proxy.Invoke("ExportarArquivoDeBatidas", arquivo, nomeComputador, caminho, equipamentoId, tarefa)
                Return True
            Else
                DispararEventoMensagem(equipamentoId, New MensagemComunicacao(m_traducao.TraduzPalavra("Não foi possível gerar arquivo de batidas."), tarefa, MensagemComunicacao.TipoMensagem.Erro))
            End If
        Catch ex As Exception
            ' Logs the innermost exception, so the real cause is recorded rather than a wrapper
            ' around it.
            GravarErro(ex.GetBaseException)
            DispararEventoMensagem(equipamentoId, New MensagemComunicacao(m_traducao.TraduzPalavra("Não foi possível gerar arquivo de batidas."), tarefa, MensagemComunicacao.TipoMensagem.Erro))
        End Try

        Return False
    End Function

#Region "Verificação de Conexões"

    Private Async Function ReceberStatusEquipamentos() As Task
        Try
            ' Runs in sequence: hamster status is reported only after equipment status. A failure
            ' in the first skips the second and is only logged.
            Await InformarStatusConexaoEquipamentosGateway()
            Await InformarStatusConexaoHamstersGateway()
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Function

#End Region

#Region "Listar Pessoas"

    Private Async Function ListarPessoas(ByVal equipamentoId As Integer) As Task
        Dim equipamento As IEquipamento = Nothing

        ' When this task is already running for the device, the method returns at once and leaves
        ' the flag and the paused state alone. Otherwise it marks the device as busy and pauses
        ' regular communication before touching the device.
        If (Not VerificarComunicacaoEmAndamento(equipamentoId, TipoTarefa.ListarPessoas)) Then
            IndicarEquipamentoComunicando(equipamentoId, True, TipoTarefa.ListarPessoas)
            m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)
        Else
            Return
        End If

        Try
            Dim dadosEquipamento = RequisitarDadosEquipamento(equipamentoId)

            DispararEventoInformacoesEquipamento(dadosEquipamento)
            equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dadosEquipamento)

            ' Device messages reach users while the task runs. The handler is removed after the
            ' Try block. If the lookup failed, equipamento is still Nothing and the removal is
            ' skipped.
            AddHandler equipamento.Mensagem, AddressOf DispararEventoMensagem

            DeveReceberConfiguracoes(equipamento, dadosEquipamento)
            'Receber pessoas
            Dim listaPessoas = equipamento.ListarPessoas(dadosEquipamento, TipoTarefa.ListarPessoas)

            'Receber horário padrão
            Dim listaHorarios = equipamento.ReceberDadosHorarios()

            ' Schedules go to the gateway only when the device returned at least one.
            If listaHorarios.Count > 0 Then
                EnviarHorariosEquipamentoGateway(equipamentoId, listaHorarios)
            End If

            ' The people list is awaited before the end of the task is reported. The end-of-task
            ' call itself is not awaited, so the cleanup below does not wait for it.
            Await InformarPessoasEquipamentoGateway(equipamentoId, listaPessoas)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ListarPessoas, "")
        Catch ex As ComunicacaoException
            ' ComunicacaoException messages are translated, PessoasException messages are passed
            ' unchanged, and any other exception is logged and described by
            ' MontarMensagemErroComunicacao.
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ListarPessoas, m_traducao.TraduzPalavra(ex.Message))
        Catch ex As PessoasException
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ListarPessoas, ex.Message)
        Catch ex As Exception
            GravarErro(ex)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ListarPessoas, MontarMensagemErroComunicacao(ex))
        End Try

        If equipamento IsNot Nothing Then
            RemoveHandler equipamento.Mensagem, AddressOf DispararEventoMensagem
        End If

        ' Every exception is caught above, so resuming, updating the last-communication date and
        ' clearing the busy flag run on every path. The flag is cleared last.
        m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

        AtualizarDataUltimaComunicacao(equipamentoId)
        IndicarEquipamentoComunicando(equipamentoId, False, TipoTarefa.ListarPessoas)
    End Function

#End Region

#Region "Enviar/Receber Configurações Adicionais"

    ''' <summary>
    ''' Same sequence as ListarPessoas, but the busy check and all reports use the task carried in
    ''' dadosAdicionais.
    ''' </summary>
    Private Async Function EnviarReceberConfiguracoesAdicionais(ByVal equipamentoId As Integer, ByVal dadosAdicionais As DadosConfiguracoesAdicionais) As Task
        Dim equipamento As IEquipamento = Nothing

        If (Not VerificarComunicacaoEmAndamento(equipamentoId, dadosAdicionais.Tarefa)) Then
            IndicarEquipamentoComunicando(equipamentoId, True, dadosAdicionais.Tarefa)
            m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)
        Else
            Return
        End If

        Try
            Dim dadosEquipamento = RequisitarDadosEquipamento(equipamentoId)
            equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dadosEquipamento)

            DispararEventoInformacoesEquipamento(dadosEquipamento)

            AddHandler equipamento.Mensagem, AddressOf DispararEventoMensagem

            DeveReceberConfiguracoes(equipamento, dadosEquipamento)
            ' The device returns the settings as they stand after the exchange. Both the equipment
            ' data and these settings are then sent to the gateway before the end of the task is
            ' reported.
            Dim novasConfiguracoesAdicionais = equipamento.EnviarReceberConfiguracoesAdicionais(dadosEquipamento, dadosAdicionais)

            EnviarConfiguracoesEquipamentoGateway(dadosEquipamento)
            Await InformarConfiguracoesAdicionais(equipamentoId, novasConfiguracoesAdicionais)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, dadosAdicionais.Tarefa, "")
        Catch ex As ComunicacaoException
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, dadosAdicionais.Tarefa, m_traducao.TraduzPalavra(ex.Message))
        Catch ex As PessoasException
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, dadosAdicionais.Tarefa, ex.Message)
        Catch ex As Exception
            GravarErro(ex)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, dadosAdicionais.Tarefa, MontarMensagemErroComunicacao(ex))
        End Try

        If equipamento IsNot Nothing Then
            RemoveHandler equipamento.Mensagem, AddressOf DispararEventoMensagem
        End If

        m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

        ' Here the busy flag is cleared before the last-communication date is updated.
        IndicarEquipamentoComunicando(equipamentoId, False, dadosAdicionais.Tarefa)
        AtualizarDataUltimaComunicacao(equipamentoId)
    End Function

#End Region

    Private Async Function InformarAgenteConexaoAsync(ByVal tarefa As TipoTarefa) As Task
        Try
            ' Tells the hub the agent's connection status for the given task. A failure is only
            ' logged.
            Await m_proxy.Invoke("InformarStatusConexaoAgente", tarefa)
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Function

End Class
