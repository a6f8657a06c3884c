' Carries four values of one event record (a sheet number, a date, an event name and a decimal
' total) for both COM and .NET callers. Values go in only through the Definir methods and come out
' through read-only properties. The two strings pass through Strings.NuloSeVazio before they are
' stored, while the date and the total are kept exactly as given.
Imports System.Runtime.InteropServices
Imports Galnelia.Ponto4Web.Util

<ComClass(EventoRegistroDTO.ClassId, EventoRegistroDTO.InterfaceId, EventoRegistroDTO.EventsId)>
Public Class EventoRegistroDTO

    ''' <summary>
    ''' ComClass uses these three GUIDs as the COM identity of the class, its interface and its
    ''' events interface; changing one breaks clients registered against the old value.
    ''' </summary>
    Public Const ClassId As String = "07b337d9-353d-41bb-aeb0-66db63732716"
    Public Const InterfaceId As String = "2ea95bed-ec8f-4c3e-a7a2-4a52881e9770"
    Public Const EventsId As String = "cb0b0536-03ac-458c-a025-33fc4c3b758c"

    Private _numeroFolhaFuncionario As String
    Private _data As Date
    Private _nomeEvento As String
    Private _total As Decimal

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub DefinirNumeroFolhaFuncionario(numeroFolha As String)
        _numeroFolhaFuncionario = Strings.NuloSeVazio(numeroFolha)
    End Sub

    ''' <summary>
    ''' Every getter in this class is hidden from COM, so COM callers can set values but not read
    ''' them back. Left unset, Data stays at Date.MinValue and Total at zero.
    ''' </summary>
    <ComVisible(False)>
    Public ReadOnly Property NumeroFolhaFuncionario As String
        Get
            Return _numeroFolhaFuncionario
        End Get
    End Property

    Public Sub DefinirData(data As Date)
        _data = data
    End Sub

    <ComVisible(False)>
    Public ReadOnly Property [Data] As Date
        Get
            Return _data
        End Get
    End Property

    Public Sub DefinirNomeEvento(nomeEvento As String)
        _nomeEvento = Strings.NuloSeVazio(nomeEvento)
    End Sub

    <ComVisible(False)>
    Public ReadOnly Property NomeEvento As String
        Get
            Return _nomeEvento
        End Get
    End Property

    Public Sub DefinirTotal(total As Decimal)
        _total = total
    End Sub

    <ComVisible(False)>
    Public ReadOnly Property Total As Decimal
        Get
            Return _total
        End Get
    End Property

End Class
