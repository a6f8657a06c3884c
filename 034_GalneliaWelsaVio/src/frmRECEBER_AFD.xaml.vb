' Drives a window that receives the AFD from one piece of equipment through a RecebimentoAfd
' instance and writes it to a chosen file. The caller first passes the equipment id, which loads
' the equipment record. On load the window fills the mode combo and restores the saved file path
' and header option. Clicking receive validates the inputs, copies them into private fields,
' disables the controls and runs ReceberAFD on a new thread that reads only those fields. Status
' text, the result and the refreshed last value return to the UI thread through the Dispatcher.
Imports System.Collections.Generic
Imports System.Threading
Imports Microsoft.Win32
Imports System.Windows
Imports System.Windows.Controls
Imports System.ComponentModel

Partial Public Class ReceberAfdWindow

    ''' <summary>
    ''' Receipt modes offered in cboFiltro; the Description texts become the combo labels built in
    ''' EncherCombos.
    ''' </summary>
    Private Enum TipoRecebimentoAfd As Byte
        <Description("Por NSR")>
        Nsr = 0
        <Description("Por Data e Hora")>
        DataHora = 1
        <Description("AFD Completo")>
        AfdCompleto = 2
        <Description("Por Endereço de Memória")>
        EnderecoDeMemoria = 3
    End Enum

    ''' <summary>
    ''' Performs the communication. WithEvents lets AtualizouStatusComunicacao receive its status
    ''' updates, and its UltimoValorLido is read back after each run.
    ''' </summary>
    Private WithEvents _manutencaoRegistrosAfd As New Galnelia.WelsaVio.RecebimentoAfd
    Private _tipoRecebimentoAfd As TipoRecebimentoAfd
    ''' <summary>
    ''' Starting point for the NSR and memory-address receipts: taken from the text box before a
    ''' run, forced to 0 for a full receipt, and replaced by the component's value after a run that
    ''' was not cancelled.
    ''' </summary>
    Private _ultimoValorLido As Integer
    ''' <summary>
    ''' These option fields are snapshots taken by PrepararOpcoesDeRecebimento on the UI thread, so
    ''' the worker thread in ReceberAFD never reads controls.
    ''' </summary>
    Private _dataHora As DateTime
    Private _incluirCabecalhoRodape As Boolean
    Private _caminhoArquivo As String

    ''' <summary>
    ''' Starts as a blank Equipamento so EncherCombos can run even if no id was supplied;
    ''' InformarIdEquipamento replaces it.
    ''' </summary>
    Private _equipamentoDados As New Equipamento

    ''' <summary>
    ''' Reset before each run and set only by ReceberAFD on cancellation; it decides whether
    ''' settings and the last value are updated afterwards.
    ''' </summary>
    Private _foiCancelado As Boolean

    ''' <summary>
    ''' Should be called before the window loads, because EncherCombos and the NSR/address defaults
    ''' read _equipamentoDados, which otherwise is a blank Equipamento.
    ''' </summary>
    Public Sub InformarIdEquipamento(ByVal equipamentoId As Integer)

        Dim equipamentosRepositorio As New EquipamentosRepositorio

        _manutencaoRegistrosAfd.InformarIdEquipamento(equipamentoId)
        _equipamentoDados = equipamentosRepositorio.Carregar(equipamentoId)

        _ultimoValorLido = _manutencaoRegistrosAfd.UltimoValorLido

    End Sub

    Private Sub frmRECEBER_AFD_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        AjustarTela()
    End Sub

    Private Sub btnReceber_Click(sender As Object, e As RoutedEventArgs) Handles btnReceber.Click

        If Not ConsistirDados() Then Return
        PrepararOpcoesDeRecebimento()

        ' Controls are disabled before the thread starts, so the options cannot change mid-run and
        ' a second click cannot start another thread.
        PrepararCamposParaComunicacao(True)

        ' The receipt runs on a separate thread to keep the window responsive; everything after it
        ' goes back through BeginInvoke because the controls belong to the UI thread.
        Dim threadReceberAfd = New System.Threading.Thread(
             Sub()
                Dim resultado As Boolean = ReceberAFD()
                Dispatcher.BeginInvoke(New Action(
                    Sub()

                        ' ReceberAFD also returns True when no records were found, so this message
                        ' appears in that case too.
                        If resultado Then
                            MsgBox("Coleta concluída com êxito")
                        End If

                        ' Skipped only on cancellation; after an error the path and header option
                        ' are still saved and the last value refreshed, e.g. if the component now
                        ' reports 1500 the box shows 1500.
                        If Not _foiCancelado Then
                            SalvarOpcoesDoUsuario()
                            _ultimoValorLido = _manutencaoRegistrosAfd.UltimoValorLido
                            txtUltimoNsr.Text = _ultimoValorLido.ToString
                        End If

                        ' Runs in every outcome, re-enabling the controls and hiding the busy
                        ' panel.
                        PrepararCamposParaComunicacao(False)

                    End Sub))
                End Sub)
        threadReceberAfd.Start()

    End Sub

    Private Sub cboFiltro_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cboFiltro.SelectionChanged

        ' SelectedValue yields the Valor of the chosen DadosComboBox because EncherCombos sets
        ' SelectedValuePath to Valor.
        _tipoRecebimentoAfd = DirectCast(cboFiltro.SelectedValue, TipoRecebimentoAfd)

        Select Case _tipoRecebimentoAfd
            ' The NSR and memory-address modes share one text box, only relabelled and prefilled
            ' from the equipment configuration.
            Case TipoRecebimentoAfd.Nsr
                lblUltimoNsr.Content = "Último NSR"
                lblUltimoNsr.Visibility = Windows.Visibility.Visible
                txtUltimoNsr.Visibility = Windows.Visibility.Visible
                lblDataHora.Visibility = Windows.Visibility.Hidden
                txtDataHora.Visibility = Windows.Visibility.Hidden
                btnData.Visibility = Windows.Visibility.Hidden
                calData.Visibility = Windows.Visibility.Hidden
                txtUltimoNsr.Text = _equipamentoDados.Configuracao.UltimoNsr.ToString
                txtUltimoNsr.IsEnabled = True
            Case TipoRecebimentoAfd.EnderecoDeMemoria
                lblUltimoNsr.Content = "Último Endereço"
                lblUltimoNsr.Visibility = Windows.Visibility.Visible
                txtUltimoNsr.Visibility = Windows.Visibility.Visible
                lblDataHora.Visibility = Windows.Visibility.Hidden
                txtDataHora.Visibility = Windows.Visibility.Hidden
                btnData.Visibility = Windows.Visibility.Hidden
                calData.Visibility = Windows.Visibility.Hidden
                txtUltimoNsr.Text = _equipamentoDados.Configuracao.UltimoEnderecoMemoria.ToString
                txtUltimoNsr.IsEnabled = True
            Case TipoRecebimentoAfd.DataHora
                lblUltimoNsr.Visibility = Windows.Visibility.Hidden
                txtUltimoNsr.Visibility = Windows.Visibility.Hidden
                lblDataHora.Visibility = Windows.Visibility.Visible
                txtDataHora.Visibility = Windows.Visibility.Visible
                btnData.Visibility = Windows.Visibility.Visible
                ' Defaults to today at midnight: today's date followed by 00:00:00.
                txtDataHora.Text = Now.ParaStringDataFormatoGalnelia() & " 00:00:00"
            ' Full mode keeps the box visible but empty and disabled; ConsistirDados skips it and
            ' PrepararOpcoesDeRecebimento uses 0.
            Case TipoRecebimentoAfd.AfdCompleto
                lblUltimoNsr.Visibility = Windows.Visibility.Visible
                txtUltimoNsr.Visibility = Windows.Visibility.Visible
                lblDataHora.Visibility = Windows.Visibility.Hidden
                txtDataHora.Visibility = Windows.Visibility.Hidden
                btnData.Visibility = Windows.Visibility.Hidden
                calData.Visibility = Windows.Visibility.Hidden
                txtUltimoNsr.Text = String.Empty
                txtUltimoNsr.IsEnabled = False
        End Select

    End Sub

    Private Sub btnData_Click(sender As Object, e As RoutedEventArgs) Handles btnData.Click
        If calData.IsVisible Then
            calData.Visibility = Windows.Visibility.Hidden
        Else
            calData.Visibility = Windows.Visibility.Visible
        End If
    End Sub

    Private Sub calData_SelectedDatesChanged(sender As Object, e As SelectionChangedEventArgs) Handles calData.SelectedDatesChanged

        If calData.SelectedDate.HasValue Then
            Dim data = calData.SelectedDate.Value.ParaStringDataFormatoGalnelia
            ' The picked date is combined with the current clock time, so choosing a date replaces
            ' the default 00:00:00.
            txtDataHora.Text = data & " " & Now.ParaStringHoraFormatoGalnelia()
            calData.Visibility = Windows.Visibility.Hidden
        End If

    End Sub

    Private Sub btnAbrirArquivoAFD_Click(sender As Object, e As RoutedEventArgs) Handles btnAbrirArquivoAfd.Click

        ' A save dialog is used because the path is the target file passed to the receive calls;
        ' only the text box is updated.
        Dim fileDialog As New SaveFileDialog()
        fileDialog.DefaultExt = ".txt"
        fileDialog.Filter = "Documentos de texto|*.txt|Todos os arquivos|*.*"

        Dim resIsOk = fileDialog.ShowDialog()

        ' ShowDialog returns a nullable Boolean, so only an explicit True counts as confirmation;
        ' cancelling leaves the text box unchanged.
        If resIsOk IsNot Nothing AndAlso resIsOk = True Then
            Dim arquivoSelecionado = fileDialog.FileName
            txtCaminhoArquivoAfd.Text = arquivoSelecionado
        End If
    End Sub

    Private Sub btnAjuda_Click(sender As Object, e As RoutedEventArgs) Handles btnAjuda.Click
        Help.AbreHelp("receberarquivoafd")
    End Sub

    Private Sub btnCancelarComunicacao_Click(sender As Object, e As RoutedEventArgs) Handles btnCancelarComunicacao.Click
        _manutencaoRegistrosAfd.CancelarComunicacao()
    End Sub

    Private Sub AtualizouStatusComunicacao(status As String) Handles _manutencaoRegistrosAfd.AtualizouStatusComunicacao
        ' The event may arrive on the worker thread, so the label update is marshalled; Invoke is
        ' synchronous, so the raising thread waits until the label shows the status.
        Dispatcher.Invoke(New Action(Sub() lblStatusComunicacao.Content = status))
    End Sub

    Private Sub AjustarTela()
        panelComunicando.Centraliza(Me)
        ' Filling the combos sets SelectedIndex, which fires cboFiltro_SelectionChanged and lays
        ' out the fields for the first mode.
        EncherCombos()
        txtCaminhoArquivoAfd.Text = My.Settings.CaminhoArquivoAfd
        chkIncluirCabecalhoRodape.IsChecked = My.Settings.IncluirCabecalhoRodapeArquivoAfd
        cboFiltro.Focus()
    End Sub

    Private Sub EncherCombos()
        Dim listaCombo = New List(Of DadosComboBox)
        listaCombo.Add(New DadosComboBox() With {.Descricao = TipoRecebimentoAfd.Nsr.RetornarDescricao(), .Valor = TipoRecebimentoAfd.Nsr})
        listaCombo.Add(New DadosComboBox() With {.Descricao = TipoRecebimentoAfd.DataHora.RetornarDescricao(), .Valor = TipoRecebimentoAfd.DataHora})
        listaCombo.Add(New DadosComboBox() With {.Descricao = TipoRecebimentoAfd.AfdCompleto.RetornarDescricao(), .Valor = TipoRecebimentoAfd.AfdCompleto})
        ' The memory-address mode is offered only for equipment flagged EhHexa.
        If _equipamentoDados.EhHexa Then
            listaCombo.Add(New DadosComboBox() With {.Descricao = TipoRecebimentoAfd.EnderecoDeMemoria.RetornarDescricao(), .Valor = TipoRecebimentoAfd.EnderecoDeMemoria})
        End If
        cboFiltro.SelectedValuePath = "Valor"
        cboFiltro.ItemsSource = listaCombo
        ' Moving from no selection to index 0 (Por NSR) raises SelectionChanged, which sets
        ' _tipoRecebimentoAfd and the visible fields.
        cboFiltro.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first problem, focusing that field. The two
    ''' header/footer checks only ask, so the user can go on with incomplete data.
    ''' </summary>
    Private Function ConsistirDados() As Boolean
        Dim valorNumerico As Integer

        ' The NSR box is hidden in date mode and empty in full mode, so it is parsed only in the
        ' NSR and memory-address modes; e.g. "12a" fails TryParse.
        If txtUltimoNsr.IsVisible AndAlso
            _tipoRecebimentoAfd <> TipoRecebimentoAfd.AfdCompleto AndAlso
            Not Integer.TryParse(txtUltimoNsr.Text, valorNumerico) Then

            MessageBox.Show("Preencha o campo 'Último NSR' corretamente", MessageBoxImage.Exclamation)
            txtUltimoNsr.Focus()
            Return False

        ElseIf txtDataHora.IsVisible AndAlso Not IsDate(txtDataHora.Text) Then

            MessageBox.Show("Preencha o campo 'Data e Hora' corretamente", MessageBoxImage.Exclamation)
            txtDataHora.Focus()
            Return False

        ElseIf txtCaminhoArquivoAfd.Text.Trim = String.Empty Then

            MessageBox.Show("Preencha o campo 'Arquivo' corretamente", MessageBoxImage.Exclamation)
            txtCaminhoArquivoAfd.Focus()
            Return False

        Else

            ' Applies only when header and footer are requested; a No answer to either question
            ' aborts the receipt.
            If chkIncluirCabecalhoRodape.IsChecked Then

                If String.IsNullOrEmpty(_equipamentoDados.Configuracao.SerialREP) Then
                    If MessageBox.Show("O número Serial do equipamento não foi preenchido nas suas configurações. Deseja continuar mesmo assim?", MessageBoxImage.Question, MessageBoxButton.YesNo) = MessageBoxResult.No Then
                        Return False
                    End If
                End If

                Dim empregadorRepositorio As New EmpregadoresRepositorio
                ' Employer data is looked up by the equipment id; an empty RazaoSocial counts as
                ' not configured.
                If String.IsNullOrEmpty(empregadorRepositorio.CarregarDados(_equipamentoDados.Id).RazaoSocial) Then
                    If MessageBox.Show("Os dados do empregador ainda não foram configurados para este equipamento. Deseja continuar mesmo assim?", MessageBoxImage.Question, MessageBoxButton.YesNo) = MessageBoxResult.No Then
                        Return False
                    End If
                End If

            End If

            Return True

        End If

    End Function

    Private Sub PrepararOpcoesDeRecebimento()

        Select Case _tipoRecebimentoAfd
            ' These implicit conversions from text depend on ConsistirDados having validated it;
            ' e.g. "500" becomes 500.
            Case TipoRecebimentoAfd.DataHora : _dataHora = txtDataHora.Text
            Case TipoRecebimentoAfd.AfdCompleto : _ultimoValorLido = 0
            Case Else : _ultimoValorLido = txtUltimoNsr.Text
        End Select

        _caminhoArquivo = txtCaminhoArquivoAfd.Text
        _incluirCabecalhoRodape = chkIncluirCabecalhoRodape.IsChecked
        _foiCancelado = False

    End Sub

    Private Sub PrepararCamposParaComunicacao(ByVal estaComunicando As Boolean)

        btnReceber.IsEnabled = Not estaComunicando
        btnAjuda.IsEnabled = Not estaComunicando
        cboFiltro.IsEnabled = Not estaComunicando
        txtDataHora.IsEnabled = Not estaComunicando
        btnData.IsEnabled = Not estaComunicando
        txtCaminhoArquivoAfd.IsEnabled = Not estaComunicando
        btnAbrirArquivoAfd.IsEnabled = Not estaComunicando
        chkIncluirCabecalhoRodape.IsEnabled = Not estaComunicando
        ' In full mode the NSR box stays disabled after the run instead of being re-enabled.
        If _tipoRecebimentoAfd <> TipoRecebimentoAfd.AfdCompleto Then
            txtUltimoNsr.IsEnabled = Not estaComunicando
        End If

        If estaComunicando Then
            panelComunicando.Visibility = Windows.Visibility.Visible
        Else
            panelComunicando.Visibility = Windows.Visibility.Hidden
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and reads only the snapshot fields. It returns False on
    ''' cancellation or another receipt error, and True on success or when there were no records.
    ''' </summary>
    Private Function ReceberAFD() As Boolean

        Try

            Select Case _tipoRecebimentoAfd
                Case TipoRecebimentoAfd.AfdCompleto : _manutencaoRegistrosAfd.ReceberAfdCompleto(_caminhoArquivo, _incluirCabecalhoRodape)
                Case TipoRecebimentoAfd.DataHora : _manutencaoRegistrosAfd.ReceberAfdPorDataHora(_caminhoArquivo, _incluirCabecalhoRodape, _dataHora)
                Case TipoRecebimentoAfd.Nsr : _manutencaoRegistrosAfd.ReceberAfdPorUltimoNsr(_caminhoArquivo, _incluirCabecalhoRodape, _ultimoValorLido)
                Case TipoRecebimentoAfd.EnderecoDeMemoria : _manutencaoRegistrosAfd.ReceberAfdPorEnderecoMemoria(_caminhoArquivo, _incluirCabecalhoRodape, _ultimoValorLido)
            End Select

        Catch ex As Galnelia.WelsaVio.RecebimentoAfd.ReceberAfdProcessoCanceladoException
            ' Marks cancellation so the completion handler skips saving settings and refreshing
            ' the last value.
            _foiCancelado = True
            MessageBox.Show(ex.Message, MessageBoxImage.Stop)
            Return False
        Catch ex As Galnelia.WelsaVio.RecebimentoAfd.ReceberAfdSemRegistrosException
            ' No records is not treated as an error: the message is shown and execution falls
            ' through to Return True.
            MessageBox.Show(ex.Message, MessageBoxImage.Information)
        Catch ex As Galnelia.WelsaVio.RecebimentoAfd.ReceberAfdException
            MessageBox.Show(ex.Message, MessageBoxImage.Stop)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Persists the path and header choice used in the run so that AjustarTela restores them the
    ''' next time the window opens.
    ''' </summary>
    Private Sub SalvarOpcoesDoUsuario()

        My.Settings.CaminhoArquivoAfd = _caminhoArquivo
        My.Settings.IncluirCabecalhoRodapeArquivoAfd = _incluirCabecalhoRodape
        My.Settings.Save()

    End Sub

End Class
