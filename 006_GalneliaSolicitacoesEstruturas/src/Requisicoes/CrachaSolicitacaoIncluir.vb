' Holds a company's document and country, a timestamp, a system code and a user name, with no ID
' field, so it carries no record identifier. It is a COM-visible holder like the other request
' classes, and each property stores its value unchanged with no validation.
Namespace Requisicoes

    ''' <summary>
    ''' CrachaSolicitacaoIncluir
    ''' </summary>
    <ComClass(CrachaSolicitacaoIncluir.ClassId, CrachaSolicitacaoIncluir.InterfaceId, CrachaSolicitacaoIncluir.EventsId)> _
    Public Class CrachaSolicitacaoIncluir

        ''' <summary>
        ''' COM registration identifiers for this class; they differ from those of the other request
        ''' classes and must stay unique among them.
        ''' </summary>
        Public Const ClassId As String = "ca882517-f965-45eb-9e67-244eb93e7740"
        Public Const InterfaceId As String = "91f9c476-ff4b-48d9-8c30-be022446a3ab"
        Public Const EventsId As String = "357236eb-babc-46ce-93e6-d27d16167b7f"


        ''' <summary>
        ''' Starts as Nothing; neither format nor length is checked here, and the country is held
        ''' apart in EmpresaPais.
        ''' </summary>
        Private _EmpresaDocumento As String

        Public Property EmpresaDocumento() As String
            Get
                Return _EmpresaDocumento
            End Get
            Set(ByVal value As String)
                _EmpresaDocumento = value
            End Set
        End Property

        Private _EmpresaPais As String

        Public Property EmpresaPais() As String
            Get
                Return _EmpresaPais
            End Get
            Set(ByVal value As String)
                _EmpresaPais = value
            End Set
        End Property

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
        ''' Integer, not an enum, so any code is stored as given.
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

        Private _Usuario As String

        Public Property Usuario() As String
            Get
                Return _Usuario
            End Get
            Set(ByVal value As String)
                _Usuario = value
            End Set
        End Property

    End Class

End Namespace
