' Holds one person's editable details together with the enums that classify them, and builds
' Id/description lists from those enums for selection controls. Each list method turns an enum
' value into a DadosCombo whose Id is the value's number and whose Descricao is the result of
' RetornarDescricaoValorEnum passed through Tradutor.Traduzir. It walks either every value of the
' enum or a fixed pair. The lists are rebuilt on every call and share no state with the
' properties.
Imports System.ComponentModel
Imports Galnelia.Comunicacao.Estruturas
Imports ZennoVel.Traducao

Public Class PessoaDadosDTO

    Public Function ListarTiposEstado() As List(Of DadosCombo)
        Dim lista As New List(Of DadosCombo)
        ' Enum.GetValues returns the values in ascending numeric order, so the list runs Bloqueado
        ' 0, Livre 1, PorHorario 2, PorNivel 3.
        For Each valor As TipoEstado In [Enum].GetValues(GetType(TipoEstado))
            lista.Add(New DadosCombo With {
                      .Id = Convert.ToInt32(valor),
                      .Descricao = Tradutor.Traduzir(RetornarDescricaoValorEnum(valor))
                      })
        Next
        Return lista
    End Function

    Public Function ListTiposEstadoPadrao() As List(Of DadosCombo)
        ' Only the first two states are offered here, giving Ids 0 and 1; PorHorario and PorNivel
        ' are left out.
        Dim lista As New List(Of DadosCombo) From {
             New DadosCombo With {
                 .Id = Convert.ToInt32(TipoEstado.Bloqueado),
                 .Descricao = Tradutor.Traduzir(RetornarDescricaoValorEnum(TipoEstado.Bloqueado))
            },
             New DadosCombo With {
                 .Id = Convert.ToInt32(TipoEstado.Livre),
                 .Descricao = Tradutor.Traduzir(RetornarDescricaoValorEnum(TipoEstado.Livre))
            }
             }
        Return lista
    End Function

    Public Function ListarTiposBiometrias() As List(Of DadosCombo)
        Dim lista As New List(Of DadosCombo)
        For Each valor As TBiometria In [Enum].GetValues(GetType(TBiometria))
            lista.Add(New DadosCombo With {
                      .Id = Convert.ToInt32(valor),
                      .Descricao = Tradutor.Traduzir(RetornarDescricaoValorEnum(valor))
                      })
        Next
        Return lista
    End Function

    Public Function ListarTiposOrdenacao() As List(Of DadosCombo)
        Dim lista As New List(Of DadosCombo)
        For Each valor As TOrdenacao In [Enum].GetValues(GetType(TOrdenacao))
            lista.Add(New DadosCombo With {
                      .Id = Convert.ToInt32(valor),
                      .Descricao = Tradutor.Traduzir(RetornarDescricaoValorEnum(valor))
                      })
        Next
        Return lista
    End Function

    Public Enum TOrdenacao As Byte
        <Description("Nome")> Nome
        <Description("Nº Identificador")> NIdentificador
        ''' <summary>
        ''' Estado is set to 3, so 2 is skipped and ListarTiposOrdenacao yields Ids 0, 1 and 3
        ''' rather than a contiguous run.
        ''' </summary>
        <Description("Estado")> Estado = 3
    End Enum

    Public Enum TBiometria As Byte
        <Description("Indiferente")> Indiferente
        <Description("Com Biometria")> ComBiometria
        <Description("Sem Biometria")> SemBiometria
    End Enum

    Public Enum TCampoIntegracao As Byte
        Pis
        NumeroIdentificador
    End Enum

    Public Enum TipoEstado As Byte
        <Description("Bloqueado")> Bloqueado
        <Description("Livre")> Livre
        <Description("Por Horário")> PorHorario
        <Description("Por Nível de Acesso")> PorNivel
    End Enum

    Public Property Pis As String
    Public Property Cpf As String
    Public Property NumeroIdentificador As String
    Public Property Nome As String
    Public Property VerificarBiometria As Boolean
    ''' <summary>
    ''' Unlike PessoaDTO, this holds the last change as a DateTime rather than a string.
    ''' </summary>
    Public Property UltimaAlteracao As DateTime

    ''' <summary>
    ''' Typed as TipoEstado, so the Ids produced by ListarTiposEstado line up with this property's
    ''' numeric value.
    ''' </summary>
    Public Property Estado As TipoEstado
    ''' <summary>
    ''' Nullable, so Nothing stands for no schedule assigned; NivelId below follows the same rule.
    ''' </summary>
    Public Property HorarioId As Integer?
    Public Property HorarioDescricao As String
    Public Property NivelId As Integer?
    Public Property NivelDescricao As String
    Public Property Senha As Integer?
    Public Property NumeroProvisorio As String
    Public Property Master As Boolean
End Class
