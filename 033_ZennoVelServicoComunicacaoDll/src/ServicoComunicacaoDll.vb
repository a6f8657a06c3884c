' Private helpers of the communication service, in two groups. The gateway helpers each call
' RequisitarTokenAutenticacao first, then make one GET, POST, PUT or DELETE through m_requisicao,
' and turn an error result into an Exception carrying its MensagemErro. The device helpers read
' and write per-device state in
' m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline, always while holding that
' dictionary as the lock. EnviarEmpregador and ReceberEmpregador combine both groups in a fixed
' order: claim the device, pause its communication, fetch gateway data, call the device instance,
' report completion, then resume, stamp the last communication time and release the device.
Imports System.ServiceModel
Imports System.Text
Imports Galnelia.Comunicacao
Imports ZennoVel.Estruturas

Partial Public Class ServicoComunicacao

#Region " DECLARAÇÃO "

    Implements IWcfServicoComunicacao

#End Region

#Region " MÉTODOS PRIVADOS "

    ''' <summary>
    ''' Sends offline records to the "Registros" endpoint in ascending Nsr order, split into several
    ''' posts. The first failed post throws, so blocks already posted stay sent and the later blocks
    ''' are never posted.
    ''' </summary>
    Private Sub EnviarListaRegistrosOfflineGateway(listaRegistros As List(Of DadosRegistroOffline))
        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        ' Sorting before the split lets each block hold a contiguous Nsr range, so the blocks can
        ' be ordered by their first element alone.
        Dim listaOrdenadoPorNsr = listaRegistros.OrderBy(Function(x) x.Nsr)
        ' The block size argument is 1000, so a call with 2500 records makes several posts rather
        ' than one large request.
        Dim listaRegistrosDivididos = ModuloGeral.DividirListaParaEnvio(listaOrdenadoPorNsr, 1000)
        ' The blocks are ordered by the Nsr of their first element. The null-conditional means an
        ' empty block gives a Nothing key, which sorts first, rather than throwing.
        Dim listaDivididaOrdenadoPorNsr = listaRegistrosDivididos.OrderBy(Function(x) x.FirstOrDefault()?.Nsr).ToList()

        For Each registros In listaDivididaOrdenadoPorNsr
            ' Each block is serialized as JSON and posted separately. The response body is typed
            ' as Object and is not read.
            Dim postRegistros As RequisicaoHttpResultado(Of Object) = m_requisicao.Post(Of Object, List(Of DadosRegistroOffline))("Registros", registros, False, RequisicaoHttp.TipoConteudo.ApplicationJson)
            If postRegistros.Erro Then
                Throw New Exception(postRegistros.MensagemErro)
            End If
        Next
    End Sub

    Private Sub EnviarEnviosAutomaticosProcessadosGateway(equipamentoId As Integer)
        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        ' Issues a DELETE on "EnvioAutomatico", keyed by the device id.
        Dim deleteAutomatico As RequisicaoHttpResultado(Of Object) = m_requisicao.Delete(Of Object, Integer)("EnvioAutomatico", equipamentoId)
        If deleteAutomatico.Erro Then
            Throw New Exception(deleteAutomatico.MensagemErro)
        End If
    End Sub

    ''' <summary>
    ''' The payload's Id is the device id, while the agendamentoId goes into the route of the PUT.
    ''' </summary>
    Private Sub EnviarUltimaExecucaoTarefaGateway(agendamentoId As Integer, equipamentoId As Integer)
        ' UltimaExecucao is local time taken when the payload is built, before the token request
        ' and the PUT.
        Dim dadosSalvar = New With {
            .Id = equipamentoId,
            .UltimaExecucao = Date.Now
        }

        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim putAgendamento As RequisicaoHttpResultado(Of Object) = m_requisicao.Put(Of Object, Object)("AgendamentoComunicacao/SalvarUltimaExecucao", agendamentoId, dadosSalvar)
        If putAgendamento.Erro Then
            Throw New Exception(putAgendamento.MensagemErro)
        End If
    End Sub

    Private Function RequisitarListaEnviosAutomatico(equipamentoId As Integer) As IEnumerable(Of DadosEnvioAutomatico)
        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim envios As RequisicaoHttpResultado(Of IEnumerable(Of DadosEnvioAutomatico))
        envios = m_requisicao.Get(Of IEnumerable(Of DadosEnvioAutomatico))("EnvioAutomatico/ListarEnviosAutomaticos", equipamentoId)

        If envios.Erro Then
            Throw New Exception(envios.MensagemErro)
        End If

        Return envios.Conteudo
    End Function

    Private Function RequisitarDadosEquipamento(id As Integer) As DadosEquipamento
        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim dados As RequisicaoHttpResultado(Of DadosEquipamento)
        ' The extra argument "enviarConfiguracao=1" is passed with the id on every device lookup.
        dados = m_requisicao.Get(Of DadosEquipamento)("Equipamentos/ObterDadosEquipamento", id, "enviarConfiguracao=1")

        If dados.Erro Then
            Throw New Exception(dados.MensagemErro)
        End If

        Return dados.Conteudo
    End Function

    Private Function RequisitarDadosEmpregador(id As Integer) As DadosEmpregador
        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        ' The id is passed through unchanged. EnviarEmpregador calls this with the device id.
        Dim empregador = m_requisicao.Get(Of DadosEmpregador)("Empregador/", id)
        If empregador.Erro Then
            Throw New Exception(empregador.MensagemErro)
        End If

        Return empregador.Conteudo
    End Function

    Private Function RequisitarDadosHorarios() As List(Of DadosHorario)
        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        ' No parameters are sent; the full schedule item list comes back as a List(Of
        ' DadosHorario).
        Dim listaHorarios = m_requisicao.Get(Of List(Of DadosHorario))("Horarios/ObterListaHorariosItens")
        If listaHorarios.Erro Then
            Throw New Exception(listaHorarios.MensagemErro)
        End If

        Return listaHorarios.Conteudo
    End Function

    Private Function RequisitarDadosNiveis() As List(Of DadosNiveis)
        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim listaNiveis = m_requisicao.Get(Of List(Of DadosNiveis))("Niveis/ObterListaNiveisItens")
        If listaNiveis.Erro Then
            Throw New Exception(listaNiveis.MensagemErro)
        End If

        Return listaNiveis.Conteudo
    End Function

    ''' <summary>
    ''' Builds a two-flag query string. Convert.ToByte(Boolean) gives 1 for True and 0 for False, so
    ''' (True, False) becomes
    ''' "?naoEnviarEstadoBloqueado=1&amp;somenteVerificarBiometriaDesmarcado=0".
    ''' </summary>
    Private Function RequisitarDadosPessoas(naoEnviarBloqueados As Boolean, verificarBiometriaDesmarcado As Boolean) As List(Of DadosPessoa)

        Dim strQueryString As New StringBuilder()
        strQueryString.Append("?naoEnviarEstadoBloqueado=")
        strQueryString.Append(Convert.ToByte(naoEnviarBloqueados))
        strQueryString.Append("&somenteVerificarBiometriaDesmarcado=")
        strQueryString.Append(Convert.ToByte(verificarBiometriaDesmarcado))

        ' The token is requested only after the query string is built; building it makes no
        ' network call.
        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim pessoas As RequisicaoHttpResultado(Of List(Of DadosPessoa))
        pessoas = m_requisicao.Get(Of List(Of DadosPessoa))("Pessoas", strQueryString.ToString())

        If pessoas.Erro Then
            Throw New Exception(pessoas.MensagemErro)
        End If

        Return pessoas.Conteudo
    End Function

    Private Function RequisitarDadosConfiguracoesExportacaoArquivo(id As Integer) As DadosConfiguracoesExportacaoArquivo
        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim dados = m_requisicao.Get(Of DadosConfiguracoesExportacaoArquivo)("ConfiguracoesExportacaoArquivo/", id)
        If dados.Erro Then
            Throw New Exception(dados.MensagemErro)
        End If
        Return dados.Conteudo
    End Function

    ''' <summary>
    ''' Fetches people in batches of at most 100 ids and concatenates the replies in batch order. An
    ''' empty id list sends no request and returns an empty list.
    ''' </summary>
    Private Function RequisitarDadosListaPessoas(listaIds As List(Of String)) As List(Of DadosPessoa)
        Dim listaRetorno As New List(Of DadosPessoa)

        ' Pairs each id with its zero-based position so the batch number can be computed from the
        ' position.
        Dim listaIdIndices = listaIds.Select(Function(valor, indice) New With {.Valor = valor, .Indice = indice})

        ' Integer division by 100 gives the batch key. For 250 ids the keys are 0 (positions
        ' 0–99), 1 (100–199) and 2 (200–249), giving three requests of 100, 100 and 50 ids.
        ' GroupBy keeps the keys in order of first appearance, so batches go out in input order.
        Dim listaGrupoIds = listaIdIndices.GroupBy(Function(x) x.Indice \ 100).Select(Function(x) x.Select(Function(y) y.Valor))

        For Each listaIdsSelected As IEnumerable(Of String) In listaGrupoIds
            ' A failure in any batch throws out of this loop, and people already gathered from
            ' earlier batches are discarded.
            Dim listaPessoas As List(Of DadosPessoa) = FazerRequisicaoListaPessoas(listaIdsSelected)

            For Each pessoa In listaPessoas
                listaRetorno.Add(pessoa)
            Next
        Next

        Return listaRetorno
    End Function

    ''' <summary>
    ''' Builds a repeated-key query such as "?id=7&amp;id=9" from the ids, which are appended
    ''' exactly as given.
    ''' </summary>
    Private Function FazerRequisicaoListaPessoas(listaIds As IEnumerable(Of String)) As List(Of DadosPessoa)
        Dim strId As New StringBuilder()
        strId.Clear()
        strId.Append("?")

        For Each id In listaIds
            strId.Append("id=")
            strId.Append(id)
            strId.Append("&")
        Next

        ' Drops the last character, the trailing "&". With no ids the builder holds only "?", so
        ' removing it leaves an empty query string.
        strId.Remove(strId.Length - 1, 1)

        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim pessoas = m_requisicao.Get(Of List(Of DadosPessoa))("Pessoas/ObterListaPessoasIdentificadores", strId.ToString)

        If pessoas.Erro Then
            Throw New Exception(pessoas.MensagemErro)
        End If

        Return pessoas.Conteudo
    End Function

    ''' <summary>
    ''' Same pattern as FazerRequisicaoListaPessoas, but each value goes under the key "n" and is
    ''' sent to the PIS lookup endpoint; ["1","2"] gives "?n=1&amp;n=2".
    ''' </summary>
    Private Function FazerRequisicaoListaPessoasPorPis(listaPis As IEnumerable(Of String)) As List(Of DadosPessoa)
        Dim strPis As New StringBuilder()
        strPis.Clear()
        strPis.Append("?")

        For Each pis In listaPis
            strPis.Append("n=")
            strPis.Append(pis)
            strPis.Append("&")
        Next

        ' As in the other list builders, this strips the trailing "&", or the lone "?" when the
        ' input is empty.
        strPis.Remove(strPis.Length - 1, 1)

        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim pessoas = m_requisicao.Get(Of List(Of DadosPessoa))("Pessoas/ObterListaPessoasPorPis", strPis.ToString)

        If pessoas.Erro Then
            Throw New Exception(pessoas.MensagemErro)
        End If

        Return pessoas.Conteudo
    End Function

    ''' <summary>
    ''' Same query shape as the PIS lookup, with key "n", but the request goes to the CPF endpoint.
    ''' </summary>
    Private Function FazerRequisicaoListaPessoasPorCpf(listaCpf As IEnumerable(Of String)) As List(Of DadosPessoa)
        Dim strCpf As New StringBuilder()
        strCpf.Clear()
        strCpf.Append("?")

        For Each cpf In listaCpf
            strCpf.Append("n=")
            strCpf.Append(cpf)
            strCpf.Append("&")
        Next

        strCpf.Remove(strCpf.Length - 1, 1)

        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim pessoas = m_requisicao.Get(Of List(Of DadosPessoa))("Pessoas/ObterListaPessoasPorCpf", strCpf.ToString)

        If pessoas.Erro Then
            Throw New Exception(pessoas.MensagemErro)
        End If

        Return pessoas.Conteudo
    End Function

    ''' <summary>
    ''' Same query shape again, with key "n", sent to the identifier endpoint. The builder keeps the
    ''' name strCpf here although it holds identifiers.
    ''' </summary>
    Private Function FazerRequisicaoListaPessoasPorIdentificador(listaIdentificadores As IEnumerable(Of String)) As List(Of DadosPessoa)
        Dim strCpf As New StringBuilder()
        strCpf.Clear()
        strCpf.Append("?")

        For Each identificador In listaIdentificadores
            strCpf.Append("n=")
            strCpf.Append(identificador)
            strCpf.Append("&")
        Next

        strCpf.Remove(strCpf.Length - 1, 1)

        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim pessoas = m_requisicao.Get(Of List(Of DadosPessoa))("Pessoas/ObterListaPessoasPorIdentificador", strCpf.ToString)

        If pessoas.Erro Then
            Throw New Exception(pessoas.MensagemErro)
        End If

        Return pessoas.Conteudo
    End Function

    ''' <summary>
    ''' Prefixes the exception text with a translated "communication error" phrase and ": ". The
    ''' exception's own Message is added untranslated.
    ''' </summary>
    Private Function MontarMensagemErroComunicacao(excecao As Exception) As String
        Dim str As New StringBuilder()

        ' The two False arguments are passed unchanged to TraduzPalavra, as at every call to it
        ' here.
        str.Append(m_traducao.TraduzPalavra("Houve um erro na comunicação", False, False))
        str.Append(": ")
        str.Append(excecao.Message)

        Return str.ToString()
    End Function

    ''' <summary>
    ''' Asks the gateway whether automatic sends exist for a device and returns its Boolean reply;
    ''' device 5 produces the query "?id=5".
    ''' </summary>
    Private Function ExisteEnvioAutomaticoCadastrado(equipamentoId As Integer) As Boolean
        Dim str As New StringBuilder()

        str.Append("?")
        str.Append("id=")
        str.Append(equipamentoId)

        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim existeEnvioAutomatico = m_requisicao.Get(Of Boolean)("EnvioAutomatico/VerificarExisteEnvioAutomatico", str.ToString())
        If existeEnvioAutomatico.Erro Then
            Throw New Exception(existeEnvioAutomatico.MensagemErro)
        End If

        Return existeEnvioAutomatico.Conteudo
    End Function

    ''' <summary>
    ''' The data argument is appended verbatim after "?data=", so the caller must supply it in the
    ''' form the endpoint expects.
    ''' </summary>
    Private Function BuscarAgendamentosComunicacaoCadastrados(data As String) As IEnumerable(Of AgendamentoComunicacaoEquipamentosDTO)
        Dim jsonQueryString As New StringBuilder()

        jsonQueryString.Append("?")
        jsonQueryString.Append("data=")
        jsonQueryString.Append(data)

        Dim requisicaoAutenticacao = RequisitarTokenAutenticacao()
        If requisicaoAutenticacao.Erro Then
            Throw New Exception(requisicaoAutenticacao.MensagemErro)
        End If

        Dim listaAgendamentos As RequisicaoHttpResultado(Of IEnumerable(Of AgendamentoComunicacaoEquipamentosDTO))
        listaAgendamentos = m_requisicao.Get(Of IEnumerable(Of AgendamentoComunicacaoEquipamentosDTO))("AgendamentoComunicacao/ObterListaAgendamentosComunicacaoCorrente", jsonQueryString.ToString())

        If listaAgendamentos.Erro Then
            Throw New Exception(listaAgendamentos.MensagemErro)
        End If

        Return listaAgendamentos.Conteudo
    End Function

    Private Sub AtualizarDataUltimaComunicacao(equipamentoId As Integer)
        ' Locks on the dictionary object itself. This is the same lock the busy-flag helpers take,
        ' so this write cannot interleave with them.
        SyncLock m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline
            ' A device absent from the dictionary is skipped silently, with no error.
            If m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline.ContainsKey(equipamentoId) Then
                m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline(equipamentoId).DataUltimaComunicacao = Now()
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Sets the busy flag and the current task together under the lock. The tarefa parameter
    ''' defaults to 0 when omitted.
    ''' </summary>
    Private Sub IndicarEquipamentoComunicando(equipamentoId As Integer, comunicando As Boolean, Optional tarefa As TipoTarefa = 0)
        SyncLock m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline
            If m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline.ContainsKey(equipamentoId) Then
                m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline(equipamentoId).EstaComunicando = comunicando
                m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline(equipamentoId).Tarefa = tarefa
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Returns True and sends the busy message as the task result when the device is already
    ''' communicating. The caller must then stop. Otherwise it returns False, and a free device is
    ''' marked busy with this task under the same lock; a device missing from the dictionary goes
    ''' ahead too.
    ''' </summary>
    Private Function VerificarComunicacaoEmAndamento(equipamentoId As Integer, tarefa As TipoTarefa) As Boolean
        ' Declared outside the lock so the message can be used after the lock is released.
        Dim mensagem As String
        SyncLock m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline
            If Not m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline.ContainsKey(equipamentoId) Then
                Return False
            End If

            Dim configuracao = m_gerenciamentoComunicacao.DicionarioConfiguracoesEquipamentosOnline(equipamentoId)
            If Not configuracao.EstaComunicando Then
                configuracao.EstaComunicando = True
                configuracao.Tarefa = tarefa
                Return False
            End If

            ' The message names the task already running on the device, configuracao.Tarefa, not
            ' the task that was just requested.
            mensagem = m_traducao.TraduzPalavra("Este equipamento está efetuando uma comunicação", False, False) & ": " & m_traducao.TraduzPalavra(Estruturas.ModuloGeral.RetornarDescricaoValorEnum(configuracao.Tarefa), False, False).ToLower & ". " & m_traducao.TraduzPalavra("Tente novamente dentro de alguns instantes.", False, False)
        End SyncLock

        ' The gateway is notified only after the lock is released, so the notification never runs
        ' while the dictionary is locked. It is reported under the requested task.
        InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, mensagem)
        Return True
    End Function

    ''' <summary>
    ''' Pushes configuration to the device only when the gateway data says it has not yet been
    ''' received, and then reports that configuration to the gateway.
    ''' </summary>
    Private Sub DeveReceberConfiguracoes(equipamento As IEquipamento, dados As DadosEquipamento)
        If dados.RecebeuConfiguracao = False Then
            Try
                ' A device type that throws NotImplementedException here is treated as having
                ' nothing to load, and the gateway report still follows. Any other exception
                ' propagates and skips the gateway report.
                equipamento.ReceberConfiguracoes(dados)
            Catch ex As NotImplementedException

            End Try

            EnviarConfiguracoesEquipamentoGateway(dados)
        End If
    End Sub

    Private Sub ApagarDigitais(dadosEquipamento As DadosEquipamento, biometrias As List(Of DadosPessoaBiometria))
        ' Each person id appears once, even when a person has several biometric records.
        Dim pessoasIds = biometrias.Select(Function(x) x.PessoaId).Distinct.ToList

        ' For these four device models, both fingerprint and facial data are deleted for every
        ' person, whatever types the records carry.
        If dadosEquipamento.Tipo = EquipamentoModelo.TipoEquipamento.ControlID_iDFace_Max OrElse dadosEquipamento.Tipo = EquipamentoModelo.TipoEquipamento.ControlID_iDFace OrElse dadosEquipamento.Tipo = EquipamentoModelo.TipoEquipamento.Control_iClass OrElse dadosEquipamento.Tipo = EquipamentoModelo.TipoEquipamento.ControlID_iDFlex Then
            ApagarDigitalEquipamentoGateway(pessoasIds, TipoBiometria.Digital)
            ApagarDigitalEquipamentoGateway(pessoasIds, TipoBiometria.Facial)
        Else
            ' Other models use the type of the first record for the whole list, so mixed types are
            ' not handled separately. An empty list makes First throw InvalidOperationException.
            Dim tipoBiometria As TipoBiometria = biometrias.Select(Function(x) x.Tipo).First
            ApagarDigitalEquipamentoGateway(pessoasIds, tipoBiometria)
        End If
    End Sub

    Private Sub EnviarEmpregador(equipamentoId As Integer)
        ' When another task holds the device, the busy message has already been reported, so the
        ' method just leaves.
        If VerificarComunicacaoEmAndamento(equipamentoId, TipoTarefa.EnviarEmpregador) Then
            Exit Sub
        End If

        ' The device was already marked busy in VerificarComunicacaoEmAndamento. A device missing
        ' from the dictionary is also let through there, and for it this call does nothing.
        IndicarEquipamentoComunicando(equipamentoId, True, TipoTarefa.EnviarEmpregador)
        ' Pauses the device's regular communication so this task can talk to it. The matching
        ' ContinuarComunicacao follows the Try block.
        m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)
        Try
            Dim dados = RequisitarDadosEquipamento(equipamentoId)
            ' The employer is requested with the device id.
            Dim empregador = RequisitarDadosEmpregador(equipamentoId)
            DispararEventoInformacoesEquipamento(dados)
            ' The equipment data is used to look up the device instance that receives the employer
            ' data.
            m_gerenciamentoComunicacao.BuscarInstanciaEquipamentoRep(dados).EnviarEmpregador(dados, empregador)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.EnviarEmpregador, "")
        Catch ex As ComunicacaoException
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.EnviarEmpregador, m_traducao.TraduzPalavra(ex.Message, False, False))
        Catch ex As Exception
            ModuloGeral.GravarErro(ex)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.EnviarEmpregador, MontarMensagemErroComunicacao(ex))
        End Try
        ' These three steps run after both success and a caught failure, so the device is resumed,
        ' stamped and released in either case.
        m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)
        AtualizarDataUltimaComunicacao(equipamentoId)
        IndicarEquipamentoComunicando(equipamentoId, False, TipoTarefa.EnviarEmpregador)
    End Sub

    ''' <summary>
    ''' Mirrors EnviarEmpregador in the other direction. It reads the employer from the device and
    ''' sends it to the gateway, using the same claim, pause, report and release sequence.
    ''' </summary>
    Private Sub ReceberEmpregador(equipamentoId As Integer)
        If VerificarComunicacaoEmAndamento(equipamentoId, TipoTarefa.ReceberEmpregador) Then
            Exit Sub
        End If

        IndicarEquipamentoComunicando(equipamentoId, True, TipoTarefa.ReceberEmpregador)

        m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)
        Try
            Dim dados = RequisitarDadosEquipamento(equipamentoId)
            DispararEventoInformacoesEquipamento(dados)
            ' The device instance is looked up from the equipment data fetched on the line before,
            ' and it returns the employer it holds.
            Dim empregador = m_gerenciamentoComunicacao.BuscarInstanciaEquipamentoRep(dados).ReceberEmpregador(dados)
            ' If this gateway send fails, the catch blocks below report the failure instead of
            ' success.
            EnviarEmpregadorEquipamentoGateway(empregador)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberEmpregador, "")
        Catch ex As ComunicacaoException
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberEmpregador, m_traducao.TraduzPalavra(ex.Message, False, False))
        Catch ex As Exception
            ModuloGeral.GravarErro(ex)
            InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberEmpregador, MontarMensagemErroComunicacao(ex))
        End Try
        ' As in EnviarEmpregador, communication resumes, the timestamp is updated and the busy
        ' flag is cleared whatever the outcome.
        m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)
        AtualizarDataUltimaComunicacao(equipamentoId)
        IndicarEquipamentoComunicando(equipamentoId, False, TipoTarefa.ReceberEmpregador)
    End Sub

#End Region

End Class
