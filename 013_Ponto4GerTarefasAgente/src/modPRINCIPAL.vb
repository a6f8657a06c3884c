''' <summary>
''' Holds one shared translation object, loads its language file at startup, and exits the
''' application at shutdown.
''' </summary>
Module modPRINCIPAL

    Public Traducao As New Galnelia.Traducao.Traducao

    Public Sub Inicia_APP()

        Traducao.LerArquivoIdioma()

    End Sub

    Public Sub Finaliza_APP()

        GC.Collect()

        Application.Exit()

    End Sub

End Module
