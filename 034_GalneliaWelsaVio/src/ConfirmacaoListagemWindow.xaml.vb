Imports System.Windows

''' <summary>
''' Asks whether to list the clock again after a send or delete; "do not ask again" keeps the answer in
''' My.Settings.AutoListarManutencaoColaboradores.
''' </summary>
Partial Public Class ConfirmacaoListagemWindow

    Public Enum TipoOperacaoRealizada
        Envio
        Exclusao
    End Enum

    Public Sub InformarTipoOperacaoRealizada(tipo As TipoOperacaoRealizada, quantidade As Integer)
        Dim operacao = If(tipo = TipoOperacaoRealizada.Envio, "enviado(s) ao", "excluído(s) do")
        lblMensagem.Text = quantidade & " colaborador(es) " & operacao & " equipamento. Deseja listar os colaboradores do equipamento?"
    End Sub

    Private Sub Responder(listar As Boolean)
        If chkNaoPerguntar.IsChecked Then
            My.Settings.AutoListarManutencaoColaboradores = listar.ToString()
            My.Settings.Save()
        End If
        DialogResult = listar
    End Sub

    Private Sub btnSim_Click(sender As Object, e As RoutedEventArgs) Handles btnSim.Click
        Responder(True)
    End Sub

    Private Sub btnNao_Click(sender As Object, e As RoutedEventArgs) Handles btnNao.Click
        Responder(False)
    End Sub

End Class
