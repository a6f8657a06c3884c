' Hosts a single shared WCF service instance that local clients reach over net.tcp, and
' coordinates equipment communication, biometric reader monitoring, a SignalR hub connection and
' background tasks for automatic sends and scheduled communication. IniciarComunicacao loads the
' user, opens the host and starts management on a background task. PararComunicacao and
' TrocarUsuario stop the monitoring tasks, readers, equipment management and hub before anything
' is reopened or restarted. Because the service allows concurrent calls on one instance, the
' shared client list is guarded by SyncLock.
Imports Microsoft.AspNet.SignalR.Client
Imports Galnelia.Comunicacao
Imports Galnelia.Comunicacao.Classes.LeitoresBiometricos
Imports ZennoVel.Estruturas
Imports Galnelia.Traducao
Imports System.ServiceModel

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Partial Public Class ServicoComunicacao
    Implements IWcfServicoComunicacao

#Region "Variáveis privadas"

    ''' <summary>
    ''' Holds the OperationContext of each client that called IncluirClienteContexto; always
    ''' accessed under SyncLock on the list itself, since ConcurrencyMode.Multiple lets calls run in
    ''' parallel.
    ''' </summary>
    Private ReadOnly m_listaContextosClientesWcf As List(Of OperationContext)
    Private ReadOnly m_servicoAgente As ServicoAgente
    Private ReadOnly m_requisicao As RequisicaoHttp
    ''' <summary>
    ''' Set to True by PararComunicacaoHub to record that the hub connection was deliberately
    ''' stopped.
    ''' </summary>
    Private m_pararConexaoHub As Boolean
    Private m_traducao As Galnelia.Traducao.Traducao
    Private m_serviceHost As ServiceHost
    Private m_proxy As IHubProxy
    Private m_usuario As Usuario
    Private WithEvents m_gerenciamentoComunicacao As GerenciamentoComunicacao
    Private WithEvents m_gerenciamentoLeitores As GerenciamentoLeitores
    ''' <summary>
    ''' Set to Nothing by PararComunicacaoHub; ValidarConexaoHub treats Nothing as not connected.
    ''' </summary>
    Private WithEvents m_conexao As HubConnection

    Private m_tarefaEnvioAutomatico As Task
    ''' <summary>
    ''' Stop flag for the automatic-send loop; reset to False each time that loop is started.
    ''' </summary>
    Private m_devePararEnvioAutomatico As Boolean

    Private m_tarefaAgendamentoComunicacao As Task
    Private m_devePararAgendamentoComunicacao As Boolean

    Private m_eventoHub As EstadoConexaoSignalR

    ''' <summary>
    ''' Sentinel for MonitorarLeitorBiometrico: this value stops reader monitoring without starting
    ''' a new one.
    ''' </summary>
    Private Const BIOMETRIA_DESATIVADA As Byte = 255

#End Region

#Region "Constructor"

    ''' <summary>
    ''' m_traducao and m_serviceHost stay Nothing until IniciarServico runs, so anything that uses
    ''' them depends on IniciarComunicacao having been called.
    ''' </summary>
    Public Sub New()
        m_listaContextosClientesWcf = New List(Of OperationContext)()
        m_servicoAgente = New ServicoAgente()
        m_requisicao = New RequisicaoHttp()
        m_gerenciamentoComunicacao = New GerenciamentoComunicacao()
        m_gerenciamentoLeitores = New GerenciamentoLeitores()
        m_eventoHub = EstadoConexaoSignalR.Desconectado
    End Sub

#End Region

#Region "Métodos públicos"

    ''' <summary>
    ''' After registering, ConsultarInformacoesServico runs so the newly added client receives the
    ''' current state.
    ''' </summary>
    Public Sub IncluirClienteContexto() Implements IWcfServicoComunicacao.IncluirClienteContexto
        SyncLock m_listaContextosClientesWcf
            m_listaContextosClientesWcf.Add(OperationContext.Current)
        End SyncLock
        'Invoca os métodos para enviar os eventos do servidor para o cliente atual.
        ConsultarInformacoesServico()
    End Sub

    ''' <summary>
    ''' Unlike IniciarComunicacao, this passes the reloaded user on even if it is Nothing.
    ''' </summary>
    Public Sub InformarAlteracaoBanco() Implements IWcfServicoComunicacao.InformarAlteracaoBanco
        m_usuario = m_servicoAgente.RetornarDadosUsuario()
        m_requisicao.InformarBancoDeDadosSelecionado(m_usuario)
    End Sub

    ''' <summary>
    ''' Everything is stopped before the user is reloaded. Management restarts on a separate task so
    ''' the WCF call returns without waiting, and errors are only logged, not returned to the
    ''' caller.
    ''' </summary>
    Public Sub TrocarUsuario() Implements IWcfServicoComunicacao.TrocarUsuario
        Try
            PararMonitoramentoAgendamentoComunicacao()
            PararMonitoramentoEnvioAutomatico()
            m_gerenciamentoLeitores.PararGerenciamento()
            m_gerenciamentoComunicacao.PararGerenciamento()
            PararComunicacaoHub()

            m_usuario = m_servicoAgente.RetornarDadosUsuario()
            m_requisicao.InformarBancoDeDadosSelecionado(m_usuario)

            Task.Run(Sub()
                         IniciarGerenciamentoComunicacao()
                     End Sub)
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Public Sub IncluirEquipamentoMonitoramento(equipamentoId As Integer) Implements IWcfServicoComunicacao.IncluirEquipamentoMonitoramento
        Try
            ' A Nothing result means no equipment data was found, so nothing is started.
            Dim dadosEquipamento As DadosEquipamento = RequisitarDadosEquipamento(equipamentoId)

            If dadosEquipamento IsNot Nothing Then
                m_gerenciamentoComunicacao.IniciarGerenciamento(dadosEquipamento)
            End If
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Public Sub RemoverEquipamentoMonitoramento(equipamentoId As Integer) Implements IWcfServicoComunicacao.RemoverEquipamentoMonitoramento
        Try
            m_gerenciamentoComunicacao.PararGerenciamento(equipamentoId)
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Public Sub MonitorarLeitorBiometrico(tipoBiometria As Byte) Implements IWcfServicoComunicacao.MonitorarLeitorBiometrico
        ' Always stops first, so changing the type never leaves two managers running. For example,
        ' 255 only stops, while any other byte is cast to TipoBiometria and started.
        m_gerenciamentoLeitores.PararGerenciamento()

        If tipoBiometria <> BIOMETRIA_DESATIVADA Then
            m_gerenciamentoLeitores.IniciarGerenciamento(CType(tipoBiometria, TipoBiometria))
        End If
    End Sub

#End Region

#Region "Métodos privados"

    Private Sub IniciarMonitoramentoEnvioAutomatico()
        m_devePararEnvioAutomatico = False
        ' Registers this instance's handler in a shared member of ServicoAgente, then starts the
        ' monitor loop on a thread-pool task.
        ServicoAgente.ProcessarEnvioAutomatico = AddressOf ProcessarEnvioAutomatico
        m_tarefaEnvioAutomatico = Task.Run(Sub() MonitorarEnvioAutomatico())
    End Sub

    ''' <summary>
    ''' Pauses the equipment's regular communication, gathers its data, runs the send on the
    ''' equipment instance, reports the people sent, marks the sends as processed and then resumes
    ''' communication.
    ''' </summary>
    Private Sub ProcessarEnvioAutomatico(equipamentoId As Integer)
        Dim listaEnvios As List(Of Integer) = Nothing
        Dim control As IEquipamento = Nothing

        ' Paused outside the Try. Each catch absorbs its exception, so ContinuarComunicacao at the
        ' end is reached unless the Finally block throws.
        m_gerenciamentoComunicacao.PausarComunicacao(equipamentoId)

        Try
            Dim equipamento As DadosEquipamento = RequisitarDadosEquipamento(equipamentoId)
            Dim envios = RequisitarListaEnviosAutomatico(equipamentoId)
            Dim horarios = RequisitarDadosHorarios()
            Dim niveis = RequisitarDadosNiveis()
            Dim dados = New DadosEnvioAutomaticoGeral()
            Dim modelo = New EquipamentoModelo()

            dados.dadosEquipamento = equipamento
            dados.listaHorarios = horarios
            dados.listaNiveis = niveis
            dados.listaEnvios = envios

            ' Some models also need the person list or the employer data; the equipment type
            ' decides which are fetched.
            If modelo.EnvioAutomaticoComLista(equipamento.Tipo) Then
                dados.listaPessoas = BuscarPessoas(equipamento.Id, False, False)
            End If

            If modelo.EnviaPessoasComEmpregador(equipamento.Tipo) Then
                dados.dadosEmpregador = RequisitarDadosEmpregador(equipamento.Id)
            End If

            control = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(equipamento)

            ' Relays the instance's messages only for the duration of this send; the handler is
            ' removed after the Try.
            AddHandler control.Mensagem, AddressOf DispararEventoMensagem

            ' Ids are captured before processing, so the Finally block can still report them if
            ' ProcessarListaEnvioAutomatico throws.
            listaEnvios = envios.Select(Function(x) x.Id).ToList
            control.ProcessarListaEnvioAutomatico(dados)

            ' Only sends with a Pessoa are included. For example, three sends with one Pessoa set
            ' to Nothing yield two ids.
            Dim pessoasProcessadasIds = envios.Where(Function(x)
                                                         Return x.Pessoa IsNot Nothing
                                                     End Function).Select(Function(x)
                                                                              Return x.Pessoa.Id
                                                                          End Function).ToList()

            EnviarListaPessoasEnviadas(equipamentoId, pessoasProcessadasIds)
        Catch ex As ComunicacaoException
            ' Only communication errors are translated, and only the generic case is also logged.
            DispararEventoMensagem(equipamentoId, New MensagemComunicacao(m_traducao.TraduzPalavra(ex.Message, False, False), TipoTarefa.ExecutarEnvioAutomatico, MensagemComunicacao.TipoMensagem.Erro), Nothing)
        Catch ex As PessoasException
            DispararEventoMensagem(equipamentoId, New MensagemComunicacao(ex.Message, TipoTarefa.ExecutarEnvioAutomatico, MensagemComunicacao.TipoMensagem.Erro), Nothing)
        Catch ex As Exception
            DispararEventoMensagem(equipamentoId, New MensagemComunicacao(ex.Message, TipoTarefa.ExecutarEnvioAutomatico, MensagemComunicacao.TipoMensagem.Erro), Nothing)
            GravarErro(ex)
        Finally
            If listaEnvios?.Count > 0 Then
                EnviarListaEnviosAutomaticosProcessadosGateway(listaEnvios)
            End If
        End Try

        If control IsNot Nothing Then
            RemoveHandler control.Mensagem, AddressOf DispararEventoMensagem
        End If

        m_gerenciamentoComunicacao.ContinuarComunicacao(equipamentoId)
    End Sub

    Private Sub IniciarMonitoramentoAgendamentoComunicacao()
        m_devePararAgendamentoComunicacao = False
        m_tarefaAgendamentoComunicacao = Task.Run(Sub() MonitorarAgendamentoComunicacao())
    End Sub

    ''' <summary>
    ''' The time check compares zero-padded 24-hour "HH:mm" strings, which sort like times ("09:30"
    ''' &gt;= "08:00"), provided HoraAgendamento uses the same format.
    ''' </summary>
    Private Function DeveExecutarAgendamento(agendamento As AgendamentoComunicacaoEquipamentosDTO, equipamento As DadosAgendamentoEquipamento) As Boolean
        Dim resultado As Boolean = False

        Select Case agendamento.Frequencia
            Case DadosAgendamentoComunicacao.TipoFrequencia.Diariamente
                'Não é feito consistência de data pois isso pode evitar de ser executado no mesmo dia.
                resultado = Now.ToString("HH:mm") >= agendamento.HoraAgendamento
            Case DadosAgendamentoComunicacao.TipoFrequencia.Semanalmente
                ' Weekly runs match DataInicio's weekday. Monthly runs match its day number, for
                ' example the 15th of every month.
                If Now.DayOfWeek = agendamento.DataInicio.DayOfWeek Then
                    resultado = Now.ToString("HH:mm") >= agendamento.HoraAgendamento
                End If
            Case DadosAgendamentoComunicacao.TipoFrequencia.Mensalmente
                If Now.Day = agendamento.DataInicio.Day Then
                    resultado = Now.ToString("HH:mm") >= agendamento.HoraAgendamento
                End If
            Case DadosAgendamentoComunicacao.TipoFrequencia.ACadaXMinutos
                ' And binds tighter than OrElse: either today is the start date and the hour has
                ' been reached, or the start date has passed.
                If Now.Date = agendamento.DataInicio AndAlso Now.ToString("HH:mm") >= agendamento.HoraAgendamento OrElse Now.Date > agendamento.DataInicio Then
                    resultado = True
                End If
        End Select

        If agendamento.Frequencia = DadosAgendamentoComunicacao.TipoFrequencia.ACadaXMinutos Then
            If equipamento.UltimaExecucao IsNot Nothing Then
                ' Interval repeat example: last run at 10:00 with RepetirMinutos 15 is false at
                ' 10:14 and true at 10:15. With no last run, only the start condition counts.
                resultado = resultado AndAlso (Now - equipamento.UltimaExecucao.Value).TotalMinutes >= agendamento.RepetirMinutos
            End If
        Else
            If equipamento.UltimaExecucao IsNot Nothing Then
                ' Other frequencies run at most once per calendar day, found by comparing
                ' formatted dates.
                resultado = resultado AndAlso Now.ToString("dd/MM/yyyy") <> equipamento.UltimaExecucao.Value.ToString("dd/MM/yyyy")
            End If
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' The user may be Nothing here. The host opens synchronously before management starts in the
    ''' background, and any failure is only logged.
    ''' </summary>
    Public Sub IniciarComunicacao()
        Try
            m_usuario = m_servicoAgente.RetornarDadosUsuario()

            If m_usuario IsNot Nothing Then
                m_requisicao.InformarBancoDeDadosSelecionado(m_usuario)
            End If

            IniciarServico()

            Task.Run(Sub()
                         IniciarGerenciamentoComunicacao()
                     End Sub)
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Public Sub PararComunicacao()
        Try
            PararMonitoramentoEnvioAutomatico()
            PararMonitoramentoAgendamentoComunicacao()
            m_gerenciamentoLeitores.PararGerenciamento()
            m_gerenciamentoComunicacao.PararGerenciamento()
            PararComunicacaoHub()

            If m_serviceHost IsNot Nothing Then
                m_serviceHost.Close()
            End If
        Catch ex As Exception
            ' If any stop step throws, the host is aborted instead of closed.
            If m_serviceHost IsNot Nothing Then
                m_serviceHost.Abort()
            End If
        End Try
    End Sub

    'Para o servico da conexao SignalR
    Public Sub PararComunicacaoHub()
        Try
            m_pararConexaoHub = True

            If m_conexao IsNot Nothing Then
                m_conexao.Stop()
            End If

            ' Cleared even when there was no connection, leaving the hub in a clean stopped state.
            m_conexao = Nothing
            m_proxy = Nothing
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Private Sub IniciarServico()
        ' Passing Me hosts this existing object, which InstanceContextMode.Single allows.
        m_serviceHost = New ServiceHost(Me)
        m_traducao = CriarObjetoTraducao()

        Dim binding As New NetTcpBinding()

        binding.Security.Mode = SecurityMode.None
        ' 1 << 20 is 1,048,576 bytes, used for the buffer, message and array limits. Infinite
        ' timeouts keep idle sessions from being closed.
        binding.MaxBufferSize = 1 << 20
        binding.MaxReceivedMessageSize = binding.MaxBufferSize
        binding.ReaderQuotas.MaxArrayLength = binding.MaxBufferSize
        binding.SendTimeout = TimeSpan.MaxValue
        binding.ReceiveTimeout = TimeSpan.MaxValue

        Dim porta As String = BuscarPortaInstancia()
        ' Listens only on localhost, at the port returned by BuscarPortaInstancia.
        Dim endereco As String = String.Format("net.tcp://localhost:{0}", porta)

        m_serviceHost.AddServiceEndpoint(GetType(IWcfServicoComunicacao), binding, endereco)
        m_serviceHost.Open()
    End Sub

    ''' <summary>
    ''' A user is valid only when it exists and both Email and Senha are non-blank.
    ''' </summary>
    Private Function ConsistirDadosUsuario() As Boolean
        If m_usuario Is Nothing Then
            Return False
        ElseIf String.IsNullOrWhiteSpace(m_usuario.Email) Then
            Return False
        ElseIf String.IsNullOrWhiteSpace(m_usuario.Senha) Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Function ValidarConexaoHub() As Boolean
        If m_conexao Is Nothing Then
            Return False
        ElseIf Not m_conexao.State = Microsoft.AspNet.SignalR.Client.ConnectionState.Connected Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

End Class
