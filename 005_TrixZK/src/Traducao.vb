Namespace Global.Galnelia.Traducao

    ''' <summary>
    ''' The program's one translator: Startup points it at the language file, and every screen and
    ''' message goes through it (Traducao._traducao, or _traducao where Galnelia.Traducao is imported).
    ''' </summary>
    Public Module TraducaoAplicacao
        Public _traducao As New Traducao
    End Module

End Namespace
