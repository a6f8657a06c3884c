Imports System.Globalization

''' <summary>
''' The AFD screen (ReceberAfdWindow) through RecebimentoAfd: the four modes, the file's layout (Portaria 1510: header type 1,
''' punches type 3, trailer 9) and what ends a download.
''' </summary>
Public Class RecebimentoAfdTests
    Inherits Ambiente

    Private ReadOnly m_arquivo As String = Path.Combine(Pasta, "afd.txt")

    ''' <summary>
    ''' Punches each PIS on the clock in the order given and returns the clock's time afterwards,
    ''' which the tests use as the expected time in the punch records.
    ''' </summary>
    Private Shared Function Marcar(ParamArray listaPis As String()) As Date
        For Each pis In listaPis
            Relogio.Marcar(pis)
        Next
        Return Relogio.Agora
    End Function

    <Fact>
    Public Sub Completo_ComCabecalhoERodape()
        Dim equipamento = NovoEquipamento()
        equipamento.Configuracao.SerialREP = "00004000000001234"
        Call New EquipamentosRepositorio().Salvar(equipamento)
        Call New EmpregadoresRepositorio().Salvar(New Empregador With {.EquipamentoId = equipamento.Id, .RazaoSocial = "Padaria São João", .Local = "Centro", .CnpjCpf = "11222333000181", .Cei = "111111111118"})
        Dim hora = Marcar("12345678919", "10000000008")
        Dim afd As New RecebimentoAfd()
        afd.InformarIdEquipamento(equipamento.Id)

        afd.ReceberAfdCompleto(m_arquivo, True)

        Dim dia = hora.ToString("ddMMyyyy", CultureInfo.InvariantCulture)
        Dim linhas = File.ReadAllText(m_arquivo).Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal(5, linhas.Length)
        ' The first 220 characters are 9 + 1 + 1 + 14 + 12 + 150 + 17 + 8 + 8. The name comes out
        ' without accents, so "Padaria São João" is written as "Padaria Sao Joao" and padded to
        ' 150.
        Assert.Equal("000000000" & "1" & "1" & "11222333000181" & "111111111118" & "Padaria Sao Joao".PadRight(150) & "00004000000001234" & dia & dia, linhas(0).Substring(0, 220))
        Assert.Equal(232, linhas(0).Length)
        ' A punch record is 9 + 1 + 12 + 12 = 34 characters: NSR 1, type 3, the day and the time
        ' to the minute, and the PIS padded to 12 with a leading zero.
        Assert.Equal("000000001" & "3" & hora.ToString("ddMMyyyyHHmm", CultureInfo.InvariantCulture) & "012345678919", linhas(1))
        Assert.Equal("000000002" & "3", linhas(2).Substring(0, 10))
        ' Offset 22 skips the NSR, the type and the 12-character time, which leaves the second
        ' PIS.
        Assert.Equal("010000000008", linhas(2).Substring(22))
        ' In the trailer only the punch count is nonzero: the third field is 2, one for each
        ' type-3 line.
        Assert.Equal("999999999" & "000000000" & "000000002" & "000000000" & "000000000" & "9", linhas(3))
        ' The file ends in CRLF, so the split leaves an empty fifth element.
        Assert.Equal("", linhas(4))
        Assert.Equal(2, afd.UltimoValorLido)
        Assert.Equal(2, New EquipamentosRepositorio().Carregar(equipamento.Id).Configuracao.UltimoNsr)
    End Sub

    <Fact>
    Public Sub PorNsrPorDataHoraEPorEndereco_SoOsRegistrosSeguintes()
        Dim equipamento = NovoEquipamento(modelo:=Comunicacao8x.ModeloEquipamento.Hexa)
        Marcar("12345678919", "10000000008")
        Dim afd As New RecebimentoAfd()
        afd.InformarIdEquipamento(equipamento.Id)

        ' With False as the second argument the file has only a single line, the punch after NSR
        ' 1, and no header or trailer line numbered 000000000.
        afd.ReceberAfdPorUltimoNsr(m_arquivo, False, 1)
        Assert.Equal({"000000002"}, File.ReadAllLines(m_arquivo).Select(Function(x) x.Substring(0, 9)))

        Dim eventos = Relogio.Lista("eventos")
        ' Moving the first punch back to 2020 leaves only NSR 2 after the 2021 cutoff.
        eventos(0)(3) = "01/01/2020 08:00:00"
        Relogio.Gravar("eventos", eventos)
        afd.ReceberAfdPorDataHora(m_arquivo, False, New Date(2021, 1, 1))
        Assert.Equal({"000000002"}, File.ReadAllLines(m_arquivo).Select(Function(x) x.Substring(0, 9)))
        Assert.Equal(2, New EquipamentosRepositorio().Carregar(equipamento.Id).Configuracao.UltimoNsr)

        Marcar("12345678919")
        ' Reading from memory address 2 returns the new punch, NSR 3. The stored address moves to
        ' 3 while UltimoNsr stays at 2, so this mode advances only its own position.
        afd.ReceberAfdPorEnderecoMemoria(m_arquivo, False, 2)
        Assert.Equal({"000000003"}, File.ReadAllLines(m_arquivo).Select(Function(x) x.Substring(0, 9)))
        Dim configuracao = New EquipamentosRepositorio().Carregar(equipamento.Id).Configuracao
        Assert.Equal({3, 2}, {configuracao.UltimoEnderecoMemoria, configuracao.UltimoNsr})
        Assert.Equal(3, afd.UltimoValorLido)
    End Sub

    <Fact>
    Public Sub SemRegistrosOuSemRelogio_EncerramComAExcecaoDoCaso()
        Dim equipamento = NovoEquipamento()
        Dim afd As New RecebimentoAfd()
        afd.InformarIdEquipamento(equipamento.Id)
        Assert.Throws(Of RecebimentoAfd.ReceberAfdSemRegistrosException)(Sub() afd.ReceberAfdCompleto(m_arquivo, True))
        Assert.False(File.Exists(m_arquivo))

        ' With the port off by one the connection fails, and this surfaces as the general
        ' exception with the connection message.
        equipamento.Porta = Porta + 1
        Call New EquipamentosRepositorio().Salvar(equipamento)
        afd.InformarIdEquipamento(equipamento.Id)
        Dim erro = Assert.Throws(Of RecebimentoAfd.ReceberAfdException)(Sub() afd.ReceberAfdCompleto(m_arquivo, True))
        Assert.Equal("Falha ao conectar com o equipamento", erro.Message)
    End Sub

End Class
