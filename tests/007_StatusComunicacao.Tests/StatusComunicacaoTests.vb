''' <summary>The status screen as the program starts it, against the online server keeping two Inner REP clocks.</summary>
<Collection("ponto4")>
Public Class StatusComunicacaoTests
    ''' <summary>
    ''' The environment fixture of the "ponto4" collection; it runs the setup commands and gives the
    ''' folder and the wait helper used below.
    ''' </summary>
    Private ReadOnly m_ambiente As Ambiente

    Public Sub New(ambiente As Ambiente)
        m_ambiente = ambiente
    End Sub

    <Fact>
    Public Sub Tela_ListaOsEquipamentosOnlineComOEstadoDeCadaUm_EAtualiza()
        ' Three clocks are registered, and the grid is expected to list only the two registered
        ' with True, in the order they were added.
        m_ambiente.Executar(InnerRep.Equipamento(10, "Entrada", "127.0.0.41", True))
        m_ambiente.Executar(InnerRep.Equipamento(11, "Saida", "", True))
        m_ambiente.Executar(InnerRep.Equipamento(12, "Deposito", "127.0.0.43", False))
        Dim online As New Ponto4Online.Online(Ambiente.Pasta)
        online.Iniciar()
        Try
            StatusComunicacao.modPRINCIPAL.Inicia_APP()
            Using tela As New StatusComunicacao.frmSTATUS_COMUNICACAO
                tela.Show()
                ' Finds the row whose third cell holds the description and returns its fourth
                ' cell; First throws if no row matches.
                Dim status = Function(descricao As String) tela.dgvGRADE.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(2).Value.ToString() = descricao).Cells(3).Value.ToString()

                Assert.Equal({"Entrada", "Saida"}, tela.dgvGRADE.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value.ToString()))
                ' The state changes asynchronously, so the test polls; Saida, with an empty
                ' address, is checked right after and must still read Desconectado.
                Assert.True(Ambiente.Esperar(Function() status("Entrada") = "Conectado"))
                Assert.Equal("Desconectado", status("Saida"))
                Assert.True(tela.lblAUTO.Visible)
            End Using
        Finally
            ' Stopping the server in Finally keeps it from running on when an assertion fails.
            online.Finalizar()
        End Try
    End Sub
End Class
