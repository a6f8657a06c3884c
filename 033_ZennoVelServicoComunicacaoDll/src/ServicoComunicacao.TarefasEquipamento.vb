' Runs one-off tasks against a device and converts punch-record text files. The task methods share
' one sequence. Each first checks whether a communication is already running for the device and
' task, marks the device busy and pauses its routine communication. It then loads the device data,
' raises the info event, gets the device instance, does the work and reports the outcome to the
' gateway. Finally it resumes communication, updates the last-communication date and clears the
' busy flag. A separate group of functions reads AFD or gateway-layout punch lines, merges them
' with in-memory records by NSR, and reads or writes punch files.
Imports System.IO
Imports Galnelia.Comunicacao
Imports ZennoVel.Estruturas
Imports Galnelia.Traducao

Partial Public Class ServicoComunicacao
    Implements IWcfServicoComunicacao

    ''' <summary>
    ''' Reads the configuration stored on the device and forwards it to the gateway through
    ''' EnviarConfiguracoesEquipamentoGateway.
    ''' </summary>
    Private Sub ReceberConfiguracoes(equipamentoId As Integer)
        Dim tarefa As TipoTarefa = TipoTarefa.ReceberConfigs

        ' When a communication for this device and task is already running, the whole method does
        ' nothing and sends no completion report.
        If Not VerificarComunicacaoEmAndamento(equipamentoId, tarefa) Then
            IndicarEquipamentoComunicando(equipamentoId, True, tarefa)
            ' Routine communication is paused before the device is touched. ContinuarComunicacao
            ' after the Try undoes this.
            m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)

            Try
                Dim dadosEquipamento = RequisitarDadosEquipamento(equipamentoId)

                DispararEventoInformacoesEquipamento(dadosEquipamento)

                Dim equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dadosEquipamento)

                equipamento.ReceberConfiguracoes(dadosEquipamento)

                EnviarConfiguracoesEquipamentoGateway(dadosEquipamento)

                ' An empty message tells the gateway the task succeeded. The catch blocks pass a
                ' non-empty error text instead.
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberConfigs, "")
            Catch ex As ComunicacaoException
                ' Communication errors carry a text that is run through translation before it
                ' reaches the gateway.
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberConfigs, m_traducao.TraduzPalavra(ex.Message, False, False))
            Catch ex As Exception
                ' Any other exception is logged, and the gateway gets the text built by
                ' MontarMensagemErroComunicacao.
                ModuloGeral.GravarErro(ex)

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ReceberConfigs, MontarMensagemErroComunicacao(ex))
            End Try

            ' This sits outside the Try, so the catch blocks let it run after a failed task as
            ' well as a successful one.
            m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

            ' The last-communication date is updated even when the task ended in an error.
            AtualizarDataUltimaComunicacao(equipamentoId)
            IndicarEquipamentoComunicando(equipamentoId, False, tarefa)
        End If
    End Sub

    ''' <summary>
    ''' Pushes the configuration to the device. It follows the same guard, pause and report sequence
    ''' as ReceberConfiguracoes, but forwards nothing to the gateway.
    ''' </summary>
    Private Sub EnviarConfiguracoes(equipamentoId As Integer)
        Dim tarefa As TipoTarefa = TipoTarefa.EnviarConfigs

        If Not VerificarComunicacaoEmAndamento(equipamentoId, tarefa) Then
            IndicarEquipamentoComunicando(equipamentoId, True, tarefa)
            m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)

            Try
                Dim dadosEquipamento = RequisitarDadosEquipamento(equipamentoId)

                DispararEventoInformacoesEquipamento(dadosEquipamento)

                Dim equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dadosEquipamento)

                equipamento.EnviarConfiguracoes(dadosEquipamento)

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.EnviarConfigs, "")
            Catch ex As ComunicacaoException
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.EnviarConfigs, m_traducao.TraduzPalavra(ex.Message, False, False))
            Catch ex As Exception
                ModuloGeral.GravarErro(ex)

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.EnviarConfigs, MontarMensagemErroComunicacao(ex))
            End Try

            m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

            AtualizarDataUltimaComunicacao(equipamentoId)
            IndicarEquipamentoComunicando(equipamentoId, False, tarefa)
        End If
    End Sub

    ''' <summary>
    ''' The task type comes from the caller, so the same routine serves every task kind that sets
    ''' the device clock.
    ''' </summary>
    Private Sub EnviarDataHora(equipamentoId As Integer, tarefa As TipoTarefa)
        If Not VerificarComunicacaoEmAndamento(equipamentoId, tarefa) Then
            IndicarEquipamentoComunicando(equipamentoId, True, tarefa)
            m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)

            Try
                ' The translated progress message is raised before the device data is requested,
                ' so the user sees activity even if the request fails.
                DispararEventoMensagem(equipamentoId, New MensagemComunicacao(m_traducao.TraduzPalavra("Enviando data e hora", False, False) & "...", tarefa, MensagemComunicacao.TipoMensagem.Andamento))

                Dim dadosEquipamento = RequisitarDadosEquipamento(equipamentoId)

                DispararEventoInformacoesEquipamento(dadosEquipamento)

                Dim equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dadosEquipamento)

                ' DeveReceberConfiguracoes runs with the instance and its data before the date and
                ' time are sent.
                DeveReceberConfiguracoes(equipamento, dadosEquipamento)

                equipamento.EnviarDataHora(dadosEquipamento)

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, "")
            Catch ex As ComunicacaoException
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, m_traducao.TraduzPalavra(ex.Message, False, False))
            Catch ex As Exception
                ModuloGeral.GravarErro(ex)

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, MontarMensagemErroComunicacao(ex))
            End Try

            m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

            AtualizarDataUltimaComunicacao(equipamentoId)
            IndicarEquipamentoComunicando(equipamentoId, False, tarefa)
        End If
    End Sub

    ''' <summary>
    ''' These three are declared outside the Try so the cleanup after it can tell whether a device
    ''' instance was obtained.
    ''' </summary>
    Private Sub EnviarPessoas(equipamentoId As Integer, pessoas As List(Of DadosPessoa), ehManutencaoPessoas As Boolean, tarefa As TipoTarefa)
        Dim equipamento As IEquipamento = Nothing
        Dim equipamentoUrep As IEquipamentoBiometrico = Nothing
        Dim dadosEmpregador As DadosEmpregador = Nothing

        If Not VerificarComunicacaoEmAndamento(equipamentoId, tarefa) Then
            IndicarEquipamentoComunicando(equipamentoId, True, tarefa)
            m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)

            Try
                Dim dadosEquipamento = RequisitarDadosEquipamento(equipamentoId)

                ' Schedules and levels are fetched for every device and passed along with the
                ' people.
                Dim listaHorarios = RequisitarDadosHorarios()
                Dim listaNiveis = RequisitarDadosNiveis()

                Dim equipamentoModelo As New EquipamentoModelo()

                ' Employer data is only requested for models that EnviaPessoasComEmpregador
                ' accepts. For the rest it stays Nothing inside DadosEnvioPessoas.
                If equipamentoModelo.EnviaPessoasComEmpregador(dadosEquipamento.Tipo) Then
                    dadosEmpregador = RequisitarDadosEmpregador(equipamentoId)
                End If

                DispararEventoInformacoesEquipamento(dadosEquipamento)

                equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dadosEquipamento)
                ' Device messages are re-raised through DispararEventoMensagem while the transfer
                ' runs. The handler is removed after the Try so it does not pile up across calls.
                AddHandler equipamento.Mensagem, AddressOf DispararEventoMensagem

                DeveReceberConfiguracoes(equipamento, dadosEquipamento)

                equipamento.EnviarPessoasHorarios(New DadosEnvioPessoas() With {
                    .dadosEmpregador = dadosEmpregador,
                    .dadosEquipamento = dadosEquipamento,
                    .ehManutencaoPessoas = ehManutencaoPessoas,
                    .listaHorarios = listaHorarios,
                    .listaNiveis = listaNiveis,
                    .listaPessoas = pessoas,
                    .tarefa = tarefa
                })

                ' In maintenance mode, fingerprints are also sent when the model has a biometric
                ' instance. Otherwise the gateway is told that the automatic sends were processed.
                If ehManutencaoPessoas Then
                    equipamentoUrep = m_gerenciamentoComunicacao.BuscarInstanciaEquipamentoBiometrico(dadosEquipamento)

                    If equipamentoUrep IsNot Nothing Then
                        equipamentoUrep.EnviarDigitais(dadosEquipamento, pessoas, tarefa)
                    End If
                Else
                    EnviarEnviosAutomaticosProcessadosGateway(equipamentoId)
                End If

                ' The Ids of every person in the input list are reported as sent, in both branches
                ' above.
                EnviarListaPessoasEnviadas(equipamentoId, (From x In pessoas Select x.Id).ToList())

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, "")
            Catch ex As ComunicacaoException
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, m_traducao.TraduzPalavra(ex.Message, False, False))
            Catch ex As PessoasException
                ' People errors are forwarded with their message as is, without translation.
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, ex.Message)
            Catch ex As Exception
                ModuloGeral.GravarErro(ex)

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, MontarMensagemErroComunicacao(ex))
            End Try

            ' The instance is Nothing when the failure happened before BuscarInstanciaEquipamento
            ' returned, so removing the handler is guarded.
            If equipamento IsNot Nothing Then
                RemoveHandler equipamento.Mensagem, AddressOf DispararEventoMensagem
            End If

            m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

            AtualizarDataUltimaComunicacao(equipamentoId)
            IndicarEquipamentoComunicando(equipamentoId, False, tarefa)
        End If
    End Sub

    ''' <summary>
    ''' Downloads people and schedules from the device to the gateway. For biometric models it then
    ''' downloads fingerprints for those people.
    ''' </summary>
    Private Sub ReceberPessoas(equipamentoId As Integer, tarefa As TipoTarefa)
        Dim equipamento As IEquipamento = Nothing

        If Not VerificarComunicacaoEmAndamento(equipamentoId, tarefa) Then
            IndicarEquipamentoComunicando(equipamentoId, True, tarefa)
            m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)

            Try
                Dim dadosEquipamento = RequisitarDadosEquipamento(equipamentoId)

                DispararEventoInformacoesEquipamento(dadosEquipamento)

                equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dadosEquipamento)
                AddHandler equipamento.Mensagem, AddressOf DispararEventoMensagem

                DeveReceberConfiguracoes(equipamento, dadosEquipamento)

                ' People are read before schedules. Each list is forwarded only when it is
                ' non-empty.
                Dim pessoas = equipamento.ListarPessoas(dadosEquipamento, tarefa)
                Dim horarios = equipamento.ReceberDadosHorarios()

                If horarios.Count > 0 Then
                    EnviarHorariosEquipamentoGateway(equipamentoId, horarios)
                End If

                If pessoas.Count > 0 Then
                    EnviarPessoasEquipamentoGateway(pessoas, equipamentoId)

                    ' Fingerprints are only handled when at least one person was read and the
                    ' model has a biometric instance.
                    Dim equipamentoBio = m_gerenciamentoComunicacao.BuscarInstanciaEquipamentoBiometrico(dadosEquipamento)

                    If equipamentoBio IsNot Nothing Then
                        Dim equipamentoModelo As New EquipamentoModelo()

                        Dim equipamentoUsaCpf = equipamentoModelo.EhEquipamentoUsaCPF(dadosEquipamento.Tipo)
                        Dim equipamentoREP = equipamentoModelo.EhEquipamentoREP(dadosEquipamento.Tipo)

                        Dim identificadoresPessoas As List(Of String)

                        ' CPF is checked first, so a model that both uses CPF and is a REP is
                        ' keyed by CPF rather than PIS. Models that are neither use
                        ' NumeroIdentificador.
                        If equipamentoUsaCpf Then
                            identificadoresPessoas = (From x In pessoas Select x.Cpf).ToList()
                        ElseIf equipamentoREP Then
                            identificadoresPessoas = (From x In pessoas Select x.Pis).ToList()
                        Else
                            identificadoresPessoas = (From x In pessoas Select x.NumeroIdentificador).ToList()
                        End If

                        ' The identifiers are matched against registered people, and only the
                        ' matches are passed to ReceberDigitais.
                        Dim pessoasComDigitais = BuscarListaPessoasPorMatriculaOuPisOuCpf(equipamentoId, identificadoresPessoas, dadosEquipamento)

                        Dim digitais = equipamentoBio.ReceberDigitais(dadosEquipamento, pessoasComDigitais, tarefa)

                        If digitais.Count > 0 Then
                            ' For flagged models, the templates the gateway holds for these people
                            ' are erased before the ones just read are sent, so these replace them.
                            If (New EquipamentoModelo()).DeveApagarDigitaisReceber(dadosEquipamento.Tipo) Then
                                ApagarDigitais(dadosEquipamento, digitais)
                            End If

                            EnviarDigitaisEquipamentoGateway(digitais, equipamentoId)
                        End If
                    End If
                End If

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, "")
            Catch ex As ComunicacaoException
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, m_traducao.TraduzPalavra(ex.Message, False, False))
            Catch ex As PessoasException
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, ex.Message)
            Catch ex As Exception
                ModuloGeral.GravarErro(ex)

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, MontarMensagemErroComunicacao(ex))
            End Try

            If equipamento IsNot Nothing Then
                RemoveHandler equipamento.Mensagem, AddressOf DispararEventoMensagem
            End If

            m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

            AtualizarDataUltimaComunicacao(equipamentoId)
            IndicarEquipamentoComunicando(equipamentoId, False, tarefa)
        End If
    End Sub

    ''' <summary>
    ''' Merges punch lines already in a file with newly read records and returns the combined list,
    ''' or an empty list when nothing newer exists. For example, if the file's last NSR is 120 and
    ''' the new records run 118 to 125, the result is the parsed file lines followed by records 121
    ''' to 125. If the newest record is 120, the result is empty.
    ''' </summary>
    Private Function AdicionarRegistros(listaNovosRegistros As List(Of DadosRegistroOffline), registrosTexto As List(Of String), dadosEquipamento As DadosEquipamento,
                                        formato As DadosConfiguracoesExportacaoArquivo.TipoFormato, equipamentoUsaCpf As Boolean) As List(Of DadosRegistroOffline)
        ' With no file lines, the new records are returned untouched. Nothing is parsed or
        ' filtered.
        If registrosTexto.Count <= 0 Then
            Return listaNovosRegistros
        End If

        Dim nsrUltimoRegistro As Integer = 0

        ' The header and trailer are removed from the caller's own list, since only the reference
        ' is passed.
        RemoverCabecalhoERodape(registrosTexto)

        ' If only a header and trailer were present, the NSR stays 0, so every new record with a
        ' positive NSR is kept.
        If registrosTexto.Count > 0 Then
            If formato = DadosConfiguracoesExportacaoArquivo.TipoFormato.Gateway Then
                ' Gateway layout lines hold the NSR in 12 characters at offset 264. AFD lines hold it
                ' in the first 9 characters.
                nsrUltimoRegistro = CType(registrosTexto.Last().Substring(264, 12), Integer)
            Else
                nsrUltimoRegistro = CType(registrosTexto.Last().Substring(0, 9), Integer)
            End If
        End If

        Dim listaFinal As New List(Of DadosRegistroOffline)

        ' The list of new records must not be empty, because Last throws on an empty list. Only
        ' its final element is compared, so the records are expected in ascending NSR order.
        Dim ultimaMarcacaoMemoria = listaNovosRegistros.Last()

        If ultimaMarcacaoMemoria.Nsr > nsrUltimoRegistro Then
            ' Records already covered by the file are dropped. Only NSRs above the file's last one
            ' remain.
            listaNovosRegistros = (From x In listaNovosRegistros Where x.Nsr > nsrUltimoRegistro).ToList()
            For Each registroTexto In registrosTexto
                Dim dados = ConverterParaDadosRegistroOffline(registroTexto, dadosEquipamento, formato, equipamentoUsaCpf)
                listaFinal.Add(dados)
            Next

            listaFinal.AddRange(listaNovosRegistros)
        End If

        Return listaFinal
    End Function

    ''' <summary>
    ''' Removes in place an AFD header, recognised by "1" at position 9 of the first line, and a
    ''' trailer whose first nine characters are all nines. The list must have at least one line, and
    ''' the first line at least ten characters.
    ''' </summary>
    Private Sub RemoverCabecalhoERodape(ByRef listaDeRegistros As List(Of String))
        If listaDeRegistros(0).Substring(9, 1) = "1" Then
            listaDeRegistros.RemoveAt(0)
        End If

        ' The count is rechecked because removing the header may have emptied a one-line list.
        If listaDeRegistros.Count > 0 AndAlso listaDeRegistros(listaDeRegistros.Count - 1).Substring(0, 9) = "999999999" Then
            listaDeRegistros.RemoveAt(listaDeRegistros.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Parses one fixed-width line into a record. The gateway layout and the AFD layout use
    ''' different offsets and carry different fields.
    ''' </summary>
    Private Function ConverterParaDadosRegistroOffline(registro As String, dadosEquipamento As DadosEquipamento, formato As DadosConfiguracoesExportacaoArquivo.TipoFormato, equipamentoUsaCpf As Boolean) As DadosRegistroOffline
        Dim retorno As DadosRegistroOffline

        If formato = DadosConfiguracoesExportacaoArquivo.TipoFormato.Gateway Then
            Dim equipamentoModelo As New EquipamentoModelo()

            Dim equipRep = equipamentoModelo.EhEquipamentoREP(dadosEquipamento.Tipo)
            ' In the gateway layout the date is in the first 10 characters as dd/MM/yyyy, and the
            ' time is 8 characters starting at offset 12.
            Dim data = registro.Substring(0, 10)
            Dim hora = registro.Substring(12, 8)

            Dim dataHora = DateTimeExtension.ToExactDateTime(data, hora, "dd/MM/yyyy HH:mm:ss")

            ' REP devices fill PIS and leave Matricula as Nothing, while other devices do the
            ' opposite. CPF is read only when the device uses CPF. Type and direction are parsed
            ' from text as enum member names, and accents are stripped from both so they can
            ' match names written without them.
            retorno = New DadosRegistroOffline() With {
                .Nsr = CType(registro.Substring(264, 12), Integer),
                .DataHora = dataHora,
                .EquipamentoId = dadosEquipamento.Id,
                .Matricula = If(equipRep, Nothing, Comunicacao.ModuloGeral.TirarZerosEsquerda(registro.Substring(220, 20))),
                .PIS = If(equipRep, Comunicacao.ModuloGeral.TirarZerosEsquerda(registro.Substring(242, 20)), Nothing),
                .CPF = If(equipamentoUsaCpf, registro.Substring(276, 11), Nothing),
                .Tipo = [Enum].Parse(GetType(DadosRegistroOffline.TipoAcesso), Comunicacao.ModuloGeral.TirarAcentos(registro.Substring(179, 29))),
                .Sentido = [Enum].Parse(GetType(DadosRegistroOffline.TipoSentido), Comunicacao.ModuloGeral.TirarAcentos(registro.Substring(210, 8)))
            }
        Else
            Dim identificador As String = Nothing
            Dim cpf As String = Nothing
            Dim crc As String = Nothing
            Dim fusoMinutos As Int32 = 0
            Dim dataHora As DateTime

            ' CPF-based AFD lines carry a UTC offset and a CRC. Older lines carry a 12-digit
            ' identifier and compact date and time fields.
            If equipamentoUsaCpf Then
                Dim sinalFuso As String = registro.Substring(29, 1)
                Dim horasFuso As Int32 = Int32.Parse(registro.Substring(30, 2))
                Dim minutosFuso As Int32 = Int32.Parse(registro.Substring(32, 2))
                ' The offset hours and minutes are turned into total minutes, and the sign is
                ' added in front. For example, "-0300" gives 3*60+0 = 180, then "-180", so -180
                ' minutes.
                Dim fuso As String = CStr(horasFuso * 60 + minutosFuso)
                Dim data As String = registro.Substring(10, 10)
                Dim hora As String = registro.Substring(21, 5)

                cpf = registro.Substring(34, 11)
                ' The CRC is everything from offset 46 to the end of the line, with spaces
                ' trimmed.
                crc = registro.Substring(46).Trim()
                fusoMinutos = CType(sinalFuso & fuso, Integer)
                dataHora = DateTimeExtension.ToExactDateTime(data, hora, "yyyy-MM-dd HH:mm")
            Else
                Dim data As String = registro.Substring(10, 8)
                Dim hora As String = registro.Substring(18, 4)
                ' Leading zeros are stripped from the 12-character identifier, which is then
                ' stored in PIS. Matricula is not set in this layout.
                identificador = Comunicacao.ModuloGeral.TirarZerosEsquerda(registro.Substring(22, 12))
                dataHora = DateTimeExtension.ToExactDateTime(data, hora, "ddMMyyyy HHmm")
            End If

            ' AFD lines have no access type or direction, so both are set to 0. CRC and offset
            ' keep Nothing and 0 unless the CPF branch filled them.
            retorno = New DadosRegistroOffline() With {
                .Nsr = CType(registro.Substring(0, 9), Integer),
                .DataHora = dataHora,
                .EquipamentoId = dadosEquipamento.Id,
                .PIS = identificador,
                .CPF = cpf,
                .Tipo = 0,
                .Sentido = 0,
                .CRC = crc,
                .FusoHorarioMinutos = fusoMinutos
            }
        End If

        Return retorno
    End Function

    ''' <summary>
    ''' Returns every line of the file in order. If the file does not exist, the list is empty.
    ''' </summary>
    Private Function LerArquivoExistente(Arquivo As String) As List(Of String)
        Dim linhaString As String = ""
        Dim list As New List(Of String)

        If File.Exists(Arquivo) Then
            Using Reader As New StreamReader(Arquivo)

                linhaString = Reader.ReadLine()

                While linhaString IsNot Nothing
                    list.Add(linhaString)
                    linhaString = Reader.ReadLine()
                End While
            End Using
        End If

        Return list
    End Function

    ''' <summary>
    ''' A write failure is shown as an information message and logged, not rethrown. The gateway is
    ''' told the task finished with an empty message in either case.
    ''' </summary>
    Private Sub ImportarArquivoEmOutroAgente(arquivo As List(Of String), caminho As String, equipamentoId As Integer, tarefa As TipoTarefa)
        Try
            SalvarArquivoDeBatidas(equipamentoId, tarefa, arquivo, caminho)
        Catch ex As Exception
            DispararEventoMensagem(equipamentoId, New MensagemComunicacao(m_traducao.TraduzPalavra("Não foi possível gerar arquivo de batidas.", False, False), tarefa, MensagemComunicacao.TipoMensagem.Informacao))
            ModuloGeral.GravarErro(ex)
        End Try

        InformarTerminoComunicacaoGatewayAsync(equipamentoId, tarefa, "")
    End Sub

    Private Sub SalvarArquivoDeBatidas(equipamentoId As Integer, tarefa As TipoTarefa, arquivo As List(Of String), nomeArquivo As String)
        ' False opens the file for overwrite, so any earlier content at that path is replaced.
        Using Writer As New StreamWriter(nomeArquivo, False)
            For Each linha In arquivo
                Writer.WriteLine(linha.ToString())
            Next
        End Using
        ' The success message is raised only after the writer is closed. If writing throws, the
        ' exception reaches the caller and no message is raised.
        DispararEventoMensagem(equipamentoId, New MensagemComunicacao(m_traducao.TraduzPalavra("Arquivo de batidas gerado.", False, False), tarefa, MensagemComunicacao.TipoMensagem.Informacao))
    End Sub

    ''' <summary>
    ''' Deletes the given identifiers from the device and reports the result to the gateway under
    ''' TipoTarefa.ExcluirUsuarios.
    ''' </summary>
    Private Sub ApagarPessoas(equipamentoId As Integer, listaIdentificadores As List(Of String))
        Dim equipamento As IEquipamento = Nothing
        Dim tarefa As TipoTarefa = TipoTarefa.ExcluirUsuarios

        If Not VerificarComunicacaoEmAndamento(equipamentoId, tarefa) Then
            IndicarEquipamentoComunicando(equipamentoId, True, tarefa)
            m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)

            Try
                Dim dadosEquipamento = RequisitarDadosEquipamento(equipamentoId)

                DispararEventoInformacoesEquipamento(dadosEquipamento)

                equipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(dadosEquipamento)
                AddHandler equipamento.Mensagem, AddressOf DispararEventoMensagem

                DeveReceberConfiguracoes(equipamento, dadosEquipamento)

                ' REP devices need employer data as well, and are called through the InnerRepPipe
                ' type with a DadosExclusaoPessoas bundle. Every other type uses the interface
                ' method.
                If dadosEquipamento.Tipo = EquipamentoModelo.TipoEquipamento.REP Then
                    Dim dadosEmpregador = RequisitarDadosEmpregador(equipamentoId)

                    ' If the instance is not an InnerRepPipe, CType throws InvalidCastException.
                    ' The general catch then logs it and reports it.
                    CType(equipamento, InnerRepPipe).ApagarPessoas(New DadosExclusaoPessoas() With {
                        .DadosEmpregador = dadosEmpregador,
                        .ListaIdentificadores = listaIdentificadores,
                        .DadosEquipamento = dadosEquipamento,
                        .Tarefa = tarefa
                    })
                Else
                    equipamento.ApagarPessoas(dadosEquipamento, listaIdentificadores, tarefa)
                End If

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ExcluirUsuarios, "")
            Catch ex As ComunicacaoException
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ExcluirUsuarios, m_traducao.TraduzPalavra(ex.Message, False, False))
            Catch ex As PessoasException
                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ExcluirUsuarios, ex.Message)
            Catch ex As Exception
                ModuloGeral.GravarErro(ex)

                InformarTerminoComunicacaoGatewayAsync(equipamentoId, TipoTarefa.ExcluirUsuarios, MontarMensagemErroComunicacao(ex))
            End Try

            If equipamento IsNot Nothing Then
                RemoveHandler equipamento.Mensagem, AddressOf DispararEventoMensagem
            End If

            m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)

            AtualizarDataUltimaComunicacao(equipamentoId)
            IndicarEquipamentoComunicando(equipamentoId, False, tarefa)
        End If
    End Sub

End Class
