' Loads one equipment record from a repository and shapes a WPF window around it by model, so the
' user can receive the device's configuration, send it, or read its status over a Comunicacao8x
' object. InformarIdEquipamento must run before the window loads, because Loaded builds the screen
' and the communication object from the loaded record. Each button hands its task to
' ExecutarThreadComunicacao, which runs it on a background thread and locks the buttons and shows
' the busy panel until it ends. Each task copies screen values into the communication object,
' validates the bound record, connects, exchanges data, reports the result and disconnects. The
' record is saved after a successful receive, before every send, and when the window closes.
Imports System.Windows
Imports System.Windows.Threading
Imports Galnelia.Com8x
Imports Galnelia.Com8x.Comunicacao8x
Imports System.Collections.Generic
Imports System.Threading

Public Class FormConfiguracoesEquipamento
    ''' <summary>
    ''' Loads the record by id and saves it after a successful receive, before each send, and on
    ''' close.
    ''' </summary>
    Private _repositorioEquipamento As EquipamentosRepositorio = New EquipamentosRepositorio()
    ''' <summary>
    ''' Starts as an empty Equipamento until InformarIdEquipamento replaces it. It becomes the
    ''' DataContext, so the screen's bindings read and write it, and the validation and Enviar read
    ''' the configuration from it rather than from the controls.
    ''' </summary>
    Private _equipamentoDados As New Equipamento
    ''' <summary>
    ''' Created in Loaded from the record's own factory method and Nothing before that, so no
    ''' communication task or cancel click can work earlier.
    ''' </summary>
    Private _comunicacaoPrisma As Comunicacao8x

    ''' <summary>
    ''' Informa o Id de Equipamento a ser carregado para a tela
    ''' </summary>
    Public Sub InformarIdEquipamento(id As Integer)
        ' Replaces the placeholder record. Call this before the window's Loaded event, since that
        ' handler adjusts the screen and creates the communication object from whatever record is
        ' held at that moment.
        _equipamentoDados = _repositorioEquipamento.Carregar(id)
    End Sub

    ''' <summary>
    ''' Copies the connection settings from the controls onto the communication object right before
    ''' each connection. Each task calls this from a background thread, and WPF controls can only be
    ''' read on their own thread, so the reads go through Dispatcher.Invoke.
    ''' </summary>
    Private Sub AtualizaPropriedadesComunicacoes()
        Me.Dispatcher.Invoke(Sub()
                                 _comunicacaoPrisma.DesativarICMP = Me.chkDesativarICMP.IsChecked
                                 _comunicacaoPrisma.GravarLogComunicacao = Me.chkGravarLogComunicacao.IsChecked
                                 _comunicacaoPrisma.Modelo = _equipamentoDados.Modelo
                                 ' SelectedValue holds the ModoTcp value set as the Valor path in
                                 ' EncherCombos, narrowed to a byte. With no selection it is
                                 ' Nothing, which CByte turns into 0.
                                 _comunicacaoPrisma.ModoComunicacaoTcp = CByte(Me.cboModoTcp.SelectedValue)
                                 _comunicacaoPrisma.IpServidor = Me.txtIpServidor.Text
                                 ' EhHexa is read from the communication object, whose Modelo was
                                 ' set a few lines above. Only then are the user and password
                                 ' copied.
                                 If _comunicacaoPrisma.EhHexa Then
                                     _comunicacaoPrisma.Usuario = Me.txtUsuario.Text
                                     ' PasswordBox.Password is not a bindable property in WPF, so
                                     ' the password is read directly from the control instead of
                                     ' from the record.
                                     _comunicacaoPrisma.SenhaUsuario = Me.txtSenhaUsuario.Password
                                 End If
                             End Sub)
    End Sub

    ''' <summary>
    ''' Prepares the screen for the record's model: fills the combos, centres the busy panel, then
    ''' hides or reveals controls, sets text limits and resizes the window. The blocks run in order,
    ''' and a later block can undo an earlier one; for example, the cut-type controls hidden for the
    ''' Primme models are shown again for EhHexa.
    ''' </summary>
    Private Sub AjustarTela()
        EncherCombos()
        panelComunicando.Centraliza(Me)

        If _equipamentoDados.EhPrimme OrElse _equipamentoDados.EhPrimmeSF Then
            lblCorte.Visibility = Windows.Visibility.Hidden
            cboCorte.Visibility = Windows.Visibility.Hidden
        End If

        ' For these three models the volume, online events, key sound and keyboard layout are
        ' hidden. The menu password is limited to 6 characters, which matches the length
        ' ConsistirDados requires for EhPrimmeSF.
        If _equipamentoDados.EhSuperFacil OrElse _equipamentoDados.EhPrimmeSF OrElse _equipamentoDados.EhHexa Then
            nudVolume.Visibility = Windows.Visibility.Hidden
            lblVolume.Visibility = Windows.Visibility.Hidden
            chkReportaEventosOnline.Visibility = Windows.Visibility.Hidden
            chkSomAoDigitar.Visibility = Windows.Visibility.Hidden
            cboTeclado.Visibility = Windows.Visibility.Hidden
            lblTeclado.Visibility = Windows.Visibility.Hidden
            txtSenhaMenu.MaxLength = 6
        End If

        ' The serial number becomes editable only for models that are neither EhPrisma nor EhHexa.
        ' For those two models the field is left as it was.
        If Not _equipamentoDados.EhPrisma AndAlso Not _equipamentoDados.EhHexa Then
            txtSerialREP.IsReadOnly = False
        End If


        ' The field is unlocked first, so the Select only has to set limits or lock it again.
        ' PRIMME allows 16 characters, the Hexa model allows 40, and every other model gets a
        ' read-only field.
        txtMensagemDisplay.IsReadOnly = False

        Select Case _equipamentoDados.Modelo
            Case Comunicacao8x.ModeloEquipamento.PRIMME
                txtMensagemDisplay.MaxLength = 16
            Case Comunicacao8x.ModeloEquipamento.GARVEDEX_HEXA
                txtMensagemDisplay.MaxLength = 40
            Case Else
                txtMensagemDisplay.IsReadOnly = True
        End Select

        ' EhHexa makes the general, cut, display-message and menu-password controls visible. Every
        ' other model loses the authentication and last-memory-address fields instead.
        If _equipamentoDados.EhHexa Then
            lblGerais.Visibility = Windows.Visibility.Visible
            lblCorte.Visibility = Windows.Visibility.Visible
            cboCorte.Visibility = Windows.Visibility.Visible
            lblMensagemDisplay.Visibility = Windows.Visibility.Visible
            txtMensagemDisplay.Visibility = Windows.Visibility.Visible
            lblSenhaMenu.Visibility = Windows.Visibility.Visible
            txtSenhaMenu.Visibility = Windows.Visibility.Visible
        Else
            lblAutenticacao.Visibility = Windows.Visibility.Hidden
            txtUsuario.Visibility = Windows.Visibility.Hidden
            txtSenhaUsuario.Visibility = Windows.Visibility.Hidden
            txtUltimoEnderecoMemoria.Visibility = Windows.Visibility.Hidden
            lblUltimoEnderecoMemoria.Visibility = Windows.Visibility.Hidden

            ' Once those fields are hidden, the window shrinks to 555 and the grid's second row to
            ' 465 so no empty space is left where the fields were.
            Me.Height = 555
            GridConfiguracoes.RowDefinitions(1).Height = New GridLength(465)
        End If

        'A comunicação do Prisma é feita diretamente no IDP, logo,
        'não pode ser alterado.
        If _equipamentoDados.EhPrisma Then
            cboModoTcp.IsEnabled = False
        End If

        ' Loaded assigns the same object again right after this call, so both assignments bind the
        ' same record.
        Me.DataContext = _equipamentoDados
    End Sub

    ''' <summary>
    ''' Fills each combo with DadosComboBox items whose Descricao is the display text.
    ''' SelectedValuePath "Valor" makes each combo's SelectedValue carry the enum value, which is
    ''' what AtualizaPropriedadesComunicacoes and the bindings use.
    ''' </summary>
    Private Sub EncherCombos()
        '--- CORTE
        Dim cortes As List(Of DadosComboBox) = New List(Of DadosComboBox)
        ' Item order here is the order shown in the list. The same holds for the other combos
        ' below.
        cortes.Add(New DadosComboBox() With {.Descricao = "Parcial", .Valor = modPRINCIPAL.TipoCorte.Parcial})
        cortes.Add(New DadosComboBox() With {.Descricao = "Total", .Valor = modPRINCIPAL.TipoCorte.Total})

        Me.cboCorte.SelectedValuePath = "Valor"
        Me.cboCorte.ItemsSource = cortes

        'TECLADO USB
        Dim teclados As List(Of DadosComboBox) = New List(Of DadosComboBox)
        teclados.Add(New DadosComboBox() With {.Descricao = "ABNT2", .Valor = modPRINCIPAL.TipoLayoutTecladoUSB.ABNT2})
        teclados.Add(New DadosComboBox() With {.Descricao = "USA", .Valor = modPRINCIPAL.TipoLayoutTecladoUSB.USA})

        Me.cboTeclado.SelectedValuePath = "Valor"
        Me.cboTeclado.ItemsSource = teclados

        'TIPO LEITORA
        Dim leitoras As List(Of DadosComboBox) = New List(Of DadosComboBox)
        leitoras.Add(New DadosComboBox() With {.Descricao = "Nenhum", .Valor = modPRINCIPAL.TipoLeitora.Nenhum})
        leitoras.Add(New DadosComboBox() With {.Descricao = "Código de Barras", .Valor = modPRINCIPAL.TipoLeitora.CodigoBarras})
        leitoras.Add(New DadosComboBox() With {.Descricao = "Wiegand", .Valor = modPRINCIPAL.TipoLeitora.Wiegand})
        leitoras.Add(New DadosComboBox() With {.Descricao = "Abatrack II", .Valor = modPRINCIPAL.TipoLeitora.Abatrack})
        leitoras.Add(New DadosComboBox() With {.Descricao = "Proximidade e Barras", .Valor = modPRINCIPAL.TipoLeitora.ProximidadeBarras})

        Me.cboTipoLeitora.SelectedValuePath = "Valor"
        Me.cboTipoLeitora.ItemsSource = leitoras

        'MODULO BIOMÉTRICO
        Dim biometrias As List(Of DadosComboBox) = New List(Of DadosComboBox)
        biometrias.Add(New DadosComboBox() With {.Descricao = "Suprema", .Valor = Comunicacao8x.TipoBiometria.Suprema})
        ' "Desativado" maps to Nenhuma, the value ConfigurarListaStatus checks to skip the
        ' biometric count.
        biometrias.Add(New DadosComboBox() With {.Descricao = "Desativado", .Valor = Comunicacao8x.TipoBiometria.Nenhuma})
        biometrias.Add(New DadosComboBox() With {.Descricao = "Lumidigm", .Valor = Comunicacao8x.TipoBiometria.Lumidigm})
        biometrias.Add(New DadosComboBox() With {.Descricao = "B1000", .Valor = Comunicacao8x.TipoBiometria.B1000})
        biometrias.Add(New DadosComboBox() With {.Descricao = "FPC2020", .Valor = Comunicacao8x.TipoBiometria.FPC2020})
        biometrias.Add(New DadosComboBox() With {.Descricao = "Verde", .Valor = Comunicacao8x.TipoBiometria.Verde})
        biometrias.Add(New DadosComboBox() With {.Descricao = "F1000", .Valor = Comunicacao8x.TipoBiometria.F1000})

        Me.cboModuloBiometrico.SelectedValuePath = "Valor"
        Me.cboModuloBiometrico.ItemsSource = biometrias

        'TIPO COMUNICACAO
        Dim tiposcomunicacoes As List(Of DadosComboBox) = New List(Of DadosComboBox)
        ' TCP/IP is the only communication type offered.
        tiposcomunicacoes.Add(New DadosComboBox() With {.Descricao = "TCP / IP", .Valor = Comunicacao8x.TipoComunicacao.TCP_IP})

        Me.cboTipoComunicacao.SelectedValuePath = "Valor"
        Me.cboTipoComunicacao.ItemsSource = tiposcomunicacoes

        'MODO TCP SERVIDOR MESTRE
        Dim modostcp As List(Of DadosComboBox) = New List(Of DadosComboBox)
        modostcp.Add(New DadosComboBox() With {.Descricao = "Servidor", .Valor = Comunicacao8x.ModoTcp.Servidor_Mestre})
        ' Cliente_Escravo is the value that cboModoTcp_SelectionChanged and both server-IP checks
        ' in ConsistirDados test for.
        modostcp.Add(New DadosComboBox() With {.Descricao = "Cliente", .Valor = Comunicacao8x.ModoTcp.Cliente_Escravo})

        Me.cboModoTcp.SelectedValuePath = "Valor"
        Me.cboModoTcp.ItemsSource = modostcp
    End Sub

    ''' <summary>
    ''' Gives the label that ReceberStatus uses as the dictionary key for each status row. Each type
    ''' returned by ConfigurarListaStatus has its own label, so the keys cannot collide. Types not
    ''' listed here give an empty string.
    ''' </summary>
    Private Function RetornaTextoStatus(TipoStatus As Comunicacao8x.TipoStatus) As String
        Select Case TipoStatus
            Case Comunicacao8x.TipoStatus.QtdBiometrias : Return "Quantidade de Biometrias"
            Case Comunicacao8x.TipoStatus.QtdColaboradores : Return "Quantidade de Colaboradores"
            Case Comunicacao8x.TipoStatus.QtdRegistros : Return "Quantidade de Registros"
            Case Comunicacao8x.TipoStatus.SituacaoEmpregador : Return "Situação do Empregador"
            Case Comunicacao8x.TipoStatus.SituacaoMRP : Return "Situação MRP"
            Case Comunicacao8x.TipoStatus.TicketsRestantes : Return "Tickets Restantes (aproximado)"
            Case Comunicacao8x.TipoStatus.SituaçãoEquipamento : Return "Situação do Equipamento"
            Case Comunicacao8x.TipoStatus.Autent_SemPapel : Return "Equipamento Sem Papel"
            Case Else : Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Turns a raw status reply into display text. For the four yes/no types, a reply of "A" or "H"
    ''' means the flagged state and any other reply means the normal one. For example, SituacaoMRP
    ''' with "H" gives "Erro", and with "N" gives "Normal". Other types, except tickets, pass
    ''' through unchanged.
    ''' </summary>
    Private Function FormataRespostaStatus(TipoStatus As Comunicacao8x.TipoStatus, Status As String) As String
        If TipoStatus = Comunicacao8x.TipoStatus.SituaçãoEquipamento Then
            If Status = "A" Or Status = "H" Then
                Return "Bloqueado"
            Else
                Return "Normal"
            End If
        ElseIf TipoStatus = Comunicacao8x.TipoStatus.SituacaoMRP Then
            If Status = "A" Or Status = "H" Then
                Return "Erro"
            Else
                Return "Normal"
            End If
        ElseIf TipoStatus = Comunicacao8x.TipoStatus.SituacaoEmpregador Then
            If Status = "A" Or Status = "H" Then
                Return "Não Cadastrado"
            Else
                Return "Cadastrado"
            End If
        ElseIf TipoStatus = Comunicacao8x.TipoStatus.Autent_SemPapel Then
            If Status = "A" Or Status = "H" Then
                Return "Sim"
            Else
                Return "Não"
            End If
        ElseIf TipoStatus = Comunicacao8x.TipoStatus.TicketsRestantes Then
            If _equipamentoDados.EhSuperFacil Then
                Return Status
            Else
                ' Dots become commas, then the reply is split on "[" into at least three parts.
                ' For example, "120[3.5[50.0" becomes "120 (3,5 m. de 50,0 m.)". A reply with
                ' fewer parts raises an exception, which ExecutarThreadComunicacao shows as a
                ' message.
                Dim Dados = Status.Replace(".", ",").Split("["c)
                Return String.Format("{0} ({1} m. de {2} m.)", Dados(0), Dados(1), Dados(2))
            End If
        Else
            Return Status
        End If
    End Function

    ''' <summary>
    ''' Reads the device configuration into a sDadosConfigs structure, loads it into the record for
    ''' the record's model, disconnects and saves. The record changes only when both the connection
    ''' and the receive return Normal. It uses the overload without envio, so the IP-format checks
    ''' that apply only to sending are not run.
    ''' </summary>
    Private Sub Receber()
        Dim DadosConfig As New sDadosConfigs
        AtualizaPropriedadesComunicacoes()
        If ConsistirDados() Then
            Dim Resultado As ResultadoConectar = _comunicacaoPrisma.Conectar
            ' On any non-Normal result the message is shown and Desconectar is still called before
            ' returning, even though the connection itself failed.
            If Resultado <> ResultadoConectar.Normal Then
                MessageBox.Show(RetornaMensagemResultadoConectar(Resultado), MessageBoxImage.Error)
                _comunicacaoPrisma.Desconectar()
                Return
            End If

            Dim resultadoRecebimento As ResultadoComunicacao = _comunicacaoPrisma.RecebeConfiguracoes(DadosConfig)
            If resultadoRecebimento <> ResultadoComunicacao.Normal Then
                MessageBox.Show(RetornaMensagemResultadoComunicacao(resultadoRecebimento), MessageBoxImage.Error)
                _comunicacaoPrisma.Desconectar()
                Return
            End If

            MessageBox.Show("Configurações recebidas com êxito", MessageBoxImage.Information)

            ' CarregarEstrutura overwrites the bound configuration with the received values. It
            ' needs the model to interpret the structure.
            _equipamentoDados.Configuracao.CarregarEstrutura(DadosConfig, _equipamentoDados.Modelo)

            _comunicacaoPrisma.Desconectar()
            _repositorioEquipamento.Salvar(_equipamentoDados)
        End If
    End Sub

    ''' <summary>
    ''' Saves the record first, so the stored copy matches what the user is trying to send even if
    ''' validation or the send fails. It then validates with envio set to True and sends
    ''' Configuracao.ToStructure. Nothing is written back to the record after the send.
    ''' </summary>
    Private Sub Enviar()
        _repositorioEquipamento.Salvar(_equipamentoDados)
        AtualizaPropriedadesComunicacoes()
        If ConsistirDados(True) Then
            Dim Resultado As ResultadoConectar = _comunicacaoPrisma.Conectar
            If Resultado <> ResultadoConectar.Normal Then
                MessageBox.Show(RetornaMensagemResultadoConectar(Resultado), MessageBoxImage.Error)
                _comunicacaoPrisma.Desconectar()
                Return
            End If

            Dim resultadoEnvio As ResultadoComunicacao = _comunicacaoPrisma.EnviaConfiguracoes(_equipamentoDados.Configuracao.ToStructure)
            If resultadoEnvio <> ResultadoComunicacao.Normal Then
                MessageBox.Show(RetornaMensagemResultadoComunicacao(resultadoEnvio), MessageBoxImage.Error)
                _comunicacaoPrisma.Desconectar()
                Return
            End If

            MessageBox.Show("Processo concluído com êxito", MessageBoxImage.Information)
            _comunicacaoPrisma.Desconectar()
        End If
    End Sub

    ''' <summary>
    ''' Connects, queries each status from ConfigurarListaStatus in order, and stops at the first
    ''' failure. Each successful reply is collected as a label-to-text pair. If all succeed and the
    ''' model is not EhPrimme, a paper row is added. The pairs gathered so far are always shown,
    ''' even after a failure.
    ''' </summary>
    Private Sub ReceberStatus()
        Dim Resultado As ResultadoConectar
        Dim ResultadoStatus As ResultadoComunicacao

        Dim Pares As New Dictionary(Of String, String)
        Dim Status As String = String.Empty

        AtualizaPropriedadesComunicacoes()
        If ConsistirDados() Then
            Resultado = _comunicacaoPrisma.Conectar
            If Resultado <> ResultadoConectar.Normal Then
                MessageBox.Show(RetornaMensagemResultadoConectar(Resultado), MessageBoxImage.Error)
                _comunicacaoPrisma.Desconectar()
                Return
            End If

            'Cria a lista de status buscados no equipamento.
            Dim listaStatus As List(Of TipoStatus) = ConfigurarListaStatus()

            'Varre os status retornando seus valores para serem utilizados no grid
            For Each statusEquipamento In listaStatus
                ' Status is reused for every query and read after each call as the reply for that
                ' type.
                ResultadoStatus = _comunicacaoPrisma.RecebeStatus(statusEquipamento, Status)
                If ResultadoStatus <> ResultadoComunicacao.Normal Then
                    ' After Exit For, ResultadoStatus keeps the failing code. The error message
                    ' after the loop uses it.
                    Exit For
                Else
                    Pares.Add(RetornaTextoStatus(statusEquipamento), FormataRespostaStatus(statusEquipamento, Status))
                End If
            Next


            ' The paper check asks about Autent_SemPapel first, where "A" or "H" means no paper.
            ' Otherwise it asks about Autent_PouPapel, where "A" or "H" means low paper and
            ' anything else means normal. If either query fails, no paper row is added and
            ' ResultadoStatus stays Normal, so no error is shown.
            If ResultadoStatus = ResultadoComunicacao.Normal And Not _equipamentoDados.EhPrimme Then
                If _comunicacaoPrisma.RecebeStatus(Comunicacao8x.TipoStatus.Autent_SemPapel, Status) = ResultadoComunicacao.Normal Then
                    If Status = "A" Or Status = "H" Then
                        Pares.Add("Situação do Papel", "Sem Papel")
                    ElseIf _comunicacaoPrisma.RecebeStatus(Comunicacao8x.TipoStatus.Autent_PouPapel, Status) = ResultadoComunicacao.Normal Then
                        If Status = "A" Or Status = "H" Then
                            Pares.Add("Situação do Papel", "Pouco Papel")
                        Else
                            Pares.Add("Situação do Papel", "Normal")
                        End If
                    End If
                End If
            End If

            ' ConfigurarListaStatus always returns at least five items, so the loop has assigned
            ' ResultadoStatus before this test.
            If ResultadoStatus <> ResultadoComunicacao.Normal Then
                MessageBox.Show(RetornaMensagemResultadoComunicacao(ResultadoStatus), MessageBoxImage.Error)
            End If

            _comunicacaoPrisma.Desconectar()

            ' The dictionary is assigned on the UI thread, because this method runs on a
            ' background thread.
            Me.Dispatcher.Invoke(Sub()
                                     dtgSTATUS.DataContext = Pares
                                 End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Builds the query order: the biometric count only when a reader is configured, then the five
    ''' types common to every model, then tickets for EhPrisma or EhSuperFacil. The list therefore
    ''' has 5 to 7 items; for example, EhPrisma with biometrics off gives 6.
    ''' </summary>
    Private Function ConfigurarListaStatus() As List(Of TipoStatus)
        Dim listaStatus As New List(Of TipoStatus)
        'Se o tipo for diferente de nenhum deve-se obter a contagem de biometrias.
        If _equipamentoDados.Configuracao.LeitorBiometriaAtivado <> TipoBiometria.Nenhuma Then
            listaStatus.Add(Comunicacao8x.TipoStatus.QtdBiometrias)
        End If

        'A contagem de registros e colaboradores é necessária em todos os modelos.
        listaStatus.Add(Comunicacao8x.TipoStatus.QtdColaboradores)
        listaStatus.Add(Comunicacao8x.TipoStatus.QtdRegistros)
        'Os seguintes tipos que estão sendo buscados são comuns aos modelos :
        listaStatus.Add(Comunicacao8x.TipoStatus.SituacaoEmpregador)
        listaStatus.Add(Comunicacao8x.TipoStatus.SituaçãoEquipamento)
        listaStatus.Add(Comunicacao8x.TipoStatus.SituacaoMRP)

        'Caso o modelo seja do tipo Garvedex Prisma ou Garvedex Superfacil, a qtd. de tickets também é consultado.
        If _equipamentoDados.EhPrisma OrElse _equipamentoDados.EhSuperFacil Then
            listaStatus.Add(Comunicacao8x.TipoStatus.TicketsRestantes)
        End If

        Return listaStatus
    End Function

    ''' <summary>
    ''' Converts a ResultadoConectar, passed as its integer value, into a message. Unlisted codes
    ''' give an empty string.
    ''' </summary>
    Private Function RetornaMensagemResultadoConectar(resultado As Integer) As String
        Select Case resultado
            Case 1
                Return "O IP do equipamento não foi informado"
            Case 2
                Return "A Porta TCP-IP de comunicação com o equipamento não foi informada"
            Case 3
                Return "Falha ao conectar com o equipamento"
            Case 5
                ' On an authentication failure, this switches to the second tab and puts focus in
                ' the user box. It runs on the UI thread so the user lands on the credentials when
                ' the message appears.
                Application.Current.Dispatcher.Invoke(Sub()
                                                          Me.Guias.SelectedIndex = 1

                                                          Me.txtUsuario.Focus()
                                                      End Sub)
                Return "Falha na autenticação, verifique o usuário e senha"
            Case 4
                Return "Comunicação cancelada"
            Case 0
                Return "Comunicação estabelecida com êxito"
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Converts a ResultadoComunicacao, passed as its integer value, into a message. Code 14 and
    ''' any unlisted code give an empty string.
    ''' </summary>
    Private Function RetornaMensagemResultadoComunicacao(resultado As Integer) As String
        Select Case resultado
            Case 1
                Return "Não foi possível conectar ao equipamento"
            Case 2
                Return "Falha ao enviar dados"
            Case 3
                Return "Falha ao receber dados"
            Case 4
                Return "Os dados recebidos são insuficientes"
            Case 5
                Return "Houve um erro na comunicação"
            Case 6
                Return "A resposta de comunicação é inválida"
            Case 7
                Return "Houve um erro ao decodificar a resposta"
            Case 8
                Return "O número máximo de usuários em um único envio foi excedido"
            Case 9
                Return "O CEI informado é inválido"
            Case 10
                Return "Comunicação cancelada"
            Case 11
                Return "Usuário não encontrado no equipamento"
            Case 12
                Return "Alguns funcionários não possuem Nº Identificador preenchido, portando, não foram enviados ao equipamento"
            Case 0
                Return "Comunicação concluída com êxito"
            Case 13
                Return "Alguns funcionários não foram enviados pois o equipamento retornou erros ao cadastrá-los"
            Case 15
                Return "O usuário configurado não possui autorização para executar esta operação"
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Validates the bound record before any connection. It shows the first rule that fails, moves
    ''' focus to the matching field, and returns False. The rules are: an EhPrimmeSF menu password,
    ''' when set, must have exactly 6 characters; an EhHexa record needs a user and, when set, a
    ''' 6-character password; client mode needs a server IP that is not an empty string. Only the
    ''' character count is checked, so "12345" fails and "abcdef" passes. A value of Nothing skips
    ''' the length and server-IP checks.
    ''' </summary>
    Private Function ConsistirDados() As Boolean
        If _equipamentoDados.EhPrimmeSF AndAlso _equipamentoDados.Configuracao IsNot Nothing AndAlso _equipamentoDados.Configuracao.SenhaMenu IsNot Nothing AndAlso _equipamentoDados.Configuracao.SenhaMenu.Length <> 6 Then
            MessageBox.Show("A senha do menu deve possuir 6 caracteres numéricos", MessageBoxImage.Warning)
            Application.Current.Dispatcher.Invoke(Sub()
                                                      ' Focusing the tab item selects it, and UpdateLayout
                                                      ' then lays out that tab's content so the text box
                                                      ' can take focus. Each method here is called from a
                                                      ' background thread, so this runs through the
                                                      ' dispatcher.
                                                      tabGeral.Focus()
                                                      Me.UpdateLayout()
                                                      Me.txtSenhaMenu.Focus()
                                                  End Sub)
            Return False
        End If

        If _equipamentoDados.EhHexa Then
            If _equipamentoDados.Configuracao Is Nothing OrElse _equipamentoDados.Configuracao.Usuario Is Nothing OrElse _equipamentoDados.Configuracao.Usuario.Length = 0 Then
                MessageBox.Show("Informe o usuário para autenticação", MessageBoxImage.Warning)
                Application.Current.Dispatcher.Invoke(Sub()
                                                          tabComunicacao.Focus()
                                                          Me.UpdateLayout()
                                                          Me.txtUsuario.Focus()
                                                      End Sub)
                Return False
            End If

            If _equipamentoDados.Configuracao IsNot Nothing AndAlso _equipamentoDados.Configuracao.SenhaUsuario IsNot Nothing AndAlso _equipamentoDados.Configuracao.SenhaUsuario.Length <> 6 Then
                MessageBox.Show("A senha de autenticação deve possuir 6 caracteres numéricos", MessageBoxImage.Warning)
                Application.Current.Dispatcher.Invoke(Sub()
                                                          tabComunicacao.Focus()
                                                          Me.UpdateLayout()
                                                          Me.txtSenhaUsuario.Focus()
                                                      End Sub)
                Return False
            End If
        End If

        ' In client mode the server IP must not be empty. Enviar also checks its format through
        ' the envio overload.
        If _equipamentoDados.Configuracao IsNot Nothing AndAlso _equipamentoDados.Configuracao.ModoTcp = ModoTcp.Cliente_Escravo AndAlso _equipamentoDados.Configuracao.IpServidor IsNot Nothing AndAlso _equipamentoDados.Configuracao.IpServidor.Length = 0 Then
            MessageBox.Show("Para utilizar comunicação em modo cliente é necessário informar o IP do servidor.", MessageBoxImage.Warning)
            Application.Current.Dispatcher.Invoke(Sub()
                                                      tabComunicacao.Focus()
                                                      Me.UpdateLayout()
                                                      Me.txtIpServidor.Focus()
                                                  End Sub)
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' Used by Enviar. It applies every base rule first; then, when envio is True, ValidarIp must
    ''' accept the secure-connection IP if ConexaoSegura is on, and the server IP in client mode.
    ''' With envio set to False it returns the same result as the base check.
    ''' </summary>
    Private Function ConsistirDados(envio As Boolean) As Boolean
        If Not ConsistirDados() Then
            Return False
        End If

        If (envio AndAlso _equipamentoDados.Configuracao IsNot Nothing AndAlso _equipamentoDados.Configuracao.ConexaoSegura AndAlso Not ValidarIp(_equipamentoDados.Configuracao.IpConexaoSegura)) Then
            MessageBox.Show("Informe um IP válido para conexão segura", MessageBoxImage.Warning)
            Application.Current.Dispatcher.Invoke(Sub()
                                                      tabComunicacao.Focus()
                                                      Me.UpdateLayout()
                                                      Me.txtIPConexaoSegura.Focus()
                                                  End Sub)
            Return False
        End If

        If (envio AndAlso _equipamentoDados.Configuracao IsNot Nothing AndAlso _equipamentoDados.Configuracao.ModoTcp = ModoTcp.Cliente_Escravo AndAlso Not ValidarIp(_equipamentoDados.Configuracao.IpServidor)) Then
            MessageBox.Show("Informe um IP do servidor válido.", MessageBoxImage.Warning)
            Application.Current.Dispatcher.Invoke(Sub()
                                                      tabComunicacao.Focus()
                                                      Me.UpdateLayout()
                                                      Me.txtIpServidor.Focus()
                                                  End Sub)
            Return False
        End If

        Return True
    End Function

    Private Sub RetornarIpServidor()
        _equipamentoDados.Configuracao.IpServidor = RetornarIpLocal()
    End Sub

    ''' <summary>
    ''' This runs on every close, so edits are stored even when nothing was sent.
    ''' </summary>
    Private Sub frmEQUIPAMENTO_CONFIGS_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        'Deve-se salvar os dados aqui pois o campo de senha(apesar do two way binding)
        'fica quebrado e não é transmitido ao modelo.
        _repositorioEquipamento.Salvar(_equipamentoDados)
    End Sub

    ''' <summary>
    ''' AjustarTela fills the combos before the record is bound, so the bound selections have items
    ''' to match. The communication object is created last, from the loaded record.
    ''' </summary>
    Private Sub frmEQUIPAMENTO_CONFIGS_Loaded(sender As Object, e As Windows.RoutedEventArgs) Handles Me.Loaded
        AjustarTela()
        Me.DataContext = _equipamentoDados
        _comunicacaoPrisma = _equipamentoDados.CriarObjetoComunicacao

    End Sub

    Private Sub btnReceber_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnReceber.Click
        ExecutarThreadComunicacao(AddressOf Receber)
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnEnviar.Click
        ExecutarThreadComunicacao(AddressOf Enviar)
    End Sub

    Private Sub btnReceberStatus_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnReceberStatus.Click
        ExecutarThreadComunicacao(AddressOf ReceberStatus)
    End Sub

    ''' <summary>
    ''' Permite executar uma thread que deixa os controles da tela bloqueados
    ''' enquanto a tarefa estiver sendo executada (comunicação)
    ''' </summary>
    Private Sub ExecutarThreadComunicacao(tarefa As System.Action)
        'Deixa os controles bloqueados
        HabilitarCampos(False)

        ' Delegate BeginInvoke runs the task on a thread-pool thread, and the callback runs after
        ' it finishes. EndInvoke rethrows any exception from the task. That exception is shown and
        ' the connection closed. Finally then unlocks the screen on every outcome, success or
        ' failure.
        tarefa.BeginInvoke(Sub(ar As IAsyncResult)
                               Try
                                   tarefa.EndInvoke(ar)
                               Catch ex As Exception
                                   MessageBox.Show(ex.Message, MessageBoxImage.Error)
                                   _comunicacaoPrisma.Desconectar()
                               Finally
                                   HabilitarCampos(True)
                               End Try
                           End Sub, Nothing)
    End Sub

    ''' <summary>
    ''' Habilita ou desabilita parte dos controles da tela
    ''' </summary>
    Private Sub HabilitarCampos(Habilitar As Boolean)
        ' This is called both from the UI thread and from the pool callback, so the change goes
        ' through the dispatcher. Only the busy panel and the three action buttons are toggled;
        ' the other fields stay editable while a task runs.
        Me.Dispatcher.Invoke(Sub()
                                 If Habilitar Then
                                     Me.panelComunicando.Visibility = Windows.Visibility.Hidden
                                 Else
                                     Me.panelComunicando.Visibility = Windows.Visibility.Visible
                                 End If

                                 Me.btnEnviar.IsEnabled = Habilitar
                                 Me.btnReceber.IsEnabled = Habilitar
                                 Me.btnReceberStatus.IsEnabled = Habilitar
                             End Sub)
    End Sub

    Private Sub btnCancelarComunicacao_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnCancelarComunicacao.Click
        ' Runs on the UI thread while the task runs on the pool thread. A cancelled exchange comes
        ' back as the "Comunicação cancelada" code that the message functions map.
        _comunicacaoPrisma.CancelarComunicacao()
    End Sub

    Private Sub chkHabilitarConexaoSegura_Click(sender As Object, e As Windows.RoutedEventArgs) Handles chkHabilitarConexaoSegura.Click
        ' The secure-connection IP stays editable only while its checkbox is checked.
        txtIPConexaoSegura.IsReadOnly = Not chkHabilitarConexaoSegura.IsChecked.Value
    End Sub

    Private Sub btnAjuda_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnAjuda.Click
        AbreHelp("prisma")
    End Sub

    Private Sub txtIPConexaoSegura_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs) Handles txtIPConexaoSegura.TextChanged
        ' Applies the same rule again whenever the text changes, including when binding first
        ' fills the field, so the field's read-only state matches the checkbox from the start.
        txtIPConexaoSegura.IsReadOnly = Not chkHabilitarConexaoSegura.IsChecked.Value
    End Sub

    Private Sub txtUltimoEnderecoMemoria_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs) Handles txtUltimoEnderecoMemoria.TextChanged
        If String.IsNullOrWhiteSpace(txtUltimoEnderecoMemoria.Text) Then
            ' A blank or whitespace value is replaced at once by "0". Setting Text raises this
            ' event again, and that second pass finds "0" and stops.
            txtUltimoEnderecoMemoria.Text = "0"
        End If
    End Sub

    Private Sub txtUltimoNSR_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs) Handles txtUltimoNSR.TextChanged
        If String.IsNullOrWhiteSpace(txtUltimoNSR.Text) Then
            ' Same rule as the memory-address field: a blank value becomes "0".
            txtUltimoNSR.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' The mode is read from the record's ModoTcp, not from the combo. Client mode unlocks the
    ''' server IP, labels the port as the server's, and enables the link shown in blue. Any other
    ''' mode locks the field, resets the label, and greys out the link.
    ''' </summary>
    Private Sub cboModoTcp_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboModoTcp.SelectionChanged
        'Se o modo selecionado for o modo cliente deve-se permitir alterar o ip
        'do dispositivo.
        'O ip do dispositivo será retornado durante a comunicação
        If _equipamentoDados.Configuracao.ModoTcp = ModoTcp.Cliente_Escravo Then
            txtIpServidor.IsReadOnly = False
            lblPorta.Content = "Porta TCP-IP do Servidor"

            lnkIpServidor.IsEnabled = True
            lnkIpServidor.Foreground = Windows.Media.Brushes.Blue

            Return
        End If

        txtIpServidor.IsReadOnly = True

        'Prisma, superfacil e primmeSF são equipamentos que podem ter,no máximo,
        'um servidor. É necessário preservar o ip do servidor enquanto o modelo 
        'estiver como cliente.
        If (_equipamentoDados.Modelo = Comunicacao8x.ModeloEquipamento.PRISMA OrElse
            _equipamentoDados.Modelo = Comunicacao8x.ModeloEquipamento.SUPER_FACIL OrElse
            _equipamentoDados.Modelo = Comunicacao8x.ModeloEquipamento.PRIMME_SF) Then
            ' These three models keep their stored server IP and show it again in server mode.
            ' Every other model has it cleared, so switching them to server mode erases the saved
            ' value.
            txtIpServidor.Text = _equipamentoDados.Configuracao.IpServidor
        Else
            _equipamentoDados.Configuracao.IpServidor = String.Empty
        End If

        lblPorta.Content = "Porta TCP-IP"
        lnkIpServidor.IsEnabled = False
        lnkIpServidor.Foreground = Windows.Media.Brushes.Gray
    End Sub

End Class
