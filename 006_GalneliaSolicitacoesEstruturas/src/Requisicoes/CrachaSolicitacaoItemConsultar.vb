' Holds the details of one item returned by a query: an integer ID, an identifier string and name,
' company, function and department text. It is a COM-visible holder whose properties store values
' unchanged, with no validation or link to other objects; strings start as Nothing and the ID as
' 0.
Namespace Requisicoes

    ''' <summary>
    ''' CrachaSolicitacaoItemConsultar
    ''' </summary>
    <ComClass(CrachaSolicitacaoItemConsultar.ClassId, CrachaSolicitacaoItemConsultar.InterfaceId, CrachaSolicitacaoItemConsultar.EventsId)> _
    Public Class CrachaSolicitacaoItemConsultar

        ''' <summary>
        ''' COM identifiers for this class and its interfaces; COM clients bind to them, so they
        ''' must not change or collide with the other classes'.
        ''' </summary>
        Public Const ClassId As String = "136d06b3-1f0c-400a-9886-36c7f7e6b103"
        Public Const InterfaceId As String = "f81a3255-dc33-4c9f-bdcb-4608f55775bb"
        Public Const EventsId As String = "1ddfa2ec-19aa-47fb-aaa9-efa160e9f4a5"


        ''' <summary>
        ''' Zero until set, so an unset item cannot be told apart from an item whose ID is 0.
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

        ''' <summary>
        ''' Kept as a String, so leading zeros and any non-digit characters survive unchanged.
        ''' </summary>
        Private _NIdentificador As String

        Public Property NIdentificador() As String
            Get
                Return _NIdentificador
            End Get
            Set(ByVal value As String)
                _NIdentificador = value
            End Set
        End Property

        Private _Nome As String

        Public Property Nome() As String
            Get
                Return _Nome
            End Get
            Set(ByVal value As String)
                _Nome = value
            End Set
        End Property

        ''' <summary>
        ''' A single text value here, unlike the separate document and country fields of
        ''' CrachaSolicitacaoIncluir.
        ''' </summary>
        Private _Empresa As String

        Public Property Empresa() As String
            Get
                Return _Empresa
            End Get
            Set(ByVal value As String)
                _Empresa = value
            End Set
        End Property

        Private _Funcao As String

        Public Property Funcao() As String
            Get
                Return _Funcao
            End Get
            Set(ByVal value As String)
                _Funcao = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other strings, returns Nothing if never set, so readers should handle that
        ''' case.
        ''' </summary>
        Private _Departamento As String

        Public Property Departamento() As String
            Get
                Return _Departamento
            End Get
            Set(ByVal value As String)
                _Departamento = value
            End Set
        End Property

    End Class

End Namespace
