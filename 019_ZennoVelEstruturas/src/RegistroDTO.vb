Imports System.ComponentModel
Imports Galnelia.Comunicacao
Imports ZennoVel.Traducao

Public Class RegistroDTO

#Region "Enum"

    ''' <summary>
    ''' The Description text of each member is what SentidoDescricao hands to the translator.
    ''' Renaming a Description changes the translated text shown.
    ''' </summary>
    Public Enum Sentidos As Byte
        ''' <summary>
        ''' Registro
        ''' </summary>
        <Description("Registro")>
        Registro = 0

        ''' <summary>
        ''' Entrada
        ''' </summary>
        <Description("Entrada")>
        Entrada = 1

        ''' <summary>
        ''' Saída
        ''' </summary>
        <Description("Saída")>
        Saida = 2
    End Enum

    ''' <summary>
    ''' Same rule as Sentidos: TipoDescricao translates the Description text, so edit these
    ''' strings with care.
    ''' </summary>
    Public Enum TipoAcesso As Byte
        ''' <summary>
        ''' Liberado
        ''' </summary>
        <Description("Liberado")>
        Liberado = 0

        ''' <summary>
        ''' Negado
        ''' </summary>
        <Description("Negado")>
        Negado = 1

        ''' <summary>
        ''' Negado por bloqueio de pessoa
        ''' </summary>
        <Description("Negado por bloqueio de pessoa")>
        NegadoPorBloqueioPessoa = 2

        ''' <summary>
        ''' Negado por horário
        ''' </summary>
        <Description("Negado por horário")>
        NegadoPorHorario = 3
    End Enum

#End Region

#Region "Propriedades"

    Public Property Id As Int32
    ''' <summary>
    ''' Nullable, so a record may carry no NSR.
    ''' </summary>
    Public Property Nsr As Integer?

    ''' <summary>
    ''' DataHora de coletamento do registro
    ''' </summary>
    Public Property DataHora As Date
    Public Property Matricula As String
    Public Property Pis As String
    Public Property Cpf As String

    ''' <summary>
    ''' Indicação exibida na tela após uma leitura
    ''' </summary>
    Public Property Sentido As Sentidos

    ''' <summary>
    ''' Tipo de acesso exibido na tela do equipamento
    ''' </summary>
    Public Property Tipo As TipoAcesso

    Public Property Equipamento As String

    ''' <summary>
    ''' Código do equipamento
    ''' </summary>
    Public Property EquipamentoId As Integer
    Public Property Pessoa As String

    ''' <summary>
    ''' Motivo pelo qual a pessoa foi negada
    ''' </summary>
    Public Property TipoEvento As DadosRegistroOffline.TipoEventoRegistro

    ''' <summary>
    ''' Nullable, so a record may carry no offset, as distinct from an offset of zero.
    ''' </summary>
    Public Property FusoHorarioMinutos As Integer?

    Public Property CRC As String

#End Region

#Region "Propriedades Calculadas"

    Public ReadOnly Property SentidoDescricao As String
        Get
            ' Returns the translation of an empty string when the member has no Description.
            Return Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(Sentido))
        End Get
    End Property

    Public ReadOnly Property TipoDescricao As String
        Get
            ' Recomputed on every read from Tipo.
            Return Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(Tipo))
        End Get
    End Property

#End Region

End Class
