Imports System.Windows

''' <summary>
''' Lists what the clock or the system refused in the last operation, and why.
''' </summary>
Partial Public Class RejeicoesColaboradoresWindow

    Public Sub InformarListaRejeitados(rejeitados As List(Of RejeicaoEnvioColaborador), mensagem As String)
        lblMensagem.Text = mensagem
        dtgREJEITADOS.DataContext = rejeitados.ToList()
    End Sub

    Private Sub btnFechar_Click(sender As Object, e As RoutedEventArgs) Handles btnFechar.Click
        Close()
    End Sub

End Class
