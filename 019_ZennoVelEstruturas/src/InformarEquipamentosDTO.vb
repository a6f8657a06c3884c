''' <summary>
''' Carries a computer's name, communication service version, database identifier and instance, plus
''' a list of integer equipment Ids.
''' </summary>
Public Class InformarEquipamentosDTO

    Public Property NomeComputador As String
    Public Property VersaoServicoComunicacao As String
    Public Property BancoIdentificador As String
    Public Property ListaEquipamentos As List(Of Integer)
    Public Property Instancia As String

End Class
