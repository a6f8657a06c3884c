Imports System.Windows
Imports Galnelia.Com8x

''' <summary>
''' Sends the date and time to the clock, with the daylight-saving period of its register.
''' </summary>
Partial Public Class DateTimeDialog

    ''' <summary>
    ''' Set by InformarIdEquipamento, which must run before btnEnviar_Click because every send reads
    ''' the clock's address and daylight-saving dates from this object.
    ''' </summary>
    Private _equipamento As Equipamento

    Public Sub InformarIdEquipamento(ByVal id As Integer)
        _equipamento = New EquipamentosRepositorio().Carregar(id)
    End Sub

    Private Sub DateTimeDialog_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' The box starts at the current time in the clock's own format, so the user edits from the
        ' present instead of typing a full date.
        txtDataHora.Text = Now.ParaStringDataHoraFormatoGalnelia()
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As RoutedEventArgs) Handles btnEnviar.Click
        ' The typed text is checked only when the computer's time is not chosen, because it is
        ' ignored otherwise.
        If Not chkHoraComputador.IsChecked AndAlso Not IsDate(txtDataHora.Text) Then
            MessageBox.Show("Preencha o campo 'Data e Hora' corretamente", MessageBoxImage.Exclamation)
            txtDataHora.Focus()
            Return
        End If

        ' Now is taken at the click, not at Loaded, so a dialog left open still sends the current
        ' time.
        Dim dataHora As Date = If(chkHoraComputador.IsChecked, Now, CDate(txtDataHora.Text))
        Dim comunicacao = _equipamento.CriarObjetoComunicacao()
        If comunicacao.Conectar() <> Comunicacao8x.ResultadoConectar.Normal Then
            MessageBox.Show("Falha ao conectar com o equipamento", MessageBoxImage.Error)
            Return
        End If

        Dim resultado = comunicacao.EnviaDataHora(dataHora, _equipamento.HabilitarHorarioDeVerao, _equipamento.DataVeraoInicio, _equipamento.DataVeraoFim)
        ' The connection is closed before any message is shown, whether the send worked or not.
        comunicacao.Desconectar()
        If resultado = Comunicacao8x.ResultadoComunicacao.OK Then
            MessageBox.Show("Data e hora enviadas com êxito", MessageBoxImage.Information)
        Else
            MessageBox.Show("Houve um erro na comunicação", MessageBoxImage.Error)
        End If
    End Sub

    Private Sub btnFechar_Click(sender As Object, e As RoutedEventArgs) Handles btnFechar.Click
        Close()
    End Sub

End Class
