Imports System.Data

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The agent's jobs through frmAGENTE, against the gateway, the local store and the service manager.</summary>
<Collection("agente")>
Public Class AgenteTests
    ''' <summary>
    ''' This is the fixture shared by the whole "agente" collection, so the gateway, the SQL server
    ''' and the service-manager folder outlive each test.
    ''' </summary>
    Private ReadOnly s As Servidores

    Public Sub New(servidores As Servidores)
        s = servidores
        ' Only the local store is emptied here, so every test starts with no saved user or device
        ' list, while gateway state from earlier tests remains.
        s.EsvaziarLocal()
    End Sub

    Private Shared Function Selecionados(t As Tela) As List(Of String)
        ' Reads the selected-devices table on the form's UI thread through Na and turns each row
        ' into "Nome|Status", so assertions compare plain strings.
        Return t.Na(Function() t.Controle(Of DataTable)("m_dataTableEquipamentosSelecionados").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Nome")) & "|" & CStr(r("Status"))).ToList())
    End Function

    <Fact>
    Public Sub Abrir_ComUsuarioGuardado_MostraContaBancoEquipamentosEServico()
        ' Saves the demo user on DEMO with device 1, which the seeded gateway lists as "REP
        ' Recepcao".
        s.GuardarUsuario(1)

        Using t As New Tela()
            t.EsperarOcioso()

            Assert.Equal("Galnelia Gateway - Agente do Serviço de Comunicação", t.Na(Function() t.Form.Text))
            Assert.Equal("Usuario Demonstracao", t.Texto("txtUSUARIO"))
            ' The seeded user also has VENCIDO, whose validity date is past, yet only DEMO and
            ' OUTRO are offered.
            Assert.Equal({"DEMO", "OUTRO"}, t.Na(Function() t.Controle(Of ComboBox)("cboBANCOS").Items.Cast(Of KeyValuePair(Of String, String))().Select(Function(b) b.Key).ToArray()))
            Assert.Equal("DEMO", t.Na(Function() t.Controle(Of ComboBox)("cboBANCOS").SelectedValue))
            Assert.Equal({"REP Recepcao|Desconectado"}, Selecionados(t))
            ' The service state is filled in after the form goes idle, so it is polled rather than
            ' read once.
            Servidores.Esperar(Function() t.Texto("lblSTATUS") = "Desinstalado", 30, "service state shown")
        End Using
    End Sub

    <Fact>
    Public Sub Login_SenhaErradaAvisaECertaGuardaOUsuarioComoOLoginODeu()
        Using t As New Tela()
            t.EsperarOcioso()
            Assert.True(t.Na(Function() t.Controle(Of Control)("pnlLOGIN").Visible))

            t.Fazer(Sub()
                        t.Controle(Of Control)("txtEMAIL").Text = "demo@gateway.local"
                        t.Controle(Of Control)("txtSENHA").Text = "errada"
                    End Sub)
            t.Clicar("btnOKLOGIN")
            ' The wrong password only shows the message. The next assertion checks that no user
            ' was stored.
            Assert.Equal("O e-mail ou a senha estão incorretos.", t.Responder(DialogResult.OK))
            t.EsperarOcioso()
            Assert.Null(New ServicoAgente().RetornarDadosUsuario())

            t.Fazer(Sub() t.Controle(Of Control)("txtSENHA").Text = "demo123")
            t.Clicar("btnOKLOGIN")
            t.EsperarOcioso()

            Assert.False(t.Na(Function() t.Controle(Of Control)("pnlLOGIN").Visible))
            Dim usuario = New ServicoAgente().RetornarDadosUsuario()
            ' The stored user holds exactly what the login returned, password included, with DEMO
            ' selected and reader value 255.
            Assert.Equal({"Usuario Demonstracao", "demo@gateway.local", "demo123", "DEMO", "255"},
                         {usuario.Nome, usuario.Email, usuario.Senha, usuario.BancoIdentificadorSelecionado, usuario.HamsterSelecionado.ToString()})
        End Using
    End Sub

    <Fact>
    Public Sub Login_ContaGuardadaComTodosOsBancosVencidos_AvisaDaValidade()
        ' The stored user's only database is VENCIDO, so opening the form and logging in both meet
        ' an expired database.
        Call New ServicoAgente().SalvarUsuario(New Usuario With {.Nome = "Usuario Vencido", .Email = "vencido@gateway.local", .Senha = "vencido123", .BancoIdentificadorSelecionado = "VENCIDO", .HamsterSelecionado = 255})

        Using t As New Tela()
            t.Responder(DialogResult.OK) ' the devices of the expired database are refused
            t.EsperarOcioso()
            t.Fazer(Sub() t.Controle(Of Control)("txtSENHA").Text = "vencido123")
            t.Clicar("btnOKLOGIN")
            Assert.Equal("Todos os bancos estão com a validade expirada. Entre em contato com seu revendedor.", t.Responder(DialogResult.OK))
        End Using
    End Sub

    <Fact>
    Public Sub TrocarBanco_GuardaONovoBancoESoltaOsEquipamentosDoAnterior()
        s.GuardarUsuario(1)

        Using t As New Tela()
            t.EsperarOcioso()
            ' Setting SelectedValue raises the change just as a user pick would, and the job runs
            ' until EsperarOcioso sees the form idle again.
            t.Fazer(Sub() t.Controle(Of ComboBox)("cboBANCOS").SelectedValue = "OUTRO")
            t.EsperarOcioso()

            Assert.Equal("OUTRO", New ServicoAgente().RetornarDadosUsuario().BancoIdentificadorSelecionado)
            ' OUTRO has no devices in the seed, and the devices chosen under DEMO are dropped from
            ' both the store and the grid.
            Assert.Empty(New ServicoAgente().RetornarListaEquipamentos())
            Assert.Empty(Selecionados(t))
        End Using
    End Sub

    <Fact>
    Public Sub AdicionarERemoverEquipamento_GuardaALista()
        ' No devices are saved, so the selection starts empty and only the pick below fills it.
        s.GuardarUsuario()

        Using t As New Tela()
            t.EsperarOcioso()
            t.Clicar("btnADICIONAREQUIPAMENTO")
            t.EsperarOcioso()
            Dim grade = t.Controle(Of DataGridView)("dgvEQUIPAMENTOS_CADASTRADOS")
            ' The cloud device (TipoDeComunicacao 7) is not offered.
            Assert.Equal({"1", "2"}, t.Na(Function() grade.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray()))

            t.Fazer(Sub()
                        grade.ClearSelection()
                        ' Row 1 of the offered grid is device 2, "Catraca Portaria".
                        ' ClearSelection comes first so that only that row is chosen.
                        grade.Rows(1).Selected = True
                    End Sub)
            t.Clicar("btnOKEQUIP")
            t.EsperarOcioso()
            Assert.Equal({2}, New ServicoAgente().RetornarListaEquipamentosId())
            Assert.Equal({"Catraca Portaria|Desconectado"}, Selecionados(t))

            ' Selecting the only row and removing it empties both the stored id list and the grid.
            t.Fazer(Sub() t.Controle(Of DataGridView)("dgvEQUIPAMENTOS_SELECIONADOS").Rows(0).Selected = True)
            t.Clicar("btnREMOVEREQUIPAMENTO")
            t.EsperarOcioso()
            Assert.Empty(New ServicoAgente().RetornarListaEquipamentosId())
            Assert.Empty(Selecionados(t))
        End Using
    End Sub

    <Fact>
    Public Sub EscolherLeitor_GuardaOLeitorComOUsuarioParaOServico()
        s.GuardarUsuario(1)

        Using t As New Tela()
            t.EsperarOcioso()
            t.Fazer(Sub() t.Controle(Of ComboBox)("cboLEITOR_BIOMETRICO").SelectedIndex = 5) ' Nitgen
            t.EsperarOcioso()

            Dim usuario = New ServicoAgente().RetornarDadosUsuario()
            ' The stored byte is the enum value of the chosen reader, and the email check shows
            ' the rest of the user is kept.
            Assert.Equal(CByte(Galnelia.Comunicacao.TipoBiometria.Nitgen), usuario.HamsterSelecionado)
            Assert.Equal("demo@gateway.local", usuario.Email)
        End Using
    End Sub

    <Fact>
    Public Sub VersaoNaoPermitida_RecusandoAAtualizacaoBloqueiaOAgente()
        s.GuardarUsuario(1)
        ' The gateway now reports 1.1.0 as current and 1.0.0 as not allowed, which is the agent's
        ' own version, so the agent must offer an update on opening.
        s.IniciarGateway("1.1.0", "1.0.0")
        Try
            Using t As New Tela()
                ' Answering No refuses the update.
                Assert.StartsWith("Não é possível comunicar com o Gateway com esta versão", t.Responder(DialogResult.No))

                ' Blocked: the service is stopped and shown so, and neither the devices nor the monitor are loaded.
                Servidores.Esperar(Function() t.Texto("lblSTATUS") = "Parado", 30, "agent blocked")
                Assert.Empty(Selecionados(t))
                Assert.Null(t.Controle(Of MonitorarWcfServico)("m_monitoramentoComunicacaoServidor"))
            End Using
        Finally
            ' Restores the default gateway even when an assertion fails, so later tests meet an
            ' allowed version.
            s.IniciarGateway("1.0.0", "0.9.0")
        End Try
    End Sub

    <Fact>
    Public Sub IconeDaBandeja_DuploCliqueRestauraAJanela()
        s.GuardarUsuario()

        Using t As New Tela()
            t.EsperarOcioso()
            Dim icone = t.Controle(Of NotifyIcon)("mNotifyIcon")
            ' The tray icon shows the same text as the window title.
            Assert.Equal(t.Na(Function() t.Form.Text), t.Na(Function() icone.Text))
            t.Fazer(Sub() t.Form.WindowState = FormWindowState.Minimized)

            ' The protected OnMouseDoubleClick is called through reflection so that the icon's
            ' double-click handler runs without real mouse input.
            t.Fazer(Sub() GetType(NotifyIcon).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(icone, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)}))

            Assert.Equal(FormWindowState.Normal, t.Na(Function() t.Form.WindowState))
            Assert.True(t.Na(Function() t.Form.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub Servico_InstalarModoIniciarPararDesinstalarPeloGerenciadorDeServicos()
        s.GuardarUsuario(1)

        ' The service runs in this test, so the monitor's thread is left in its loop when the form
        ' closes.
        Using t As New Tela() With {.MonitorContinua = True}
            t.EsperarOcioso()
            Servidores.Esperar(Function() t.Texto("lblSTATUS") = "Desinstalado", 30, "uninstalled shown")

            t.ClicarLink("lnkINSTALAR")
            Servidores.Esperar(Function() t.Texto("lblSTATUS") = "Parado", 60, "installed and stopped")
            ' The combo index is set from the enum value, so its items must follow the enum's
            ' order; the next line checks the mode through the service manager itself.
            t.Fazer(Sub() t.Controle(Of ComboBox)("cmbTIPOSERVICO").SelectedIndex = GerenciarServico.TipoModoServico.Manual)
            Assert.Equal(GerenciarServico.TipoModoServico.Manual, New GerenciarServico().RetornarModoServico())

            t.Clicar("btnINICIAR")
            Servidores.Esperar(Function() t.Texto("lblSTATUS") = "Em execução", 60, "running")
            ' Stopped only once the monitor has joined: under Mono a call cut off by the service's end waits out its timeout.
            Servidores.Esperar(Function() t.Texto("lblSTATUS_SERVIDOR") = "Conectado", 60, "monitor joined")

            t.Clicar("btnPARAR")
            Servidores.Esperar(Function() t.Texto("lblSTATUS") = "Parado", 60, "stopped")
            t.ClicarLink("lnkDESINSTALAR")
            Servidores.Esperar(Function() t.Texto("lblSTATUS") = "Desinstalado", 60, "uninstalled")
        End Using
    End Sub

    <Fact>
    Public Sub ServicoRodando_EquipamentoAdicionadoChegaAoServicoEOAvisoDoGatewayAoRotulo()
        s.GuardarUsuario()
        Dim gerenciar As New GerenciarServico()
        ' Installs and starts the service directly, without the form, and the Finally block stops
        ' and uninstalls it even if an assertion fails.
        Assert.False(gerenciar.InstalarServico(False).OcorreuErro)
        Try
            Assert.False(gerenciar.IniciarServico().OcorreuErro)
            Servidores.Esperar(Function()
                                   Try
                                       ' The service counts as up once a TCP connection to its
                                       ' port succeeds; a refused connection only means another
                                       ' poll.
                                       Using c As New Net.Sockets.TcpClient("127.0.0.1", 18817)
                                           Return True
                                       End Using
                                   Catch ex As Net.Sockets.SocketException
                                       Return False
                                   End Try
                               End Function, 60, "service listening")

            Using t As New Tela() With {.MonitorContinua = True}
                t.EsperarOcioso()
                Servidores.Esperar(Function() t.Texto("lblSTATUS_SERVIDOR") = "Conectado", 60, "gateway state from the service")

                t.Clicar("btnADICIONAREQUIPAMENTO")
                t.EsperarOcioso()
                ' Row 0 of the offered grid is device 1.
                t.Fazer(Sub() t.Controle(Of DataGridView)("dgvEQUIPAMENTOS_CADASTRADOS").Rows(0).Selected = True)
                t.Clicar("btnOKEQUIP")
                t.EsperarOcioso()

                ' The gateway's stored DEMO data may have no Agentes entry yet; ?. then gives
                ' Nothing and If turns it into False, so the wait keeps polling.
                Servidores.Esperar(Function() If(s.Banco()("Agentes")?.Any(Function(a) a("ListaEquipamentos").Values(Of Integer)().Contains(1)), False), 60, "device list at the gateway")
            End Using
        Finally
            gerenciar.PararServico()
            gerenciar.DesinstalarServico(False)
        End Try
    End Sub
End Class
