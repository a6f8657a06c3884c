''' <summary>
''' One entry of a combo list: the value and the text shown for it.
''' </summary>
Public Class DadosCombo
    Public Property Id As Integer
    Public Property Descricao As String
End Class
