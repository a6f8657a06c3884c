' Runs the agent's slow work off the UI thread while keeping the form consistent. The service
' install, uninstall, start and stop wrappers push their blocking calls onto the thread pool.
' Equipment list changes, database switches and form load go through ExecutarFuncaoAsync, which
' shows the processing panel with a message and disables the buttons. It then awaits the action on
' the thread pool and afterwards always hides the panel and re-enables the buttons. Combo-box
' change handlers are attached only after the load work ends.
Imports ZennoVel.Estruturas
Imports ZennoVel.ServicoComunicacao
Imports ZennoVel.ServicoComunicacaoDll
Imports System.ServiceProcess
Imports Excecoes = ZennoVel.Estruturas.Excecoes
Partial Public Class frmAGENTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these four wrappers runs its blocking service call on a thread-pool thread and hands
    ''' back the GerenciarServicoRetorno that call produces.
    ''' </summary>
    Private Async Function InstalarServicoAsync() As Task(Of GerenciarServicoRetorno)
        Return Await Task.Run(Function() InstallService())
    End Function

    Private Async Function DesinstalarServicoAsync() As Task(Of GerenciarServicoRetorno)
        Return Await Task.Run(Function() UninstallService())
    End Function

    Private Async Function IniciarServicoAsync() As Task(Of GerenciarServicoRetorno)
        Return Await Task.Run(Function() StartService())
    End Function

    Private Async Function PararServicoAsync() As Task(Of GerenciarServicoRetorno)
        Return Await Task.Run(Function() StopService())
    End Function

    ''' <summary>
    ''' Being Async Sub, it returns to its caller at the first await and cannot be awaited or
    ''' observed for errors by that caller.
    ''' </summary>
    Private Async Sub AdicionarEquipamentoLista()

        If dgvEQUIPAMENTOS_CADASTRADOS.SelectedRows.Count > 0 Then

            ' The grid selection is applied and saved on the UI thread before any background work
            ' starts.
            SelecionarEquipamentos()

            SalvarEquipamentosSelecionados()

            If dgvEQUIPAMENTOS_SELECIONADOS.Rows.Count = 1 And m_usuario IsNot Nothing And btnINICIAR.Enabled Then
                ' Queued rather than called, so ShowStartButtonTip runs only after this method reaches its
                ' first await, once the processing panel is up.
                BeginInvoke(Sub() ShowStartButtonTip())
            End If

            ' The equipment picker is hidden before the processing panel replaces it.
            pnlEQUIPAMENTOS.Visible = False

            Await ExecutarFuncaoAsync("Adicionando equipamentos",
                                      AddressOf IncludeMonitoredEquipments)

        End If

    End Sub

    Private Async Sub RemoverEquipamentoLista()

        If dgvEQUIPAMENTOS_SELECIONADOS.SelectedRows.Count > 0 Then

            ' The row is removed and the list saved here, so the background removal runs against
            ' the already updated selection.
            RemoverEquipamentoSelecionado()

            SalvarEquipamentosSelecionados()

            Await ExecutarFuncaoAsync("Removendo equipamentos",
                                      AddressOf Me.RemoveMonitoredEquipments)

        End If

    End Sub

    Private Async Function ExecutarFuncaoAsync(ByVal mensagem As String, ByVal funcao As Action) As Task

        MostrarPanelProcessando(mensagem)

        HabilitarBotoes(False)

        ' The action runs on a thread-pool thread, so it must not touch controls. If it throws,
        ' the error is logged and shown here and the panel and buttons are restored.
        Try
            Await Task.Run(funcao)
        Catch ex As Exception
            ServicoComunicacaoDll.ModuloGeral.GravarErro(ex)
            ' Because the await resumes on the form's thread, the message box and logging run on
            ' the UI thread.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        Finally
            ' The Finally block restores the panel and buttons whether the action succeeded or
            ' threw.
            pnlPROCESSANDO.Visible = False

            HabilitarBotoes(True)
        End Try

    End Function

    Private Async Sub SalvarBancoDeDadosConfigurado()

        ' Reloads only when credentials exist and the chosen database differs: stored 3, selected
        ' 5 proceeds; selected 3 does nothing.
        If Not String.IsNullOrEmpty(m_usuario.Email) AndAlso
            Not String.IsNullOrEmpty(m_usuario.Senha) AndAlso
            cboBANCOS.SelectedValue <> m_usuario.BancoIdentificadorSelecionado Then

            ' Collects the id of every row in the registered-equipment table, to hand to the
            ' reload.
            Dim listaEquipamentoIds = (From fonte In m_dataTableEquipamentos.Rows.Cast(Of DataRow)()
                                       Select fonte.Field(Of Integer)("id"))

            ' Stored and selected equipment are cleared before the agent data is saved, so the new
            ' database starts with an empty selection.
            m_servicoAgente.DeletarEquipamentos()
            m_dataTableEquipamentosSelecionados.Rows.Clear()

            SalvarDadosAgente()

            If m_monitoramentoComunicacaoServidor IsNot Nothing Then
                ' The selected value is read here on the UI thread, so the background lambda does
                ' not touch the combo box.
                Dim bancoSelecionado = cboBANCOS.SelectedValue
                Await ExecutarFuncaoAsync("Carregando dados",
                                      Sub()

                                          m_monitoramentoComunicacaoServidor.CarregarTodosOsDados(m_usuario.Email,
                                                                                              m_usuario.Senha,
                                                                                              bancoSelecionado,
                                                                                              Nothing,
                                                                                              listaEquipamentoIds)

                                      End Sub)
            End If

        End If

    End Sub

    Private Async Sub frmAGENTE_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        m_atualizacoes = New Atualizacoes

        AjustarTela()

        CarregarCombos()

        AjustarGradeEquipamentosCadastrados()

        AjustarGradeEquipamentosSelecionados()

        Await ExecutarFuncaoAsync("Carregando dados",
                            AddressOf LoadAndStartAgent)

        ' These handlers are attached only after loading, so selection changes made during setup
        ' do not raise them.
        AddHandler cboBANCOS.SelectedIndexChanged, AddressOf cboBANCOS_SelectedIndexChanged
        AddHandler cboLEITOR_BIOMETRICO.SelectedIndexChanged, AddressOf cboLEITOR_BIOMETRICO_SelectedIndexChanged

    End Sub

End Class
