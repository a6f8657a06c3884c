''' <summary>
''' The employees' screens: the register (ColaboradoresWindow and its data form) and the maintenance against a clock or
''' files (ColaboradoresManutencaoWindow, through ManutencaoColaboradores).
''' </summary>
Public Class ColaboradoresTests
    Inherits Ambiente

    ''' <summary>
    ''' Reduces a query result to its "pis" column in row order, so the assertions compare only
    ''' which employees came back and in what order.
    ''' </summary>
    Private Shared Function Pis(tabela As DataTable) As String()
        Return tabela.Rows.Cast(Of DataRow)().Select(Function(x) x("pis").ToString()).ToArray()
    End Function

    <Fact>
    Public Sub Cadastro_ChecaPesquisaExcluiEReincluiPeloPis()
        Dim repositorio As New ColaboradoresRepositorio()
        ' Wraps Salvar so each case changes only PIS, name, identifier and the last flag; with the
        ' flag True the call updates an existing record, which is why the first True call, made
        ' before anything is stored, gives RegistroNaoEncontrado.
        Dim salvar = Function(pis As String, nome As String, nid As String, alteracao As Boolean) repositorio.Salvar(New Colaborador With {.Pis = pis, .Nome = nome, .NIdentificador = nid}, alteracao)

        ' Each bad value is sent with the fields checked before it still valid, so the expected
        ' result names the rule that value breaks; a PIS of one space counts as empty, not as
        ' invalid.
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.PisVazio, salvar(" ", "Ana", "", False))
        ' 12345678910 and the accepted 12345678919 differ only in the last digit, so the check
        ' digit alone decides PisInvalido.
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.PisInvalido, salvar("12345678910", "Ana", "", False))
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.NomeVazio, salvar("12345678919", "", "", False))
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.NomeCaracteresInvalidos, salvar("12345678919", "Ana [RH]", "", False))
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.NIdentificadorCaracteresInvalidos, salvar("12345678919", "Ana", "A1", False))
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.RegistroNaoEncontrado, salvar("12345678919", "Ana", "", True))
        ' The dotted PIS is accepted and kept as its eleven digits: the duplicate below and every
        ' later search see it as 12345678919.
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.OK, salvar("123.45678.91-9", "Ana", "15", False))
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.OK, salvar("10000000008", "Bruno", "7", False))
        ' A new record with a PIS already saved is refused; the same PIS with the flag True, on
        ' the next line, renames Ana instead.
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.PisJaExiste, salvar("12345678919", "Outra", "", False))
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.OK, salvar("12345678919", "Ana Maria", "15", True))

        Assert.Equal({"12345678919", "10000000008"}, Pis(repositorio.LocalizarColaboradores()))
        ' The same text goes to all three search fields. "br" can match only Bruno's name, and
        ' only if case is ignored, while "15" can match only Ana's identifier, so a hit in any one
        ' field is enough.
        Assert.Equal({"10000000008"}, Pis(repositorio.LocalizarColaboradores("br", "br", "br", ColaboradoresRepositorio.TipoCoincidirCampoPesquisa.EhParteComecoDeTexto, False)))
        Assert.Equal({"12345678919"}, Pis(repositorio.LocalizarColaboradores("15", "15", "15", ColaboradoresRepositorio.TipoCoincidirCampoPesquisa.EhParteComecoDeTexto, False)))
        Assert.Equal("Ana Maria", repositorio.CarregarDados("12345678919").Nome)

        ' TornarExcluido hides the record rather than removing it: it drops out of the plain list
        ' but is found again when the last search argument is True.
        Assert.Equal(ColaboradoresRepositorio.ResultadoExclusaoColaborador.OK, repositorio.TornarExcluido(New List(Of String) From {"12345678919"}))
        Assert.Equal({"10000000008"}, Pis(repositorio.LocalizarColaboradores()))
        Assert.Equal({"12345678919"}, Pis(repositorio.LocalizarColaboradores("Ana", "Ana", "Ana", ColaboradoresRepositorio.TipoCoincidirCampoPesquisa.EhParteComecoDeTexto, True)))
        Assert.Equal(ColaboradoresRepositorio.ResultadoExclusaoColaborador.RegistroNaoEncontrado, repositorio.TornarExcluido(New List(Of String) From {"99999999999"}))

        ' Saving the hidden PIS as new gives OK, not PisJaExiste, and brings it back into the
        ' plain list ahead of Bruno, where it was before.
        Assert.Equal(ColaboradoresRepositorio.ResultadoGravacaoColaborador.OK, salvar("12345678919", "Ana Nova", "", False))
        Assert.Equal({"12345678919", "10000000008"}, Pis(repositorio.LocalizarColaboradores()))
    End Sub

    ''' <summary>
    ''' Send, list, delete and receive with a clock; what the clock or the system refuses is rejected, the rest goes on.
    ''' </summary>
    <Fact>
    Public Sub Manutencao_ComORelogio()
        Dim equipamento = NovoEquipamento()
        Dim repositorio As New ColaboradoresRepositorio()
        repositorio.Salvar(New Colaborador With {.Pis = "12345678919", .Nome = "Ana", .NIdentificador = "15", .VerificarDigital = True}, False)
        repositorio.Salvar(New Colaborador With {.Pis = "10000000008", .Nome = "Bruno"}, False)
        Dim manutencao As New ManutencaoColaboradores()
        ' Every later call on this object talks to the equipment chosen here by its Id.
        manutencao.InformarEquipamento(equipamento.Id)
        ' Rebuilds Colaborador objects from the system table's columns; the same list is reused
        ' later to delete everything from the system.
        Dim sistema = manutencao.ListarColaboradoresSistema().Rows.Cast(Of DataRow)().Select(Function(x) New Colaborador With {
            .Pis = x("pis").ToString(), .Nome = x("nome").ToString(), .NIdentificador = x("n_identificador").ToString(), .VerificarDigital = CBool(x("verificar_digital"))}).ToList()

        manutencao.EnviarColaboradoresEquipamento(sistema)
        Assert.Empty(manutencao.RejeicoesColaboradores)
        ' Each employee the clock accepts leaves one row in equips_colaboradores_envios, so two
        ' sends give two rows.
        Assert.Equal(2, Banco.RetornaTabela("select * from equips_colaboradores_envios").Rows.Count)

        Dim noRelogio = manutencao.ListarColaboradoresEquipamento()
        ' Bruno was saved with no identifier, so the joined text has an empty field and a double
        ' space; the clock lists the employees in the order they were sent.
        Assert.Equal({"12345678919 Ana 15 True", "10000000008 Bruno  False"}, noRelogio.Select(Function(x) String.Join(" ", x.Pis, x.Nome, x.NIdentificador, x.VerificarDigital)))

        ' A mixed batch: Bruno is deleted from the clock and his send row removed, while the
        ' unknown PIS is not thrown but collected with the clock's reason.
        manutencao.ApagarColaboradoresEquipamento(New List(Of Colaborador) From {noRelogio(1), New Colaborador With {.Pis = "99999999999", .Nome = "Ninguém"}})
        Assert.Equal("Ninguém: Usuário não cadastrado", manutencao.RejeicoesColaboradores.Select(Function(x) x.Nome & ": " & x.Motivo).Single())
        Assert.Equal({"12345678919"}, manutencao.ListarColaboradoresEquipamento().Select(Function(x) x.Pis))
        Assert.Equal("12345678919", Banco.RetornaTabela("select pis from equips_colaboradores_envios").Rows.Cast(Of DataRow)().Single()("pis"))

        manutencao.ApagarColaboradoresSistema(sistema)
        Assert.Empty(manutencao.ListarColaboradoresSistema().Rows)
        Relogio.Gravar("usuarios", Relogio.Lista("usuarios").Concat({New String() {"123", "Carla", "D", "0", ""}}))
        ' Receiving everything on the clock stores Ana again and rejects Carla on her PIS; the
        ' batch is not stopped by the bad row.
        manutencao.ReceberColaboradoresEquipamento(manutencao.ListarColaboradoresEquipamento())
        Assert.Equal("Carla: PIS inválido", manutencao.RejeicoesColaboradores.Select(Function(x) x.Nome & ": " & x.Motivo).Single())
        Assert.Equal({"12345678919"}, Pis(manutencao.ListarColaboradoresSistema()))
        ' Deleting from the system a PIS it does not hold throws, unlike the clock's refusals,
        ' which only fill RejeicoesColaboradores.
        Assert.Throws(Of ManutencaoColaboradoresException)(Sub() manutencao.ApagarColaboradoresSistema(New List(Of Colaborador) From {New Colaborador With {.Pis = "99999999999"}}))
    End Sub

    <Fact>
    Public Sub Manutencao_ComORelogioForaDoAr()
        Dim equipamento = NovoEquipamento()
        ' Nothing in these tests listens on Porta + 1, so any connection to it fails.
        equipamento.Porta = Porta + 1
        ' Saved again because InformarEquipamento receives only the Id, so the changed port has to
        ' be in the database.
        Call New EquipamentosRepositorio().Salvar(equipamento)
        Dim manutencao As New ManutencaoColaboradores()
        manutencao.InformarEquipamento(equipamento.Id)

        Dim erro = Assert.Throws(Of ManutencaoColaboradoresException)(Function() manutencao.ListarColaboradoresEquipamento())
        Assert.Equal("Falha ao conectar com o equipamento", erro.Message)
    End Sub

    ''' <summary>
    ''' File mode: the list made from the system is saved as the model's file and opened back; another model's is not there.
    ''' </summary>
    <Fact>
    Public Sub Manutencao_ComArquivos()
        Dim manutencao As New ManutencaoColaboradores()
        ' File mode needs no InformarEquipamento: sending, deleting and listing work without a
        ' clock until the list is exported.
        manutencao.CriarObjetoComunicacaoArquivoTexto()
        manutencao.EnviarColaboradoresEquipamento(New List(Of Colaborador) From {
            New Colaborador With {.Pis = "12345678919", .Nome = "Ana", .NIdentificador = "15", .VerificarDigital = True},
            New Colaborador With {.Pis = "10000000008", .Nome = "Bruno", .NIdentificador = ""}})
        manutencao.ApagarColaboradoresEquipamento(New List(Of Colaborador) From {New Colaborador With {.Pis = "10000000008"}})
        ' The model is set before the export because it decides which file is written; the file
        ' below is the one Hexa produces.
        manutencao.ModeloEquipamento = Comunicacao8x.ModeloEquipamento.Hexa
        manutencao.CriarArquivoExportacao(manutencao.ListarColaboradoresEquipamento(), Pasta)

        Dim aberto As New ManutencaoColaboradores()
        aberto.CriarObjetoComunicacaoArquivoTexto()
        aberto.ModeloEquipamento = Comunicacao8x.ModeloEquipamento.Hexa
        aberto.AbrirArquivoExportacao(Pasta)
        Assert.Equal({"12345678919 Ana 15 True"}, aberto.ListarColaboradoresEquipamento().Select(Function(x) String.Join(" ", x.Pis, x.Nome, x.NIdentificador, x.VerificarDigital)))
        ' Only Ana's line is in the file, since Bruno was deleted before the export, and its
        ' fields are separated by '['.
        Assert.Equal({"12345678919[Ana[H[1[15"}, File.ReadAllLines(Path.Combine(Pasta, "colaboradores_4.txt")))

        aberto.ModeloEquipamento = Comunicacao8x.ModeloEquipamento.Prisma
        ' Opening with Prisma reads that model's file, which was never written, so the list comes
        ' back empty.
        aberto.AbrirArquivoExportacao(Pasta)
        Assert.Empty(aberto.ListarColaboradoresEquipamento())
    End Sub

End Class
