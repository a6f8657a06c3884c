' Carries one structure record made of a previous key, code, description, structure code and
' level. COM callers set it through the Definir methods and .NET code reads it through properties
' hidden from COM.
Imports System.Runtime.InteropServices

<ComClass(EstruturaDTO.ClassId, EstruturaDTO.InterfaceId, EstruturaDTO.EventsId)>
Public Class EstruturaDTO

    Public Const ClassId As String = "d3c0d402-cfda-4b51-8426-6898370a324f"
    Public Const InterfaceId As String = "65b1242c-8868-4d3e-b3d9-bca22d748173"
    Public Const EventsId As String = "f5ed9b98-595c-4a9b-864e-03b546ca32e3"

    Private _chaveAnterior As String
    Private _codigo As String
    Private _descricao As String
    Private _codigoEstrutura As String
    Private _nivel As Integer

    ''' <summary>
    ''' Only the previous key passes through NuloSeVazio; code, description and structure code below
    ''' are stored exactly as given, so whatever text a caller sends is what a reader gets back.
    ''' </summary>
    Public Sub DefinirChaveAnterior(chaveAnterior As String)
        _chaveAnterior = NuloSeVazio(chaveAnterior)
    End Sub
    Public Sub DefinirCodigo(codigo As String)
        _codigo = codigo
    End Sub
    Public Sub DefinirDescricao(descricao As String)
        _descricao = descricao
    End Sub
    Public Sub DefinirCodigoEstrutura(codigoEstrutura As String)
        _codigoEstrutura = codigoEstrutura
    End Sub
    ''' <summary>
    ''' Nivel stays 0 until set, and any Integer is accepted without a range check.
    ''' </summary>
    Public Sub DefinirNivel(nivel As Integer)
        _nivel = nivel
    End Sub

    <ComVisible(False)>
    Public ReadOnly Property ChaveAnterior As String
        Get
            Return _chaveAnterior
        End Get
    End Property
    <ComVisible(False)>
    Public ReadOnly Property Codigo As String
        Get
            Return _codigo
        End Get
    End Property
    <ComVisible(False)>
    Public ReadOnly Property Descricao As String
        Get
            Return _descricao
        End Get
    End Property
    <ComVisible(False)>
    Public ReadOnly Property CodigoEstrutura As String
        Get
            Return _codigoEstrutura
        End Get
    End Property
    <ComVisible(False)>
    Public ReadOnly Property Nivel As Integer
        Get
            Return _nivel
        End Get
    End Property

End Class
