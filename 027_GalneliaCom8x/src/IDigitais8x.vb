''' <summary>
''' Contract to delete, save and list per-finger templates, each keyed by a registration string and
''' a finger byte.
''' </summary>
Public Interface IDigitais8x

    Sub ApagaDigital(matricula As String, dedo As Byte)

    Function SalvaDigital(ByVal matricula As String, ByVal dedo As Byte, ByVal template As Byte()) As Boolean

    Function RetornaDigitaisFuncionario(ByVal matricula As String) As DataTable

End Interface
