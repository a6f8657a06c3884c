' Carries company text fields and an integer clock adjustment. COM callers write them through the
' Definir methods and .NET code reads them through properties hidden from COM. Every text setter
' passes its argument through NuloSeVazio before storing it, while the integer is kept as given.
Imports System.Runtime.InteropServices

<ComClass(EmpresaDTO.ClassId, EmpresaDTO.InterfaceId, EmpresaDTO.EventsId)>
Public Class EmpresaDTO

    Public Const ClassId As String = "a174804c-3cea-4642-a8b5-edc73502b967"
    Public Const InterfaceId As String = "564d7fdb-991c-4fd4-b2d5-bd8a9d36d5e1"
    Public Const EventsId As String = "4c00fe19-5b72-4181-b336-ff8ab6a43956"

    Private _nome As String
    Private _cnpj As String
    Private _inscricao As String
    Private _cartaoResponsavelNome As String
    Private _cartaoResponsavelCargo As String
    Private _chaveAnterior As String
    ''' <summary>
    ''' Stays 0 until DefinirAjusteRelogio is called; any Integer, negative included, is stored
    ''' without a range check.
    ''' </summary>
    Private _ajusteRelogio As Integer

    Public Sub DefinirNome(nome As String)
        _nome = NuloSeVazio(nome)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property Nome As String
        Get
            Return _nome
        End Get
    End Property

    ''' <summary>
    ''' The value returned by NuloSeVazio is stored with no format or check-digit validation in this
    ''' class.
    ''' </summary>
    Public Sub DefinirCnpj(cnpj As String)
        _cnpj = NuloSeVazio(cnpj)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property Cnpj As String
        Get
            Return _cnpj
        End Get
    End Property

    Public Sub DefinirInscricao(inscricao As String)
        _inscricao = NuloSeVazio(inscricao)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property Inscricao As String
        Get
            Return _inscricao
        End Get
    End Property

    Public Sub DefinirCartaoResponsavelNome(cartaoResponsavelNome As String)
        _cartaoResponsavelNome = NuloSeVazio(cartaoResponsavelNome)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property CartaoResponsavelNome As String
        Get
            Return _cartaoResponsavelNome
        End Get
    End Property

    Public Sub DefinirCartaoResponsavelCargo(cartaoResponsavelCargo As String)
        _cartaoResponsavelCargo = NuloSeVazio(cartaoResponsavelCargo)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property CartaoResponsavelCargo As String
        Get
            Return _cartaoResponsavelCargo
        End Get
    End Property

    Public Sub DefinirChaveAnterior(chaveAnterior As String)
        _chaveAnterior = NuloSeVazio(chaveAnterior)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property ChaveAnterior As String
        Get
            Return _chaveAnterior
        End Get
    End Property

    Public Sub DefinirAjusteRelogio(ajusteRelogio As Integer)
        _ajusteRelogio = ajusteRelogio
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property AjusteRelogio As Integer
        Get
            Return _ajusteRelogio
        End Get
    End Property

End Class
