' Holds the connection, credential and configuration values of one device, with read-only
' properties that derive display names for its model and biometric type. The six Listar methods
' follow one pattern. Each walks a nested enum with Enum.GetValues and returns a fresh list of
' DadosCombo. In that list, Id is the member's numeric value and Descricao is the helper-produced
' text run through Traducao.Tradutor.Traduzir. None of these methods changes the object's state.
Imports System.ComponentModel
Imports Galnelia.Comunicacao

Public Class WatchCommDTO

    Public Property NumeroSerial As String

    Public Property Modelo As TipoModelo

    Public Property VersaoFirmware As String

    Public Property Porta As Integer

    Public Property RsaChave As String

    Public Property RsaExpoente As String

    Public Property Cpf As String

    Public Property Usuario As String

    Public Property Senha As String

    Public Property HabilitarHorarioVerao As Boolean

    Public Property VeraoInicio As Date

    Public Property VeraoFim As Date

    Public Property Avanco As TipoAvanco

    Public Property Corte As TipoCorte

    Public Property HabilitarTeclado As Boolean

    Public Property TecladoCodigo As TipoCredencial

    Public Property TecladoAutenticacao As TipoAutenticacao

    Public Property HabilitarCracha As Boolean

    Public Property CrachaCodigo As TipoCredencial

    Public Property CrachaAutenticacao As TipoAutenticacao

    Public Property TipoBiometria As TipoBiometria

    Public Property TipoAutenticacaoBiometria As TipoAutenticacaoBio

    Public Property HabilitarBiometria1N As Boolean

    Public Property AutenticacaoBiometria1N As TipoAutenticacaoBio1N

    Public Property UltimoNSRLido As Integer

    Public Property NsrMrp As String

    Public Property DataMrp As DateTime

    ''' <summary>
    ''' Recomputed on every read from the current Modelo, with no backing field, so it follows later
    ''' changes to Modelo.
    ''' </summary>
    Public ReadOnly Property ModeloNome As String
        Get
            Return RetornarNomeModelo()
        End Get
    End Property

    Public ReadOnly Property BiometriaNome As String
        Get
            Return RetornarNomeBiometria()
        End Get
    End Property

    Private Function RetornarNomeModelo() As String
        ' Unlike the Listar methods, the result is not passed through the translator here.
        Return ModuloGeral.RetornarDescricaoValorEnum(Modelo)
    End Function

    Private Function RetornarNomeBiometria() As String

        ' Only Suprema and Sagem get fixed, untranslated names. Every other value of the property
        ' falls to Case Else and yields the translated text for "Desconhecido".
        Select Case TipoBiometria
            Case TipoBiometria.Suprema
                Return "Suprema"
            Case TipoBiometria.Sagem
                Return "Sagem"
            Case Else
                Return Traducao.Tradutor.Traduzir("Desconhecido")
        End Select

    End Function

    ''' <summary>
    ''' Example: TipoCorte has Parcial = 0 and Total = 1. Enum.GetValues returns members sorted by
    ''' value, so the list holds 0 with the translated Parcial text, then 1 with the translated
    ''' Total text.
    ''' </summary>
    Public Function ListarTipoCorte() As IEnumerable(Of DadosCombo)

        Dim lista = New List(Of DadosCombo)

        For Each item As TipoCorte In [Enum].GetValues(GetType(TipoCorte))
            lista.Add(New DadosCombo With {
                .Id = Convert.ToInt32(item),
                .Descricao = Traducao.Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return lista
    End Function

    Public Function ListarTipoAvanco() As IEnumerable(Of DadosCombo)

        Dim lista = New List(Of DadosCombo)

        For Each item As TipoAvanco In [Enum].GetValues(GetType(TipoAvanco))
            lista.Add(New DadosCombo With {
                .Id = Convert.ToInt32(item),
                .Descricao = Traducao.Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return lista
    End Function

    Public Function ListarTipoCredencial() As IEnumerable(Of DadosCombo)

        Dim lista = New List(Of DadosCombo)

        ' The values are explicit, so reordering the two members still gives Credencial Id 0 and
        ' Pis Id 1.
        For Each item As TipoCredencial In [Enum].GetValues(GetType(TipoCredencial))
            lista.Add(New DadosCombo With {
                .Id = Convert.ToInt32(item),
                .Descricao = Traducao.Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return lista
    End Function

    Public Function ListarTipoAutenticacao() As IEnumerable(Of DadosCombo)

        Dim lista = New List(Of DadosCombo)

        ' Yields five entries with Ids 0 to 4; for BiometriaOuSenha the Id is 3.
        For Each item As TipoAutenticacao In [Enum].GetValues(GetType(TipoAutenticacao))
            lista.Add(New DadosCombo With {
                .Id = Convert.ToInt32(item),
                .Descricao = Traducao.Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return lista
    End Function

    Public Function ListarTipoAutenticacaoBio() As IEnumerable(Of DadosCombo)

        Dim lista = New List(Of DadosCombo)

        For Each item As TipoAutenticacaoBio In [Enum].GetValues(GetType(TipoAutenticacaoBio))
            lista.Add(New DadosCombo With {
                .Id = Convert.ToInt32(item),
                .Descricao = Traducao.Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return lista
    End Function

    Public Function ListarTipoAutenticacaoBio1N() As IEnumerable(Of DadosCombo)

        Dim lista = New List(Of DadosCombo)

        ' Ids 0 and 1 here belong to TipoAutenticacaoBio1N, which is a separate type from
        ' TipoAutenticacao even where member names and numbers match.
        For Each item As TipoAutenticacaoBio1N In [Enum].GetValues(GetType(TipoAutenticacaoBio1N))
            lista.Add(New DadosCombo With {
                .Id = Convert.ToInt32(item),
                .Descricao = Traducao.Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return lista
    End Function

    ''' <summary>
    ''' Members take implicit values 0 to 9 in declaration order, so MD0706 is 9. Inserting a member
    ''' anywhere but the end shifts the value of every member after it.
    ''' </summary>
    Public Enum TipoModelo As Byte
        <Description("Rep PrintPoint II")> PrintPointII
        <Description("Rep MiniPrint")> MiniPrint
        <Description("Rep PrintPoint III")> PrintPointIII
        <Description("MD Rep")> MDRep
        <Description("MD Rep Evo")> MDRepEvo
        <Description("MD 0705 Rep")> MD0705
        <Description("Rep Smart Print")> SmartPrint
        <Description("Rep Smart Point")> SmartPoint
        <Description("MD Rep Evo II")> MDRepEvoII
        <Description("MD 0706 Rep")> MD0706
    End Enum

    Public Enum TipoCorte As Byte
        <Description("Parcial")> Parcial
        <Description("Total")> Total
    End Enum

    ''' <summary>
    ''' The implicit values 0 to 2 for Pequeno, Medio and Longo become the Ids returned by
    ''' ListarTipoAvanco.
    ''' </summary>
    Public Enum TipoAvanco As Byte
        <Description("Pequeno")> Pequeno
        <Description("Médio")> Medio
        <Description("Longo")> Longo
    End Enum

    Public Enum TipoCredencial As Byte
        <Description("Nº Identificador")> Credencial = 0
        <Description("PIS")> Pis = 1
    End Enum

    Public Enum TipoAutenticacao As Byte
        ''' <summary>
        ''' The member name SemAutenticação contains an accented letter, while TipoAutenticacaoBio1N
        ''' spells its matching member SemAutenticacao without one. Code naming either member must
        ''' use the exact spelling.
        ''' </summary>
        <Description("Não solicita autenticação")> SemAutenticação = 0
        <Description("Apenas Senha")> ApenasSenha = 1
        <Description("Apenas Biometria")> ApenasBiometria = 2
        <Description("Biometria ou Senha")> BiometriaOuSenha = 3
        <Description("Biometria e Senha")> BiometriaESenha = 4
    End Enum

    Public Enum TipoAutenticacaoBio As Byte
        <Description("Não permite sem digital")> NaoPermiteSemDigital = 0
        <Description("Permite sem digital")> PermiteSemDigital = 1
    End Enum

    Public Enum TipoAutenticacaoBio1N As Byte
        <Description("Não solicita autenticação")> SemAutenticacao = 0
        <Description("Apenas senha")> ApenasSenha = 1
    End Enum

End Class
