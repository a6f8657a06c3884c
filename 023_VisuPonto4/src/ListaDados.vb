''' <summary>An item of the viewer's filter lists (equipment, departments): its id, its text and whether it is chosen.</summary>
Public Class ListaDados
    Public Property Id As Integer
    Public Property Descricao As String
    Public Property Selecionado As Boolean
End Class
