''' <summary>
''' Defines two exception types: catching the base class also catches the cancellation subclass
''' below.
''' </summary>
Public Class ManutencaoColaboradoresException
    Inherits Exception
    Public Sub New(mensagem As String)
        MyBase.New(mensagem)
    End Sub
End Class

Public Class ManutencaoColaboradoresProcessoCanceladoException
    Inherits ManutencaoColaboradoresException
    ''' <summary>
    ''' Takes no arguments because the message is fixed.
    ''' </summary>
    Public Sub New()
        MyBase.New("Processo cancelado")
    End Sub
End Class
