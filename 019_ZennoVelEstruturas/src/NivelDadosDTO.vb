''' <summary>
''' An access level together with its collection of NivelItemDTO entries.
''' </summary>
Public Class NivelDadosDTO

    Public Property Id As Integer

    Public Property Descricao As String

    Public Property Itens As ICollection(Of NivelItemDTO)

End Class
