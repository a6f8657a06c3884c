Namespace Global.Biblioteca

    Public Module FuncoesString
        ''' <summary>
        ''' Trims the text and drops its leading zeros: "000123" gives "123"; Nothing, blank or all
        ''' zeros give an empty string.
        ''' </summary>
        Public Function TirarZerosEsquerda(ByVal texto As String) As String
            If texto Is Nothing Then Return String.Empty
            Return texto.Trim().TrimStart("0"c)
        End Function
    End Module

    Public Enum TipoComunicacao As Byte
        Serial = 0
        PortaCom = Serial
        TcpIP = 1
        ArquivosUsb = 2
    End Enum

    ''' <summary>The device's privilege number, as the SDK takes it.</summary>
    Public Enum TipoPrivilegio As Integer
        CommomUser = 0
    End Enum

    ''' <summary>The funcionarios.estado byte.</summary>
    Public Enum TipoEstadoFuncionario As Byte
        Ativo = 0
        Livre = 1
        Desligado = 2
    End Enum

    Public Enum TipoBancoDeDados
        Access
        SqlServer
        Oracle
    End Enum

End Namespace
