' Sends gateway updates to a SignalR hub through the shared m_proxy: people lists in batches,
' captured fingerprints, hamster notifications, extra settings and the connection status of each
' managed equipment. Failures are logged with GravarErro using the base exception and are not
' rethrown, except in the status loop. Only the notification and settings methods check the hub
' connection before invoking.
Imports System.ServiceModel
Imports System.ServiceProcess
Imports Galnelia.Comunicacao
Imports Galnelia.Comunicacao.SocketCliente
Imports System.Data.Entity
Imports System.Transactions
Imports System.Runtime.CompilerServices
Imports Microsoft.AspNet.SignalR.Client
Imports Newtonsoft.Json

Partial Public Class ServicoComunicacao
    Implements IWcfServicoComunicacao

#Region "IWcfServicoComunicacao"

#Region "Métodos de obtenção de informações"

#End Region


#Region "Comandos"

    Private Async Function InformarPessoasEquipamentoGateway(equipamentoId As Integer, dados As List(Of DadosPessoa)) As Task

        Try
            Dim listaDeTarefas As New List(Of Task)

            ' The list is split into chunks of at most 100 people, so each hub call carries a
            ' smaller payload.
            Dim dadosDivididos = ModuloGeral.DividirListaParaEnvio(Of DadosPessoa)(dados, 100)

            For Each listaNormal In dadosDivididos
                ' Each chunk's invocation starts at once without being awaited, so the batches are
                ' sent concurrently.
                listaDeTarefas.Add(m_proxy.Invoke("InformarPessoasEquipamento", equipamentoId, listaNormal))
            Next

            ' If any batch fails, the whole method lands in the catch once.
            Await Task.WhenAll(listaDeTarefas)

        Catch erro As Exception
            ModuloGeral.GravarErro(erro.GetBaseException)
        End Try

    End Function

    ''' <summary>
    ''' Async Sub cannot be awaited, so callers cannot learn whether the send finished.
    ''' </summary>
    Private Async Sub InformarDigitalCapturadaGateway(biometria As DadosPessoaBiometria)

        Try
            Await m_proxy.Invoke("InformarDigitalCapturada", biometria)
        Catch erro As Exception
            ModuloGeral.GravarErro(erro.GetBaseException)
        End Try

    End Sub

    Private Async Sub InformarNotificacoesHamster(tipo As TipoBiometria, tarefa As TipoTarefa, mensagem As String)

        Try

            ' When the hub is not connected, the notification is dropped silently.
            If ValidarConexaoHub() Then
                Await m_proxy.Invoke("InformarNotificacoesHamster", tipo, tarefa, mensagem)
            End If

        Catch erro As Exception
            ModuloGeral.GravarErro(erro.GetBaseException)
        End Try

    End Sub

    Private Async Function InformarConfiguracoesAdicionais(equipamentoId As Integer, lista As List(Of KeyValuePair(Of String, String))) As Task

        Try
            If ValidarConexaoHub() Then
                Await m_proxy.Invoke("InformarConfiguracoesAdicionais", equipamentoId, lista)
            End If
        Catch erro As Exception
            ModuloGeral.GravarErro(erro.GetBaseException)
        End Try

    End Function

    Private Async Function InformarStatusConexaoEquipamentosGateway() As Task

        For Each equipamento In m_gerenciamentoComunicacao.ListaEquipamentosGerenciados
            Dim status = m_gerenciamentoComunicacao.ConsultarStatus(equipamento.Id)
            ' Equipment are reported one at a time, and exceptions reach the caller because there
            ' is no Try here.
            Await Me.InformarStatusEquipamentoAsync(equipamento.Id, status)
        Next

    End Function

#End Region

#End Region

End Class
