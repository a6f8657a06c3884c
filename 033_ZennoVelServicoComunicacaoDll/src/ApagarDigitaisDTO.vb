''' <summary>Body of DELETE PessoasBiometrias/ApagarDigitaisPessoa: the people whose templates of one type are erased.</summary>
Public Class ApagarDigitaisDTO
    Public Property ListaPessoasIds As List(Of Integer)
    Public Property Tipo As Comunicacao.TipoBiometria
End Class
