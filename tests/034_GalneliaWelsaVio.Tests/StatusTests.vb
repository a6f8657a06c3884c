Imports Garvedex8x

''' <summary>
''' The settings screen's status grid (FormConfiguracoesEquipamento.ReceberStatus, whose code-behind can't be built here): every
''' item it asks, in turn, on the equipment's connection object; a failed item ends the grid there.
''' </summary>
Public Class StatusTests
    Inherits Ambiente

    Private Shared Function ReceberStatus(equipamento As Equipamento) As String()
        Dim comunicacao = equipamento.CriarObjetoComunicacao()
        Assert.Equal(Comunicacao8x.ResultadoConectar.Normal, comunicacao.Conectar())
        Dim valores = [Enum].GetValues(GetType(Comunicacao8x.TipoStatus)).Cast(Of Comunicacao8x.TipoStatus)().Select(
            Function(tipo)
                Dim valor As String = Nothing
                Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeStatus(tipo, valor))
                Return valor
            End Function).ToArray()
        comunicacao.Desconectar()
        Return valores
    End Function

    ''' <summary>
    ''' In the order of TipoStatus: templates, people, records, employer missing, MRP in error, tickets, blocked, no paper, paper low
    ''' ("H" is what the screen shows as Não Cadastrado, Erro, Bloqueado, Sem Papel, Pouco Papel).
    ''' </summary>
    <Fact>
    Public Sub ReceberStatus_TodasAsLinhasSeguemORelogio()
        Dim equipamento = NovoEquipamento(modelo:=Comunicacao8x.ModeloEquipamento.PrismaSuperFacil)
        Relogio.Marcar("12345678919")
        Assert.Equal({"0", "0", "1", "H", "H", "2999", "H", "D", "D"}, ReceberStatus(equipamento))

        Relogio.Gravar("empregador", {New String() {"1", "11222333000181", "", "Padaria", "Centro"}})
        Relogio.Gravar("eventos", Enumerable.Range(1, Rep.CAPACIDADE_BOBINA - Rep.POUCO_PAPEL).Select(Function(nsr) {nsr.ToString(), "1", "12345678919", "01/01/2025 08:00:00", "1", "1", "0"}))
        Assert.Equal({"0", "0", "2700", "D", "D", "300", "D", "D", "H"}, ReceberStatus(equipamento))

        ' A plain Prisma adds the metres left and the roll's; the tickets come first, and the paper rows still answer.
        Servidor.Main({"modelo", "127.0.0.1_" & Porta, CStr(Comunicacao8x.ModeloEquipamento.Prisma)})
        Assert.Equal({"0", "0", "2700", "D", "D", "300[30.0[300", "D", "D", "H"}, ReceberStatus(NovoEquipamento("Recepcao")))
    End Sub

End Class
