''' <summary>
''' One punch record: registration, date, time as text, and whether it was an exit or was denied.
''' </summary>
Public Class Marcacao

    Public Property Matricula() As String

    Public Property Data() As Date

    Public Property Hora() As String

    Public Property Saida() As Boolean

    Public Property Negado() As Boolean

End Class
