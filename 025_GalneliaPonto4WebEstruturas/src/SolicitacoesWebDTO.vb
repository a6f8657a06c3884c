' Carries one web request against a time record. It holds whose record is concerned (NumeroFolha)
' and who asked (NumeroFolhaSolicitante), the day concerned and when the request was made. It also
' holds five requested entry/exit pairs with matching original values and per-time notes,
' adjustment and allowance strings, a status, an action kind, a seen flag and a rejection reason.
' Every property is a plain get/set over its own private field, with no validation or
' normalization, so unlike HorarioDTO, empty strings stay empty instead of becoming Nothing.
' Nothing in the class ties the fields to each other, so the caller keeps them consistent.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Runtime.InteropServices

''' <summary>
''' ComClass registers the class with COM under the three GUID constants below; changing any of them
''' gives it a different COM identity.
''' </summary>
<ComClass(SolicitacoesWebDTO.ClassId, SolicitacoesWebDTO.InterfaceId, SolicitacoesWebDTO.EventsId)> _
Public Class SolicitacoesWebDTO

	Public Const ClassId As String = "f8375ef6-2136-42e1-af9b-5b2a6bff0207"
	Public Const InterfaceId As String = "30c9f81e-323a-4689-911b-7df2d4485c2c"
	Public Const EventsId As String = "e922d3c4-0f74-4a13-88e1-f9eba6500a5b"

	''' <summary>
	''' This enum is Byte-backed, with values 0 to 5 in declaration order, so inserting or
	''' reordering members renumbers the existing ones wherever these values are kept as numbers.
	''' </summary>
	Enum TipoAcao As Byte

		<Description("Alteração de Ponto")>
		AlterarPonto

		<Description("Abono Parcial Positivo")>
		AbonoParcial

		<Description("Ajuste Parcial Negativo")>
		AjusteParcialNegativo

		<Description("Inclusão de Sobre Aviso")>
		SobreAvisoIncluir

		<Description("Alteração de Sobre Aviso")>
		SobreAvisoAlterar

		<Description("Exclusão de Sobre Aviso")>
		SobreAvisoExcluir


	End Enum

	''' <summary>
	''' These members have no Description attributes and run from 0 (Solicitado) to 3 (Rejeitado). A
	''' new instance starts as Solicitado because the field defaults to 0.
	''' </summary>
	Enum TipoStatus As Byte
		Solicitado
		Exportado
		Aceito
		Rejeitado
	End Enum

	''' <summary>
	''' Until they are assigned, the Integer fields are 0, the strings Nothing, the dates
	''' DateTime.MinValue, Visto False, and the two enums their first members.
	''' </summary>
	Private _id As Integer
	Private _numeroFolha As String
	Private _data As DateTime
	Private _entrada1 As String
	Private _saida1 As String
	Private _entrada2 As String
	Private _saida2 As String
	Private _entrada3 As String
	Private _saida3 As String
	Private _entrada4 As String
	Private _saida4 As String
	Private _entrada5 As String
	Private _saida5 As String
	Private _ajuste As String
	Private _abono2 As String
	Private _abono3 As String
	Private _abono4 As String
	Private _observacoes As String
	Private _dataSolicitacao As DateTime
	Private _status As TipoStatus
	Private _tipo As TipoAcao
	Private _numeroFolhaSolicitante As String
	Private _visto As Boolean
	Private _motivoRejeicao As String
	Private _entrada1Original As String
	Private _saida1Original As String
	Private _entrada2Original As String
	Private _saida2Original As String
	Private _entrada3Original As String
	Private _saida3Original As String
	Private _entrada4Original As String
	Private _saida4Original As String
	Private _entrada5Original As String
	Private _saida5Original As String
	Private _obsEntrada1 As String
	Private _obsSaida1 As String
	Private _obsEntrada2 As String
	Private _obsSaida2 As String
	Private _obsEntrada3 As String
	Private _obsSaida3 As String
	Private _obsEntrada4 As String
	Private _obsSaida4 As String
	Private _obsEntrada5 As String
	Private _obsSaida5 As String

	Public Sub New()
		MyBase.New()
	End Sub

	''' <summary>
	''' ID stays 0 until it is assigned; the class neither generates nor checks it.
	''' </summary>
	Property ID As Integer

		Get
			Return _id
		End Get
		Set(ByVal value As Integer)
			_id = value
		End Set
	End Property

	''' <summary>
	''' NumeroFolha and NumeroFolhaSolicitante are separate strings, so the record concerned and the
	''' requester can differ; neither one is reduced to digits here.
	''' </summary>
	Property NumeroFolha As String

		Get
			Return _numeroFolha
		End Get
		Set(ByVal value As String)
			_numeroFolha = value
		End Set
	End Property

	Property NumeroFolhaSolicitante As String

		Get
			Return _numeroFolhaSolicitante
		End Get
		Set(ByVal value As String)
			_numeroFolhaSolicitante = value
		End Set
	End Property


	''' <summary>
	''' Data and DataSolicitacao are full DateTime values; nothing here strips the time part or
	''' compares the two.
	''' </summary>
	Property Data As Date

		Get
			Return _data
		End Get
		Set(ByVal value As Date)
			_data = value
		End Set
	End Property

	''' <summary>
	''' Requested times are free text that is never parsed here, so any string, including Nothing or
	''' "", is accepted.
	''' </summary>
	Property Entrada1 As String

		Get
			Return _entrada1
		End Get
		Set(ByVal value As String)
			_entrada1 = value
		End Set
	End Property


	Property Saida1 As String

		Get
			Return _saida1
		End Get
		Set(ByVal value As String)
			_saida1 = value
		End Set
	End Property


	Property Entrada2 As String

		Get
			Return _entrada2
		End Get
		Set(ByVal value As String)
			_entrada2 = value
		End Set
	End Property


	Property Saida2 As String

		Get
			Return _saida2
		End Get
		Set(ByVal value As String)
			_saida2 = value
		End Set
	End Property


	Property Entrada3 As String

		Get
			Return _entrada3
		End Get
		Set(ByVal value As String)
			_entrada3 = value
		End Set
	End Property


	Property Saida3 As String

		Get
			Return _saida3
		End Get
		Set(ByVal value As String)
			_saida3 = value
		End Set
	End Property


	Property Entrada4 As String

		Get
			Return _entrada4
		End Get
		Set(ByVal value As String)
			_entrada4 = value
		End Set
	End Property


	Property Saida4 As String

		Get
			Return _saida4
		End Get
		Set(ByVal value As String)
			_saida4 = value
		End Set
	End Property


	Property Entrada5 As String

		Get
			Return _entrada5
		End Get
		Set(ByVal value As String)
			_entrada5 = value
		End Set
	End Property


	Property Saida5 As String

		Get
			Return _saida5
		End Get
		Set(ByVal value As String)
			_saida5 = value
		End Set
	End Property


	''' <summary>
	''' Ajuste and Abono2 to Abono4 are likewise unparsed strings, kept exactly as assigned.
	''' </summary>
	Public Property Ajuste As String

		Get
			Return _ajuste
		End Get
		Set(ByVal value As String)
			_ajuste = value
		End Set
	End Property


	Public Property Abono2 As String

		Get
			Return _abono2
		End Get
		Set(ByVal value As String)
			_abono2 = value
		End Set
	End Property


	Public Property Abono3 As String

		Get
			Return _abono3
		End Get
		Set(ByVal value As String)
			_abono3 = value
		End Set
	End Property


	Public Property Abono4 As String

		Get
			Return _abono4
		End Get
		Set(ByVal value As String)
			_abono4 = value
		End Set
	End Property


	''' <summary>
	''' Any TipoStatus can be set at any time: the setter does not look at the current status, and
	''' an explicit cast of an out-of-range Byte is accepted too.
	''' </summary>
	Public Property Status As TipoStatus

		Get
			Return _status
		End Get
		Set(ByVal value As TipoStatus)
			_status = value
		End Set
	End Property


	Public Property Observacoes As String

		Get
			Return _observacoes
		End Get
		Set(ByVal value As String)
			_observacoes = value
		End Set
	End Property


	Public Property DataSolicitacao As Date

		Get
			Return _dataSolicitacao
		End Get
		Set(ByVal value As Date)
			_dataSolicitacao = value
		End Set
	End Property


	''' <summary>
	''' Tipo starts as AlterarPonto, value 0, until it is assigned.
	''' </summary>
	Public Property Tipo As TipoAcao

		Get
			Return _tipo
		End Get
		Set(ByVal value As TipoAcao)
			_tipo = value
		End Set
	End Property

	''' <summary>
	''' Visto starts False and changes only when it is assigned.
	''' </summary>
	Property Visto As Boolean

		Get
			Return _visto
		End Get
		Set(ByVal value As Boolean)
			_visto = value
		End Set
	End Property

	''' <summary>
	''' MotivoReijecao reads and writes _motivoRejeicao, and nothing requires Status to be Rejeitado
	''' when it is set.
	''' </summary>
	Property MotivoReijecao As String

		Get
			Return _motivoRejeicao
		End Get
		Set(ByVal value As String)
			_motivoRejeicao = value
		End Set
	End Property

	''' <summary>
	''' The original values live in fields separate from the requested ones, so assigning Entrada1
	''' does not fill or change Entrada1Original, and the reverse holds as well.
	''' </summary>
	Property Entrada1Original As String

		Get
			Return _entrada1Original
		End Get
		Set(ByVal value As String)
			_entrada1Original = value
		End Set
	End Property

	Property Saida1Original As String

		Get
			Return _saida1Original
		End Get
		Set(ByVal value As String)
			_saida1Original = value
		End Set
	End Property

	Property Entrada2Original As String

		Get
			Return _entrada2Original
		End Get
		Set(ByVal value As String)
			_entrada2Original = value
		End Set
	End Property

	Property Saida2Original As String

		Get
			Return _saida2Original
		End Get
		Set(ByVal value As String)
			_saida2Original = value
		End Set
	End Property

	Property Entrada3Original As String

		Get
			Return _entrada3Original
		End Get
		Set(ByVal value As String)
			_entrada3Original = value
		End Set
	End Property

	Property Saida3Original As String

		Get
			Return _saida3Original
		End Get
		Set(ByVal value As String)
			_saida3Original = value
		End Set
	End Property

	Property Entrada4Original As String

		Get
			Return _entrada4Original
		End Get
		Set(ByVal value As String)
			_entrada4Original = value
		End Set
	End Property

	Property Saida4Original As String

		Get
			Return _saida4Original
		End Get
		Set(ByVal value As String)
			_saida4Original = value
		End Set
	End Property

	Property Entrada5Original As String

		Get
			Return _entrada5Original
		End Get
		Set(ByVal value As String)
			_entrada5Original = value
		End Set
	End Property

	Property Saida5Original As String

		Get
			Return _saida5Original
		End Get
		Set(ByVal value As String)
			_saida5Original = value
		End Set
	End Property


	''' <summary>
	''' These hold one note per time slot, independent of the general Observacoes text.
	''' </summary>
	Property ObsEntrada1 As String

		Get
			Return _obsEntrada1
		End Get
		Set(ByVal value As String)
			_obsEntrada1 = value
		End Set
	End Property

	Property ObsSaida1 As String

		Get
			Return _obsSaida1
		End Get
		Set(ByVal value As String)
			_obsSaida1 = value
		End Set
	End Property

	Property ObsEntrada2 As String

		Get
			Return _obsEntrada2
		End Get
		Set(ByVal value As String)
			_obsEntrada2 = value
		End Set
	End Property

	Property ObsSaida2 As String

		Get
			Return _obsSaida2
		End Get
		Set(ByVal value As String)
			_obsSaida2 = value
		End Set
	End Property

	Property ObsEntrada3 As String

		Get
			Return _obsEntrada3
		End Get
		Set(ByVal value As String)
			_obsEntrada3 = value
		End Set
	End Property

	Property ObsSaida3 As String

		Get
			Return _obsSaida3
		End Get
		Set(ByVal value As String)
			_obsSaida3 = value
		End Set
	End Property

	Property ObsEntrada4 As String

		Get
			Return _obsEntrada4
		End Get
		Set(ByVal value As String)
			_obsEntrada4 = value
		End Set
	End Property

	Property ObsSaida4 As String

		Get
			Return _obsSaida4
		End Get
		Set(ByVal value As String)
			_obsSaida4 = value
		End Set
	End Property

	Property ObsEntrada5 As String

		Get
			Return _obsEntrada5
		End Get
		Set(ByVal value As String)
			_obsEntrada5 = value
		End Set
	End Property


	''' <summary>
	''' ObsSaida5 completes the ten per-slot notes, five for entries and five for exits, each a
	''' plain string.
	''' </summary>
	Property ObsSaida5 As String

		Get
			Return _obsSaida5
		End Get
		Set(ByVal value As String)
			_obsSaida5 = value
		End Set
	End Property



End Class
