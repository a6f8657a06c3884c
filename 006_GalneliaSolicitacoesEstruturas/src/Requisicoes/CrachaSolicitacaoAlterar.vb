' Defines a COM-visible data class holding an integer ID and a user string, so COM clients can
' create it and set its properties.
Imports System.Runtime.InteropServices

Namespace Requisicoes
    <ComClass(CrachaSolicitacaoAlterar.ClassId, CrachaSolicitacaoAlterar.InterfaceId, CrachaSolicitacaoAlterar.EventsId)>
    Public Class CrachaSolicitacaoAlterar
        ''' <summary>
        ''' Fixed GUIDs passed to ComClass; changing them alters the COM registration that existing
        ''' clients use.
        ''' </summary>
        Public Const ClassId As String = "a1286386-dd7a-4b90-a57e-e3b9535044a8"
        Public Const InterfaceId As String = "75713e79-ce54-42d7-a5d8-7c7f5538e78d"
        Public Const EventsId As String = "3165e9da-e0db-4455-ba31-d9b12fdaa7f4"


        Public Property ID As Integer
        Public Property Usuario As String

    End Class
End Namespace
