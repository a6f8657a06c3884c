''' <summary>
''' Pairs two version strings, VersaoAtual and VersaoNaoPermitida, with no logic.
''' </summary>
Public Class VersaoDTO
    Public Property VersaoAtual As String
    Public Property VersaoNaoPermitida As String
End Class
