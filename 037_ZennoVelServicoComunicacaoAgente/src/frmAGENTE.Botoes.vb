' Click handlers of the agent form check the configured user and the selected database, then
' either hand a loader to ExecutarFuncaoAsync with a "Carregando dados" label or await the service
' install, uninstall, start and stop calls. Each service call returns a GerenciarServicoRetorno,
' and when OcorreuErro is set its MensagemErro is translated and shown with the returned icon. The
' handlers share the form fields m_usuario, m_traducao and m_toolTip and the panels they show or
' hide.
Imports Galnelia.Comunicacao
Imports ZennoVel.ServicoComunicacaoDll

Partial Public Class frmAGENTE
    Inherits System.Windows.Forms.Form

    Private Async Sub btnATUALIZAR_BANCOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnATUALIZAR_BANCOS.Click

        ' An empty or Nothing user text stops the reload before any loading starts.
        If String.IsNullOrEmpty(txtUSUARIO.Text) Then
            MsgBox(m_traducao.TraduzPalavra("Não há um usuário configurado.", False, False), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Await ExecutarFuncaoAsync("Carregando dados", AddressOf CheckToolbarData)

    End Sub

    Private Async Sub btnADICIONAREQUIPAMENTO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADICIONAREQUIPAMENTO.Click

        If String.IsNullOrEmpty(txtUSUARIO.Text) Then
            MsgBox(m_traducao.TraduzPalavra("Não há um usuário configurado.", False, False), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' Equipment is loaded for the selected database, so an empty or Nothing identifier ends
        ' the handler with a prompt instead.
        If String.IsNullOrEmpty(m_usuario.BancoIdentificadorSelecionado) Then
            MsgBox(m_traducao.TraduzPalavra("Selecione um banco de dados.", False, False), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Await ExecutarFuncaoAsync("Carregando dados", AddressOf LoadEquipments)

        ' The tooltip is hidden only after the awaited load has finished.
        m_toolTip.Hide(Me)

    End Sub

    Private Async Sub btnOKLOGIN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOKLOGIN.Click

        Await ExecutarFuncaoAsync("Carregando dados", AddressOf PerformLogin)

    End Sub

    Private Async Sub lnkINSTALAR_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkINSTALAR.LinkClicked

        MostrarPanelProcessando("Instalando serviço")

        Dim ret As GerenciarServicoRetorno = Await InstalarServicoAsync()
        If ret.OcorreuErro Then
            MsgBox(m_traducao.TraduzPalavra(ret.MensagemErro, False, False), ret.Icone, Me.Text)
        End If

        ' This runs whether or not installation reported an error, so the equipment list is
        ' refreshed either way before the processing panel is hidden.
        m_monitoramentoComunicacaoServidor.AtualizarListaEquipamentos()

        pnlPROCESSANDO.Visible = False

    End Sub

    Private Async Sub lnkDESINSTALAR_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDESINSTALAR.LinkClicked

        MostrarPanelProcessando("Desinstalando serviço")

        Dim ret As GerenciarServicoRetorno = Await DesinstalarServicoAsync()
        If ret.OcorreuErro Then
            MsgBox(m_traducao.TraduzPalavra(ret.MensagemErro, False, False), ret.Icone, Me.Text)
        End If

        ' Unlike the stop handler, this marks the equipment disconnected even after an uninstall
        ' error has been shown.
        SetarEquipamentosDesconectado()
        AtualizarStatusConexaoHamster(False, String.Empty)

        pnlPROCESSANDO.Visible = False

    End Sub

    Private Async Sub btnINICIAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnINICIAR.Click

        m_toolTip.Hide(Me)

        ' Only Nothing blocks the start here, so an empty e-mail string still reaches
        ' IniciarServicoAsync.
        If m_usuario.Email IsNot Nothing Then

            Dim ret As GerenciarServicoRetorno = Await IniciarServicoAsync()
            If ret.OcorreuErro Then
                MsgBox(m_traducao.TraduzPalavra(ret.MensagemErro, False, False), ret.Icone, Me.Text)
            End If

        Else

            MsgBox(m_traducao.TraduzPalavra("Não há um usuário configurado.", False, False), MsgBoxStyle.Exclamation, Me.Text)

        End If

    End Sub

    Private Async Sub btnPARAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPARAR.Click

        pnlCONFIG.Visible = False

        Dim ret As GerenciarServicoRetorno = Await PararServicoAsync()
        If ret.OcorreuErro Then
            MsgBox(m_traducao.TraduzPalavra(ret.MensagemErro, False, False), ret.Icone, Me.Text)
            Exit Sub
        End If

        ' Runs only when stopping succeeded, so the status then ends as disconnected.
        SetarEquipamentosDesconectado()
        AtualizarStatusConexaoHamster(False, String.Empty)

    End Sub

    Private Async Sub cboLEITOR_BIOMETRICO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' DirectCast needs SelectedValue to already hold a TipoBiometria. Capturing the value
        ' before the lambda makes the call use the choice from this event. With no Handles clause,
        ' this handler runs only where it is attached with AddHandler.
        Dim tipoBiometria As TipoBiometria = DirectCast(cboLEITOR_BIOMETRICO.SelectedValue, TipoBiometria)

        Await ExecutarFuncaoAsync("Carregando dados", Sub() SinalizarLeitorUsadoClienteWeb(tipoBiometria))

    End Sub

End Class
