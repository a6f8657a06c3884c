''' <summary>
''' Per-device flags read by other code; all are False until set.
''' </summary>
Public Class ConfiguracaoEquipamentoDTO

    Public Property ObrigaPis As Boolean

    Public Property ObrigaCpf As Boolean

    ''' <summary>
    ''' Somente para o rep Prisma
    ''' </summary>
    Public Property NumeroIdentificadorSomenteNumeros As Boolean

End Class
