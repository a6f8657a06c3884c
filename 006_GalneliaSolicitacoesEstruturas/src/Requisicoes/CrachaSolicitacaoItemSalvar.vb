' Holds an item ID, the ID of the request it belongs to and an untyped data payload, exposed to
' COM through ComClass. Values are stored as given, with no checks that the IDs exist.
Namespace Requisicoes

    ''' <summary>
    ''' CrachaSolicitacaoItemSalvar
    ''' </summary>
    <ComClass(CrachaSolicitacaoItemSalvar.ClassId, CrachaSolicitacaoItemSalvar.InterfaceId, CrachaSolicitacaoItemSalvar.EventsId)> _
    Public Class CrachaSolicitacaoItemSalvar

        ''' <summary>
        ''' COM identifiers for this class; changing them breaks existing COM clients.
        ''' </summary>
        Public Const ClassId As String = "a8a3a8e7-b2bc-4cf2-a0a6-ec0b9490d6c5"
        Public Const InterfaceId As String = "cfdfd52d-ad3b-4def-b6bb-2f2770c5eabe"
        Public Const EventsId As String = "c5decd62-4ed1-4ef6-ac35-31e7f2fbc69d"


        Private _ID As Integer

        Public Property ID() As Integer
            Get
                Return _ID
            End Get
            Set(ByVal value As Integer)
                _ID = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as given; nothing here checks it against any request.
        ''' </summary>
        Private _SolicitacaoID As Integer

        Public Property SolicitacaoID() As Integer
            Get
                Return _SolicitacaoID
            End Get
            Set(ByVal value As Integer)
                _SolicitacaoID = value
            End Set
        End Property

        ''' <summary>
        ''' Declared Object, so it accepts any value, Nothing included; readers must know the actual
        ''' type to use it, and COM sees it as a Variant.
        ''' </summary>
        Private _Dados As Object

        Public Property Dados() As Object
            Get
                Return _Dados
            End Get
            Set(ByVal value As Object)
                _Dados = value
            End Set
        End Property

    End Class

End Namespace
