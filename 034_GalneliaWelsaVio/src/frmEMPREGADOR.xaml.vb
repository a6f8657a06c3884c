' Lets the user edit one employer record tied to a device, save it through
' EmpregadoresRepositorio, and send it to the device or read it back over a Com8x link.
' InformarIdEquipamento loads the record and the link object, and the Loaded handler then binds
' that record as the DataContext. Send and receive run on a background delegate via
' ExecutarThreadComunicacao, which locks the form and shows panelComunicando until the work ends.
' Received values are written to the bound record on the UI thread and then validated and saved by
' the same SalvarDados path used before sending.
Imports System.Windows

Public Class EmployerWindow

    ''' <summary>
    ''' Validates and saves the bound record. SalvarDados turns each of its result codes into a
    ''' message.
    ''' </summary>
    Private _repositorioEmpregador As EmpregadoresRepositorio = New EmpregadoresRepositorio
    ''' <summary>
    ''' Bound as DataContext when the window loads. It is replaced by InformarIdEquipamento, so that
    ''' call must come before Loaded or the form stays bound to this empty default.
    ''' </summary>
    Private _dadosEmpregador As Empregador = New Empregador
    ''' <summary>
    ''' Nothing until InformarIdEquipamento runs. Every connect, send, receive and cancel goes
    ''' through this one instance.
    ''' </summary>
    Private _comunicacaoEquipamento As Galnelia.Com8x.Comunicacao8x

    Public Sub InformarIdEquipamento(equipamentoId As Integer)
        Dim equipamento = New EquipamentosRepositorio().Carregar(equipamentoId)
        _comunicacaoEquipamento = equipamento.CriarObjetoComunicacao()

        ' Swaps in the saved record for this device. Any object bound earlier is not rebound here.
        _dadosEmpregador = _repositorioEmpregador.CarregarDados(equipamentoId)
    End Sub

    Private Sub frmEMPREGADOR_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        AjustarTela()
    End Sub

    Private Sub AjustarTela()
        ' Centers the "communicating" panel over this window. It is only made visible while a
        ' background task runs.
        panelComunicando.Centraliza(Me)

        EncherCombos()

        Me.DataContext = _dadosEmpregador

        txtRazaoSocial.Focus()
    End Sub

    ''' <summary>
    ''' SelectedValuePath makes the combo's selected value the boolean Valor: False means CNPJ and
    ''' True means CPF.
    ''' </summary>
    Private Sub EncherCombos()
        Dim listaTipoDocumento = New List(Of DadosComboBox) From {
            New DadosComboBox With {.Descricao = "CNPJ", .Valor = False},
            New DadosComboBox With {.Descricao = "CPF", .Valor = True}
        }
        cboTipoDocumento.SelectedValuePath = "Valor"
        cboTipoDocumento.ItemsSource = listaTipoDocumento
    End Sub

    Private Sub cboTipoDocumento_SelectedIndexChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboTipoDocumento.SelectionChanged
        ' Reads the bound record rather than the combo item. A CPF is limited to 11 characters and
        ' a CNPJ to 14, for example switching to CPF cuts further typing at 11.
        If _dadosEmpregador.UsaCpf Then
            txtDocumento.MaxLength = 11
        Else
            txtDocumento.MaxLength = 14
        End If
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnEnviar.Click
        ' Saving runs first on the UI thread. Only a record that passes validation is copied into
        ' the device structure and sent.
        If SalvarDados() Then

            ' The copy is filled here before the background task starts, so the worker never reads
            ' the bound object directly.
            Dim dadosComunicacao As New Galnelia.Com8x.Comunicacao8x.sDadosEmpregador
            dadosComunicacao.RazaoSocial = _dadosEmpregador.RazaoSocial
            dadosComunicacao.Local = _dadosEmpregador.Local
            dadosComunicacao.UsaCPF = _dadosEmpregador.UsaCpf
            dadosComunicacao.CNPJ_CPF = _dadosEmpregador.CnpjCpf
            dadosComunicacao.CEI = _dadosEmpregador.Cei

            ExecutarThreadComunicacao(Sub()
                                          EnviarEmpregador(dadosComunicacao)
                                      End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Maps each known rejection from the repository to a message and focuses the field at fault.
    ''' Any result not listed, success included, returns True. RegistroNaoEncontrado has no field to
    ''' focus.
    ''' </summary>
    Private Function SalvarDados() As Boolean
        Select Case _repositorioEmpregador.Salvar(_dadosEmpregador)
            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.RazaoSocialVazio
                MessageBox.Show("Preencha o campo 'Razão Social' corretamente", MessageBoxImage.Exclamation)
                txtRazaoSocial.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.RazaoSocialCaracteresInvalidos
                MessageBox.Show("O campo 'Razão Social' contém caracteres inválidos", MessageBoxImage.Exclamation)
                txtRazaoSocial.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.LocalVazio
                MessageBox.Show("Preencha o campo 'Local' corretamente", MessageBoxImage.Exclamation)
                txtLocal.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.LocalCaracteresInvalidos
                MessageBox.Show("O campo 'Local' contém caracteres inválidos", MessageBoxImage.Exclamation)
                txtLocal.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CnpjCpfVazio
                MessageBox.Show("Preencha o campo 'Documento' corretamente", MessageBoxImage.Exclamation)
                txtDocumento.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CnpjCpfCaracteresInvalidos
                MessageBox.Show("O campo 'Documento' contém caracteres inválidos", MessageBoxImage.Exclamation)
                txtDocumento.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CnpjInvalido
                MessageBox.Show("O CNPJ informado é inválido", MessageBoxImage.Exclamation)
                txtDocumento.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CpfInvalido
                MessageBox.Show("O CPF informado é inválido", MessageBoxImage.Exclamation)
                txtDocumento.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CeiCaracteresInvalidos
                MessageBox.Show("O campo 'CEI' contém caracteres inválidos", MessageBoxImage.Exclamation)
                txtCei.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CeiInvalido
                MessageBox.Show("O CEI informado é inválido", MessageBoxImage.Exclamation)
                txtCei.Focus()
                Return False

            Case EmpregadoresRepositorio.ResultadoGravacaoEmpregador.RegistroNaoEncontrado
                MessageBox.Show("Registro não encontrado", MessageBoxImage.Exclamation)
                Return False

            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Runs on the background task. If the connection fails, the error has already been shown by
    ''' ConectarEquipamento and no disconnect is needed. Otherwise the link is closed after either
    ''' outcome. If EnviaEmpregador throws, the catch in ExecutarThreadComunicacao disconnects
    ''' instead.
    ''' </summary>
    Private Function EnviarEmpregador(empregador As Galnelia.Com8x.Comunicacao8x.sDadosEmpregador) As Boolean
        Dim retorno As Boolean

        If Not ConectarEquipamento() Then
            Return False
        End If

        Dim resultadoComunicacao = _comunicacaoEquipamento.EnviaEmpregador(empregador)

        If resultadoComunicacao = Galnelia.Com8x.Comunicacao8x.ResultadoComunicacao.OK Then
            MessageBox.Show("Empregador enviado com êxito", MessageBoxImage.Information)
            retorno = True
        Else
            MessageBox.Show(RetornarMensagemRespostaComunicacao(resultadoComunicacao), MessageBoxImage.Exclamation)
        End If

        _comunicacaoEquipamento.Desconectar()

        Return retorno
    End Function

    Private Sub btnReceber_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnReceber.Click
        ExecutarThreadComunicacao(AddressOf ReceberEmpregador)
    End Sub

    ''' <summary>
    ''' Runs on the background task: connect, read the employer from the device, then copy and save
    ''' it on the UI thread.
    ''' </summary>
    Private Sub ReceberEmpregador()
        If Not ConectarEquipamento() Then
            Return
        End If

        Dim dadosEmpregador = New Galnelia.Com8x.Comunicacao8x.sDadosEmpregador
        Dim resultadoComunicacao = _comunicacaoEquipamento.RecebeEmpregador(dadosEmpregador)

        If resultadoComunicacao = Galnelia.Com8x.Comunicacao8x.ResultadoComunicacao.OK Then
            ' The bound object is only changed on the UI thread. Invoke waits until the update and
            ' the save of the received values are done.
            Dim salvo As Boolean
            Me.Dispatcher.Invoke(Sub()
                                     _dadosEmpregador.RazaoSocial = dadosEmpregador.RazaoSocial
                                     _dadosEmpregador.Local = dadosEmpregador.Local
                                     _dadosEmpregador.UsaCpf = dadosEmpregador.UsaCPF
                                     _dadosEmpregador.CnpjCpf = dadosEmpregador.CNPJ_CPF

                                     ' A CEI of all zeros from the device is stored as empty, so
                                     ' it is saved as no CEI rather than checked as a number.
                                     If dadosEmpregador.CEI = "000000000000" Then
                                         dadosEmpregador.CEI = String.Empty
                                     End If

                                     _dadosEmpregador.Cei = dadosEmpregador.CEI
                                     ' A received record that fails validation shows the field
                                     ' error and skips the success message, but the values stay in
                                     ' the form.
                                     salvo = SalvarDados()
                                 End Sub)
            If salvo Then
                MsgBox("Empregador recebido com êxito", MsgBoxStyle.Information)
            End If
        Else
            MessageBox.Show(RetornarMensagemRespostaComunicacao(resultadoComunicacao), MessageBoxImage.Exclamation)
        End If

        _comunicacaoEquipamento.Desconectar()
    End Sub

    ''' <summary>
    ''' btnCancelarComunicacao is not toggled here, so it stays usable while communication runs.
    ''' </summary>
    Private Sub HabilitarCampos(habilitar As Boolean)
        btnEnviar.IsEnabled = habilitar
        btnReceber.IsEnabled = habilitar
        btnAjuda.IsEnabled = habilitar
        txtRazaoSocial.IsEnabled = habilitar
        txtLocal.IsEnabled = habilitar
        cboTipoDocumento.IsEnabled = habilitar
        txtDocumento.IsEnabled = habilitar
        txtCei.IsEnabled = habilitar
    End Sub

    ''' <summary>
    ''' Shows a message for each known connection failure. Any other result, including unlisted
    ''' ones, counts as connected.
    ''' </summary>
    Private Function ConectarEquipamento() As Boolean
        Select Case _comunicacaoEquipamento.Conectar()
            Case Com8x.Comunicacao8x.ResultadoConectar.ComunicacaoCancelada
                MessageBox.Show("Comunicação cancelada", MessageBoxImage.Exclamation)
                Return False
            Case Com8x.Comunicacao8x.ResultadoConectar.ErroConexao
                MessageBox.Show("Falha ao conectar com o equipamento", MessageBoxImage.Exclamation)
                Return False
            Case Com8x.Comunicacao8x.ResultadoConectar.SemIP
                MessageBox.Show("O IP do equipamento não foi informado", MessageBoxImage.Exclamation)
                Return False
            Case Com8x.Comunicacao8x.ResultadoConectar.SemPorta
                MessageBox.Show("A Porta TCP-IP de comunicação com o equipamento não foi informada", MessageBoxImage.Exclamation)
                Return False
            Case Com8x.Comunicacao8x.ResultadoConectar.ErroAutenticacao
                MessageBox.Show("Falha na autenticação, verifique o usuário e senha", MessageBoxImage.Exclamation)
                Return False
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Results not listed here give an empty string, which the caller still shows as an empty
    ''' message box.
    ''' </summary>
    Private Function RetornarMensagemRespostaComunicacao(resultado As Galnelia.Com8x.Comunicacao8x.ResultadoComunicacao) As String
        Select Case resultado
            Case Com8x.Comunicacao8x.ResultadoComunicacao.ComunicacaoCancelada
                Return "Comunicação cancelada"
            Case Com8x.Comunicacao8x.ResultadoComunicacao.ErroCEI
                Return "O CEI informado é inválido"
            Case Com8x.Comunicacao8x.ResultadoComunicacao.ErroDadosInsuficientes
                Return "Os dados recebidos são insuficientes"
            Case Com8x.Comunicacao8x.ResultadoComunicacao.ErroEnvioDados
                Return "Falha ao enviar dados"
            Case Com8x.Comunicacao8x.ResultadoComunicacao.ErroRecebeDados
                Return "Falha ao receber dados"
            Case Com8x.Comunicacao8x.ResultadoComunicacao.ErroTransmissao
                Return "Houve um erro na comunicação"
            Case Com8x.Comunicacao8x.ResultadoComunicacao.ErroUtils
                Return "Houve um erro ao decodificar a resposta"
            Case Com8x.Comunicacao8x.ResultadoComunicacao.NaoConectado
                Return "Não foi possível conectar ao equipamento"
            Case Com8x.Comunicacao8x.ResultadoComunicacao.RespostaInvalida
                Return "A resposta de comunicação é inválida"
            Case Com8x.Comunicacao8x.ResultadoComunicacao.UsuarioSemAutorizacao
                Return "O usuário configurado não possui autorização para executar esta operação"
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Disables the form on the UI thread, then runs the task through the delegate's BeginInvoke on
    ''' another thread. The completion callback runs off the UI thread. It reports any exception
    ''' from the task and disconnects, then uses Dispatcher.Invoke to re-enable the controls and
    ''' hide the panel whether the task succeeded or failed.
    ''' </summary>
    Private Sub ExecutarThreadComunicacao(tarefa As Action)
        HabilitarCampos(False)
        panelComunicando.Visibility = Windows.Visibility.Visible

        tarefa.BeginInvoke(Sub(ar As IAsyncResult)
                               Try
                                   ' EndInvoke rethrows any exception raised inside the task, so
                                   ' the catch below sees failures from EnviarEmpregador or
                                   ' ReceberEmpregador.
                                   tarefa.EndInvoke(ar)
                               Catch ex As Exception
                                   MessageBox.Show(ex.Message, MessageBoxImage.Error)
                                   _comunicacaoEquipamento.Desconectar()
                               End Try
                               Me.Dispatcher.Invoke(Sub()
                                                        HabilitarCampos(True)
                                                        panelComunicando.Visibility = Windows.Visibility.Hidden
                                                    End Sub)
                           End Sub, Nothing)
    End Sub

    Private Sub btnCancelarComunicacao_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnCancelarComunicacao.Click
        ' Runs on the UI thread while the worker is busy. A cancelled connect or transfer comes
        ' back as ComunicacaoCancelada and is reported by the handlers above.
        _comunicacaoEquipamento.CancelarComunicacao()
    End Sub

    Private Sub btnAjuda_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnAjuda.Click
        Help.AbreHelp("dadosdoempregador")
    End Sub
End Class
