''' <summary>
''' Holds an Id and a nullable last-execution time, which stays Nothing until assigned.
''' </summary>
Public Class DadosAgendamentoEquipamento

    Public Property Id As Integer

    Public Property UltimaExecucao As DateTime?

End Class
