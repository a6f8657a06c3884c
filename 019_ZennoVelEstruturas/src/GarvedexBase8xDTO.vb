' Abstract base for Garvedex 8x device DTOs. It holds settings they share: sound, keyboard layout,
' TCP mode and network addresses, secure connection, a daylight saving window and biometric tuning
' bytes. Three methods build DadosCombo lists for selection controls. The layout and TCP mode
' lists are built from enums in Garvedex8xConfiguracaoBase. Derived classes inherit both the
' properties and these list builders.
Imports Galnelia.Comunicacao
Imports ZennoVel.Traducao

Public MustInherit Class GarvedexBase8xDTO

    Public Property Volume As Integer
    Public Property EmitirSom As Boolean
    Public Property LayoutTeclado As Garvedex8xConfiguracaoBase.TipoLayoutTeclado
    Public Property ModoTcp As Garvedex8xConfiguracaoBase.TipoModoTcp
    Public Property IpServidor As String
    Public Property PortaTcp As Integer
    Public Property MascaraSubRede As String
    Public Property Gateway As String
    Public Property DNS As String
    Public Property MAC As String
    Public Property DesativarICMP As Boolean
    Public Property HabilitarConexaoSegura As Boolean
    Public Property IpConexaoSegura As String
    Public Property HabilitarHorarioVerao As Boolean
    ''' <summary>
    ''' VeraoInicio and VeraoFim are plain Dates that bound the daylight saving window. Nothing here
    ''' checks that the start comes before the end.
    ''' </summary>
    Public Property VeraoInicio As Date
    Public Property VeraoFim As Date
    Public Property Sensibilidade As Byte
    Public Property Seguranca As Byte
    Public Property QualidadeImagem As Byte
    Public Property QualidadeMinimaCadastro As Byte
    Public Property Luminosidade As Garvedex8xConfiguracaoBase.TipoLuminosidade
    Public Property AutoOn As Boolean
    Public Property Bio1N As Boolean
    Public Property BiometriaOnline As Boolean

    ''' <summary>
    ''' Returns a fixed two-entry list: Id 0 maps to the translated "Desativado" and Id 1 to the
    ''' translated "Ativado". A new list is built on each call.
    ''' </summary>
    Public Function ListarComboAtivadoDesativado() As IEnumerable(Of DadosCombo)
        Return New List(Of DadosCombo) From {
                New DadosCombo() With {
                    .Id = 0,
                    .Descricao = Tradutor.Traduzir("Desativado")
                },
                New DadosCombo() With {
                    .Id = 1,
                    .Descricao = Tradutor.Traduzir("Ativado")
                }
            }
    End Function

    ''' <summary>
    ''' The raw enum member name is used as the description with no translation, unlike
    ''' ListarModoTcp. The Id passes through CByte, so an enum value above 255 would make the
    ''' conversion throw an OverflowException.
    ''' </summary>
    Public Function ListarLayoutTeclado() As IEnumerable(Of DadosCombo)
        Dim lista = New List(Of DadosCombo)()
        For Each tipo As Garvedex8xConfiguracaoBase.TipoLayoutTeclado In [Enum].GetValues(GetType(Garvedex8xConfiguracaoBase.TipoLayoutTeclado))
            lista.Add(New DadosCombo() With {
                      .Id = CInt(CByte(tipo)),
                      .Descricao = tipo.ToString()
                  })
        Next
        Return lista
    End Function

    Public Function ListarModoTcp() As IEnumerable(Of DadosCombo)
        Dim lista = New List(Of DadosCombo)()
        ' Follows the same pattern as ListarLayoutTeclado, but the description comes from
        ' RetornarDescricaoValorEnum and is passed through Tradutor.Traduzir.
        For Each tipo As Garvedex8xConfiguracaoBase.TipoModoTcp In [Enum].GetValues(GetType(Garvedex8xConfiguracaoBase.TipoModoTcp))
            lista.Add(New DadosCombo() With {
                      .Id = CInt(CByte(tipo)),
                      .Descricao = Tradutor.Traduzir(RetornarDescricaoValorEnum(tipo))
                  })
        Next
        Return lista
    End Function

End Class
