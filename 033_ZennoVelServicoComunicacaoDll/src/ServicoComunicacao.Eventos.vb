' Connects SignalR hub messages to the service's equipment, person and biometrics routines, and
' the service's start-up, status fan-out and gateway HTTP calls. Each hub message starts its work
' on a background task. Start-up waits for the gateway and a token, loads equipment data, starts
' the equipment and reader managers and both monitors, and only then connects the hub. Status
' changes from the managers reach every open WCF callback client through DispararMetodoCallback.
' Gateway calls get a token first; most then throw on failure so callers can report it, while the
' configuration and automatic-send calls only log the error.
Imports ZennoVel.Estruturas
Imports System.Net
Imports System.ServiceModel
Imports Microsoft.AspNet.SignalR.Client

Partial Public Class ServicoComunicacao
    Implements IWcfServicoComunicacao

#Region "[ SIGNALR ]"

    ''' <summary>
    ''' Registers one handler per hub method name, and the names and generic parameter types must
    ''' match what the hub sends, or the message is not delivered to these handlers. Every handler
    ''' hands its work to Task.Run and returns without awaiting it. Several operations, even for the
    ''' same equipment, can therefore run at the same time, and the hub's receive path is not held
    ''' up by slow equipment I/O.
    ''' </summary>
    Private Sub RegistrarEventosHub()
        m_proxy.On(Of Integer)("ReceberConfiguracoes",
                Sub(equipamentoId)
                    Task.Run(Sub() ReceberConfiguracoes(equipamentoId))
                End Sub)

        m_proxy.On(Of Integer)("ReceberEmpregador",
                Sub(equipamentoId)
                    Task.Run(Sub() ReceberEmpregador(equipamentoId))
                End Sub)

        m_proxy.On(Of Integer)("EnviarEmpregador",
                Sub(equipamentoId)
                    Task.Run(Sub() EnviarEmpregador(equipamentoId))
                End Sub)

        m_proxy.On(Of Integer)("EnviarConfiguracoes",
                Sub(equipamentoId)
                    Task.Run(Sub() EnviarConfiguracoes(equipamentoId))
                End Sub)

        m_proxy.On(Of Integer, Comunicacao.DadosConfiguracoesAdicionais)("EnviarReceberConfiguracoesAdicionais",
               Sub(equipamentoId, dados)
                   ' A Function lambda is used here and for other methods that return a value, so
                   ' Task.Run takes its value-returning overload instead of discarding the result
                   ' inside a Sub.
                   Task.Run(Function() EnviarReceberConfiguracoesAdicionais(equipamentoId, dados))
               End Sub)

        m_proxy.On(Of Integer)("EnviarDataHora",
                Sub(equipamentoId)
                    Task.Run(Sub() EnviarDataHora(equipamentoId, Comunicacao.TipoTarefa.EnviarDataHora))
                End Sub)

        m_proxy.On(Of Integer, Boolean, Boolean)("EnviarPessoas",
                Sub(equipamentoId, naoEnviarBloqueados, biometriaDesmarcado)
                    ' BuscarPessoas runs inside the task, so the gateway lookup also happens off
                    ' the hub thread. If that lookup fails, it has already reported the end of the
                    ' task to the gateway and returns an empty list, which is still passed on to
                    ' EnviarPessoas.
                    Task.Run(Sub() EnviarPessoas(equipamentoId, BuscarPessoas(equipamentoId, naoEnviarBloqueados, biometriaDesmarcado), False, Comunicacao.TipoTarefa.EnvioPessoas))
                End Sub)

        m_proxy.On(Of Integer, List(Of String))("EnviarListaPessoas",
                Sub(equipamentoId, listaIdentificadores)
                    ' Same send path as EnviarPessoas above, but the people come from the given
                    ' identifiers, and the third argument is True instead of False.
                    Task.Run(Sub() EnviarPessoas(equipamentoId, BuscarListaPessoas(equipamentoId, listaIdentificadores), True, Comunicacao.TipoTarefa.EnvioPessoas))
                End Sub)

        m_proxy.On(Of Integer)("ReceberRegistros",
                Sub(equipamentoId)
                    Task.Run(Function() ReceberRegistrosAsync(equipamentoId, Comunicacao.TipoTarefa.ReceberRegistros))
                End Sub)

        m_proxy.On(Of Integer)("ReceberPessoas",
                Sub(equipamentoId)
                    Task.Run(Sub() ReceberPessoas(equipamentoId, Comunicacao.TipoTarefa.ReceberListaPessoas))
                End Sub)

        m_proxy.On(Of Integer)("ListarPessoas",
                Sub(equipamentoId)
                    Task.Run(Function() ListarPessoas(equipamentoId))
                End Sub)

        m_proxy.On(Of Integer, List(Of String))("ApagarPessoas",
                Sub(equipamentoId, listaIdentificadores)
                    Task.Run(Sub() ApagarPessoas(equipamentoId, listaIdentificadores))
                End Sub)

        m_proxy.On(Of Integer, List(Of String))("ReceberDigitais",
                Sub(equipamentoId, listaIdentificadores)
                    Task.Run(Sub() ReceberDigitais(equipamentoId, listaIdentificadores))
                End Sub)

        m_proxy.On("ReceberStatusEquipamentos",
                Sub()
                    Task.Run(Function() ReceberStatusEquipamentos())
                End Sub)

        m_proxy.On(Of Comunicacao.TipoBiometria, Byte()())("CapturarDigital",
                Sub(tipoBiometria, templatesComparar)
                    ' Unlike the other handlers, this one carries no equipment id: it passes the
                    ' biometric type and an array of templates to CapturarDigitalHamster.
                    Task.Run(Sub() CapturarDigitalHamster(tipoBiometria, templatesComparar))
                End Sub)

        m_proxy.On(Of Integer)("CancelarComunicacao",
                Sub(equipamentoId)
                    Task.Run(Sub() CancelarComunicacao(equipamentoId))
                End Sub)

        m_proxy.On(Of Integer)("DesbloquearEquipamento",
                Sub(equipamentoId)
                    Task.Run(Sub() DesbloquearEquipamento(equipamentoId))
                End Sub)

        m_proxy.On(Of String, String)("OnServerError",
                Sub(erro, mensagemErro)
                    ' Server errors go through the same background-task path, so
                    ' TratarExcecaoServidor may stop or reconnect the hub from outside the hub's
                    ' own callback.
                    Task.Run(Sub() TratarExcecaoServidor(erro, mensagemErro))
                End Sub)

        m_proxy.On(Of List(Of String), String, Integer, Comunicacao.TipoTarefa)("ImportarArquivoEmOutroAgente",
                Sub(arquivo, caminho, equipamentoId, tarefa)
                    Task.Run(Sub() ImportarArquivoEmOutroAgente(arquivo, caminho, equipamentoId, tarefa))
                End Sub)
    End Sub

#End Region

    ''' <summary>
    ''' Gives all connected clients a full snapshot. The gateway hub status goes first, then the
    ''' connection status and descriptive data of each managed equipment, then each reader's status
    ''' and name, looked up by the key of its entry in LeitoresGerenciados.
    ''' </summary>
    Private Sub ConsultarInformacoesServico()
        DispararMetodoCallback(Sub(cb)
                                   cb.StatusConexaoGateway(m_eventoHub)
                                   For Each dadosEquip In m_gerenciamentoComunicacao.ListaEquipamentosGerenciados
                                       Dim equipamentoId = dadosEquip.Id
                                       Dim conectado = m_gerenciamentoComunicacao.ConsultarStatus(equipamentoId)
                                       cb.StatusConexaoEquipamento(equipamentoId, conectado)
                                       cb.InformacoesEquipamento(equipamentoId, dadosEquip.Descricao, dadosEquip.Ip)
                                   Next
                                   For Each kvLeitores In m_gerenciamentoLeitores.LeitoresGerenciados
                                       Dim conectado = m_gerenciamentoLeitores.ConsultarStatus(kvLeitores.Key)
                                       Dim nome = m_gerenciamentoLeitores.ConsultarNome(kvLeitores.Key)
                                       cb.StatusConexaoHamster(conectado, nome)
                                   Next
                               End Sub)
    End Sub

#Region "[ BUSCAR DADOS PESSOAS ]"

    ''' <summary>
    ''' Returns the people to send, or an empty list if the request fails. ComunicacaoException
    ''' messages are translated and sent to the gateway as the task's end message without being
    ''' logged. Any other exception is logged, and a message is built from it before the same
    ''' gateway notice is sent.
    ''' </summary>
    Private Function BuscarPessoas(equipamentoId As Integer, naoEnviarBloqueados As Boolean, biometriaDesmarcado As Boolean) As List(Of Comunicacao.DadosPessoa)
        Dim dadosPessoas As New List(Of Comunicacao.DadosPessoa)
        Try
            dadosPessoas = RequisitarDadosPessoas(naoEnviarBloqueados, biometriaDesmarcado)
        Catch ex As Comunicacao.ComunicacaoException
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, Comunicacao.TipoTarefa.EnvioPessoas, m_traducao.TraduzPalavra(ex.Message, False, False))
        Catch ex As Exception
            GravarErro(ex)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, Comunicacao.TipoTarefa.EnvioPessoas, MontarMensagemErroComunicacao(ex))
        End Try

        Return dadosPessoas
    End Function

    ''' <summary>
    ''' Same error handling as BuscarPessoas, but only the given identifiers are requested.
    ''' </summary>
    Private Function BuscarListaPessoas(equipamentoId As Integer, listaIdentificadores As List(Of String)) As List(Of Comunicacao.DadosPessoa)
        Dim dadosPessoas As New List(Of Comunicacao.DadosPessoa)
        Try
            dadosPessoas = RequisitarDadosListaPessoas(listaIdentificadores)
        Catch ex As Comunicacao.ComunicacaoException
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, Comunicacao.TipoTarefa.EnvioPessoas, m_traducao.TraduzPalavra(ex.Message, False, False))
        Catch ex As Exception
            GravarErro(ex)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, Comunicacao.TipoTarefa.EnvioPessoas, MontarMensagemErroComunicacao(ex))
        End Try

        Return dadosPessoas
    End Function

    ''' <summary>
    ''' The identifiers are split by DividirListaParaEnvio with a size of 50, and the equipment type
    ''' picks the lookup key for every chunk. The CPF check comes first, so a type that matches both
    ''' checks is queried by CPF; REP types use PIS, and all others use the plain identifier. People
    ''' are added chunk by chunk. If the third request throws, the people from the first two chunks
    ''' are still returned, after the gateway has been told the task ended.
    ''' </summary>
    Private Function BuscarListaPessoasPorMatriculaOuPisOuCpf(equipamentoId As Integer, listaIdentificadores As List(Of String), dados As Comunicacao.DadosEquipamento) As List(Of Comunicacao.DadosPessoa)
        Dim pessoas As New List(Of Comunicacao.DadosPessoa)
        Dim equipamentoModelo As New Comunicacao.EquipamentoModelo

        Try
            Dim listaPessoasComId = DividirListaParaEnvio(listaIdentificadores, 50)

            For Each listaIds In listaPessoasComId
                If (equipamentoModelo.EhEquipamentoUsaCPF(dados.Tipo)) Then
                    pessoas.AddRange(FazerRequisicaoListaPessoasPorCpf(listaIds))

                ElseIf equipamentoModelo.EhEquipamentoREP(dados.Tipo) Then
                    pessoas.AddRange(FazerRequisicaoListaPessoasPorPis(listaIds))

                Else
                    pessoas.AddRange(FazerRequisicaoListaPessoasPorIdentificador(listaIds))

                End If
            Next

        Catch ex As Comunicacao.ComunicacaoException
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, Comunicacao.TipoTarefa.EnvioPessoas, m_traducao.TraduzPalavra(ex.Message, False, False))

        Catch ex As Exception
            GravarErro(ex)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, Comunicacao.TipoTarefa.EnvioPessoas, MontarMensagemErroComunicacao(ex))

        End Try

        Return pessoas
    End Function

#End Region

#Region "[ INICIALIZACAO E FINALIZACAO ]"

    ''' <summary>
    ''' Runs once at start-up. It retries without limit: gateway connectivity is checked every 5
    ''' seconds, then a token is requested every 5 seconds. Only the managers, monitors and hub
    ''' steps after this depend on those two succeeding. Any exception later on is logged, and
    ''' start-up stops at that step, so the steps after it do not run.
    ''' </summary>
    Private Sub IniciarGerenciamentoComunicacao()
        Try
            Do Until PossuiConexaoGateway()
                Threading.Thread.Sleep(5000)
            Loop

            While True
                Dim resultado = RequisitarTokenAutenticacao()
                If Not resultado.Erro Then
                    Exit While
                End If
                ' A BadRequest token response is treated as final: the method returns without
                ' starting the managers, monitors or hub, and nothing here tries again.
                If resultado.StatusCode = HttpStatusCode.BadRequest Then
                    Return
                End If
                Threading.Thread.Sleep(5000)
            End While

            Dim listaEquipamentos As List(Of Comunicacao.DadosEquipamento) = BuscarListaDadosEquipamento()

            m_gerenciamentoComunicacao.IniciarGerenciamento(listaEquipamentos)

            ' The reader manager starts only when a reader is selected; the equipment manager
            ' always starts.
            If (m_usuario.HamsterSelecionado <> BIOMETRIA_DESATIVADA) Then
                m_gerenciamentoLeitores.IniciarGerenciamento(m_usuario.HamsterSelecionado)
            End If

            IniciarMonitoramentoEnvioAutomatico()
            IniciarMonitoramentoAgendamentoComunicacao()

            ' The hub connects last, after the managers and monitors are running, and only if the
            ' user data passes ConsistirDadosUsuario.
            If ConsistirDadosUsuario() Then
                ConectarHub()
            End If

        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Requests a token for the current user and returns the result object instead of throwing.
    ''' Each caller decides whether an error is fatal.
    ''' </summary>
    Private Function RequisitarTokenAutenticacao() As RequisicaoHttpResultado(Of Object)
        Return m_requisicao.RequisitarTokenAutenticacao(m_usuario, True)
    End Function

    ''' <summary>
    ''' Loads the full data for each equipment id known to the agent service. Ids whose data comes
    ''' back as Nothing are skipped, so that equipment is left out of the managed list.
    ''' </summary>
    Private Function BuscarListaDadosEquipamento() As List(Of Comunicacao.DadosEquipamento)
        Dim listaEquipamentosId As IList(Of Integer) = m_servicoAgente.RetornarListaEquipamentosId()
        Dim listaEquipamentos As New List(Of Comunicacao.DadosEquipamento)

        For Each equipamentoId In listaEquipamentosId
            Dim dadosEquipamento = RequisitarDadosEquipamento(equipamentoId)
            If dadosEquipamento IsNot Nothing Then
                listaEquipamentos.Add(dadosEquipamento)
            End If
        Next

        Return listaEquipamentos
    End Function

#End Region

#Region "[ SERVICO CALLBACK ]"

    ''' <summary>
    ''' The action runs outside the lock, so a slow client does not block others from registering. A
    ''' client whose channel is not Opened, or whose callback throws, is dropped, and its failure
    ''' does not stop delivery to the remaining clients.
    ''' </summary>
    Private Sub DispararMetodoCallback(acao As Action(Of IWcfServicoComunicacaoCallback))
        ' The loop runs over a copy taken under the list's lock, as clients may connect meanwhile;
        ' the failed ones are removed after it.
        Dim listaRemocao As New List(Of OperationContext)
        Dim listaClientes As List(Of OperationContext)
        SyncLock m_listaContextosClientesWcf
            listaClientes = m_listaContextosClientesWcf.ToList()
        End SyncLock
        For Each clienteWcf In listaClientes
            If clienteWcf.Channel.State <> CommunicationState.Opened Then
                listaRemocao.Add(clienteWcf)
                Continue For
            End If
            Try
                acao(clienteWcf.GetCallbackChannel(Of IWcfServicoComunicacaoCallback))
            Catch ex As Exception
                listaRemocao.Add(clienteWcf)
            End Try
        Next

        SyncLock m_listaContextosClientesWcf
            For Each contextoRemove In listaRemocao
                m_listaContextosClientesWcf.Remove(contextoRemove)
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' Raised by the equipment manager's EstadoConexao event and forwarded to every client.
    ''' </summary>
    Private Sub DispararEventoEstadoConexao(equipamentoId As Integer, conectado As Boolean) Handles m_gerenciamentoComunicacao.EstadoConexao
        DispararMetodoCallback(Sub(cb) cb.StatusConexaoEquipamento(equipamentoId, conectado))
    End Sub

    Private Sub DispararEventoEstadoConexaoHamster(tipo As Comunicacao.TipoBiometria, conectado As Boolean, nome As String) Handles m_gerenciamentoLeitores.EstadoConexao
        DispararMetodoCallback(Sub(cb) cb.StatusConexaoHamster(conectado, nome))
    End Sub

    Private Sub DispararEventoInformacoesEquipamento(dadosEquipamento As Comunicacao.DadosEquipamento)
        DispararMetodoCallback(Sub(cb) cb.InformacoesEquipamento(dadosEquipamento.Id, dadosEquipamento.Descricao, dadosEquipamento.Ip))
    End Sub

#End Region

#Region "[COMUNICACAO GERENCIAMENTO]"

    ''' <summary>
    ''' Errors raised by the equipment and reader managers are only logged here; nothing is reported
    ''' to clients or the gateway.
    ''' </summary>
    Private Sub TratarExcecaoComunicacao(ex As Exception) Handles m_gerenciamentoComunicacao.ErroComunicacao
        GravarErro(ex)
    End Sub

    Private Sub TratarExcecaoHamster(ex As Exception) Handles m_gerenciamentoLeitores.ErroComunicacao
        GravarErro(ex)
    End Sub

#End Region

#Region "[COMUNICACAO HUB]"

    ''' <summary>
    ''' "disconnect_permanently" stops the scheduling monitor, the automatic-send monitor and the
    ''' hub, and nothing here reconnects. "invalid_token" restarts the hub connection. Any other
    ''' code has no effect beyond the log line, which is written in every case.
    ''' </summary>
    Private Sub TratarExcecaoServidor(erro As String, mensagemErro As String)
        Select Case erro
            Case "disconnect_permanently"
                PararMonitoramentoAgendamentoComunicacao()
                PararMonitoramentoEnvioAutomatico()
                PararComunicacaoHub()
            Case "invalid_token"
                PararComunicacaoHub()
                ConectarHub()
        End Select

        GravarLogConexao($"{erro} - {mensagemErro}")
    End Sub

    ''' <summary>
    ''' A token failure is logged, but the POST is still attempted, and its own failure is also only
    ''' logged.
    ''' </summary>
    Private Sub EnviarListaEnviosAutomaticosProcessadosGateway(listaAgendamentosProcessadosId As List(Of Integer))
        Dim resultadoAutenticacao = RequisitarTokenAutenticacao()
        If resultadoAutenticacao.Erro Then
            GravarErro(New Exception(resultadoAutenticacao.MensagemErro))
        End If
        Dim resultado = m_requisicao.Post(Of Object, List(Of Integer))("EnvioAutomatico", listaAgendamentosProcessadosId, False, RequisicaoHttp.TipoConteudo.ApplicationJson)
        If resultado.Erro Then
            GravarErro(New Exception(resultado.MensagemErro))
        End If
    End Sub

#End Region

#Region "[ REQUISICOES GATEWAY ]"

    Private Sub EnviarListaPessoasEnviadas(equipamentoId As Integer, listaPessoasId As List(Of Integer))
        ' Each person id becomes one record carrying the equipment id and the local time at which
        ' the list is built.
        Dim listaPessoas = (From pessoaId In listaPessoasId
                            Select New With {.EquipamentoId = equipamentoId, .PessoaId = pessoaId, .DataHoraEnvio = Date.Now}).ToList

        Dim resultadoAutenticacao = RequisitarTokenAutenticacao()
        ' Unlike the logging-only calls, this one throws, so the caller sees both token and
        ' request failures.
        If resultadoAutenticacao.Erro Then Throw New Exception(resultadoAutenticacao.MensagemErro)

        ' The records are grouped by DividirListaParaEnvio with a size of 1000, and each group is
        ' posted separately. If the second group fails, the first group stays recorded on the
        ' gateway and the later groups are never sent.
        Dim grupoListaPessoas = DividirListaParaEnvio(listaPessoas, 1000)

        For Each listaPessoasGroup In grupoListaPessoas
            Dim resultado = m_requisicao.Post(Of Object, Object)("Pessoas/AtualizarPessoaEnvio", listaPessoasGroup, False, RequisicaoHttp.TipoConteudo.ApplicationJson)
            If resultado.Erro Then Throw New Exception(resultado.MensagemErro)
        Next
    End Sub

    ''' <summary>
    ''' Changes the caller's object before sending it: it marks the configuration as received and
    ''' stamps the computer name and service version. The PUT is keyed by the equipment id. Token
    ''' and request errors are logged, not thrown, so the caller goes on as if the update succeeded.
    ''' </summary>
    Private Sub EnviarConfiguracoesEquipamentoGateway(dados As Comunicacao.DadosEquipamento)
        dados.RecebeuConfiguracao = True
        dados.NomeComputador = BuscarNomeComputador()
        dados.VersaoServicoComunicacao = BuscarVersaoServicoComunicacao()

        Dim resultadoAutenticacao = RequisitarTokenAutenticacao()
        If resultadoAutenticacao.Erro Then
            GravarErro(New Exception(resultadoAutenticacao.MensagemErro))
        End If

        Dim resultado = m_requisicao.Put(Of Object, Comunicacao.DadosEquipamento)("Equipamentos", dados.Id, dados)
        If resultado.Erro Then
            GravarErro(New Exception(resultado.MensagemErro))
        End If
    End Sub

    ''' <summary>
    ''' The empregador data is PUT under its equipment id, and any failure is thrown to the caller.
    ''' </summary>
    Private Sub EnviarEmpregadorEquipamentoGateway(dados As Comunicacao.DadosEmpregador)
        Dim resultadoAutenticacao = RequisitarTokenAutenticacao()
        If resultadoAutenticacao.Erro Then
            Throw New Exception(resultadoAutenticacao.MensagemErro)
        End If
        Dim resultado = m_requisicao.Put(Of Object, Comunicacao.DadosEmpregador)("Empregador", dados.EquipamentoId, dados)
        If resultado.Erro Then
            Throw New Exception(resultado.MensagemErro)
        End If
    End Sub

    Private Sub EnviarDigitaisEquipamentoGateway(biometrias As List(Of Comunicacao.DadosPessoaBiometria), equipamentoId As Integer)
        Dim resultadoAutenticacao = RequisitarTokenAutenticacao()
        If resultadoAutenticacao.Erro Then
            Throw New Exception(resultadoAutenticacao.MensagemErro)
        End If
        ' The equipment id goes in the query string, while the biometric list is the JSON body.
        Dim resultado = m_requisicao.Post(Of Object, List(Of Comunicacao.DadosPessoaBiometria))($"PessoasBiometrias/SalvarListaBiometrias/?equipamentoId={equipamentoId}", biometrias, False, RequisicaoHttp.TipoConteudo.ApplicationJson)
        If resultado.Erro Then
            Throw New Exception(resultado.MensagemErro)
        End If
    End Sub

    Private Sub EnviarPessoasEquipamentoGateway(pessoasEquipamento As List(Of Comunicacao.DadosPessoa), equipamentoId As Integer)
        Dim resultadoAutenticacao = RequisitarTokenAutenticacao()
        If resultadoAutenticacao.Erro Then
            Throw New Exception(resultadoAutenticacao.MensagemErro)
        End If
        ' The equipment id and manterEstadoBanco=True go in the query string, and the people list
        ' is the JSON body.
        Dim resultado = m_requisicao.Post(Of Object, List(Of Comunicacao.DadosPessoa))($"Pessoas/SalvarPessoas/?equipamentoId={equipamentoId}&manterEstadoBanco=True", pessoasEquipamento, False, RequisicaoHttp.TipoConteudo.ApplicationJson)
        If resultado.Erro Then
            Throw New Exception(resultado.MensagemErro)
        End If
    End Sub

    ''' <summary>
    ''' The ids and the biometric type are wrapped in one DTO, which is sent as the body of a DELETE
    ''' request.
    ''' </summary>
    Private Sub ApagarDigitalEquipamentoGateway(listaPessoasIds As List(Of Integer), tipoBiometria As Comunicacao.TipoBiometria)
        Dim item As New ApagarDigitaisDTO With {
            .ListaPessoasIds = listaPessoasIds,
            .Tipo = tipoBiometria
        }

        Dim resultadoAutenticacao = RequisitarTokenAutenticacao()
        If resultadoAutenticacao.Erro Then
            Throw New Exception(resultadoAutenticacao.MensagemErro)
        End If
        Dim resultado = m_requisicao.Delete(Of Object, ApagarDigitaisDTO)($"PessoasBiometrias/ApagarDigitaisPessoa", item, False, Nothing)
        If resultado.Erro Then
            Throw New Exception(resultado.MensagemErro)
        End If
    End Sub

    ''' <summary>
    ''' The schedules are posted as one JSON list, and token or request failures are thrown to the
    ''' caller.
    ''' </summary>
    Private Sub EnviarHorariosEquipamentoGateway(equipamentoId As Integer, horarios As List(Of Comunicacao.DadosHorario))
        Dim resultadoAutenticacao = RequisitarTokenAutenticacao()
        If resultadoAutenticacao.Erro Then
            Throw New Exception(resultadoAutenticacao.MensagemErro)
        End If
        Dim resultado = m_requisicao.Post(Of Object, List(Of Comunicacao.DadosHorario))($"Horarios/SalvarHorarios", horarios, False, RequisicaoHttp.TipoConteudo.ApplicationJson)
        If resultado.Erro Then
            Throw New Exception(resultado.MensagemErro)
        End If
    End Sub

#End Region

End Class
