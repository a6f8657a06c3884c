''' <summary>
''' Links one level to a device and a schedule. Liberacao decides whether access is blocked, free or
''' limited by the schedule.
''' </summary>
Public Class NivelItemDTO

    Public Enum TipoLiberacao As Byte

        Bloqueado

        Livre

        PorHorario

    End Enum

    Public Property Id As Integer

    Public Property NivelId As Integer

    Public Property EquipamentoId As Integer

    Public Property EquipamentoDescricao As String

    Public Property HorarioId As Integer

    Public Property HorarioDescricao As String

    Public Property Liberacao As TipoLiberacao

End Class
