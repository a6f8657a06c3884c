' Watches the local communication service from the client side. A background task polls the
' service status every second and raises EstadoServico with it. It opens a duplex net.tcp channel
' to localhost when the service is running and closes the channel when the service stops. The
' public methods forward calls to whichever channel is current and do nothing when none exists. A
' CommunicationException closes the channel, so the next poll reopens it. m_bloqueioCanal makes
' opening and closing the channel exclusive.
Imports System.ServiceModel
Imports Galnelia.Traducao
Imports Galnelia.Comunicacao

Public Class MonitorarWcfServico
    Private ReadOnly m_gerenciarServico As New GerenciarServico
    Private ReadOnly m_contextoCallback As IWcfServicoComunicacaoCallback
    Private m_traducao As Galnelia.Traducao.Traducao
    Private m_duplexFactory As DuplexChannelFactory(Of IWcfServicoComunicacao)
    Private m_servicoComunicacao As IWcfServicoComunicacao
    Private m_tarefaMonitoraProcessos As Task
    ''' <summary>
    ''' The polling loop runs while this is False; IniciarMonitoramentoServico resets it on each
    ''' start.
    ''' </summary>
    Private m_pararMonitoramentoWcfServico As Boolean
    Private ReadOnly m_bloqueioCanal As New Object

    Private m_estadoServico As GerenciarServico.TipoStatusServico

    ''' <summary>
    ''' Raised from the polling task's thread once per second, even when the status has not changed.
    ''' </summary>
    Event EstadoServico(estado As GerenciarServico.TipoStatusServico)

    Public Sub New(contextoCallback As IWcfServicoComunicacaoCallback)
        m_contextoCallback = contextoCallback
        m_traducao = CriarObjetoTraducao()
    End Sub

    ''' <summary>
    ''' Inicia o monitoramento do wcf e processos do servico de comunicacao
    ''' </summary>
    Public Sub IniciarMonitoramentoServico()
        m_pararMonitoramentoWcfServico = False
        ' Keeps a single polling task; a new one starts only if none exists or the previous one
        ' has finished.
        If m_tarefaMonitoraProcessos Is Nothing OrElse m_tarefaMonitoraProcessos.IsCompleted Then
            m_tarefaMonitoraProcessos = Task.Run(AddressOf MonitorarWcfEProcessos)
        End If
    End Sub

    Public Sub AtualizarListaEquipamentos()
        Try
            ' Copying to a local means that if another thread sets the field to Nothing between
            ' the check and the call, this call does not fail with a null reference.
            Dim servico = m_servicoComunicacao
            If servico IsNot Nothing Then
                servico.EstabelecerConexaoAgente()
            End If
        Catch ex As CommunicationException
            ' A communication failure means the channel is no longer usable. Clearing it lets the
            ' polling loop open a new one while the service is running.
            FecharCanalComunicacaoServico()
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Public Sub TrocarUsuario()
        Try
            Dim servico = m_servicoComunicacao
            If servico IsNot Nothing Then
                servico.TrocarUsuario()
            End If
        Catch ex As CommunicationException
            FecharCanalComunicacaoServico()
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Public Sub InformarAlteracaoBanco()
        Try
            Dim servico = m_servicoComunicacao
            If servico IsNot Nothing Then
                servico.InformarAlteracaoBanco()
            End If
        Catch ex As CommunicationException
            FecharCanalComunicacaoServico()
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Public Sub IncluirEquipamentoMonitoramento(equipamentoId As Integer)
        Try
            Dim servico = m_servicoComunicacao
            If servico IsNot Nothing Then
                servico.IncluirEquipamentoMonitoramento(equipamentoId)
            End If
        Catch ex As CommunicationException
            FecharCanalComunicacaoServico()
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Public Sub RemoverEquipamentoMonitoramento(equipamentoId As Integer)
        Try
            Dim servico = m_servicoComunicacao
            If servico IsNot Nothing Then
                servico.RemoverEquipamentoMonitoramento(equipamentoId)
            End If
        Catch ex As CommunicationException
            FecharCanalComunicacaoServico()
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Indica que o leitor biométrico será utilizado para leitura de biometria
    ''' </summary>
    ''' <param name="tipoBiometria">Tipo da biometria a ser lida</param>
    Public Sub MonitorarLeitorBiometrico(ByVal tipoBiometria As TipoBiometria)
        Try
            Dim servico = m_servicoComunicacao
            If servico IsNot Nothing Then
                ' The enum is sent to the service as a byte.
                servico.MonitorarLeitorBiometrico(CByte(tipoBiometria))
            End If
        Catch ex As CommunicationException
            FecharCanalComunicacaoServico()
        Catch ex As Exception
            GravarErro(ex)
        End Try
    End Sub

    Private Sub MonitorarWcfEProcessos()
        While Not m_pararMonitoramentoWcfServico
            Try
                'Monitorando o status do serviço
                Dim status = m_gerenciarServico.VerificarStatusServico(Nothing)
                RaiseEvent EstadoServico(status)

                Select Case status
                    Case GerenciarServico.TipoStatusServico.Executando
                        ' A Nothing factory means no channel is open, so a new channel is created
                        ' only once per running period.
                        If m_duplexFactory Is Nothing Then
                            IniciarWcfServico()
                        End If
                    Case GerenciarServico.TipoStatusServico.Parado
                        If Not m_duplexFactory Is Nothing Then
                            FecharCanalComunicacaoServico()
                        End If
                End Select
            Catch ex As Exception
                ' Any failure during a poll drops the channel, and polling continues after the
                ' pause.
                FecharCanalComunicacaoServico()
            End Try

            Threading.Thread.Sleep(1000)
        End While
    End Sub

    Private Sub IniciarWcfServico()
        Try
            SyncLock m_bloqueioCanal
                m_servicoComunicacao = AbrirCanalComunicacaoServico()
                ' The first call on the new channel runs inside the lock, so a close cannot run
                ' between opening the channel and this call.
                m_servicoComunicacao.IncluirClienteContexto()
            End SyncLock
        Catch ex1 As EndpointNotFoundException
            FecharCanalComunicacaoServico()
            ' The factory is cleared first, so the next poll retries. This message can therefore
            ' reappear every second while the endpoint is unreachable.
            MsgBox(m_traducao.TraduzPalavra("Não foi possível conectar com o servidor online", False, False), MsgBoxStyle.Exclamation)
        Catch ex As Exception
            FecharCanalComunicacaoServico()
            MsgBox(m_traducao.TraduzPalavra("Houve um erro ao comunicar com o servidor", False, False) + vbNewLine + vbNewLine + ex.Message, MsgBoxStyle.Critical)
            GravarErro(ex)
        End Try
    End Sub

    Private Function AbrirCanalComunicacaoServico() As IWcfServicoComunicacao
        Dim binding As New NetTcpBinding
        ' Transport security is turned off, and the endpoint is always on localhost.
        binding.Security.Mode = SecurityMode.None
        binding.OpenTimeout = New TimeSpan(0, 0, 10)
        ' With the longest send and receive timeouts Mono accepts (about 24 days), an idle duplex
        ' session is not closed for inactivity.
        binding.SendTimeout = TimeSpan.FromMilliseconds(Integer.MaxValue)
        binding.ReceiveTimeout = TimeSpan.FromMilliseconds(Integer.MaxValue)

        m_duplexFactory = New DuplexChannelFactory(Of IWcfServicoComunicacao)(m_contextoCallback, binding, String.Format("net.tcp://localhost:{0}", BuscarPortaInstancia))

        ' No connection is made yet; the channel opens on its first operation,
        ' IncluirClienteContexto.
        Return m_duplexFactory.CreateChannel
    End Function

    Private Sub FecharCanalComunicacaoServico()
        SyncLock m_bloqueioCanal
            Try
                If Not m_duplexFactory Is Nothing Then
                    ' Close shuts down gracefully. If it throws, for example on a faulted channel,
                    ' Abort tears the channel down instead.
                    m_duplexFactory.Close()
                End If
            Catch ex As Exception
                If Not m_duplexFactory Is Nothing Then
                    m_duplexFactory.Abort()
                End If
            End Try

            ' Clearing both fields makes the forwarding methods do nothing and lets the polling
            ' loop open a new channel.
            m_duplexFactory = Nothing
            m_servicoComunicacao = Nothing
        End SyncLock
    End Sub

End Class
