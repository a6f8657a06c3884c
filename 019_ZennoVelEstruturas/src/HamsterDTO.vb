''' <summary>
''' Pairs a computer name with its Hamsters list, which starts empty rather than Nothing.
''' </summary>
Public Class HamsterDTO

    Public Property NomeComputador As String

    Public Property Hamsters As New List(Of DadosCombo)

End Class
