Imports Galnelia.Comunicacao

''' <summary>Inner REP clocks for the online server: their settings line, and the stand-in's state in a folder of the test.</summary>
Module InnerRep

    Sub New()
        Environment.SetEnvironmentVariable("SDK_INNER_REP_DIR", Path.Combine(Path.GetTempPath(), "p4online-" & Guid.NewGuid().ToString("N")))
    End Sub

    ''' <summary>An online device row: Ponto4's device code 101 is the Inner REP; no ping, as on loopback.</summary>
    Function Equipamento(codigo As Integer, descricao As String, ip As String, onLine As Boolean) As String
        Dim conversor As New InnerRepConfiguracao()
        Dim configuracao = conversor.BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento.TopdataInnerRep)
        configuracao.NumeroSerial = "0000000000000" & codigo
        configuracao.DesativarICMP = True
        Return String.Format("INSERT INTO equipamentos (codigo, descricao, tipo, ip, config, on_line) VALUES ({0}, '{1}', 101, '{2}', '{3}', {4})",
                             codigo, descricao, ip, conversor.ConverterConfiguracao(configuracao).Replace("'", "''"), If(onLine, 1, 0))
    End Function

End Module
