' Plain data holder for one request record: each property reads and writes its own private field
' with no checks, so values pass through exactly as set and unset fields keep their type defaults.
' The ComClass attribute exposes the class and its properties to COM clients as well as .NET code.
' Instances share no state and need no particular order of calls.
Namespace Requisicoes

    ''' <summary>
    ''' CrachaSolicitacaoConsultar
    ''' </summary>
    <ComClass(CrachaSolicitacaoConsultar.ClassId, CrachaSolicitacaoConsultar.InterfaceId, CrachaSolicitacaoConsultar.EventsId)> _
    Public Class CrachaSolicitacaoConsultar

        ''' <summary>
        ''' Identifiers COM uses for the class, its interface and its events interface; clients bind
        ''' to these, so changing any of them means existing clients no longer find the class.
        ''' </summary>
        Public Const ClassId As String = "a402c829-5abc-4446-9dc9-0397bfa305a5"
        Public Const InterfaceId As String = "daef2a5f-bca1-4512-b37b-8c27786545e1"
        Public Const EventsId As String = "f54e619d-610f-4403-8de0-3d74e7cd8aec"


        ''' <summary>
        ''' Starts at 0, and nothing here tells an unset ID apart from a real 0.
        ''' </summary>
        Private _ID As Integer

        Public Property ID() As Integer
            Get
                Return _ID
            End Get
            Set(ByVal value As Integer)
                _ID = value
            End Set
        End Property

        Private _Revenda As String

        Public Property Revenda() As String
            Get
                Return _Revenda
            End Get
            Set(ByVal value As String)
                _Revenda = value
            End Set
        End Property

        ''' <summary>
        ''' A plain Integer rather than an enum, so any number is stored as given and none is
        ''' checked against a list of allowed codes.
        ''' </summary>
        Private _Sistema As Integer

        Public Property Sistema() As Integer
            Get
                Return _Sistema
            End Get
            Set(ByVal value As Integer)
                _Sistema = value
            End Set
        End Property

        ''' <summary>
        ''' Unset, this and Previsao stay at Date.MinValue, the Date default.
        ''' </summary>
        Private _DataHora As Date

        Public Property DataHora() As Date
            Get
                Return _DataHora
            End Get
            Set(ByVal value As Date)
                _DataHora = value
            End Set
        End Property

        ''' <summary>
        ''' Any Integer is accepted, negatives and 0 included.
        ''' </summary>
        Private _Quantidade As Integer

        Public Property Quantidade() As Integer
            Get
                Return _Quantidade
            End Get
            Set(ByVal value As Integer)
                _Quantidade = value
            End Set
        End Property

        ''' <summary>
        ''' An unset instance reads 0, which is Aberto in TipoSituacaoSolicitacaoCracha, so a fresh
        ''' object looks open; because enums are not range-checked, a Byte outside 0 to 3 can still
        ''' be stored.
        ''' </summary>
        Private _Situacao As Galnelia.Solicitacoes.Estruturas.Dados.TipoSituacaoSolicitacaoCracha

        Public Property Situacao() As Galnelia.Solicitacoes.Estruturas.Dados.TipoSituacaoSolicitacaoCracha
            Get
                Return _Situacao
            End Get
            Set(ByVal value As Galnelia.Solicitacoes.Estruturas.Dados.TipoSituacaoSolicitacaoCracha)
                _Situacao = value
            End Set
        End Property

        Private _Usuario As String

        Public Property Usuario() As String
            Get
                Return _Usuario
            End Get
            Set(ByVal value As String)
                _Usuario = value
            End Set
        End Property

        Private _Previsao As Date

        Public Property Previsao() As Date
            Get
                Return _Previsao
            End Get
            Set(ByVal value As Date)
                _Previsao = value
            End Set
        End Property

    End Class

End Namespace
