' Holds the connection, reader, biometric and retry settings for a Garvedex REP device, along with
' lists of id and description pairs that fill the setup screen combos. Device fields are plain
' properties with no checks on them, so every value comes from the caller. ModeloNome and the
' Listar functions build their text from enum values through RetornarDescricaoValorEnum, and most
' of that text also passes through Traducao.Tradutor.Traduzir. Each Listar call builds a new list,
' so callers can change the result without touching shared state.
Imports System.ComponentModel
Imports Galnelia.Comunicacao

''' <summary>
''' Garvedex REP device settings on top of GarvedexBase8xDTO, plus the option lists its setup screens
''' show.
''' </summary>
Public Class GarvedexRepDTO
    Inherits GarvedexBase8xDTO

    ''' <summary>
    ''' Member values run from 0 to 9 with no gaps, and each Description attribute holds the display
    ''' text that ModeloNome returns.
    ''' </summary>
    Public Enum TipoModelo As Byte

        <Description("Rep Prisma")>
        Prisma = 0

        <Description("Primme Ponto")>
        PrimmePonto = 1

        <Description("Prisma Super Fácil")>
        PrismaSF = 2

        <Description("Primme Ponto Super Fácil")>
        PrimmePontoSF = 3

        <Description("Rep Hexa")>
        Hexa = 4

        <Description("Rep Hexa Advanced")>
        HexaAdvanced = 5

        <Description("Rep Prisma Super Fácil Advanced")>
        PrismaSFAdvanced = 6

        <Description("Rep Ponto E Advanced")>
        PontoE = 7

        <Description("Rep Prisma Super Fácil Advanced 671")>
        GarvedexPrismaSFAdvanced671 = 8

        <Description("Rep Hexa Advanced 671")>
        GarvedexHexaAdvanced671 = 9

    End Enum

    Public Property NumeroSerial As String

    Public Property SenhaMenu As String

    Public Property Corte As GarvedexRepConfiguracao.TipoCorte

    Public Property UltimoNSRColetado As Integer

    Public Property ComunicacaoWifi As Boolean

    Public Property Ip As String

    Public Property LeitoraPadrao As GarvedexRepConfiguracao.TipoLeitora

    Public Property ModuloBiometrico As Byte

    Public Property TipoBiometria As TipoBiometria

    Public Property MensagemDisplay As String

    Public Property Usuario As String

    Public Property SenhaUsuario As String

    Public Property ModoRapido As String

    Public Property GravarLogComunicacao As Boolean

    Public Property QuantidadeTentativasConexao As Integer

    Public Property QuantidadeTentativasParaTentarReconexao As Integer

    Public Property TempoEntreTentativasConexao As Integer

    Public Property ModeloEquipamento As TipoModelo

    ''' <summary>
    ''' Recomputed on every read from the current ModeloEquipamento, so it never goes stale when the
    ''' model changes.
    ''' </summary>
    Public ReadOnly Property ModeloNome As String
        Get
            Return RetornarNomeModelo()
        End Get
    End Property

    ''' <summary>
    ''' Always Garvedex, whatever ModeloEquipamento or ComunicacaoWifi hold, and it has no setter.
    ''' </summary>
    Public ReadOnly Property Comunicacao As GarvedexRepConfiguracao.TipoComunicacao
        Get
            Return GarvedexRepConfiguracao.TipoComunicacao.Garvedex
        End Get
    End Property

    ''' <summary>
    ''' The ids are fixed and have gaps: -1 stands for disabled, and the rest are 0, 4, 5, 6 and 7.
    ''' A combo bound to this list can therefore not assume that an item's position equals its id.
    ''' </summary>
    Public Function ListarComboBiometrias() As IEnumerable(Of DadosCombo)

        Return New List(Of DadosCombo) From {
            New DadosCombo() With {
                .Id = -1,
                .Descricao = Traducao.Tradutor.Traduzir("Desativado")
            },
            New DadosCombo() With {
                .Id = 0,
                .Descricao = Traducao.Tradutor.Traduzir("Suprema")
            },
            New DadosCombo() With {
               .Id = 4,
               .Descricao = Traducao.Tradutor.Traduzir("Lumidigm")
            },
            New DadosCombo() With {
               .Id = 5,
               .Descricao = Traducao.Tradutor.Traduzir("B1000")
            },
            New DadosCombo() With {
               .Id = 6,
               .Descricao = Traducao.Tradutor.Traduzir("FPC2020")
            },
            New DadosCombo() With {
               .Id = 7,
               .Descricao = Traducao.Tradutor.Traduzir("Verde")
            }
        }

    End Function

    Public Function ListarTipoCorte() As IEnumerable(Of DadosCombo)

        Dim lista As New List(Of DadosCombo)

        For Each tipo As GarvedexRepConfiguracao.TipoCorte In [Enum].GetValues(GetType(GarvedexRepConfiguracao.TipoCorte))

            ' Each enum member becomes one item, with Id set to its numeric value and its
            ' description run through the translator.
            lista.Add(New DadosCombo() With {.Id = Convert.ToInt32(tipo), .Descricao = Traducao.Tradutor.Traduzir(RetornarDescricaoValorEnum(tipo))})

        Next

        Return lista

    End Function

    Public Function ListarTipoComunicacao() As IEnumerable(Of DadosCombo)

        Dim lista As New List(Of DadosCombo)

        For Each tipo As GarvedexRepConfiguracao.TipoComunicacao In [Enum].GetValues(GetType(GarvedexRepConfiguracao.TipoComunicacao))
            ' Unlike the other lists, these descriptions are not passed to the translator, so they
            ' show as RetornarDescricaoValorEnum returns them.
            lista.Add(New DadosCombo() With {.Id = Convert.ToInt32(tipo), .Descricao = RetornarDescricaoValorEnum(tipo)})
        Next

        Return lista

    End Function

    Public Function ListarTipoLeitoras() As IEnumerable(Of DadosCombo)

        Dim lista As New List(Of DadosCombo)

        ' GetValues yields one entry for each declared member, so two members that share a value
        ' would give duplicate combo rows. Distinct keeps just one row for each value.
        For Each tipo As GarvedexRepConfiguracao.TipoLeitora In [Enum].GetValues(GetType(GarvedexRepConfiguracao.TipoLeitora)).Cast(Of GarvedexRepConfiguracao.TipoLeitora).Distinct()
            lista.Add(New DadosCombo() With {.Id = Convert.ToInt32(tipo), .Descricao = TraduzirTipoLeitora(tipo)})
        Next

        Return lista

    End Function

    ''' <summary>
    ''' Wiegand and Abatrack II are returned as fixed, untranslated text. Any value without its own
    ''' case, including values added to the enum later, falls to the translated "Nenhum".
    ''' </summary>
    Private Function TraduzirTipoLeitora(tipo As GarvedexRepConfiguracao.TipoLeitora) As String

        Select Case tipo

            Case GarvedexRepConfiguracao.TipoLeitora.CodigoBarras

                Return Traducao.Tradutor.Traduzir("Código de Barras")

            Case GarvedexRepConfiguracao.TipoLeitora.Mista

                ' The label is joined from three separately translated words with spaces between
                ' them, so each word must exist in the translator on its own.
                Return $"{Traducao.Tradutor.Traduzir("Proximidade")} {Traducao.Tradutor.Traduzir("e")} {Traducao.Tradutor.Traduzir("Barras")}"

            Case GarvedexRepConfiguracao.TipoLeitora.Wiegand

                Return "Wiegand"

            Case GarvedexRepConfiguracao.TipoLeitora.AbaTrack

                Return "Abatrack II"
            Case Else

                Return Traducao.Tradutor.Traduzir("Nenhum")

        End Select

    End Function

    Private Function RetornarNomeModelo() As String

        ' The result is not passed to the translator, unlike most of the combo text.
        Return RetornarDescricaoValorEnum(ModeloEquipamento)

    End Function

End Class
