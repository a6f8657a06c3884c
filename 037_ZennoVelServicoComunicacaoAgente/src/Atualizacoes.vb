Imports System
Imports System.Configuration
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports ZennoVel.ServicoComunicacaoDll
Imports ZennoVel.ServicoComunicacaoDll.ModuloGeral
Imports ZennoVel.Estruturas
Imports Galnelia.Traducao


''' <summary>
''' Downloads the updater installer into the Atualizacoes folder, forwards download progress through
''' Progresso, and starts the installer once the download succeeds.
''' </summary>
Public Class Atualizacoes
    Dim m_traducao As Galnelia.Traducao.Traducao = New Galnelia.Traducao.Traducao
    ''' <summary>
    ''' Set in ExecutarDownloadAtualizador and read by the completion handler, so a download must be
    ''' started before the handler can launch anything.
    ''' </summary>
    Dim m_caminhoAtualizador As String

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to whichever WebClient is assigned here.
    ''' </summary>
    Public WithEvents m_webDownloader As WebClient

    Public Event Progresso(e As DownloadProgressChangedEventArgs)

    Public Sub ExecutarDownloadAtualizador(versaoAtualServico As String)
        ' CaminhoAplicacao is joined without a separator, so it must already end with one.
        Dim caminhoAtualizacoes As String = $"{CaminhoAplicacao}Atualizacoes"
        If Not Directory.Exists(caminhoAtualizacoes) Then
            Directory.CreateDirectory(caminhoAtualizacoes)
        Else
            ' Every .exe already in the folder is deleted first; a file that fails to delete is
            ' logged and the loop continues.
            RemoverVersoesAnteriores(caminhoAtualizacoes)
        End If

        ' For example, version "2.1" gives ...\Atualizacoes\GatewayComunicacaoSetup_2.1.exe.
        m_caminhoAtualizador = $"{caminhoAtualizacoes}\GatewayComunicacaoSetup_{versaoAtualServico}.exe"

        m_webDownloader = New WebClient
        ' The call is asynchronous and returns at once; the work continues in the event handlers.
        m_webDownloader.DownloadFileAsync(New Uri(ConfigurationManager.AppSettings("CaminhoDownloadAgente")), m_caminhoAtualizador)
    End Sub

    Private Sub RemoverVersoesAnteriores(caminho As String)
        For Each arquivo In Directory.GetFiles(caminho, "*.exe")
            Try
                File.Delete(arquivo)
            Catch ex As Exception
                GravarErro(ex)
            End Try
        Next
    End Sub

    Private Sub m_webDownloader_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles m_webDownloader.DownloadProgressChanged
        RaiseEvent Progresso(e)
    End Sub

    Private Sub m_webDownloader_DownloadComplete(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles m_webDownloader.DownloadFileCompleted
        ' On cancel or error nothing is launched.
        If e.Cancelled Then Return
        If e.Error IsNot Nothing Then
            GravarErro(e.Error)
            Return
        End If
        Dim gerenciarServico As New GerenciarServico
        Dim nomeServico As String = gerenciarServico.ObterConfiguracaoAppSettings("NomeInstanciaAgente")
        Dim portaServico As String = gerenciarServico.ObterConfiguracaoAppSettings("PortaInstanciaAgente")
        ' Exit only asks the application to close, so the installer below still starts.
        Application.Exit()
        Using processo As Process = New Process()
            processo.StartInfo.FileName = m_caminhoAtualizador
            processo.StartInfo.Arguments = $"/atualizacao=1 /servicename={nomeServico} /serviceport={portaServico}"
            ' Disposing the Process object does not end the started installer.
            processo.Start()
        End Using
    End Sub
End Class
