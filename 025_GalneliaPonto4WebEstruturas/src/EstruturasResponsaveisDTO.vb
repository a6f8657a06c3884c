' Maps structure codes to lists of responsibles' folha numbers, plus the LimparResponsaveis flag.
' COM callers fill it and .NET code reads it through properties hidden from COM.
Imports System.Runtime.InteropServices

<ComClass(EstruturasResponsaveisDTO.ClassId, EstruturasResponsaveisDTO.InterfaceId, EstruturasResponsaveisDTO.EventsId)>
Public Class EstruturasResponsaveisDTO

    Public Const ClassId As String = "5c5a702e-73bf-413c-a6dc-fae9a8274190"
    Public Const InterfaceId As String = "2b764553-4487-4966-90b2-8d5feb418066"
    Public Const EventsId As String = "b54a0150-b10c-426d-bc55-7c4ea2d6245d"

    Private _estruturasResponsaveis As IDictionary(Of String, ICollection(Of String)) = New Dictionary(Of String, ICollection(Of String))
    Private _limparResponsaveis As Boolean

    ''' <summary>
    ''' Adding a code already present does nothing and keeps its list, so a structure can be
    ''' registered with an empty list and given responsibles later. Dictionary throws
    ''' ArgumentNullException for a Nothing code.
    ''' </summary>
    Public Sub AdicionarEstrutura(estruturaCodigo As String)
        If Not _estruturasResponsaveis.ContainsKey(estruturaCodigo) Then
            _estruturasResponsaveis(estruturaCodigo) = New List(Of String)
        End If
    End Sub
    ''' <summary>
    ''' Creates the entry first if needed, so the indexer below never misses; the same responsible
    ''' added twice appears twice in the list.
    ''' </summary>
    Public Sub AdicionarEstruturaResponsavel(estruturaCodigo As String, responsavelNroFolha As String)
        Me.AdicionarEstrutura(estruturaCodigo)
        _estruturasResponsaveis(estruturaCodigo).Add(responsavelNroFolha)
    End Sub
    Public Sub DefinirLimparResponsaveis(limparResponsaveis As Boolean)
        _limparResponsaveis = limparResponsaveis
    End Sub

    <ComVisible(False)>
    Public ReadOnly Property LimparResponsaveis As Boolean
        Get
            Return _limparResponsaveis
        End Get
    End Property
    <ComVisible(False)>
    Public ReadOnly Property EstruturasResponsaveis As IDictionary(Of String, ICollection(Of String))
        Get
            Return _estruturasResponsaveis
        End Get
    End Property

End Class
