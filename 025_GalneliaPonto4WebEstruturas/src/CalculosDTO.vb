' Collects a calculation grid for one employee and period. COM callers fill it through the Definir
' and Adicionar methods, and .NET code reads it back through read-only properties that are hidden
' from COM. The grid holds column names with a Boolean flag each, one row per date with parallel
' value and colour lists, and a separate parallel list of column totals with their colours.
' Nothing ties a value to a column name except its position in each list.
Imports System.Runtime.InteropServices

''' <summary>
''' The three GUID constants give the COM class, interface and events identities; changing them
''' makes COM clients see a different registered type.
''' </summary>
<ComClass(CalculosDTO.ClassId, CalculosDTO.InterfaceId, CalculosDTO.EventsId)>
Public Class CalculosDTO

    Public Const ClassId As String = "65543e1e-b257-41a2-8c8f-aef43f4bec14"
    Public Const InterfaceId As String = "cda85e87-240c-45ca-a8ad-8d8b0887489d"
    Public Const EventsId As String = "bb928993-5e67-4ac0-b20f-11be95ee9ad3"

    Private _funcionarioNumeroFolha As String
    Private _periodoNome As String
    Private _periodoDataInicio As DateTime
    Private _periodoDataFim As DateTime
    Private _nomesColunas As IList(Of String)
    ''' <summary>
    ''' Keyed by column name; the Boolean is the ehInvisivel flag passed to AdicionarNomeColuna.
    ''' </summary>
    Private _colunas As IDictionary(Of String, Boolean) = New Dictionary(Of String, Boolean)
    ''' <summary>
    ''' Rows keep the order in which AdicionarValorLinha first saw each date.
    ''' </summary>
    Private _linhas As IList(Of CalculoLinha) = New List(Of CalculoLinha)
    ''' <summary>
    ''' _total and _coresTotal are only filled together by AdicionarTotalColuna, so index i in one
    ''' matches index i in the other.
    ''' </summary>
    Private _total As IList(Of String) = New List(Of String)
    Private _coresTotal As IList(Of Byte) = New List(Of Byte)


    Public Sub DefinirFuncionarioNumeroFolha(numeroFolha As String)
        _funcionarioNumeroFolha = NuloSeVazio(numeroFolha)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property FuncionarioNumeroFolha As String
        Get
            Return _funcionarioNumeroFolha
        End Get
    End Property

    Public Sub DefinirPeriodoNome(periodoNome As String)
        _periodoNome = NuloSeVazio(periodoNome)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property PeriodoNome As String
        Get
            Return _periodoNome
        End Get
    End Property

    Public Sub DefinirPeriodoDataInicio(periodoDataInicio As Date)
        _periodoDataInicio = periodoDataInicio
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property PeriodoDataInicio As Date
        Get
            Return _periodoDataInicio
        End Get
    End Property

    Public Sub DefinirPeriodoDataFim(periodoDataFim As Date)
        _periodoDataFim = periodoDataFim
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property PeriodoDataFim As Date
        Get
            Return _periodoDataFim
        End Get
    End Property

    Public Sub AdicionarNomeColuna(nomeColuna As String, ehInvisivel As Boolean)
        ' Dictionary.Add throws ArgumentException when the same column name is added twice and
        ' ArgumentNullException for a Nothing name.
        _colunas.Add(nomeColuna, ehInvisivel)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property Colunas As IDictionary(Of String, Boolean)
        Get
            Return _colunas
        End Get
    End Property

    ''' <summary>
    ''' Finds or creates the row for the date, then appends value and colour in the same call so
    ''' Valores(i) and Cores(i) describe the same cell. For example, calls for 1 Jan, 2 Jan, then 1
    ''' Jan again give two rows, the first holding two values and two colours.
    ''' </summary>
    Public Sub AdicionarValorLinha(data As Date, valor As String, cor As Byte)
        Dim linhaCalculo = RetornarLinhaCalculo(data)
        linhaCalculo.Valores.Add(NuloSeVazio(valor))
        linhaCalculo.Cores.Add(cor)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property Linhas As IEnumerable(Of CalculoLinha)
        Get
            Return _linhas
        End Get
    End Property
    ''' <summary>
    ''' Linear search using exact Date equality with the time of day included, so 1 Jan 00:00 and 1
    ''' Jan 08:00 land in different rows; a miss appends a new empty row at the end of _linhas and
    ''' returns it.
    ''' </summary>
    Private Function RetornarLinhaCalculo(data As Date) As CalculoLinha
        For Each linha In _linhas
            If linha.Data = data Then Return linha
        Next

        Dim novaLinha = New CalculoLinha(data)
        _linhas.Add(novaLinha)

        Return novaLinha
    End Function
    <ComVisible(False)>
    Public Class CalculoLinha
        Public Property Data As Date
        Public Property Valores As IList(Of String)
        Public Property Cores As IList(Of Byte)

        Public Sub New(data As Date)
            Me.Data = data
            Me.Valores = New List(Of String)
            Me.Cores = New List(Of Byte)
        End Sub
    End Class

    Public Sub AdicionarTotalColuna(total As String, cor As Byte)
        _total.Add(NuloSeVazio(total))
        _coresTotal.Add(cor)
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property TotalColunas As IEnumerable(Of String)
        Get
            Return _total
        End Get
    End Property
    <ComVisible(False)>
    Public ReadOnly Property CoresTotal As IEnumerable(Of Byte)
        Get
            Return _coresTotal
        End Get
    End Property

    <ComVisible(False)>
    Public Enum TipoCor As Byte
        <System.ComponentModel.Description("Black")>
        Preto
        <System.ComponentModel.Description("Blue")>
        Azul
        <System.ComponentModel.Description("Red")>
        Vermelho
        <System.ComponentModel.Description("Green")>
        Verde
    End Enum

End Class
