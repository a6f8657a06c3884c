Imports System.ServiceModel

''' <summary>
''' A client of the online server: opens the duplex channel and raises AcessoOnlineVisualizador for each access
''' the server reports.
''' </summary>
Public Class ClienteWcfOnline
    Implements IComunicacaoCallback

    ''' <summary>The TCP port of the online server, the same for the server and every client.</summary>
    Public Const Porta As Integer = 8733

    Public Event AcessoOnlineVisualizador(dadosAcesso As DadosAcessoOnline)

    Private m_fabrica As DuplexChannelFactory(Of IServidorComunicacao)

    ''' <summary>The server's address on the machine named by ip.</summary>
    Public Shared Function Endereco(ip As String) As String
        Return "net.tcp://" & ip & ":" & Porta
    End Function

    ''' <summary>The binding of the server and its clients: no security, sessions kept while idle.</summary>
    Public Shared Function CriarBinding() As NetTcpBinding
        Dim binding As New NetTcpBinding(SecurityMode.None)
        binding.ReceiveTimeout = TimeSpan.MaxValue
        Return binding
    End Function

    ''' <param name="contexto">The callback context; Nothing makes this object receive the callbacks.</param>
    Public Function CriarCanalComunicacaoOnline(ip As String, Optional contexto As InstanceContext = Nothing) As IServidorComunicacao
        If contexto Is Nothing Then contexto = New InstanceContext(Me)
        m_fabrica = New DuplexChannelFactory(Of IServidorComunicacao)(contexto, CriarBinding(), Endereco(ip))
        Try
            Return m_fabrica.CreateChannel()
        Finally
            ' Opening a channel under Mono leaves an ambient transaction on this thread, which later database work here would join.
            Transactions.Transaction.Current = Nothing
        End Try
    End Function

    Public Sub FecharCanalComunicacaoOnline()
        If m_fabrica Is Nothing Then Exit Sub
        If m_fabrica.State = CommunicationState.Faulted Then m_fabrica.Abort() Else m_fabrica.Close()
        m_fabrica = Nothing
    End Sub

    Private Sub AcessoOnline(dadosAcesso As DadosAcessoOnline) Implements IComunicacaoCallback.AcessoOnline
        RaiseEvent AcessoOnlineVisualizador(dadosAcesso)
    End Sub

    ' This client shows accesses only; the communication callbacks below are for the communication screens.
    Private Sub FimComunicacao(Resultado As RespostaComunicacao) Implements IComunicacaoCallback.FimComunicacao
    End Sub

    Private Sub LinhaDadosRetorno(Linha() As DadosCelula) Implements IComunicacaoCallback.LinhaDadosRetorno
    End Sub

    Private Sub Progresso(Mensagem As String, Atual As Integer, Total As Integer) Implements IComunicacaoCallback.Progresso
    End Sub

    Private Sub Mensagem(Mensagem As String) Implements IComunicacaoCallback.Mensagem
    End Sub

    Private Sub Sincronizou() Implements IComunicacaoCallback.Sincronizou
    End Sub

    Private Sub FuncionarioNaoEncontrado(matricula As String) Implements IComunicacaoCallback.FuncionarioNaoEncontrado
    End Sub

End Class
