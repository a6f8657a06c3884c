' Holds the inputs for assembling AFD lines: header/footer and layout flags, punch records, serial
' number, employer data and equipment type.
Imports Galnelia.Comunicacao

Public Class DadosAfd

    Public Property IncluirCabecalhoRodape As Boolean

    Public Property UsaLayoutPortaria671 As Boolean

    ''' <summary>
    ''' The header takes its oldest and newest dates from the first and last entries, so list order
    ''' matters.
    ''' </summary>
    Public Property ListaRegistros As List(Of DadosRegistroOffline)

    Public Property NumeroSerial As String

    Public Property DadosEmpregador As DadosEmpregador

    Public Property TipoEquipamento As EquipamentoModelo.TipoEquipamento

End Class
