''' <summary>
''' Hosts the capture control and runs, through NeokorosSdk, the operation that the command line chose (Aplicacao). It
''' closes when the operation is done: at once for atualizar, apagar and receber and for a failed start, after the
''' capture's last event for capturar.
''' </summary>
Public Class frmPrincipal

    Private WithEvents m_neokoros As NeokorosSdk

    Private Sub frmPrincipal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        m_neokoros = New NeokorosSdk(Aplicacao.ObterSessao())
        Dim numeroIdentificador As String = Aplicacao.ObterNumeroIdentificador

        Select Case Aplicacao.ObterTipoOperacao
            Case Aplicacao.TipoOperacao.Capturar
                If Not m_neokoros.CapturarDigital(Aplicacao.ObterIpEquipamento, numeroIdentificador, Aplicacao.ObterDedo, axCaptura).Erro Then Return
            Case Aplicacao.TipoOperacao.Atualizar
                m_neokoros.AtualizarDigitais(numeroIdentificador, axCaptura)
            Case Aplicacao.TipoOperacao.Apagar
                m_neokoros.ApagarDigitais(numeroIdentificador, axCaptura)
            Case Aplicacao.TipoOperacao.Receber
                m_neokoros.ReceberDigitais(numeroIdentificador, axCaptura)
        End Select

        Close()
    End Sub

    Private Sub frmPrincipal_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' A capture left waiting for the finger is ended with the window.
        If m_neokoros IsNot Nothing Then m_neokoros.Finalizar()
    End Sub

    Private Sub m_neokoros_Mensagem(mensagem As String) Handles m_neokoros.Mensagem
        lblMensagem.Text = mensagem
    End Sub

    Private Sub m_neokoros_DigitalCapturada(imagem As Image, dedo As Integer) Handles m_neokoros.DigitalCapturada
        picDigital.Image = imagem
    End Sub

    Private Sub m_neokoros_FinalizouCaptura() Handles m_neokoros.FinalizouCaptura
        Close()
    End Sub

End Class
