' Collects justification names in the order they are added. IncluirJustificativa appends each name
' with no check for duplicates, Nothing or empty text. Justificativas returns the internal list
' itself, not a copy, typed only as an enumeration.
Option Explicit On
Option Strict On

Imports System.Collections
Imports System.Collections.Generic
Imports System.Runtime.InteropServices

<ComClass(JustificativaDTO.ClassId, JustificativaDTO.InterfaceId, JustificativaDTO.EventsId)> _
Public Class JustificativaDTO

    Public Const ClassId As String = "4fe9ad15-1cc8-4900-8249-eb4a77815eac"
    Public Const InterfaceId As String = "ae0244c8-a7b1-4141-8859-2b3f05977d9c"
    Public Const EventsId As String = "85d3bcb3-2053-40fd-9101-7f1460fadc23"

	Private _justificativas As IList(Of String) = New List(Of String)()

    Public Sub New()
        MyBase.New()
    End Sub

	Public Sub IncluirJustificativa(ByVal nome As String)
		_justificativas.Add(nome)
	End Sub
	<ComVisible(False)> _
	Public ReadOnly Property Justificativas() As IEnumerable(Of String)
        Get
            Return _justificativas
        End Get
	End Property
End Class
