' Code-behind for the agent window that reflects the background service's state in the form's
' controls and handles the form's button, grid, combo and tray-icon events. Status changes come in
' two ways: the monitoring object raises EstadoServico, and a nested callback object receives push
' notifications about the server connection and each equipment. Both hand their UI work to the
' form's thread with BeginInvoke. The form remembers the last service state so later calls, such
' as HabilitarBotoes, can apply it again. Thin wrappers install, uninstall, start and stop the
' service through m_gerenciarServico and report its result object.
Imports Galnelia.Comunicacao
Imports Galnelia.ControlsNet
Imports ZennoVel.Estruturas
Imports ZennoVel.ServicoComunicacaoDll
Imports System.ComponentModel

Partial Public Class frmAGENTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Persists the selection as the equipment ids held in the first cell of each grid row, in grid
    ''' order; for rows whose first cells hold 3 and 7 the saved list is {3, 7}.
    ''' </summary>
    Private Sub SalvarEquipamentosSelecionados()
        ' Convert.ToInt32 throws if a first cell is not numeric, so a row with a bad or empty id
        ' stops the save before anything is stored.
        Dim equipamentosSelecionados = From r As DataGridViewRow In dgvEQUIPAMENTOS_SELECIONADOS.Rows
                                       Select Convert.ToInt32(r.Cells(0).Value)
        Dim equipamentos = equipamentosSelecionados.ToList

        m_servicoAgente.SalvarListaEquipamentos(equipamentos)
    End Sub

    ''' <summary>
    ''' Toggles the configuration and equipment controls as one group. The start, stop, config and
    ''' service-type controls are left out here because EstadoServico owns them.
    ''' </summary>
    Private Sub HabilitarBotoes(acao As Boolean)

        lnkEDITAR.Enabled = acao
        btnATUALIZAR_BANCOS.Enabled = acao
        btnADICIONAREQUIPAMENTO.Enabled = acao
        btnREMOVEREQUIPAMENTO.Enabled = acao
        btnCANCELAREQUIP.Enabled = acao
        btnCANCELARLOGIN.Enabled = acao
        btnOKEQUIP.Enabled = acao
        btnOKLOGIN.Enabled = acao
        btnCONFIG_FECHAR.Enabled = acao
        lnkINSTALAR.Enabled = acao
        lnkDESINSTALAR.Enabled = acao
        dgvEQUIPAMENTOS_SELECIONADOS.Enabled = acao

        ' Re-applies the last known service state so the controls that EstadoServico owns stay in
        ' step after this batch toggle.
        EstadoServico(m_ultimoEstadoServico)

    End Sub

    ''' <summary>
    ''' Asks the service manager to switch mode and shows its translated error, if any.
    ''' </summary>
    Private Sub AlterarTipoServico()
        Dim gerenciarServicoRetorno As GerenciarServicoRetorno

        ' The combo's SelectedIndex is cast straight to TipoModoServico, so the item order in
        ' cmbTIPOSERVICO must match the enum's numeric values (index 0 means the member whose
        ' value is 0).
        gerenciarServicoRetorno = m_gerenciarServico.AlterarModoServico(CType(cmbTIPOSERVICO.SelectedIndex, GerenciarServico.TipoModoServico))
        If gerenciarServicoRetorno.OcorreuErro Then
            MsgBox(m_traducao.TraduzPalavra(gerenciarServicoRetorno.MensagemErro), MsgBoxStyle.Critical, Me.Text)
            Return
        End If

    End Sub

    ''' <summary>
    ''' Maps each service state to a status text, an icon and the enabled state of the start, stop,
    ''' config and service-type controls. It also runs when the monitoring object raises its event,
    ''' possibly off the UI thread, so every branch queues its changes with BeginInvoke instead of
    ''' touching controls directly.
    ''' </summary>
    Private Sub EstadoServico(estadoServico As GerenciarServico.TipoStatusServico) Handles m_monitoramentoComunicacaoServidor.EstadoServico

        Select Case estadoServico
            Case GerenciarServico.TipoStatusServico.Continuando
                Me.BeginInvoke(Sub()
                                   lblSTATUS.Text = m_traducao.TraduzPalavra("Continuando") & "..."
                                   imgSTATUS_SERVICO.Image = My.Resources.servico_iniciado
                                   btnINICIAR.Enabled = False
                                   btnPARAR.Enabled = False
                                   cmbTIPOSERVICO.Enabled = True
                               End Sub)

            Case GerenciarServico.TipoStatusServico.Pausado
                Me.BeginInvoke(Sub()
                                   lblSTATUS.Text = m_traducao.TraduzPalavra("Pausa")
                                   imgSTATUS_SERVICO.Image = My.Resources.servico_parado
                                   btnINICIAR.Enabled = True
                                   btnPARAR.Enabled = True
                                   cmbTIPOSERVICO.Enabled = True
                               End Sub)

            ' While pausing, starting or stopping, both start and stop are disabled so the user
            ' cannot issue a second command before the transition finishes.
            Case GerenciarServico.TipoStatusServico.Pausando
                Me.BeginInvoke(Sub()
                                   lblSTATUS.Text = m_traducao.TraduzPalavra("Pausando") & "..."
                                   imgSTATUS_SERVICO.Image = My.Resources.servico_aguarde

                                   btnINICIAR.Enabled = False
                                   btnPARAR.Enabled = False
                                   cmbTIPOSERVICO.Enabled = True
                               End Sub)

            Case GerenciarServico.TipoStatusServico.Executando
                Me.BeginInvoke(Sub()
                                   lblSTATUS.Text = m_traducao.TraduzPalavra("Em execução")
                                   imgSTATUS_SERVICO.Image = My.Resources.servico_iniciado
                                   btnINICIAR.Enabled = False
                                   btnPARAR.Enabled = True
                                   btnCONFIG.Enabled = True
                                   cmbTIPOSERVICO.Enabled = True
                               End Sub)

            ' Starting hides the config panel and resets the connection label, since any earlier
            ' connection no longer applies.
            Case GerenciarServico.TipoStatusServico.Iniciando
                Me.BeginInvoke(Sub()
                                   lblSTATUS.Text = m_traducao.TraduzPalavra("Iniciando") & "..."
                                   imgSTATUS_SERVICO.Image = My.Resources.servico_aguarde
                                   btnINICIAR.Enabled = False
                                   btnPARAR.Enabled = False
                                   pnlCONFIG.Visible = False
                                   cmbTIPOSERVICO.Enabled = True

                                   lblESTADO_HAMSTER.Text = m_traducao.TraduzPalavra("Desconectado")
                               End Sub)

            Case GerenciarServico.TipoStatusServico.Parado
                Me.BeginInvoke(Sub()
                                   lblSTATUS.Text = m_traducao.TraduzPalavra("Parado")
                                   imgSTATUS_SERVICO.Image = My.Resources.servico_parado
                                   btnINICIAR.Enabled = True
                                   btnPARAR.Enabled = False
                                   btnCONFIG.Enabled = True
                                   cmbTIPOSERVICO.Enabled = True
                                   lblESTADO_HAMSTER.Text = "(" & m_traducao.TraduzPalavra("Serviço está parado") & ")"
                               End Sub)

            Case GerenciarServico.TipoStatusServico.Parando
                Me.BeginInvoke(Sub()
                                   lblSTATUS.Text = m_traducao.TraduzPalavra("Parando") & "..."
                                   imgSTATUS_SERVICO.Image = My.Resources.servico_aguarde
                                   btnINICIAR.Enabled = False
                                   btnPARAR.Enabled = False
                                   btnCONFIG.Enabled = False
                                   pnlCONFIG.Visible = False
                                   cmbTIPOSERVICO.Enabled = True

                               End Sub)

            ' Processando does not touch cmbTIPOSERVICO, so the combo keeps whatever enabled state
            ' the previous state left.
            Case GerenciarServico.TipoStatusServico.Processando
                Me.BeginInvoke(Sub()
                                   lblSTATUS.Text = m_traducao.TraduzPalavra("Processando") & "..."
                                   imgSTATUS_SERVICO.Image = My.Resources.servico_aguarde
                                   btnINICIAR.Enabled = False
                                   btnPARAR.Enabled = False
                                   btnCONFIG.Enabled = True
                               End Sub)

            ' Once uninstalled, the service-type combo is disabled because there is no installed
            ' service whose mode could be changed.
            Case GerenciarServico.TipoStatusServico.Desinstalado
                Me.BeginInvoke(Sub()
                                   lblSTATUS.Text = m_traducao.TraduzPalavra("Desinstalado")
                                   imgSTATUS_SERVICO.Image = My.Resources.servico_parado
                                   btnINICIAR.Enabled = False
                                   btnPARAR.Enabled = False
                                   btnCONFIG.Enabled = True
                                   cmbTIPOSERVICO.Enabled = False
                               End Sub)
        End Select

        ' Recorded right away, before the queued UI update has run, so HabilitarBotoes and later
        ' callers always see the newest state. A state with no matching Case changes no controls
        ' but is still recorded.
        m_ultimoEstadoServico = estadoServico
    End Sub

    ''' <summary>
    ''' Translates the message before showing the processing panel.
    ''' </summary>
    Private Sub MostrarPanelProcessando(mensagem As String)
        lblPROCESSANDO.Text = m_traducao.TraduzPalavra(mensagem)
        pnlPROCESSANDO.Visible = True
    End Sub

    ''' <summary>
    ''' Marks every selected equipment row as disconnected by writing the translated text into its
    ''' Status column.
    ''' </summary>
    Private Sub SetarEquipamentosDesconectado()

        For Each row As DataRow In m_dataTableEquipamentosSelecionados.Rows
            row("Status") = m_traducao.TraduzPalavra("Desconectado")
        Next

    End Sub

    ''' <summary>
    ''' Replaces any earlier balloon with a new one so only one hint is shown at a time. The balloon
    ''' shows 110 pixels above the control (offset 0, -110) for 10000 ms, i.e. ten seconds. It
    ''' returns the same control so callers can assign the result back to the control's field.
    ''' </summary>
    Private Function MontarToolTipDicaUsuario(titulo As String, mensagem As String, controle As Object) As Object
        If m_toolTip IsNot Nothing Then m_toolTip.Dispose()
        m_toolTip = New System.Windows.Forms.ToolTip
        m_toolTip.IsBalloon = True
        m_toolTip.ToolTipTitle = titulo
        m_toolTip.ToolTipIcon = ToolTipIcon.Info
        m_toolTip.Show(mensagem, controle, 0, -110, 10000)
        Return controle
    End Function

    ''' <summary>
    ''' Shows the translated "Conectado" with the given name appended after " - ", or only the
    ''' translated "Desconectado" when not connected.
    ''' </summary>
    Private Sub AtualizarStatusConexaoHamster(conectado As Boolean, nome As String)
        If conectado Then
            lblESTADO_HAMSTER.Text = m_traducao.TraduzPalavra("Conectado") & " - " & nome
        Else
            lblESTADO_HAMSTER.Text = m_traducao.TraduzPalavra("Desconectado")
        End If
    End Sub

    ''' <summary>
    ''' Fills the login fields from the stored user and shows a hint balloon only when there is no
    ''' stored email.
    ''' </summary>
    Private Sub AbrirPanelLogin()

        txtEMAIL.Text = m_usuario.Email
        txtSENHA.Text = m_usuario.Senha

        If String.IsNullOrEmpty(txtEMAIL.Text) Then
            txtEMAIL = MontarToolTipDicaUsuario(m_tituloLogin, m_mensagemLogin, txtEMAIL)
        End If

        pnlLOGIN.Visible = True
        txtEMAIL.Focus()

    End Sub

    ''' <summary>
    ''' Finds the equipment row through the table's primary key, which must be the equipment id for
    ''' Contains and Find to work. Ids that are not in the table are ignored.
    ''' </summary>
    Public Sub AtualizarStatusConexaoEquipamento(equipamentoId As Integer, conectado As Boolean)

        If Me.m_dataTableEquipamentosSelecionados.Rows.Contains(equipamentoId) Then
            Dim linha = Me.m_dataTableEquipamentosSelecionados.Rows.Find(equipamentoId)

            If conectado Then
                linha("Status") = m_traducao.TraduzPalavra("Conectado")
            Else
                linha("Status") = m_traducao.TraduzPalavra("Desconectado")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Overwrites name and IP of a known equipment row; unknown ids are ignored, as in the status
    ''' update above.
    ''' </summary>
    Public Sub AtualizarInformacoesEquipamento(equipamentoId As Integer, nome As String, ip As String)

        If Me.m_dataTableEquipamentosSelecionados.Rows.Contains(equipamentoId) Then
            Dim linha = Me.m_dataTableEquipamentosSelecionados.Rows.Find(equipamentoId)

            linha("Nome") = nome
            linha("Endereço IP") = ip
        End If

    End Sub

#Region "Declaração Classe"
    ''' <summary>
    ''' Receives push notifications from the communication service and forwards each one to the
    ''' form's UI thread with BeginInvoke. It holds its own translation object, created when it is
    ''' built.
    ''' </summary>
    Private Class ComunicacaoCallback
        Implements IWcfServicoComunicacaoCallback

        Private ReadOnly m_traducao As Traducao.Traducao
        Private ReadOnly m_form As frmAGENTE

        Public Sub New(form As frmAGENTE)

            m_form = form
            m_traducao = ServicoComunicacaoDll.ModuloGeral.CriarObjetoTraducao()

        End Sub

        ''' <summary>
        ''' One handler serves two interface members, StatusConexaoGateway and AtualizarEventoHub,
        ''' so both events update the server status label and icon the same way.
        ''' </summary>
        Public Sub StatusConexaoGateway(evento As ServicoComunicacao.EstadoConexaoSignalR) Implements IWcfServicoComunicacaoCallback.StatusConexaoGateway, IWcfServicoComunicacaoCallback.AtualizarEventoHub
            m_form.BeginInvoke(Sub()
                                   ' The label shows the enum value's description, translated,
                                   ' rather than the raw member name.
                                   m_form.lblSTATUS_SERVIDOR.Text = m_traducao.TraduzPalavra(Estruturas.ModuloGeral.RetornarDescricaoValorEnum(evento))

                                   Select Case evento
                                       Case ServicoComunicacao.EstadoConexaoSignalR.Conectado
                                           m_form.imgSTATUS_SERVIDOR.Image = My.Resources.conectado
                                       Case ServicoComunicacao.EstadoConexaoSignalR.Desconectado
                                           m_form.imgSTATUS_SERVIDOR.Image = My.Resources.desconectado
                                       ' Any state other than connected or disconnected, such as a
                                       ' transition, shows the waiting icon.
                                       Case Else
                                           m_form.imgSTATUS_SERVIDOR.Image = My.Resources.servico_aguarde
                                   End Select

                               End Sub)
        End Sub

        ''' <summary>
        ''' Forwards to the form's public row-update method on the UI thread, because the DataTable
        ''' is presumably bound to a grid.
        ''' </summary>
        Public Sub StatusConexaoEquipamento(equipamentoId As Integer, conectado As Boolean) Implements IWcfServicoComunicacaoCallback.StatusConexaoEquipamento

            m_form.BeginInvoke(Sub()
                                   m_form.AtualizarStatusConexaoEquipamento(equipamentoId, conectado)
                               End Sub)

        End Sub

        Public Sub InformacoesEquipamento(equipamentoId As Integer, nome As String, ip As String) Implements IWcfServicoComunicacaoCallback.InformacoesEquipamento

            m_form.BeginInvoke(Sub()
                                   m_form.AtualizarInformacoesEquipamento(equipamentoId, nome, ip)
                               End Sub)

        End Sub

        Public Sub StatusConexaoHamster(conectado As Boolean, nome As String) Implements IWcfServicoComunicacaoCallback.StatusConexaoHamster

            m_form.BeginInvoke(Sub()
                                   m_form.AtualizarStatusConexaoHamster(conectado, nome)
                               End Sub)

        End Sub

    End Class
#End Region

#Region "Controles Formulário"
    ''' <summary>
    ''' Adding equipment can start either here or from a double-click in the registered-equipment
    ''' grid; both go through AdicionarEquipamentoLista.
    ''' </summary>
    Private Sub btnOK_EQUIP_Click(sender As Object, e As EventArgs) Handles btnOKEQUIP.Click
        AdicionarEquipamentoLista()
    End Sub


    Private Sub btnCANCELAR_EQUIP_Click(sender As Object, e As EventArgs) Handles btnCANCELAREQUIP.Click
        pnlEQUIPAMENTOS.Visible = False
    End Sub


    Private Sub lnkEDITAR_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkEDITAR.LinkClicked
        AbrirPanelLogin()
    End Sub

    Private Sub btnREMOVEREQUIPAMENTO_Click(sender As Object, e As EventArgs) Handles btnREMOVEREQUIPAMENTO.Click
        RemoverEquipamentoLista()
    End Sub

    Private Sub btnCANCELARLOGIN_Click(sender As Object, e As EventArgs) Handles btnCANCELARLOGIN.Click
        m_toolTip.Hide(Me)
        pnlLOGIN.Visible = False
    End Sub

    Private Sub btnCONFIG_Click(sender As Object, e As EventArgs) Handles btnCONFIG.Click
        pnlCONFIG.Visible = True
    End Sub

    ''' <summary>
    ''' Any change of selection, including one made from code, sends a mode change request to the
    ''' service.
    ''' </summary>
    Private Sub cmbTIPOSERVICO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTIPOSERVICO.SelectedIndexChanged
        AlterarTipoServico()
    End Sub

    Private Sub btnCONFIG_FECHAR_Click(sender As Object, e As EventArgs) Handles btnCONFIG_FECHAR.Click
        pnlCONFIG.Visible = False
    End Sub

    ''' <summary>
    ''' Panels are re-centred only when the window is visible, not when it is minimized to the tray.
    ''' </summary>
    Private Sub frmAGENTE_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then CentralizarPanels()
    End Sub

    ''' <summary>
    ''' Restores the window from the tray icon by making it visible and normal-sized again.
    ''' </summary>
    Private Sub mNotifyIcon_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles mNotifyIcon.MouseDoubleClick
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.Focus()
    End Sub

    ''' <summary>
    ''' The Delete key in the selected-equipment grid does the same as the remove button.
    ''' </summary>
    Private Sub dgvEQUIPAMENTOS_SELECIONADOS_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvEQUIPAMENTOS_SELECIONADOS.KeyDown
        If e.KeyCode = Keys.Delete Then
            RemoverEquipamentoLista()
        End If
    End Sub

    Private Sub dgvEQUIPAMENTOS_CADASTRADOS_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEQUIPAMENTOS_CADASTRADOS.CellDoubleClick
        AdicionarEquipamentoLista()
    End Sub

    ''' <summary>
    ''' Saves the chosen database unless m_desconsiderarEventoChangeComboBancos is set, which lets
    ''' code refill the combo without saving.
    ''' </summary>
    Private Sub cboBANCOS_SelectedIndexChanged(sender As Object, e As EventArgs)

        If Not m_desconsiderarEventoChangeComboBancos Then
            SalvarBancoDeDadosConfigurado()
        End If

    End Sub


    ''' <summary>
    ''' Invoke is used instead of BeginInvoke, so the download progress thread waits until the bar
    ''' shows the new percentage (0 to 100).
    ''' </summary>
    Private Sub prbDOWNLOAD_ProgressChanged(e As Net.DownloadProgressChangedEventArgs) Handles m_atualizacoes.Progresso
        Me.Invoke(Sub() prbDOWNLOAD.Value = e.ProgressPercentage)
    End Sub
#End Region

    ''' <summary>
    ''' Stops the service, then forces the Parado state before disabling the buttons. The order
    ''' matters: HabilitarBotoes replays m_ultimoEstadoServico, which by then is Parado.
    ''' </summary>
    Private Async Sub BloquearAgente()
        Await PararServicoAsync()
        EstadoServico(GerenciarServico.TipoStatusServico.Parado)
        Me.BeginInvoke(Sub() HabilitarBotoes(False))
    End Sub

    ''' <summary>
    ''' Install and uninstall both pass False and Nothing to the manager; the caller gets the
    ''' manager's result object, including its error flag.
    ''' </summary>
    Private Function InstallService() As GerenciarServicoRetorno
        Return m_gerenciarServico.InstalarServico(False, Nothing)
    End Function

    Private Function UninstallService() As GerenciarServicoRetorno
        Return m_gerenciarServico.DesinstalarServico(False, Nothing)
    End Function

    Private Function StartService() As GerenciarServicoRetorno
        Return m_gerenciarServico.IniciarServico()
    End Function

    Private Function StopService() As GerenciarServicoRetorno
        Return m_gerenciarServico.PararServico()
    End Function

    Private Sub ShowStartButtonTip()
        btnINICIAR = MontarToolTipDicaUsuario(m_tituloIniciar, m_mensagemIniciar, btnINICIAR)
    End Sub

    ''' <summary>
    ''' Registers each stored equipment id with the monitor, then refreshes the monitor's list once
    ''' for the whole batch. With an empty id list, only the refresh runs.
    ''' </summary>
    Private Sub IncludeMonitoredEquipments()
        For Each equipamentoId As Integer In m_listaEquipamentosId
            m_monitoramentoComunicacaoServidor.IncluirEquipamentoMonitoramento(equipamentoId)
        Next
        m_monitoramentoComunicacaoServidor.AtualizarListaEquipamentos()
    End Sub

    ''' <summary>
    ''' Mirror of IncludeMonitoredEquipments: unregisters every stored id, then refreshes once.
    ''' </summary>
    Private Sub RemoveMonitoredEquipments()
        For Each equipamentoId As Integer In m_listaEquipamentosId
            m_monitoramentoComunicacaoServidor.RemoverEquipamentoMonitoramento(equipamentoId)
        Next
        m_monitoramentoComunicacaoServidor.AtualizarListaEquipamentos()
    End Sub

    ''' <summary>
    ''' m_deveBloquearAgente is read only after CarregarDadosSalvos has run, so the saved data
    ''' decides whether the agent is blocked or monitoring starts.
    ''' </summary>
    Private Sub LoadAndStartAgent()
        CarregarDadosSalvos()
        If m_deveBloquearAgente Then
            BloquearAgente()
        Else
            IniciarMonitoramentoServico()
        End If
    End Sub

    ''' <summary>
    ''' Marshals all UI work, so it can run off the UI thread. If the data lookup fails, the login
    ''' panel opens. If it succeeds but no database is left, a warning is queued and the combo is
    ''' emptied. Otherwise the agent data is saved.
    ''' </summary>
    Private Sub CheckToolbarData()
        If BuscarDadosToolbar() Then
            If m_dicionarioBancos.Count = 0 Then
                Me.BeginInvoke(Sub()
                                   MsgBox(m_traducao.TraduzPalavra("Todos os bancos estão com a validade expirada. Entre em contato com seu revendedor."), MsgBoxStyle.Exclamation, Me.Text)
                               End Sub)
                ' Clearing DataSource and then setting SelectedIndex to -1 leaves the combo empty
                ' with no selection.
                Me.Invoke(Sub()
                              cboBANCOS.DataSource = Nothing
                              cboBANCOS.SelectedIndex = -1
                          End Sub)
            Else
                SalvarDadosAgente()
            End If
        Else
            Me.Invoke(Sub()
                          AbrirPanelLogin()
                      End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Always calls CarregarEquipamentos with True.
    ''' </summary>
    Private Sub LoadEquipments()
        CarregarEquipamentos(True)
    End Sub

    Private Sub PerformLogin()
        EfetuarLogin()
    End Sub
End Class
