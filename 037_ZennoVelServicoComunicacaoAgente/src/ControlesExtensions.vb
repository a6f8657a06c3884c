Module ControlesExtensions
    <Runtime.CompilerServices.Extension()> _
    Public Sub CentralizarObjeto(controle As Control,
                                 pai As Control)
        Dim paiAltura = pai.Height

        ' Only parents whose immediate base type is Form lose 34 from height; deeper form
        ' subclasses keep their full height.
        If (pai.GetType().BaseType Is GetType(Form)) Then
            paiAltura -= 34
        End If

        controle.Location = New Point(pai.Width \ 2 - controle.Width \ 2, paiAltura \ 2 - controle.Height \ 2)
    End Sub

    <Runtime.CompilerServices.Extension()> _
    Public Function SafeTrim(texto As String) As String
        ' Null input returns an empty string, never Nothing.
        If (String.IsNullOrEmpty(texto)) Then
            Return String.Empty
        End If

        Return texto.Trim()
    End Function

    ''' <summary>
    ''' After the database changed: the service reloads the stored user and database, stops
    ''' monitoring the devices of the previous database and tells the gateway its new list.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub CarregarTodosOsDados(monitor As ZennoVel.ServicoComunicacaoDll.MonitorarWcfServico, email As String, senha As String,
                                    bancoIdentificador As String, hamster As Object, equipamentosAnteriores As IEnumerable(Of Integer))
        monitor.InformarAlteracaoBanco()
        For Each equipamentoId In equipamentosAnteriores
            monitor.RemoverEquipamentoMonitoramento(equipamentoId)
        Next
        monitor.AtualizarListaEquipamentos()
    End Sub

End Module
