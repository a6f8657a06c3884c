''' <summary>
''' Holds one shared translation object, loads its language file at startup, and forces garbage
''' collection before exiting the application.
''' </summary>
Module modPRINCIPAL

    Public Traducao As Galnelia.Traducao.Traducao = New Galnelia.Traducao.Traducao

    Public Sub Inicia_APP()

        'Traducao
        Traducao.LerArquivoIdioma()

    End Sub

    Public Sub Finaliza_APP()

        'Libera memoria
        GC.Collect()

        'Fecha o programa
        Application.Exit()

    End Sub

End Module
