''' <summary>
''' Starts the application by loading the language file, then runs the status form.
''' </summary>
Module modPRINCIPAL

    Public Traducao As New Galnelia.Traducao.Traducao

    Sub Main()
        Inicia_APP()
        Application.Run(New frmSTATUS_COMUNICACAO)
    End Sub

    Public Sub Inicia_APP()
        Traducao.LerArquivoIdioma()
    End Sub

    Sub Finaliza_APP()

        GC.Collect()
        Application.Exit()
    End Sub

End Module
