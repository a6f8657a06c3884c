' Collects an employee's scale cycles. COM callers set FuncionarioNumeroFolha and append one cycle
' per AdicionarCiclo call, and .NET code reads them back as EscalaCiclo objects through Ciclos,
' which is hidden from COM.
Imports System.Runtime.InteropServices

<ComClass(EscalaCiclosDTO.ClassId, EscalaCiclosDTO.InterfaceId, EscalaCiclosDTO.EventsId)>
Public Class EscalaCiclosDTO

    Public Const ClassId As String = "5bb88c8b-3102-4ad3-ad13-85cf9d72862e"
    Public Const InterfaceId As String = "1bbf1034-140c-4b46-ba9c-96c0b159d016"
    Public Const EventsId As String = "95e896e3-7584-4dcc-b578-df9e6e05bf0c"

    Private _funcionarioNumeroFolha As String
    Private _ciclos As IList(Of EscalaCiclo) = New List(Of EscalaCiclo)

    Public Sub DefinirFuncionarioNumeroFolha(numeroFolha As String)
        _funcionarioNumeroFolha = NuloSeVazio(numeroFolha)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property FuncionarioNumeroFolha As String
        Get
            Return _funcionarioNumeroFolha
        End Get
    End Property

    ''' <summary>
    ''' Appends without looking for an entry on the same date, so repeated calls keep duplicates and
    ''' Ciclos returns them in call order.
    ''' </summary>
    Public Sub AdicionarCiclo(data As DateTime, numero As Integer, horarioNumero As Integer)
        _ciclos.Add(New EscalaCiclo(data, numero, horarioNumero))
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property Ciclos As IEnumerable(Of EscalaCiclo)
        Get
            Return _ciclos
        End Get
    End Property

    ''' <summary>
    ''' Plain holder built here only by AdicionarCiclo; its setters are public, so code reading
    ''' Ciclos can change an entry in place.
    ''' </summary>
    <ComVisible(False)>
    Public Class EscalaCiclo
        Public Property Data As DateTime
        Public Property Numero As Integer
        Public Property HorarioNumero As Integer

        Public Sub New(data As DateTime, numero As Integer, horarioNumero As Integer)
            Me.Data = data
            Me.Numero = numero
            Me.HorarioNumero = horarioNumero
        End Sub
    End Class

End Class
