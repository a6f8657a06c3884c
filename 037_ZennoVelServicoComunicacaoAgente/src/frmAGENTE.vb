' Signs the agent in to the gateway, checks the communication service version and keeps two
' equipment grids filled from the server and from local storage. Credentials come either from the
' text boxes or from m_servicoAgente. A token request through m_requisicao is followed by a
' toolbar request, which fills m_dicionarioBancos and the bank combo. The version check then runs,
' and finally the "Equipamentos" request fills m_dataTableEquipamentos, from which saved ids are
' copied into m_dataTableEquipamentosSelecionados. Control reads and writes go through Invoke and
' error boxes are posted with BeginInvoke, so these methods can run on a worker thread without
' touching controls directly.
Imports Galnelia.Comunicacao
Imports Galnelia.ControlsNet
Imports ZennoVel.Estruturas
Imports ZennoVel.ServicoComunicacaoDll
Imports System.Windows.Forms
Imports ModuloGeral = ZennoVel.ServicoComunicacaoDll.ModuloGeral

Partial Public Class frmAGENTE
    Inherits Form

#Region "Propriedades Tela"

    ''' <summary>
    ''' Created by IniciarMonitoramentoServico and used by EfetuarLogin through TrocarUsuario, so
    ''' monitoring must be started before a login succeeds or that call finds Nothing.
    ''' </summary>
    Private WithEvents m_monitoramentoComunicacaoServidor As MonitorarWcfServico
    ''' <summary>
    ''' Used by ValidarVersao to download the updater for the version the server reports. It is
    ''' declared WithEvents so the class can handle its events.
    ''' </summary>
    Private WithEvents m_atualizacoes As Atualizacoes

#End Region

#Region "Preenchimento Tela"

    ''' <summary>
    ''' Must run before any other method here, because it creates m_traducao and builds the
    ''' translated tooltip titles and messages that MontarToolTipDicaUsuario later shows.
    ''' </summary>
    Private Sub AjustarTela()
        m_traducao = ModuloGeral.CriarObjetoTraducao()
        m_traducao.TraduzTela(Me, ToolTip)

        m_tituloLogin = m_traducao.TraduzPalavra("Comece fazendo o login")
        m_mensagemLogin = m_traducao.TraduzPalavra("Preencha o email e senha da sua") & " " & vbNewLine & m_traducao.TraduzPalavra("Conta Galnelia para se conectar") & " " & vbNewLine & m_traducao.TraduzPalavra("com o Galnelia Gateway.")

        m_tituloAdicionar = m_traducao.TraduzPalavra("Adicione equipamentos")
        m_mensagemAdicionar = m_traducao.TraduzPalavra("Agora adicione equipamentos da sua") & " " & vbNewLine & m_traducao.TraduzPalavra("conta para que o Galnelia Gateway") & " " & vbNewLine & m_traducao.TraduzPalavra("possa realizar comunicações.")

        m_tituloIniciar = m_traducao.TraduzPalavra("Tudo pronto para iniciar")
        m_mensagemIniciar = m_traducao.TraduzPalavra("Clique aqui para iniciar a comunicação.") & " " & vbNewLine & m_traducao.TraduzPalavra("Depois disso, você pode retornar para") & " " & vbNewLine & m_traducao.TraduzPalavra("o Galnelia Gateway.")

        lblSTATUS.Text = m_traducao.TraduzPalavra("Verificando") & "..."
        lblVERSAO.Text = m_traducao.TraduzPalavra("Versão") & ": " & ModuloGeral.BuscarVersaoServicoComunicacao()

        mNotifyIcon.Icon = Icon
        ' The notify icon takes the window title as it stands at this point, before the instance
        ' name is prepended below.
        mNotifyIcon.Text = Text

        Me.Visible = False

        CentralizarPanels()
        lblNOME_COMPUTADOR.Text = ModuloGeral.BuscarNomeComputador()

        ' With NomeInstanciaAgente set to "Loja1", the title becomes "Loja1 - Galnelia Gateway -
        ' Agente do Serviço de Comunicação" and the label becomes "Serviço de Comunicação -
        ' Loja1". An empty setting leaves both without a prefix or suffix.
        Dim tituloApp = m_gerenciarServico.ObterConfiguracaoAppSettings("NomeInstanciaAgente")
        If Not String.IsNullOrEmpty(tituloApp) Then tituloApp &= " - "
        Text = String.Format("{0}Galnelia Gateway - Agente do Serviço de Comunicação", tituloApp)

        ' The setting is read again because tituloApp now carries the " - " suffix used for the
        ' title, while the label needs the prefixed form.
        tituloApp = m_gerenciarServico.ObterConfiguracaoAppSettings("NomeInstanciaAgente")
        If Not String.IsNullOrEmpty(tituloApp) Then tituloApp = String.Format(" - {0}", tituloApp)

        lblSERVICO_COMUNICACAO.Text = String.Format("Serviço de Comunicação{0}", tituloApp)
    End Sub

    Private Sub CentralizarPanels()
        ' The taskbar button is shown only when the window is not minimized. Every panel is then
        ' centred on the form.
        ShowInTaskbar = (WindowState <> FormWindowState.Minimized)

        pnlLOGIN.CentralizarObjeto(Me)
        pnlPROCESSANDO.CentralizarObjeto(Me)
        pnlCONFIG.CentralizarObjeto(Me)
        pnlEQUIPAMENTOS.CentralizarObjeto(Me)
        pnlDOWNLOAD.CentralizarObjeto(Me)
    End Sub

    ''' <summary>
    ''' Fills the service mode combo and the biometric reader combo.
    ''' </summary>
    Private Sub CarregarCombos()
        cmbTIPOSERVICO.Items.Clear()
        cmbTIPOSERVICO.Items.Add(m_traducao.TraduzPalavra("Automático"))
        cmbTIPOSERVICO.Items.Add(m_traducao.TraduzPalavra("Manual"))
        ' The modes are added in the order 0 = automatic and 1 = manual, so RetornarModoServico
        ' must return 0 or 1. Any other value makes the SelectedIndex assignment throw.
        cmbTIPOSERVICO.SelectedIndex = m_gerenciarServico.RetornarModoServico()

        Dim dt As New DataTable()
        dt.Columns.Add("id", GetType(TipoBiometria))
        dt.Columns.Add("descricao", GetType(String))

        ' The disabled entry uses 255, the top of the byte range. That matters because
        ' SalvarDadosAgente converts the selected value with CByte, so every id in this table must
        ' fit in 0 to 255.
        dt.Rows.Add(255, m_traducao.TraduzPalavra("Desativado"))
        dt.Rows.Add(TipoBiometria.BioMini, "BioMini")
        dt.Rows.Add(TipoBiometria.BioMiniAdvanced, "BioMini Advanced")
        dt.Rows.Add(TipoBiometria.IDBio, "iDBio")
        dt.Rows.Add(TipoBiometria.LC, "LC")
        dt.Rows.Add(TipoBiometria.Nitgen, "Nitgen")


        cboLEITOR_BIOMETRICO.DataSource = dt
        cboLEITOR_BIOMETRICO.ValueMember = "id"
        cboLEITOR_BIOMETRICO.DisplayMember = "descricao"

    End Sub

    ''' <summary>
    ''' The primary key on Id is what lets the Rows.Find calls in the loading and selection methods
    ''' work. SelecionarEquipamentos reads this grid's cells by position (0 Id, 1 Nome, 2 Tipo, 3
    ''' Endereço IP), so the column order must stay as added.
    ''' </summary>
    Private Sub AjustarGradeEquipamentosCadastrados()
        m_dataTableEquipamentos = New DataTable()
        m_dataTableEquipamentos.Columns.Add("Id", GetType(Integer))
        m_dataTableEquipamentos.Columns.Add("Nome", GetType(String))
        m_dataTableEquipamentos.Columns.Add("Tipo", GetType(String))
        m_dataTableEquipamentos.Columns.Add("Endereço IP", GetType(String))
        m_dataTableEquipamentos.PrimaryKey = {m_dataTableEquipamentos.Columns("Id")}

        dgvEQUIPAMENTOS_CADASTRADOS.DataSource = m_dataTableEquipamentos
        dgvEQUIPAMENTOS_CADASTRADOS.Columns("Id").Visible = False

        m_traducao.TraduzGrid(dgvEQUIPAMENTOS_CADASTRADOS)
    End Sub

    ''' <summary>
    ''' Same layout as the registered grid plus a Status column. It is keyed on Id so that
    ''' duplicates can be detected with Rows.Find.
    ''' </summary>
    Private Sub AjustarGradeEquipamentosSelecionados()
        m_dataTableEquipamentosSelecionados = New DataTable()
        m_dataTableEquipamentosSelecionados.Columns.Add("Id", GetType(Integer))
        m_dataTableEquipamentosSelecionados.Columns.Add("Nome", GetType(String))
        m_dataTableEquipamentosSelecionados.Columns.Add("Tipo", GetType(String))
        m_dataTableEquipamentosSelecionados.Columns.Add("Endereço IP", GetType(String))
        m_dataTableEquipamentosSelecionados.Columns.Add("Status", GetType(String))
        m_dataTableEquipamentosSelecionados.PrimaryKey = {m_dataTableEquipamentosSelecionados.Columns("Id")}

        dgvEQUIPAMENTOS_SELECIONADOS.DataSource = m_dataTableEquipamentosSelecionados
        dgvEQUIPAMENTOS_SELECIONADOS.Columns("Id").Visible = False
        dgvEQUIPAMENTOS_SELECIONADOS.Columns("Status").HeaderText = "Status do equipamento"

        m_traducao.TraduzGrid(dgvEQUIPAMENTOS_SELECIONADOS)
    End Sub

#End Region

#Region "Operações Serviço Gateway"

    ''' <summary>
    ''' Returns False on a token error, on a toolbar failure or when no bank is available, and True
    ''' once the login panel is hidden. m_usuario must already exist, because it is read for the
    ''' comparison below.
    ''' </summary>
    Private Function EfetuarLogin() As Boolean
        Dim loginSite As New Usuario()

        loginSite.Email = txtEMAIL.Text
        loginSite.Senha = txtSENHA.Text

        Dim resultLogin = m_requisicao.RequisitarTokenAutenticacao(loginSite, False)

        If resultLogin.Erro Then
            BeginInvoke(CType(Sub() MsgBox(resultLogin.MensagemErro, MsgBoxStyle.Critical, Text), MethodInvoker))
            Return False
        End If

        If Not BuscarDadosToolbar() Then Return False

        ' This comparison runs before SalvarDadosAgente updates m_usuario, so it still sees the
        ' previous email and bank. If either changed, the selected equipment list is emptied.
        If m_usuario.Email <> loginSite.Email OrElse m_usuario.BancoIdentificadorSelecionado <> Invoke(New ResultCallback(Of String)(Function() CStr(cboBANCOS.SelectedValue))) Then

            Invoke(CType(Sub()
                             RemoverEquipamentoLista()
                             m_dataTableEquipamentosSelecionados.Rows.Clear()
                         End Sub, MethodInvoker))
        End If

        ' m_dicionarioBancos was just refreshed by BuscarDadosToolbar. An empty dictionary clears
        ' the bank combo and aborts the login.
        If m_dicionarioBancos.Count = 0 Then
            BeginInvoke(CType(Sub() MsgBox(m_traducao.TraduzPalavra("Todos os bancos estão com a validade expirada. Entre em contato com seu revendedor."), MsgBoxStyle.Critical, Text), MethodInvoker))
            Invoke(CType(Sub()
                             cboBANCOS.DataSource = Nothing
                             cboBANCOS.SelectedIndex = -1
                         End Sub, MethodInvoker))
            Return False
        End If

        ' Persists the user and bank and updates the bank on m_usuario. The email and password on
        ' m_usuario are set right after.
        SalvarDadosAgente()

        m_usuario.Email = txtEMAIL.Text
        m_usuario.Senha = txtSENHA.Text

        ' When nothing is selected yet, the add-equipment button gets the hint tooltip.
        If dgvEQUIPAMENTOS_SELECIONADOS.Rows.Count = 0 And m_usuario IsNot Nothing Then
            BeginInvoke(CType(Sub() btnADICIONAREQUIPAMENTO = MontarToolTipDicaUsuario(m_tituloAdicionar, m_mensagemAdicionar, btnADICIONAREQUIPAMENTO), MethodInvoker))
        End If

        Invoke(CType(Sub() pnlLOGIN.Visible = False, MethodInvoker))

        m_monitoramentoComunicacaoServidor.TrocarUsuario()
        Return True
    End Function

    Private Function ValidarVersao() As Boolean
        Dim resultVersao As RequisicaoHttpResultado(Of VersaoDTO) =
            m_requisicao.Get(Of VersaoDTO)("versao")

        If resultVersao.Erro Then
            BeginInvoke(CType(Sub() MsgBox(resultVersao.MensagemErro, MsgBoxStyle.Critical, Text), MethodInvoker))
            Return False
        End If

        ' New Version throws if any of these strings is not in dotted numeric form.
        Dim versaoAtual As Version = New Version(ModuloGeral.BuscarVersaoServicoComunicacao)
        Dim versaoLimite As Version = New Version(resultVersao.Conteudo.VersaoAtual)
        Dim versaoNaoPermitida As Version = New Version(resultVersao.Conteudo.VersaoNaoPermitida)

        If versaoAtual <= versaoNaoPermitida Then
            Dim msgVersao As String = m_traducao.TraduzPalavra("Não é possível comunicar com o Gateway com esta versão do Serviço de Comunição. Deseja atualizar agora?")

            ' Accepting falls through to the download and then to Return True at the end.
            If Invoke(New ResultCallback(Of DialogResult)(Function() MessageBox.Show(msgVersao, Text, MessageBoxButtons.YesNo))) <> DialogResult.Yes Then Return False

            Invoke(CType(Sub() pnlDOWNLOAD.Visible = True, MethodInvoker))
            m_atualizacoes.ExecutarDownloadAtualizador(resultVersao.Conteudo.VersaoAtual)

        ElseIf versaoAtual < versaoLimite Then
            Dim msgAtualizacao As String = m_traducao.TraduzPalavra("Existe uma atualização disponível do Serviço de Comunicação. Deseja atualizar agora?")

            If Invoke(New ResultCallback(Of DialogResult)(Function() MessageBox.Show(msgAtualizacao, Text, MessageBoxButtons.YesNo))) <> DialogResult.Yes Then Return True

            Invoke(CType(Sub() pnlDOWNLOAD.Visible = True, MethodInvoker))
            m_atualizacoes.ExecutarDownloadAtualizador(resultVersao.Conteudo.VersaoAtual)

        End If

        Return True
    End Function

    ''' <summary>
    ''' Tries the request once more after a refresh-token request. A second failure resets the
    ''' session to the login panel instead of loading anything.
    ''' </summary>
    Private Sub CarregarEquipamentos(Optional abrirPanelEquipamentos As Boolean = True)
        Dim resultEquipamentos As RequisicaoHttpResultado(Of IEnumerable(Of EquipamentoDTO)) =
            m_requisicao.Get(Of IEnumerable(Of EquipamentoDTO))("Equipamentos")

        If resultEquipamentos.Erro Then
            m_requisicao.RequisitarTokenAutenticacaoPorRefreshToken()
            resultEquipamentos = m_requisicao.Get(Of IEnumerable(Of EquipamentoDTO))("Equipamentos")
        End If

        If resultEquipamentos.Erro Then
            BeginInvoke(CType(Sub() MsgBox(resultEquipamentos.MensagemErro, MsgBoxStyle.Critical, Text), MethodInvoker))

            ' The password and selected bank are cleared, and m_requisicao is told, so the next
            ' attempt starts from a fresh login.
            m_usuario.Senha = ""
            m_usuario.BancoIdentificadorSelecionado = Nothing
            m_requisicao.InformarBancoDeDadosSelecionado(m_usuario)
            Invoke(CType(Sub()
                             ' The flag is true only while the bank combo is being emptied.
                             m_desconsiderarEventoChangeComboBancos = True
                             cboBANCOS.DataSource = Nothing
                             cboBANCOS.SelectedIndex = -1
                             m_desconsiderarEventoChangeComboBancos = False
                             AbrirPanelLogin()
                         End Sub, MethodInvoker))

            Return
        End If

        Invoke(CType(Sub() m_dataTableEquipamentos.Rows.Clear(), MethodInvoker))
        For Each equip In resultEquipamentos.Conteudo
            ' Equipment with communication type 7 never enters the registered list.
            If equip.TipoDeComunicacao = 7 Then Continue For
            Dim row = m_dataTableEquipamentos.NewRow()

            ' Ids already in the selected table are skipped so the two grids do not list the same
            ' device. The new row is then simply discarded without being added.
            If m_dataTableEquipamentosSelecionados.Rows.Find(equip.Id) IsNot Nothing Then Continue For
            row("Id") = equip.Id
            row("Nome") = equip.Descricao
            row("Tipo") = equip.MarcaModelo
            row("Endereço IP") = equip.Ip

            ' Rows are added through Invoke because the table is bound to a grid.
            Invoke(CType(Sub() m_dataTableEquipamentos.Rows.Add(row), MethodInvoker))
        Next

        Invoke(CType(Sub()
                         ' CarregarDadosSalvos passes False, so loading at startup fills the grid
                         ' without opening the equipment panel.
                         If abrirPanelEquipamentos Then pnlEQUIPAMENTOS.Visible = True
                     End Sub, MethodInvoker))
    End Sub

    Private Function RequisitarDadosToolbarGateway() As RequisicaoHttpResultado(Of ToolbarDTO)
        Return m_requisicao.Get(Of ToolbarDTO)("Toolbar")
    End Function

    ''' <summary>
    ''' Returns True after filling m_dicionarioBancos and the combos. Any error shows a message and
    ''' returns False.
    ''' </summary>
    Public Function BuscarDadosToolbar() As Boolean
        Dim resultToolbar As RequisicaoHttpResultado(Of ToolbarDTO) = RequisitarDadosToolbarGateway()

        If resultToolbar.Erro Then
            BeginInvoke(CType(Sub() MsgBox(resultToolbar.MensagemErro, MsgBoxStyle.Critical, Text), MethodInvoker))

            ' Only this exact server message also clears the selected bank, both locally and in
            ' m_requisicao. Other errors leave it set.
            If resultToolbar.MensagemErro.Equals("Sua conta foi alterada. Faça seu login para continuar.") Then
                m_usuario.BancoIdentificadorSelecionado = Nothing
                Invoke(CType(Sub()
                                 cboBANCOS.DataSource = Nothing
                                 cboBANCOS.SelectedIndex = -1
                             End Sub, MethodInvoker))

                m_requisicao.InformarBancoDeDadosSelecionado(m_usuario)
            End If

            Return False
        End If

        m_dicionarioBancos = resultToolbar.Conteudo.ListaBancos
        Invoke(CType(Sub() Me.PreencherCombosBancosToolbar(resultToolbar.Conteudo), MethodInvoker))
        Return True
    End Function

    ''' <summary>
    ''' Builds a Usuario from the text boxes and both combos, saves it locally and tells
    ''' m_requisicao which bank to use. Stored equipment is deleted when the email or bank differs
    ''' from m_usuario, which is still unchanged at that point.
    ''' </summary>
    Private Sub SalvarDadosAgente()
        Dim bancoSelect As New Usuario() With {.Nome = txtUSUARIO.Text, .Email = txtEMAIL.Text, .Senha = txtSENHA.Text, .HamsterSelecionado = CByte(Invoke(New ResultCallback(Of Object)(Function() cboLEITOR_BIOMETRICO.SelectedValue)))}
        Invoke(CType(Sub() bancoSelect.BancoIdentificadorSelecionado = cboBANCOS.SelectedValue, MethodInvoker))

        m_servicoAgente.SalvarUsuario(bancoSelect)
        m_requisicao.InformarBancoDeDadosSelecionado(bancoSelect)

        If m_usuario.Email <> txtEMAIL.Text OrElse m_usuario.BancoIdentificadorSelecionado <>
                                                   bancoSelect.BancoIdentificadorSelecionado Then
            m_servicoAgente.DeletarEquipamentos()
        End If

        m_usuario.BancoIdentificadorSelecionado = CStr(Invoke(New ResultCallback(Of Object)(Function() cboBANCOS.SelectedValue)))
    End Sub

    ''' <summary>
    ''' Startup path. Without saved data it opens the login panel with its hint tooltip. Otherwise
    ''' it authenticates with the saved credentials, falling back to the refresh token, and then
    ''' loads toolbar, version and equipment in that order.
    ''' </summary>
    Private Sub CarregarDadosSalvos()
        Dim bancoSelect As Usuario = m_servicoAgente.RetornarDadosUsuario

        If bancoSelect Is Nothing Then
            BeginInvoke(CType(Sub()
                                  pnlLOGIN.Visible = True
                                  txtEMAIL.Focus()
                                  txtEMAIL = MontarToolTipDicaUsuario(m_tituloLogin, m_mensagemLogin, txtEMAIL)
                              End Sub, MethodInvoker))
            Return
        End If

        m_requisicao.InformarBancoDeDadosSelecionado(bancoSelect)
        Dim resultAutenticacao = m_requisicao.RequisitarTokenAutenticacao(bancoSelect, False)

        If resultAutenticacao.Erro Then
            resultAutenticacao = m_requisicao.RequisitarTokenAutenticacaoPorRefreshToken()
        End If

        If resultAutenticacao.Erro Then
            BeginInvoke(CType(Sub() MsgBox(resultAutenticacao.MensagemErro, MsgBoxStyle.Critical, Text), MethodInvoker))
            Return
        End If

        ' m_usuario is replaced only after authentication has succeeded.
        m_usuario = bancoSelect

        If Not BuscarDadosToolbar() Then
            Invoke(CType(Sub() AbrirPanelLogin(), MethodInvoker))
            Return
        End If

        BeginInvoke(CType(Sub()
                              txtEMAIL.Text = bancoSelect.Email
                              txtSENHA.Text = bancoSelect.Senha
                          End Sub, MethodInvoker))

        'Caso o token ainda esteja há um período, abaixo da hora, de expirar
        'A validação do usuário no download deve utilizar um token valido
        m_requisicao.InformarBancoDeDadosSelecionado(bancoSelect)

        ' A failed or declined mandatory version check sets m_deveBloquearAgente and skips
        ' equipment loading.
        If Not ValidarVersao() Then
            m_deveBloquearAgente = True
            Return
        End If

        ' The server list must be loaded first, because CarregarEquipamentosSalvos looks up each
        ' saved id in m_dataTableEquipamentos.
        CarregarEquipamentos(False)
        CarregarEquipamentosSalvos()

        If dgvEQUIPAMENTOS_SELECIONADOS.Rows.Count = 0 AndAlso bancoSelect IsNot Nothing Then
            BeginInvoke(CType(Sub() btnADICIONAREQUIPAMENTO = MontarToolTipDicaUsuario(m_tituloAdicionar, m_mensagemAdicionar, btnADICIONAREQUIPAMENTO), MethodInvoker))
        End If

        ' The start button hint appears only when equipment is selected and the button is enabled.
        If dgvEQUIPAMENTOS_SELECIONADOS.Rows.Count > 0 AndAlso bancoSelect IsNot Nothing AndAlso btnINICIAR.Enabled = True Then
            BeginInvoke(CType(Sub() btnINICIAR = MontarToolTipDicaUsuario(m_tituloIniciar, m_mensagemIniciar, btnINICIAR), MethodInvoker))
        End If
    End Sub

    ''' <summary>
    ''' Saved ids are looked up in the registered table. Ids the server no longer returns are
    ''' dropped silently, and an empty registered table skips the whole step.
    ''' </summary>
    Private Sub CarregarEquipamentosSalvos()
        If m_dataTableEquipamentos.Rows.Count = 0 Then Exit Sub

        Dim equipamentosLocais = m_servicoAgente.RetornarListaEquipamentos
        If equipamentosLocais Is Nothing Then Return

        For Each equip In equipamentosLocais
            Dim row = m_dataTableEquipamentosSelecionados.NewRow()
            Dim eq = m_dataTableEquipamentos.Rows.Find(equip.Id)

            If eq IsNot Nothing Then
                row("Id") = eq("Id")
                row("Nome") = eq("Nome")
                row("Tipo") = eq("Tipo")
                row("Endereço IP") = eq("Endereço IP")
                row("Status") = m_traducao.TraduzPalavra("Desconectado")

                Invoke(CType(Sub() m_dataTableEquipamentosSelecionados.Rows.Add(row), MethodInvoker))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the rows highlighted in the registered grid into the selected table, reading cells by
    ''' position and skipping ids already present. m_listaEquipamentosId is reset on each call and
    ''' ends up holding only the ids added by that call. Rows are added without Invoke, so this is
    ''' meant to run on the UI thread.
    ''' </summary>
    Private Sub SelecionarEquipamentos()
        m_listaEquipamentosId = New List(Of Integer)

        For Each row As DataGridViewRow In dgvEQUIPAMENTOS_CADASTRADOS.SelectedRows
            If m_dataTableEquipamentosSelecionados.Rows.Find(row.Cells(0).Value) IsNot Nothing Then Continue For

            Dim rowEquipamento = m_dataTableEquipamentosSelecionados.NewRow()
            Dim idEquipe As Integer = Convert.ToInt32(row.Cells(0).Value)
            rowEquipamento("Id") = idEquipe
            rowEquipamento("Nome") = row.Cells(1).Value
            rowEquipamento("Tipo") = row.Cells(2).Value
            rowEquipamento("Endereço IP") = row.Cells(3).Value
            rowEquipamento("Status") = m_traducao.TraduzPalavra("Desconectado")

            m_dataTableEquipamentosSelecionados.Rows.Add(rowEquipamento)
            m_listaEquipamentosId.Add(idEquipe)
        Next
    End Sub

    ''' <summary>
    ''' Creates the monitor with a callback bound to this form and starts it. This must precede
    ''' EfetuarLogin, which calls TrocarUsuario on the monitor.
    ''' </summary>
    Public Sub IniciarMonitoramentoServico()
        m_monitoramentoComunicacaoServidor = New MonitorarWcfServico(New ComunicacaoCallback(Me))
        m_monitoramentoComunicacaoServidor.IniciarMonitoramentoServico()
    End Sub

    ''' <summary>
    ''' Removes the rows highlighted in the selected grid from the keyed table.
    ''' m_listaEquipamentosId is reset on each call and ends up holding the ids just removed.
    ''' </summary>
    Private Sub RemoverEquipamentoSelecionado()
        m_listaEquipamentosId = New List(Of Integer)
        For Each dr As DataGridViewRow In dgvEQUIPAMENTOS_SELECIONADOS.SelectedRows
            Dim idEquipamento As Integer = Convert.ToInt32(dr.Cells("Id").Value)
            Dim row As DataRow = m_dataTableEquipamentosSelecionados.Rows.Find(idEquipamento)
            m_dataTableEquipamentosSelecionados.Rows.Remove(row)
            m_listaEquipamentosId.Add(idEquipamento)
        Next
    End Sub

#End Region

End Class
