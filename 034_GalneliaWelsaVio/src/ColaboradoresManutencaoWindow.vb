' Manages collaborator records in two panes: a system list loaded as a DataTable and a second pane
' that holds either the contents of one device or a text-file export, depending on whether
' _idEquipamento is zero. Each send, receive, delete, list, export or import follows the same
' path: disable the action buttons, show the progress panel, run the ManutencaoColaboradores call
' on a new thread, then use Dispatcher.Invoke to re-enable the controls and refresh the grids.
' Progress raised by AtualizouStatusComunicacao is also marshalled onto the UI thread. The
' _listandoSistema flag lets a device listing started after a send wait until the system list has
' finished reloading. InformarIdEquipamento must run before the window loads, because Loaded reads
' the id to choose the mode.
Imports System.Threading
Imports System.Windows
Imports Galnelia.Com8x.modPRINCIPAL
Imports Galnelia.Com8x.Comunicacao8x

Public Class ColaboradoresManutencaoWindow

#Region "Variaveis"

    ''' <summary>
    ''' Created in the Loaded handler, so any handler that touches it before Loaded would find it
    ''' Nothing. WithEvents wires AtualizouStatusComunicacao, which the handler below forwards to
    ''' the UI thread, because the operations run on worker threads.
    ''' </summary>
    Private WithEvents _manutencaoColaboradores As ManutencaoColaboradores
    ''' <summary>
    ''' Set to True just before a post-send system refresh and reset to False at the end of the
    ''' PreencherListaSistema, SalvarArquivo and AbrirArquivo threads. The listing thread in
    ''' btnLISTAR_Click polls it and does not start until it is False.
    ''' </summary>
    Private _listandoSistema As Boolean = False

    ''' <summary>
    ''' Quando setado com 0 significa que o formulário foi chamado pelo menu, se o valor for diferente de 0 é a chamado pela tela equipamento
    ''' </summary>
    ''' <remarks></remarks>
    Private _idEquipamento As Integer

#End Region

#Region "Eventos Formulário"

    ''' <summary>
    ''' Switches the bar from indeterminate to a determinate scale. For example, Total = 50 and
    ''' Passo = 10 draws the bar one fifth full. Dispatcher.Invoke is required because the event can
    ''' be raised from the worker thread that is doing the communication.
    ''' </summary>
    Private Sub _manutencaoColaboradores_AtualizouStatusComunicacao(ByVal sender As Object, e As StatusComunicacaoEventArgs) Handles _manutencaoColaboradores.AtualizouStatusComunicacao
        Me.Dispatcher.Invoke(Sub()
                                 Me.lblCOMUNICANDO.Content = e.Mensagem
                                 Me.pgbCOMUNICANDO.IsIndeterminate = False
                                 Me.pgbCOMUNICANDO.Maximum = e.Total
                                 Me.pgbCOMUNICANDO.Value = e.Passo
                             End Sub)
    End Sub

    ''' <summary>
    ''' While the progress panel is visible an operation is still running, so the close is cancelled
    ''' rather than leaving a worker thread writing to a closed window.
    ''' </summary>
    Private Sub frmCOLABORADORES_MANUTENCAO_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If pnlCOMUNICANDO.IsVisible Then
            e.Cancel = True
            Exit Sub
        End If

        ' In menu mode the Owner must be a ColaboradoresWindow. The cast throws if another kind of
        ' window opened this one. The owner's grid is refreshed so it reflects changes made here.
        If _idEquipamento = 0 Then
            Dim formColaboradores = CType(Me.Owner, ColaboradoresWindow)
            formColaboradores.AtualizarGrade()
            formColaboradores.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the maintenance object must exist before AjustarTela, which configures it
    ''' for file or device mode. The model combo is filled before the system list starts loading on
    ''' its background thread.
    ''' </summary>
    Private Sub frmCOLABORADORES_MANUTENCAO_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        _manutencaoColaboradores = New ManutencaoColaboradores()
        AjustarTela()
        EncherComboModelos()
        PreencherListaSistema()
    End Sub

    ''' <summary>
    ''' Only requests cancellation. The running operation ends with
    ''' ManutencaoColaboradoresProcessoCanceladoException, which the worker shows as a warning. The
    ''' button stays disabled until HabilitarProgressBar(True) re-enables it for the next operation.
    ''' </summary>
    Private Sub btnCANCELAR_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnCANCELAR.Click
        _manutencaoColaboradores.Cancelar()
        btnCANCELAR.IsEnabled = False
    End Sub

    ''' <summary>
    ''' Sends the selected system rows to the device or file list. Rows are read from DataRowView
    ''' columns pis, nome, n_identificador and verificar_digital. Only this path passes the name
    ''' through Tira_Acentos before sending.
    ''' </summary>
    Private Sub btnENVIAR_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnENVIAR.Click
        If dtgCOLABORADORES_SISTEMA.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        HabilitarCampos(False)
        HabilitarProgressBar(True, "Enviando colaboradores")

        Dim colaboradores As New List(Of Colaborador)
        For Each linha As DataRowView In dtgCOLABORADORES_SISTEMA.SelectedItems
            colaboradores.Add(New Colaborador With {
                                  .Pis = linha("pis").ToString(),
                                  .Nome = Tira_Acentos(linha("nome").ToString()),
                                  .NIdentificador = linha("n_identificador").ToString(),
                                  .VerificarDigital = CBool(linha("verificar_digital"))
                                  })
        Next

        ' The list is built on the UI thread before the thread starts, so the worker never reads
        ' the grid's selection. Only the two ManutencaoColaboradores exception types are caught;
        ' success is recorded by reaching the line after the call.
        Dim threadEnviarColaboradores As New System.Threading.Thread(Sub()
                                                                         Dim enviouComSucesso As Boolean = False
                                                                         Try
                                                                             _manutencaoColaboradores.EnviarColaboradoresEquipamento(colaboradores)
                                                                             enviouComSucesso = True
                                                                         Catch ex As ManutencaoColaboradoresProcessoCanceladoException
                                                                             MessageBox.Show(ex.Message, MessageBoxImage.Warning)
                                                                         Catch ex As ManutencaoColaboradoresException
                                                                             MessageBox.Show(ex.Message, MessageBoxImage.Error)
                                                                         End Try

                                                                         ' Invoke runs synchronously on the UI thread, so the
                                                                         ' controls are restored before the worker thread
                                                                         ' ends.
                                                                         Me.Dispatcher.Invoke(Sub()
                                                                                                  Me.HabilitarCampos(True)
                                                                                                  Me.HabilitarProgressBar(False, String.Empty)
                                                                                                  If enviouComSucesso Then
                                                                                                      ' Raising the flag before the refresh makes a
                                                                                                      ' listing triggered by the click below wait until
                                                                                                      ' the system grid has its new table.
                                                                                                      Me._listandoSistema = True
                                                                                                      PreencherListaSistema()
                                                                                                      ' In file mode the list is always refreshed. In
                                                                                                      ' device mode it is refreshed only if
                                                                                                      ' DeveListarAutomaticamente agrees: not when every
                                                                                                      ' record was rejected, and otherwise according to
                                                                                                      ' the saved setting or the user's answer.
                                                                                                      If Me._idEquipamento = 0 OrElse DeveListarAutomaticamente(ConfirmacaoListagemWindow.TipoOperacaoRealizada.Envio, colaboradores.Count) Then
                                                                                                          btnLISTAR.PerformClick()
                                                                                                      End If
                                                                                                      ' Shown after the listing has been started, and only
                                                                                                      ' if the last operation produced any rejections.
                                                                                                      Me.MostrarRejeitados("Os seguintes registros não foram enviados pois foram negados pelo equipamento")
                                                                                                  End If
                                                                                              End Sub)
                                                                     End Sub)

        threadEnviarColaboradores.Start()
    End Sub

    ''' <summary>
    ''' Deletes the selected rows from the system, after a Yes/No confirmation. Names are copied
    ''' unchanged here, unlike in the send path.
    ''' </summary>
    Private Sub btnAPAGAR_SISTEMA_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnAPAGAR_SISTEMA.Click
        If dtgCOLABORADORES_SISTEMA.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If MessageBox.Show("Deseja excluir os colaboradores selecionados do sistema?", MessageBoxImage.Question, MessageBoxButton.YesNo) <> Windows.MessageBoxResult.Yes Then
            Exit Sub
        End If

        HabilitarCampos(False)
        HabilitarProgressBar(True, "Apagando colaboradores")

        Dim colaboradores As New List(Of Colaborador)
        For Each linha As DataRowView In dtgCOLABORADORES_SISTEMA.SelectedItems
            colaboradores.Add(New Colaborador With {
                                  .Pis = linha("pis").ToString(),
                                  .Nome = linha("nome").ToString(),
                                  .NIdentificador = linha("n_identificador").ToString(),
                                  .VerificarDigital = CBool(linha("verificar_digital"))
                                  })
        Next

        ' On success only the system grid is reloaded. Device data is untouched, so no listing or
        ' rejection dialog follows.
        Dim threadApagarColaborador As New System.Threading.Thread(Sub()
                                                                       Dim apagouComSucesso As Boolean = False
                                                                       Try
                                                                           _manutencaoColaboradores.ApagarColaboradoresSistema(colaboradores)
                                                                           apagouComSucesso = True
                                                                       Catch ex As ManutencaoColaboradoresProcessoCanceladoException
                                                                           MessageBox.Show(ex.Message, MessageBoxImage.Warning)
                                                                       Catch ex As ManutencaoColaboradoresException
                                                                           MessageBox.Show(ex.Message, MessageBoxImage.Error)
                                                                       End Try

                                                                       Me.Dispatcher.Invoke(Sub()
                                                                                                Me.HabilitarCampos(True)
                                                                                                Me.HabilitarProgressBar(False, String.Empty)
                                                                                                If apagouComSucesso Then
                                                                                                    Me.PreencherListaSistema()
                                                                                                End If
                                                                                            End Sub)
                                                                   End Sub)
        threadApagarColaborador.Start()
    End Sub

    ''' <summary>
    ''' Items in the device grid are Colaborador objects, because btnLISTAR_Click binds it to a
    ''' List(Of Colaborador), so they are copied directly without column lookups.
    ''' </summary>
    Private Sub btnRECEBER_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnRECEBER.Click
        If dtgCOLABORADORES_EQUIPAMENTO.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        HabilitarCampos(False)
        HabilitarProgressBar(True, "Recebendo colaboradores")

        Dim colaboradores As New List(Of Colaborador)
        For Each linha As Colaborador In dtgCOLABORADORES_EQUIPAMENTO.SelectedItems
            colaboradores.Add(linha)
        Next

        Dim threadReceberColaboradores As New System.Threading.Thread(Sub()
                                                                          Dim recebeuComSucesso As Boolean = False
                                                                          Try
                                                                              _manutencaoColaboradores.ReceberColaboradoresEquipamento(colaboradores)
                                                                              recebeuComSucesso = True
                                                                          Catch ex As ManutencaoColaboradoresProcessoCanceladoException
                                                                              MessageBox.Show(ex.Message, MessageBoxImage.Warning)
                                                                          Catch ex As ManutencaoColaboradoresException
                                                                              MessageBox.Show(ex.Message, MessageBoxImage.Error)
                                                                          End Try

                                                                          Me.Dispatcher.Invoke(Sub()
                                                                                                   Me.HabilitarCampos(True)
                                                                                                   Me.HabilitarProgressBar(False, String.Empty)
                                                                                                   ' After a receive the system list is reloaded and
                                                                                                   ' any records the system refused are shown. No
                                                                                                   ' device listing is triggered.
                                                                                                   If recebeuComSucesso Then
                                                                                                       Me.PreencherListaSistema()
                                                                                                       Me.MostrarRejeitados("Os seguintes registros não foram recebidos pois foram negados pelo sistema")
                                                                                                   End If
                                                                                               End Sub)
                                                                      End Sub)

        threadReceberColaboradores.Start()
    End Sub

    ''' <summary>
    ''' Everything runs inside the thread, including the wait, so the UI stays responsive while a
    ''' system refresh finishes. Disabling the controls is deferred until after the wait.
    ''' </summary>
    Private Sub btnLISTAR_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnLISTAR.Click
        Dim threadListarColaborador As New System.Threading.Thread(Sub()
                                                                       ' Polls every 100 ms until the system list thread or
                                                                       ' a file thread clears the flag.
                                                                       While Me._listandoSistema
                                                                           Thread.Sleep(100)
                                                                       End While

                                                                       Me.Dispatcher.Invoke(Sub()
                                                                                                HabilitarCampos(False)
                                                                                                HabilitarProgressBar(True, "Listando colaboradores")
                                                                                            End Sub)

                                                                       Dim listaColaboradoresEquipamento As List(Of Colaborador) = Nothing
                                                                       Dim listadoColaboradoresComSucesso As Boolean = False

                                                                       ' On failure listaColaboradoresEquipamento stays
                                                                       ' Nothing, which is why the grid is only touched
                                                                       ' when the success flag is set.
                                                                       Try
                                                                           listaColaboradoresEquipamento = _manutencaoColaboradores.ListarColaboradoresEquipamento()
                                                                           listadoColaboradoresComSucesso = True
                                                                       Catch ex As ManutencaoColaboradoresProcessoCanceladoException
                                                                           MessageBox.Show(ex.Message, MessageBoxImage.Warning)
                                                                       Catch ex As ManutencaoColaboradoresException
                                                                           MessageBox.Show(ex.Message, MessageBoxImage.Error)
                                                                       End Try

                                                                       Me.Dispatcher.Invoke(Sub()
                                                                                                HabilitarCampos(True)
                                                                                                HabilitarProgressBar(False, String.Empty)
                                                                                                If listadoColaboradoresComSucesso Then
                                                                                                    ' Clearing DataContext first forces the grid to
                                                                                                    ' rebind even if the returned list is the same
                                                                                                    ' instance as the current one, since assigning an
                                                                                                    ' equal value raises no change.
                                                                                                    Me.dtgCOLABORADORES_EQUIPAMENTO.DataContext = Nothing
                                                                                                    Me.dtgCOLABORADORES_EQUIPAMENTO.DataContext = listaColaboradoresEquipamento
                                                                                                    Me.lblTOTAL_EQUIPAMENTO.Content = listaColaboradoresEquipamento.Count
                                                                                                End If
                                                                                            End Sub)
                                                                   End Sub)
        threadListarColaborador.Start()
    End Sub

    ''' <summary>
    ''' Removes the selected entries from the second pane. The confirmation text says "list" in file
    ''' mode and "device" in device mode, because the same grid represents either one.
    ''' </summary>
    Private Sub btnAPAGAR_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnAPAGAR.Click
        If dtgCOLABORADORES_EQUIPAMENTO.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim mensagem As String
        If Me._idEquipamento = 0 Then
            mensagem = "Deseja excluir os colaboradores selecionados da lista?"
        Else
            mensagem = "Deseja excluir os colaboradores selecionados do equipamento?"
        End If

        If MessageBox.Show(mensagem, MessageBoxImage.Question, MessageBoxButton.YesNo) <> Windows.MessageBoxResult.Yes Then
            Exit Sub
        End If

        HabilitarCampos(False)
        HabilitarProgressBar(True, "Apagando colaboradores")

        Dim listaSelecionados As New List(Of Colaborador)
        For Each linha As Colaborador In dtgCOLABORADORES_EQUIPAMENTO.SelectedItems
            listaSelecionados.Add(linha)
        Next

        ' After a successful delete the list is refreshed under the same rule as after a send,
        ' then any entries the device refused are reported.
        Dim threadApagarColaborador As New System.Threading.Thread(Sub()
                                                                       Dim apagouComSucesso As Boolean = False
                                                                       Try
                                                                           _manutencaoColaboradores.ApagarColaboradoresEquipamento(listaSelecionados)
                                                                           apagouComSucesso = True
                                                                       Catch ex As ManutencaoColaboradoresProcessoCanceladoException
                                                                           MessageBox.Show(ex.Message, MessageBoxImage.Warning)
                                                                       Catch ex As ManutencaoColaboradoresException
                                                                           MessageBox.Show(ex.Message, MessageBoxImage.Error)
                                                                       End Try

                                                                       Me.Dispatcher.Invoke(Sub()
                                                                                                Me.HabilitarCampos(True)
                                                                                                Me.HabilitarProgressBar(False, String.Empty)
                                                                                                If apagouComSucesso Then
                                                                                                    If Me._idEquipamento = 0 OrElse DeveListarAutomaticamente(ConfirmacaoListagemWindow.TipoOperacaoRealizada.Exclusao, listaSelecionados.Count) Then
                                                                                                        btnLISTAR.PerformClick()
                                                                                                    End If
                                                                                                    Me.MostrarRejeitados("Os seguintes registros não foram apagados pois foram negados pelo equipamento")
                                                                                                End If
                                                                                            End Sub)
                                                                   End Sub)
        threadApagarColaborador.Start()
    End Sub

#Region "Botões Marcar e Desmarcar"

    Private Sub btnMARCAR_SISTEMA_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnMARCAR_SISTEMA.Click
        dtgCOLABORADORES_SISTEMA.SelectAll()
    End Sub

    Private Sub btnDESMARCAR_SISTEMA_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnDESMARCAR_SISTEMA.Click
        dtgCOLABORADORES_SISTEMA.SelectedItems.Clear()
    End Sub

    Private Sub btnMARCAR_EQUIPAMENTO_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnMARCAR_EQUIPAMENTO.Click
        dtgCOLABORADORES_EQUIPAMENTO.SelectAll()
    End Sub

    Private Sub btnDESMARCAR_EQUIPAMENTO_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnDESMARCAR_EQUIPAMENTO.Click
        dtgCOLABORADORES_EQUIPAMENTO.SelectedItems.Clear()
    End Sub

#End Region

    ''' <summary>
    ''' The Delete key reuses the button handler, so the empty-selection check and the confirmation
    ''' still apply. KeyEventArgs derives from RoutedEventArgs, so it can be passed straight
    ''' through.
    ''' </summary>
    Private Sub dtgCOLABORADORES_SISTEMA_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles dtgCOLABORADORES_SISTEMA.PreviewKeyDown
        If e.Key = Input.Key.Delete Then
            btnAPAGAR_SISTEMA_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The same reuse applies to the device pane: Delete goes through btnAPAGAR_Click with its
    ''' guard and its mode-dependent confirmation.
    ''' </summary>
    Private Sub dtgCOLABORADORES_EQUIPAMENTO_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles dtgCOLABORADORES_EQUIPAMENTO.PreviewKeyDown
        If e.Key = Input.Key.Delete Then
            btnAPAGAR_Click(sender, e)
        End If
    End Sub

#Region "Botões Ajuda"

    ''' <summary>
    ''' Opens the help topic that matches the mode the window was opened in.
    ''' </summary>
    Private Sub cmdAJUDA_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles cmdAJUDA.Click
        If Me._idEquipamento = 0 Then
            Help.AbreHelp("colaboradores")
        Else
            Help.AbreHelp("colaboradoresdoequipamento")
        End If
    End Sub

#End Region

#Region "Eventos Arquivo Texto"

    ''' <summary>
    ''' Closes the file panel without reading or writing anything and gives the action buttons back.
    ''' </summary>
    Private Sub btnCANCELARARQUIVO_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnCANCELARARQUIVO.Click
        Me.pnlEQUIPAMENTO.Visibility = Windows.Visibility.Collapsed
        HabilitarCampos(True)
    End Sub

    ''' <summary>
    ''' Tag 0 marks the file panel as "open". btnOKARQUIVO_Click reads it with CByte to choose
    ''' AbrirArquivo.
    ''' </summary>
    Private Sub btnABRIR_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnABRIR.Click
        lblTITULO_ARQUIVO.Content = "Abrir Arquivo de Colaboradores"
        Me.pnlEQUIPAMENTO.Tag = 0
        Me.pnlEQUIPAMENTO.Visibility = Windows.Visibility.Visible
        HabilitarCampos(False)
    End Sub

    ''' <summary>
    ''' Tag 1 marks the panel as "save"; any non-zero Tag leads to SalvarArquivo.
    ''' </summary>
    Private Sub btnSALVAR_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnSALVAR.Click
        lblTITULO_ARQUIVO.Content = "Salvar Arquivo de Colaboradores"
        Me.pnlEQUIPAMENTO.Tag = 1
        Me.pnlEQUIPAMENTO.Visibility = Windows.Visibility.Visible
        HabilitarCampos(False)
    End Sub

    Private Sub btnOKARQUIVO_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnOKARQUIVO.Click
        ' The model must be set before the open or save call, since both run with whatever model
        ' the maintenance object holds at that moment. SelectedValue is the enum because
        ' SelectedValuePath is "Valor".
        _manutencaoColaboradores.ModeloEquipamento = CType(cboModelo.SelectedValue, ModeloEquipamento)
        If CByte(Me.pnlEQUIPAMENTO.Tag) = 0 Then
            AbrirArquivo()
        Else
            SalvarArquivo()
        End If
        ' The combo index is stored as a string and read back with CInt in EncherComboModelos on
        ' the next load.
        My.Settings.TipoEquipamentoExportacao = cboModelo.SelectedIndex.ToString()
        My.Settings.Save()
        Me.pnlEQUIPAMENTO.Visibility = Windows.Visibility.Hidden
        ' If AbrirArquivo or SalvarArquivo started a thread, the progress panel is visible and
        ' that thread re-enables the controls. If they returned early, for example because no
        ' folder was chosen, the controls are re-enabled here.
        If pnlCOMUNICANDO.Visibility <> Windows.Visibility.Visible Then
            HabilitarCampos(True)
        End If
    End Sub

#End Region

#End Region

#Region "Métodos Públicos"

    ''' <summary>
    ''' Zero selects file mode and any other value selects that device. Call this before the window
    ''' is shown, because Loaded and AjustarTela read the value only once.
    ''' </summary>
    Public Sub InformarIdEquipamento(equipamentoId As Integer)
        _idEquipamento = equipamentoId
    End Sub

#End Region

#Region "Métodos Privados"

    ''' <summary>
    ''' Covers every action button except Cancel, Help and the file-panel buttons, so Cancel stays
    ''' usable while an operation runs.
    ''' </summary>
    Private Sub HabilitarCampos(ByVal habilitar As Boolean)
        btnMARCAR_SISTEMA.IsEnabled = habilitar
        btnDESMARCAR_SISTEMA.IsEnabled = habilitar
        btnMARCAR_EQUIPAMENTO.IsEnabled = habilitar
        btnDESMARCAR_EQUIPAMENTO.IsEnabled = habilitar
        btnENVIAR.IsEnabled = habilitar
        btnAPAGAR_SISTEMA.IsEnabled = habilitar
        btnRECEBER.IsEnabled = habilitar
        btnLISTAR.IsEnabled = habilitar
        btnAPAGAR.IsEnabled = habilitar
        btnSALVAR.IsEnabled = habilitar
        btnABRIR.IsEnabled = habilitar
    End Sub

    ''' <summary>
    ''' Showing the panel re-enables Cancel and resets the bar to indeterminate, so each operation
    ''' starts from a clean state. Hiding it collapses the panel, which the Closing handler checks.
    ''' The label is set in both cases; an empty string clears it.
    ''' </summary>
    Private Sub HabilitarProgressBar(ByVal habilitar As Boolean, ByVal mensagem As String)
        If habilitar Then
            btnCANCELAR.IsEnabled = True
            pgbCOMUNICANDO.IsIndeterminate = True
            pnlCOMUNICANDO.Visibility = Windows.Visibility.Visible
        Else
            pnlCOMUNICANDO.Visibility = Windows.Visibility.Collapsed
        End If
        lblCOMUNICANDO.Content = mensagem
    End Sub

    ''' <summary>
    ''' Reloads the system grid on a background thread. While this runs, Cancel is hidden and the
    ''' panel shrinks from 110 to 85, so this load is not offered to the cancel flow. Both are
    ''' restored when it finishes.
    ''' </summary>
    Private Sub PreencherListaSistema()
        HabilitarCampos(False)
        HabilitarProgressBar(True, "Listando colaboradores")

        btnCANCELAR.Visibility = Windows.Visibility.Collapsed
        pnlCOMUNICANDO.Height = 85

        Dim threadColaboradorSistema As New System.Threading.Thread(Sub()
                                                                        ' The table is fetched on the worker and assigned on
                                                                        ' the UI thread. Its row count feeds the total
                                                                        ' label.
                                                                        Dim tabelaColaboradores As DataTable = _manutencaoColaboradores.ListarColaboradoresSistema()
                                                                        Me.Dispatcher.Invoke(Sub()
                                                                                                 dtgCOLABORADORES_SISTEMA.DataContext = tabelaColaboradores
                                                                                                 lblTOTAL_SISTEMA.Content = tabelaColaboradores.Rows.Count

                                                                                                 btnCANCELAR.Visibility = Windows.Visibility.Visible
                                                                                                 pnlCOMUNICANDO.Height = 110

                                                                                                 HabilitarCampos(True)
                                                                                                 HabilitarProgressBar(False, String.Empty)
                                                                                             End Sub)
                                                                        ' Because Invoke is synchronous, the flag clears
                                                                        ' only after the grid already shows the new table. A
                                                                        ' waiting listing thread therefore never starts
                                                                        ' before this refresh is done.
                                                                        _listandoSistema = False
                                                                    End Sub)
        threadColaboradorSistema.Start()
    End Sub

    ''' <summary>
    ''' Reads RejeicoesColaboradores as left by the most recent operation and opens a modal dialog
    ''' owned by this window only when the list is not empty.
    ''' </summary>
    Private Sub MostrarRejeitados(ByVal mensagem As String)
        If _manutencaoColaboradores.RejeicoesColaboradores.Count > 0 Then
            Dim form As New RejeicoesColaboradoresWindow
            form.InformarListaRejeitados(_manutencaoColaboradores.RejeicoesColaboradores, mensagem)
            form.Owner = Me
            form.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Returns False at once when every record was rejected; for example, 4 sent and 4 rejected
    ''' means there is nothing new to list. Otherwise a non-empty setting decides alone: the text
    ''' "True" gives True and any other text gives False. Only when the setting is empty is the user
    ''' asked.
    ''' </summary>
    Private Function DeveListarAutomaticamente(ByVal tipoOperacao As ConfirmacaoListagemWindow.TipoOperacaoRealizada, ByVal quantidadeEnviada As Integer) As Boolean
        If _manutencaoColaboradores.RejeicoesColaboradores.Count = quantidadeEnviada Then
            Return False
        End If

        If Not String.IsNullOrEmpty(My.Settings.AutoListarManutencaoColaboradores) Then
            If My.Settings.AutoListarManutencaoColaboradores = Boolean.TrueString Then
                Return True
            Else
                Return False
            End If
        End If

        Dim form As New ConfirmacaoListagemWindow
        form.InformarTipoOperacaoRealizada(tipoOperacao, quantidadeEnviada)

        ' ShowDialog returns a Nullable Boolean. Nothing and False both count as "do not list".
        Dim resultadoDialogo = form.ShowDialog

        If resultadoDialogo IsNot Nothing AndAlso resultadoDialogo = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Chooses the layout and, through it, how the maintenance object is configured. The choice
    ''' depends on _idEquipamento having been set before Loaded.
    ''' </summary>
    Private Sub AjustarTela()
        If _idEquipamento = 0 Then
            AjustarTelaArquivoTexto()
        Else
            AjustarTelaEquipamento()
        End If
    End Sub

    ''' <summary>
    ''' File mode hides the listing button and column index 3 of the system grid, and prepares the
    ''' maintenance object for text-file communication rather than a device.
    ''' </summary>
    Private Sub AjustarTelaArquivoTexto()
        lblColaboradoresArquivo.Visibility = Windows.Visibility.Visible
        lblColaboradoresEquipamento.Visibility = Windows.Visibility.Collapsed
        btnLISTAR.Visibility = Windows.Visibility.Collapsed
        btnABRIR.Visibility = Windows.Visibility.Visible
        btnSALVAR.Visibility = Windows.Visibility.Visible
        dtgCOLABORADORES_SISTEMA.Columns(3).Visibility = Windows.Visibility.Collapsed

        _manutencaoColaboradores.CriarObjetoComunicacaoArquivoTexto()
    End Sub

    ''' <summary>
    ''' Device mode shows the listing button, hides the file open and save buttons, and passes the
    ''' device id to the maintenance object.
    ''' </summary>
    Private Sub AjustarTelaEquipamento()
        lblColaboradoresArquivo.Visibility = Windows.Visibility.Collapsed
        lblColaboradoresEquipamento.Visibility = Windows.Visibility.Visible
        btnLISTAR.Visibility = Windows.Visibility.Visible
        btnABRIR.Visibility = Windows.Visibility.Collapsed
        btnSALVAR.Visibility = Windows.Visibility.Collapsed

        _manutencaoColaboradores.InformarEquipamento(_idEquipamento)
    End Sub

    ''' <summary>
    ''' The saved setting stores a position in this list, not a model value. Reordering, inserting
    ''' or removing entries changes which model a stored index selects the next time the window
    ''' loads.
    ''' </summary>
    Private Sub EncherComboModelos()
        Dim comboItens As New List(Of DadosComboBox)
        Dim valor As New DadosComboBox With {.Valor = ModeloEquipamento.Prisma, .Descricao = "Prisma", .Imagem = Imagens.GetImageSourceFromResource("iPRISMA.png")}
        comboItens.Add(valor)
        valor = New DadosComboBox With {.Valor = ModeloEquipamento.PrimmePonto, .Descricao = "Primme Ponto", .Imagem = Imagens.GetImageSourceFromResource("iPRIMME.png")}
        comboItens.Add(valor)
        valor = New DadosComboBox With {.Valor = ModeloEquipamento.PrismaSuperFacil, .Descricao = "Prisma Super Fácil", .Imagem = Imagens.GetImageSourceFromResource("iPRISMA_SF.png")}
        comboItens.Add(valor)
        valor = New DadosComboBox With {.Valor = ModeloEquipamento.PrimmePontoSuperFacil, .Descricao = "Primme Ponto Super Fácil", .Imagem = Imagens.GetImageSourceFromResource("iPRIMME.png")}
        comboItens.Add(valor)
        valor = New DadosComboBox With {.Valor = ModeloEquipamento.Hexa, .Descricao = "Hexa", .Imagem = Imagens.GetImageSourceFromResource("iHEXA.png")}
        comboItens.Add(valor)
        valor = New DadosComboBox With {.Valor = ModeloEquipamento.CompactoS, .Descricao = "Compacto S", .Imagem = Imagens.GetImageSourceFromResource("iCOMPACTO.png")}
        comboItens.Add(valor)
        valor = New DadosComboBox With {.Valor = ModeloEquipamento.PrismaSuperFacilAdvanced, .Descricao = "Prisma Super Fácil Advanced", .Imagem = Imagens.GetImageSourceFromResource("iPRISMA_SF_ADV.png")}
        comboItens.Add(valor)
        valor = New DadosComboBox With {.Valor = ModeloEquipamento.PontoE, .Descricao = "Ponto E", .Imagem = Imagens.GetImageSourceFromResource("iCOMPACTO.png")}
        comboItens.Add(valor)
        valor = New DadosComboBox With {.Valor = ModeloEquipamento.HexaAdvanced, .Descricao = "Hexa Advanced", .Imagem = Imagens.GetImageSourceFromResource("iCOMPACTO.png")}
        comboItens.Add(valor)

        ' SelectedValuePath is set before ItemsSource and SelectedIndex, so SelectedValue yields
        ' the ModeloEquipamento value that btnOKARQUIVO_Click casts.
        Me.cboModelo.SelectedValuePath = "Valor"
        Me.cboModelo.ItemsSource = comboItens
        Me.cboModelo.SelectedIndex = CInt(My.Settings.TipoEquipamentoExportacao)
    End Sub

    ''' <summary>
    ''' Exports every item in the second pane, not only the selected ones, and does nothing when the
    ''' pane is empty.
    ''' </summary>
    Private Sub SalvarArquivo()
        If dtgCOLABORADORES_EQUIPAMENTO.Items.Count = 0 Then
            Exit Sub
        End If

        Dim selectedPath As String
        ' If no folder is chosen SelectedPath stays empty, which the next check treats as a
        ' cancel.
        Using fdg As New System.Windows.Forms.FolderBrowserDialog()
            fdg.ShowDialog()
            selectedPath = fdg.SelectedPath
        End Using

        If selectedPath = String.Empty Then
            Exit Sub
        End If

        HabilitarCampos(False)
        HabilitarProgressBar(True, "Exportando colaboradores")

        ' The items are copied on the UI thread so that the worker never enumerates the grid.
        Dim selectedColaboradores As New List(Of Colaborador)
        For Each linha As Colaborador In dtgCOLABORADORES_EQUIPAMENTO.Items
            selectedColaboradores.Add(linha)
        Next

        ' Unlike the other operations, no exception types are caught here. The success message
        ' appears once CriarArquivoExportacao returns, and the flag is cleared so a waiting
        ' listing can proceed.
        Dim threadCriarArquivo As New System.Threading.Thread(Sub()
                                                                  _manutencaoColaboradores.CriarArquivoExportacao(selectedColaboradores, selectedPath)
                                                                  Me.Dispatcher.Invoke(Sub()
                                                                                           Me.HabilitarCampos(True)
                                                                                           Me.HabilitarProgressBar(False, String.Empty)
                                                                                           MsgBox("Arquivo exportado com sucesso", MsgBoxStyle.Information)
                                                                                       End Sub)
                                                                  _listandoSistema = False
                                                              End Sub)
        threadCriarArquivo.Start()
    End Sub

    ''' <summary>
    ''' Loads an export from the chosen folder into the maintenance object, then clicks Listar on
    ''' the UI thread. That listing fills the second pane and hides the progress panel, so this
    ''' method never re-enables the controls itself.
    ''' </summary>
    Private Sub AbrirArquivo()
        Dim selectedPath As String
        Dim fdg As New System.Windows.Forms.FolderBrowserDialog()
        fdg.ShowDialog()
        selectedPath = fdg.SelectedPath

        If selectedPath = String.Empty Then
            Exit Sub
        End If

        HabilitarCampos(False)
        HabilitarProgressBar(True, "Listando colaboradores")

        Dim threadAbrirArquivo As New System.Threading.Thread(Sub()
                                                                  _manutencaoColaboradores.AbrirArquivoExportacao(selectedPath)
                                                                  ' PerformClick runs inside Invoke, so the listing
                                                                  ' thread is started from the UI thread as a normal
                                                                  ' click would be. The flag is cleared only
                                                                  ' afterwards.
                                                                  Me.Dispatcher.Invoke(Sub() btnLISTAR.PerformClick())
                                                                  _listandoSistema = False
                                                              End Sub)
        threadAbrirArquivo.Start()
    End Sub

#End Region

End Class
