' Carries a department's name and previous key. COM callers set both through the Definir methods,
' which pass each argument through NuloSeVazio, and .NET code reads them back through properties
' hidden from COM.
Imports System.Runtime.InteropServices

<ComClass(DepartamentoDTO.ClassId, DepartamentoDTO.InterfaceId, DepartamentoDTO.EventsId)>
Public Class DepartamentoDTO

    Public Const ClassId As String = "45e4e45c-a008-4bbe-a3bb-2e983a6b2d4b"
    Public Const InterfaceId As String = "7694be8f-f84c-4a5f-8cbf-2006ade8fb6e"
    Public Const EventsId As String = "1d02a359-3a6a-44f2-a8a5-6ac925488ee5"

    Private _nome As String
    Private _chaveAnterior As String

    Public Sub DefinirNome(nome As String)
        _nome = NuloSeVazio(nome)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property Nome As String
        Get
            Return _nome
        End Get
    End Property

    Public Sub DefinirChaveAnterior(chaveAnterior As String)
        _chaveAnterior = NuloSeVazio(chaveAnterior)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property ChaveAnterior As String
        Get
            Return _chaveAnterior
        End Get
    End Property

End Class
