''' <summary>
''' Pairs an integer Indice with a Descricao string, both freely settable, unvalidated, and
''' otherwise inert.
''' </summary>
Public Class RedeLocalizada
    Public Property Indice As Integer
    Public Property Descricao As String
End Class
