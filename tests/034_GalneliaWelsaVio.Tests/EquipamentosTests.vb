''' <summary>
''' The splash's database update, the devices list with its form (EquipamentoDadosWindow) and the settings screen
''' (FormConfiguracoesEquipamento), through the classes they call.
''' </summary>
Public Class EquipamentosTests
    Inherits Ambiente

    <Fact>
    Public Sub AtualizaBancoDeDados_RepetidoMantemOsDados()
        NovoEquipamento()

        Dim bd As New BancoDeDados()
        ' Running the update on a database that already exists must keep its data: the equipment
        ' survives and the other tables stay empty.
        bd.AtualizaBancoDeDados()

        Assert.Single(New EquipamentosRepositorio().Listar())
        For Each tabela In {"empregadores", "colaboradores", "equips_colaboradores_envios"}
            Assert.Empty(Banco.RetornaTabela("select * from " & tabela).Rows)
        Next
    End Sub

    <Fact>
    Public Sub Equipamento_IncluidoAlteradoEExcluidoComOQueDeleDepende()
        Dim repositorio As New EquipamentosRepositorio()
        Dim novo As New Equipamento With {.Nome = "  Recepção ", .Modelo = Comunicacao8x.ModeloEquipamento.Hexa, .Ip = "127.0.0.1", .Porta = 3001,
            .HabilitarHorarioDeVerao = True, .DataVeraoInicio = New Date(2026, 10, 18), .DataVeraoFim = New Date(2027, 2, 21)}
        novo.Configuracao.Usuario = "admin"
        novo.Configuracao.UltimoNsr = 42
        ' The name has spaces around it on purpose; the listing shows it stored trimmed.
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.OK, repositorio.Salvar(novo))

        Dim salvo = repositorio.Listar().Single()
        ' EhHexa comes from the Hexa model, and the start date is compared as dd/MM/yyyy text. A
        ' SenhaUsuario that was never set is turned into "" here, so it is checked separately to
        ' be still Nothing.
        Assert.Equal({"Recepção", "127.0.0.1", "3001", "True", "18/10/2026", "admin", "42", ""},
                     {salvo.Nome, salvo.Ip, salvo.Porta.ToString(), salvo.EhHexa.ToString(), salvo.DataVeraoInicio.ToString("dd/MM/yyyy"),
                      salvo.Configuracao.Usuario, salvo.Configuracao.UltimoNsr.ToString(), If(salvo.Configuracao.SenhaUsuario, "")})
        Assert.Null(salvo.Configuracao.SenhaUsuario)

        salvo.Nome = "Recepção 2"
        salvo.HabilitarHorarioDeVerao = False
        ' Salvar on an object that already has an Id updates that record.
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.OK, repositorio.Salvar(salvo))
        Dim alterado = repositorio.Carregar(salvo.Id)
        Assert.Equal("Recepção 2", alterado.Nome)
        Assert.False(alterado.HabilitarHorarioDeVerao)

        ' An employer and a send record are tied to this equipment, so the exclusion below shows
        ' that the rows depending on it are removed too.
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.OK, New EmpregadoresRepositorio().Salvar(
            New Empregador With {.EquipamentoId = salvo.Id, .RazaoSocial = "Padaria", .Local = "Centro", .CnpjCpf = "11222333000181"}))
        Dim colaboradores As New ColaboradoresRepositorio()
        colaboradores.RegistrarEnvio(salvo.Id, "12345678919")

        Assert.Equal(EquipamentosRepositorio.ResultadoExclusaoEquipamento.OK, repositorio.Excluir(salvo.Id))
        Assert.Empty(repositorio.Listar())
        Assert.Empty(Banco.RetornaTabela("select * from empregadores").Rows)
        Assert.Empty(Banco.RetornaTabela("select * from equips_colaboradores_envios").Rows)
        ' Excluding the same Id again finds nothing and reports it instead of throwing.
        Assert.Equal(EquipamentosRepositorio.ResultadoExclusaoEquipamento.RegistroNaoEncontrado, repositorio.Excluir(salvo.Id))
    End Sub

    <Fact>
    Public Sub ChecarDados_RecusaCadaCampoInvalido()
        Dim existente = NovoEquipamento("Portaria")
        Dim repositorio As New EquipamentosRepositorio()
        Dim testar = Function(ajustar As Action(Of Equipamento))
                         ' The name and IP differ from the existing "Portaria", so only the field
                         ' each case changes can fail.
                         Dim equipamento As New Equipamento With {.Nome = "Fábrica", .Ip = "127.0.0.2", .Porta = 3000}
                         ajustar(equipamento)
                         Return repositorio.Salvar(equipamento)
                     End Function

        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.NomeVazio, testar(Sub(x) x.Nome = "   "))
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.NomeCaracteresInvalidos, testar(Sub(x) x.Nome = "D'Ávila"))
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.IpVazio, testar(Sub(x) x.Ip = Nothing))
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.IpCaracteresInvalidos, testar(Sub(x) x.Ip = "10.0.0.1'"))
        ' A port of 0 is treated as not filled in.
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.PortaVazia, testar(Sub(x) x.Porta = 0))
        ' With daylight saving enabled, a start date of 31/12/1899 is refused.
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.DataVeraoInicioInvalida, testar(Sub(x)
                                                                                                            x.HabilitarHorarioDeVerao = True
                                                                                                            x.DataVeraoInicio = New Date(1899, 12, 31)
                                                                                                        End Sub))
        ' " Portaria" clashes with the existing name once trimmed.
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.NomeJaExiste, testar(Sub(x) x.Nome = " Portaria"))
        ' Saving the existing equipment under its own name is not NomeJaExiste, so the duplicate
        ' check leaves the record itself out.
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.OK, repositorio.Salvar(existente))
        Assert.Single(repositorio.Listar())
    End Sub

    ''' <summary>
    ''' Enviar and Receber of the settings screen: the model's settings go to the clock; those received replace them and are saved.
    ''' </summary>
    <Fact>
    Public Sub Configuracoes_EnviadasAoRelogioERecebidasDeVolta()
        Dim repositorio As New EquipamentosRepositorio()
        Dim equipamento = NovoEquipamento()
        ' The settings are saved before they are sent, so the reload below starts from these
        ' values.
        With equipamento.Configuracao
            .MensagemDisplay = "BOM DIA"
            .SenhaMenu = "2468"
            .Volume = 5
            .IpServidor = "127.0.0.9"
            .Usuario = "admin"
        End With
        repositorio.Salvar(equipamento)
        Dim comunicacao = equipamento.CriarObjetoComunicacao()
        Assert.Equal(Comunicacao8x.ResultadoConectar.Normal, comunicacao.Conectar())
        ' Settings calls report Normal on success, while the employer calls use OK.
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.Normal, comunicacao.EnviaConfiguracoes(equipamento.Configuracao.ToStructure()))
        comunicacao.Desconectar()
        Assert.Equal("BOM DIA", Relogio.Valores("configuracoes")("MSG_DISPLAY"))
        Assert.Equal("127.0.0.9", Relogio.Valores("configuracoes")("IP_SERVER"))

        Dim configuracoes = Relogio.Valores("configuracoes")
        configuracoes("MSG_DISPLAY") = "BOA NOITE"
        Relogio.Gravar("configuracoes", configuracoes)
        ' Reloaded from the database, so what is received must replace the saved values and not
        ' just the object's copy.
        equipamento = repositorio.Carregar(equipamento.Id)
        comunicacao = equipamento.CriarObjetoComunicacao()
        Dim dados As New Comunicacao8x.sDadosConfigs
        Assert.Equal(Comunicacao8x.ResultadoConectar.Normal, comunicacao.Conectar())
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.Normal, comunicacao.RecebeConfiguracoes(dados))
        comunicacao.Desconectar()
        equipamento.Configuracao.CarregarEstrutura(dados, equipamento.Modelo)
        repositorio.Salvar(equipamento)

        Dim salvo = repositorio.Carregar(equipamento.Id).Configuracao
        Assert.Equal({"BOA NOITE", "2468", "5", "127.0.0.9", "admin", Relogio.Valores("rep")("SERIAL")},
                     {salvo.MensagemDisplay, salvo.SenhaMenu, salvo.Volume.ToString(), salvo.IpServidor, salvo.Usuario, salvo.SerialREP})
    End Sub

    <Fact>
    Public Sub LocalizarEquipamentoRede_AchaORelogioNaFaixaDaRede()
        Dim localizar As New LocalizarEquipamentoRede With {.Ip = "127.0.0.1", .Mascara = "255.255.255.252", .Porta = Porta, .TempoLimite = 5}
        ' No window: without xunit's synchronization context each clock found is added before the search's task ends.
        System.Threading.SynchronizationContext.SetSynchronizationContext(Nothing)

        ' The search runs as a task; it must end within 30000 ms before the list of clocks found
        ' is read.
        Assert.True(localizar.BuscarEquipamentosNaRede().Wait(30000))

        Assert.Equal({"127.0.0.1"}, localizar.EquipamentosLocalizados.Select(Function(x) x.Ip))
    End Sub

End Class
