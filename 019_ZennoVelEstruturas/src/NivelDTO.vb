''' <summary>
''' An access level identified by Id, with its description text.
''' </summary>
Public Class NivelDTO

    Public Property Id As Integer

    Public Property Descricao As String

End Class
