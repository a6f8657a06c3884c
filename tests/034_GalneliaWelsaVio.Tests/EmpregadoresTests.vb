''' <summary>
''' The employer screen (EmployerWindow): its checks on saving, and sending it to the clock and receiving it back.
''' </summary>
Public Class EmpregadoresTests
    Inherits Ambiente

    <Fact>
    Public Sub Salvar_ChecaOsDocumentosEGuardaUmPorEquipamento()
        Dim equipamento = NovoEquipamento()
        Dim repositorio As New EmpregadoresRepositorio()
        ' Each case starts from a valid employer for this equipment and applies one change, so the
        ' result names the rule that change breaks.
        Dim testar = Function(ajustar As Action(Of Empregador))
                         Dim novo As New Empregador With {.EquipamentoId = equipamento.Id, .RazaoSocial = "Padaria", .Local = "Centro", .CnpjCpf = "11222333000181"}
                         ajustar(novo)
                         Return repositorio.Salvar(novo)
                     End Function

        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.RazaoSocialVazio, testar(Sub(x) x.RazaoSocial = " "))
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.RazaoSocialCaracteresInvalidos, testar(Sub(x) x.RazaoSocial = "Pão+Cia"))
        ' Nothing as Local is refused as empty, the same as a blank name.
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.LocalVazio, testar(Sub(x) x.Local = Nothing))
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.LocalCaracteresInvalidos, testar(Sub(x) x.Local = "Rua D'Ajuda"))
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CnpjCpfVazio, testar(Sub(x) x.CnpjCpf = ""))
        ' Unlike the dotted PIS the employee form accepts, a CNPJ with its usual punctuation is
        ' refused as invalid characters, not cleaned.
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CnpjCpfCaracteresInvalidos, testar(Sub(x) x.CnpjCpf = "11.222.333/0001-81"))
        ' This value and the accepted 11222333000181 differ only in the last digit, so the CNPJ's
        ' check digits are verified.
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CnpjInvalido, testar(Sub(x) x.CnpjCpf = "11222333000182"))
        ' With UsaCpf True the same field is checked as a CPF; 52998224726 differs from the
        ' 52998224725 accepted later only in its last digit.
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CpfInvalido, testar(Sub(x)
                                                                                                x.UsaCpf = True
                                                                                                x.CnpjCpf = "52998224726"
                                                                                            End Sub))
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CeiCaracteresInvalidos, testar(Sub(x) x.Cei = "1111-111111"))
        ' 111111111119 differs from the 111111111118 accepted later only in its last digit, so the
        ' CEI check digit is verified too.
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.CeiInvalido, testar(Sub(x) x.Cei = "111111111119"))
        ' None of the refused attempts wrote a row.
        Assert.Empty(Banco.RetornaTabela("select * from empregadores").Rows)
        ' Sum 173: 7 + 3 ends in 0, so the check digit is 0.
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.OK, testar(Sub(x) x.Cei = "123456789010"))
        ' The row saved by the valid case is removed, so CarregarDados below finds no employer for
        ' the equipment.
        Dim bd = Banco
        bd.Inicia_Delete("empregadores")
        bd.Atualiza()

        ' With no row, CarregarDados still returns an employer with empty fields; it is already
        ' tied to the equipment, since Salvar works without setting EquipamentoId.
        Dim empregador = repositorio.CarregarDados(equipamento.Id)
        Assert.Null(empregador.RazaoSocial)
        empregador.RazaoSocial = "Padaria"
        empregador.Local = "Centro"
        empregador.UsaCpf = True
        empregador.CnpjCpf = "52998224725"
        empregador.Cei = "111111111118"
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.OK, repositorio.Salvar(empregador))
        empregador.Local = "Matriz"
        ' A second save for the same equipment updates its row rather than adding one, so the
        ' table ends with a single employer.
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.OK, repositorio.Salvar(empregador))

        Dim salvo = repositorio.CarregarDados(equipamento.Id)
        Assert.Equal({"Padaria", "Matriz", "True", "52998224725", "111111111118"}, {salvo.RazaoSocial, salvo.Local, salvo.UsaCpf.ToString(), salvo.CnpjCpf, salvo.Cei})
        Assert.Single(Banco.RetornaTabela("select * from empregadores").Rows)
    End Sub

    ''' <summary>
    ''' Enviar (saved, then sent) and Receber (received, then saved) as the screen runs them.
    ''' </summary>
    <Fact>
    Public Sub Empregador_EnviadoAoRelogioERecebidoDeVolta()
        Dim equipamento = NovoEquipamento()
        Dim repositorio As New EmpregadoresRepositorio()
        Dim empregador = repositorio.CarregarDados(equipamento.Id)
        empregador.RazaoSocial = "Padaria São João"
        empregador.Local = "Centro"
        empregador.CnpjCpf = "11222333000181"
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.OK, repositorio.Salvar(empregador))

        ' The communication object is built from the saved equipment; each exchange is Conectar,
        ' one call, then Desconectar, and this pattern repeats for the receive.
        Dim comunicacao = equipamento.CriarObjetoComunicacao()
        Assert.Equal(Comunicacao8x.ResultadoConectar.Normal, comunicacao.Conectar())
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.EnviaEmpregador(New Comunicacao8x.sDadosEmpregador With {
            .RazaoSocial = empregador.RazaoSocial, .Local = empregador.Local, .UsaCPF = empregador.UsaCpf, .CNPJ_CPF = empregador.CnpjCpf, .CEI = empregador.Cei}))
        comunicacao.Desconectar()
        Assert.Equal({"1", "11222333000181", "", "Padaria Sao Joao", "Centro"}, Relogio.Lista("empregador").Single())

        Relogio.Gravar("empregador", {New String() {"2", "52998224725", "111111111118", "Mercado", "Filial"}})
        Dim recebido As New Comunicacao8x.sDadosEmpregador
        Assert.Equal(Comunicacao8x.ResultadoConectar.Normal, comunicacao.Conectar())
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeEmpregador(recebido))
        comunicacao.Desconectar()
        ' The received fields are copied one by one, as the screen does, then saved through the
        ' same checks as a typed employer.
        empregador.RazaoSocial = recebido.RazaoSocial
        empregador.Local = recebido.Local
        empregador.UsaCpf = recebido.UsaCPF
        empregador.CnpjCpf = recebido.CNPJ_CPF
        empregador.Cei = recebido.CEI
        Assert.Equal(EmpregadoresRepositorio.ResultadoGravacaoEmpregador.OK, repositorio.Salvar(empregador))

        Dim salvo = repositorio.CarregarDados(equipamento.Id)
        Assert.Equal({"Mercado", "Filial", "True", "52998224725", "111111111118"}, {salvo.RazaoSocial, salvo.Local, salvo.UsaCpf.ToString(), salvo.CnpjCpf, salvo.Cei})
    End Sub

End Class
