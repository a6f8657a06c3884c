' Carries a name and a previous key. Each is written by a Definir method that passes it through
' Strings.NuloSeVazio and read by a property hidden from COM, so COM callers can only write these
' values.
Imports System.Runtime.InteropServices
Imports Galnelia.Ponto4Web.Util

<ComClass(FuncaoDTO.ClassId, FuncaoDTO.InterfaceId, FuncaoDTO.EventsId)>
Public Class FuncaoDTO

    ''' <summary>
    ''' These are the class, interface and events GUIDs that ComClass uses to register the class
    ''' with COM.
    ''' </summary>
    Public Const ClassId As String = "e83ab1d5-738a-4eee-9699-9feee0c2f007"
    Public Const InterfaceId As String = "0bbbb2e9-d41d-4be8-94d5-6ded60feb40b"
    Public Const EventsId As String = "09a75b93-b25a-4458-be18-f0ac34bcbe04"

    Private _nome As String
    Private _chaveAnterior As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub DefinirNome(nome As String)
        _nome = Strings.NuloSeVazio(nome)
    End Sub

    <ComVisible(False)>
    Public ReadOnly Property Nome As String
        Get
            Return _nome
        End Get
    End Property

    Public Sub DefinirChaveAnterior(chaveAnterior As String)
        _chaveAnterior = Strings.NuloSeVazio(chaveAnterior)
    End Sub

    <ComVisible(False)>
    Public ReadOnly Property ChaveAnterior As String
        Get
            Return _chaveAnterior
        End Get
    End Property

End Class
