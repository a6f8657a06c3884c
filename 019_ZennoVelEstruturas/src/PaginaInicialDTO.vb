''' <summary>
''' Totals of devices, schedules, people and records for the home page.
''' </summary>
Public Class PaginaInicialDTO

    Public Property QuantidadeEquipamentos As Integer

    Public Property QuantidadeHorarios As Integer

    Public Property QuantidadePessoas As Integer

    Public Property QuantidadeRegistros As Integer

End Class
