''' <summary>
''' A log entry of one communication task with a device, with timestamp and message.
''' </summary>
Public Class LogComunicacaoDTO

    Public Property Id() As Integer

    Public Property DataHora As Date

    Public Property Descricao As String

    Public Property EquipamentoId As Integer

    Public Property Tarefa As String

    Public Property Mensagem As String

End Class
