' Holds one work schedule: a number, a name, a previous key, and for each of the seven days up to
' five entry and five exit time strings, plus an extra flag and a day-off flag. Callers fill it
' through the Definir methods, which take a day from 1 to 7 and store it at index day minus 1.
' They read it back through the matching properties, which use the same 1-based day. The text
' setters pass every string through Strings.NuloSeVazio, so a slot never filled and a slot given
' "" both read back as Nothing.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

''' <summary>
''' ComClass exposes the class to COM, using the three GUID constants below as its class, interface
''' and events identities; changing any of them gives the class a different COM identity.
''' </summary>
<ComClass(HorarioDTO.ClassId, HorarioDTO.InterfaceId, HorarioDTO.EventsId)> _
Public Class HorarioDTO

    Public Const ClassId As String = "d3eec86c-7bfa-4b78-a56b-8a0cbcf626e3"
    Public Const InterfaceId As String = "d44b9016-6f35-44ff-aa78-b6ebce1cab80"
    Public Const EventsId As String = "34e8e9b1-a37a-4334-863f-d195973bfaf7"

	Private _numero As Integer
    Private _nome As String
    ''' <summary>
    ''' Each array is declared with upper bound 6, so it has seven slots, indices 0 to 6, one for
    ''' each day 1 to 7; string slots start as Nothing and Boolean slots start as False.
    ''' </summary>
    Private _entradas1(6) As String
    Private _entradas2(6) As String
    Private _entradas3(6) As String
    Private _entradas4(6) As String
    Private _entradas5(6) As String
    Private _saidas1(6) As String
    Private _saidas2(6) As String
    Private _saidas3(6) As String
    Private _saidas4(6) As String
    Private _saidas5(6) As String
    Private _extra(6) As Boolean
    Private _folga(6) As Boolean
    Private _chaveAnterior As String

    Public Sub New()
        MyBase.New()
    End Sub

	''' <summary>
	''' Properties marked ComVisible(False) are left out of the COM interface, so a COM client can
	''' set number, name and previous key through the Definir methods but cannot read them back
	''' through that interface.
	''' </summary>
	Public Sub DefinirNumero(ByVal numero As Integer)
		_numero = numero
	End Sub
	<ComVisible(False)> _
	Public ReadOnly Property Numero() As Integer
        Get
            Return _numero
        End Get
	End Property
	Public Sub DefinirNome(ByVal nome As String)
		_nome = Strings.NuloSeVazio(nome)
	End Sub
	<ComVisible(False)> _
	Public ReadOnly Property Nome() As String
        Get
            Return _nome
        End Get
	End Property
	Public Sub DefinirEntrada1(ByVal diaSemana As Byte, ByVal valor As String)
		' The Byte day is widened to Integer before the subtraction, so day 0 gives index -1 and
		' any day above 7 goes past the bound; both throw IndexOutOfRangeException rather than
		' being clamped. Example: day 1 lands in slot 0 and day 7 in slot 6.
		_entradas1(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirEntrada2(ByVal diaSemana As Byte, ByVal valor As String)
		_entradas2(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirEntrada3(ByVal diaSemana As Byte, ByVal valor As String)
		_entradas3(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirEntrada4(ByVal diaSemana As Byte, ByVal valor As String)
		_entradas4(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirEntrada5(ByVal diaSemana As Byte, ByVal valor As String)
		_entradas5(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirSaida1(ByVal diaSemana As Byte, ByVal valor As String)
		_saidas1(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirSaida2(ByVal diaSemana As Byte, ByVal valor As String)
		_saidas2(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirSaida3(ByVal diaSemana As Byte, ByVal valor As String)
		_saidas3(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirSaida4(ByVal diaSemana As Byte, ByVal valor As String)
		_saidas4(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirSaida5(ByVal diaSemana As Byte, ByVal valor As String)
		_saidas5(diaSemana - 1) = Strings.NuloSeVazio(valor)
	End Sub
	Public Sub DefinirExtra(ByVal diaSemana As Byte, ByVal valor As Boolean)
		' The flags are stored exactly as given, and nothing links the two of them, so extra and
		' day-off can both be True for the same day.
		_extra(diaSemana - 1) = valor
	End Sub
	Public Sub DefinirFolga(ByVal diaSemana As Byte, ByVal valor As Boolean)
		_folga(diaSemana - 1) = valor
	End Sub
	<ComVisible(False)> _
	Default Public ReadOnly Property Entrada1(ByVal diaSemana As Integer) As String
        Get
            Return _entradas1(diaSemana - 1)
        End Get
	End Property
	''' <summary>
	''' The getters take an Integer rather than a Byte but use the same 1-based mapping as the
	''' setters, so any value outside 1 to 7 throws.
	''' </summary>
	Public ReadOnly Property Entrada2(ByVal diaSemana As Integer) As String
        Get
            Return _entradas2(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Entrada3(ByVal diaSemana As Integer) As String
        Get
            Return _entradas3(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Entrada4(ByVal diaSemana As Integer) As String
        Get
            Return _entradas4(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Entrada5(ByVal diaSemana As Integer) As String
        Get
            Return _entradas5(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Saida1(ByVal diaSemana As Integer) As String
        Get
            Return _saidas1(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Saida2(ByVal diaSemana As Integer) As String
        Get
            Return _saidas2(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Saida3(ByVal diaSemana As Integer) As String
        Get
            Return _saidas3(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Saida4(ByVal diaSemana As Integer) As String
        Get
            Return _saidas4(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Saida5(ByVal diaSemana As Integer) As String
        Get
            Return _saidas5(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Extra(ByVal diaSemana As Integer) As Boolean
        Get
            Return _extra(diaSemana - 1)
        End Get
	End Property

	Public ReadOnly Property Folga(ByVal diaSemana As Integer) As Boolean
        Get
            Return _folga(diaSemana - 1)
        End Get
	End Property
    Public Sub DefinirChaveAnterior(ByVal chaveAnterior As String)
        ' Like the other text setters, this one stores an empty key as Nothing.
        _chaveAnterior = Strings.NuloSeVazio(chaveAnterior)
    End Sub
    <ComVisible(False)> _
    Public ReadOnly Property ChaveAnterior() As String
        Get
            Return _chaveAnterior
        End Get
    End Property
End Class
