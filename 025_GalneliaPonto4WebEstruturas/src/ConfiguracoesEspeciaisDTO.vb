' Holds one special configuration setting as a typed kind plus a raw string value. COM callers set
' the kind by passing a text key to DefinirTipo, which translates it into the TipoConfiguracao
' enum, and set the value with DefinirValor. .NET code reads both through properties hidden from
' COM, so it works with enum members and never with the text keys.
Imports System.Runtime.InteropServices
<ComClass(ConfiguracoesEspeciaisDTO.ClassId, ConfiguracoesEspeciaisDTO.InterfaceId, ConfiguracoesEspeciaisDTO.EventsId)>
Public Class ConfiguracoesEspeciaisDTO

    Public Const ClassId As String = "eeb512ce-4ab4-48a8-8d53-ee4231400fad"
    Public Const InterfaceId As String = "5eb39d45-2775-4850-b3ff-2fd6818f6c8c"
    Public Const EventsId As String = "210c0e41-adcb-4869-b3de-026ca1fc574f"

    ''' <summary>
    ''' Until DefinirTipo runs this holds the enum's zero value, HabilitarPonto10Batidas.
    ''' </summary>
    Private _tipo As TipoConfiguracao
    Private _valor As String

    ''' <summary>
    ''' Each listed key maps to one enum member. Any other text, Nothing included, falls to
    ''' BloquearPeriodoEncerrado, which has no key of its own, so an unrecognised key is stored as
    ''' that member rather than rejected.
    ''' </summary>
    Public Sub DefinirTipo(tipo As String)
        Dim tipoSelecionado As TipoConfiguracao
        Select Case tipo
            Case "ponto10"
                tipoSelecionado = TipoConfiguracao.HabilitarPonto10Batidas
            Case "ModWeb_BloqNovasJust"
                tipoSelecionado = TipoConfiguracao.NaoPermitirCriarNovasJustificativas
            Case "ModWeb_ObsObrigatoria"
                tipoSelecionado = TipoConfiguracao.ObrigatorioPreenchimentoObservacao
            Case "ModWeb_BloqEditMarcacoes"
                tipoSelecionado = TipoConfiguracao.BloquearEdicaoMarcacoes
            Case "ModWeb_ExigirMotDescarte"
                tipoSelecionado = TipoConfiguracao.ExigirMotivoDescartarSolicitacoes
            Case "ModWeb_PermitirRegistrar"
                tipoSelecionado = TipoConfiguracao.PermitirRegistrarPonto
            Case "ModWeb_AjusteRelogio"
                tipoSelecionado = TipoConfiguracao.AjusteRelogio
            Case "ModWeb_JustificativaInclusaoPonto"
                tipoSelecionado = TipoConfiguracao.PreenchimentoJustificativaInclusaoPonto
            Case "ModWeb_ColunasOcultas"
                tipoSelecionado = TipoConfiguracao.ColunasOcultas
            Case "ModWeb_BloquearRegistroManualSeModoDesenvolvedor"
                tipoSelecionado = TipoConfiguracao.BloquearRegistroManualSeModoDesenvolvedor
            Case "ModWeb_EspecificarNomeEmpresa"
                tipoSelecionado = TipoConfiguracao.NomeAlternativoEmpresa
            Case "ModWeb_PermitirRegistrarSemGeolocalizacao"
                tipoSelecionado = TipoConfiguracao.PermitirRegistrarSemGeolocalizacao
            Case Else
                tipoSelecionado = TipoConfiguracao.BloquearPeriodoEncerrado
        End Select

        _tipo = tipoSelecionado
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property Tipo As TipoConfiguracao
        Get
            Return _tipo
        End Get
    End Property

    Public Sub DefinirValor(valor As String)
        ' Stored exactly as passed, without the NuloSeVazio call that the text setters in the
        ' other DTOs use.
        _valor = valor
    End Sub
    <ComVisible(False)>
    Public ReadOnly Property Valor As String
        Get
            Return _valor
        End Get
    End Property

    ''' <summary>
    ''' Members take implicit values 0 to 12 in declaration order, so BloquearPeriodoEncerrado is 4;
    ''' inserting or reordering members changes the numbers of every later member.
    ''' </summary>
    Public Enum TipoConfiguracao
        HabilitarPonto10Batidas
        NaoPermitirCriarNovasJustificativas
        ObrigatorioPreenchimentoObservacao
        BloquearEdicaoMarcacoes
        BloquearPeriodoEncerrado
        ExigirMotivoDescartarSolicitacoes
        PermitirRegistrarPonto
        AjusteRelogio
        PreenchimentoJustificativaInclusaoPonto
        ColunasOcultas
        BloquearRegistroManualSeModoDesenvolvedor
        NomeAlternativoEmpresa
        PermitirRegistrarSemGeolocalizacao
    End Enum
End Class
