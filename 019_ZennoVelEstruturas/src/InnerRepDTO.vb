' Holds the configuration values for a device: port, communication key, passwords, badge format,
' daylight-saving window, biometric tuning, network addresses and connection mode. It also
' provides helpers that turn its enumerations into display text. Many values sit beside a Boolean
' of the same name ending in "Padrao". The two read-only name properties compute their text on
' every read from the current ModeloEquipamento and TipoBiometria. The three Listar functions each
' build combo entries that pair an enum's numeric value with translated text.
Imports System.ComponentModel
Imports Galnelia.Comunicacao
Imports ZennoVel.Traducao

Public Class InnerRepDTO

       Public Property PortaPadrao As Boolean
       Public Property Porta As Integer

       Public Property ChaveComunicacaoPadrao As Boolean
       Public Property ChaveComunicacao As String

       Public Property TipoRedeComunicacao As TipoRede
       ''' <summary>
       ''' ListarTipoRede sends these Description texts through
       ''' ModuloGeral.RetornarDescricaoValorEnum and then through the translator, so the Portuguese
       ''' text acts as the translation key.
       ''' </summary>
       Public Enum TipoRede As Byte
              <Description("Local")>
              Local

              <Description("Remota")>
              Remota
       End Enum

       Public Property SenhaPadrao As Boolean
       Public Property Senha As String

       Public Property SenhaRelogioPadrao As Boolean
       Public Property SenhaRelogio As String

       Public Property SenhaBiometriaPadrao As Boolean
       Public Property SenhaBiometria As String

       Public Property PadraoCracha As TipoLeitor
       ''' <summary>
       ''' ListarTipoLeitoras takes its text from TraduzirTipoLeitora, not from these attributes.
       ''' Editing a Description here therefore does not change the listed text.
       ''' </summary>
       Public Enum TipoLeitor As Byte
              <Description("Padrão Livre")>
              PadraoLivre

              <Description("Topdata")>
              Topdata

              <Description("T1000")>
              T1000

              <Description("Formato Wiegand")>
              Wiegand

              <Description("Formato Wiegand com FC")>
              WiegandComFC
       End Enum

       Public Property Digitos As Integer
       Public Property HabilitarTeclado As Boolean
       Public Property UsaHorarioVerao As Boolean
       Public Property VeraoDataInicio As Date
       Public Property VeraoHoraInicio As String
       Public Property VeraoDataFim As Date
       Public Property VeraoHoraFim As String
       Public Property UltimoNSRLido As Integer

       Public Property HabilitarBiometria As Boolean
       Public Property CpfResponsavel As String
       Public Property ModeloEquipamento As TipoModelo
       Public Enum TipoModelo As Byte
              <Description("Inner Rep")>
              InnerRep

              <Description("Inner Rep Plus")>
              InnerRepPlus
       End Enum

       Public Property NumeroSerial As String
       Public Property TipoBiometria As TipoBiometria

       Public Property CapturaAdaptativa As Boolean
       Public Property FiltroDigitalLatente As Boolean
       Public Property Identificacao As Integer
       Public Property Verificacao As Integer
       Public Property Timeout As Integer
       Public Property Lfd As Integer
       Public Property DuplicarDedo As Boolean
       Public Property DesativarICMP As Boolean

       Public Property ModoConexao As TipoModoConexao
       Public Enum TipoModoConexao As Byte
              <Description("Computador inicia conexão")>
              ComputadorIniciaConexao

              <Description("REP inicia conexão")>
              InnerIniciaConexao
       End Enum

       Public Property TempoEspera As Integer
       Public Property IpServidor As String
       Public Property MascaraRede As String
       Public Property Gateway As String

       Public Property IntervaloComunicacao As Integer

       ''' <summary>
       ''' This has no backing field, so it always reflects the value ModeloEquipamento holds at the
       ''' moment of the read.
       ''' </summary>
       Public ReadOnly Property ModeloNome As String
              Get
                     Return RetornarNomeModelo()
              End Get
       End Property

       ''' <summary>
       ''' This is recomputed on each read from TipoBiometria.
       ''' </summary>
       Public ReadOnly Property BiometriaNome As String
              Get
                     Return RetornarNomeBiometria()
              End Get
       End Property

       Private Function RetornarNomeModelo() As String
              Return ModuloGeral.RetornarDescricaoValorEnum(ModeloEquipamento)
       End Function

       Private Function RetornarNomeBiometria() As String
              ' Only LCOptics and Nitgen have fixed names, which are returned untranslated. Any
              ' other value, including a member added later, yields the translated word
              ' "Desconhecido".
              Select Case TipoBiometria
                     Case TipoBiometria.LCOptics
                            Return "LC"
                     Case TipoBiometria.Nitgen
                            Return "Nitgen"
                     Case Else
                            Return Tradutor.Traduzir("Desconhecido")
              End Select
       End Function

       Private Function TraduzirTipoLeitora(tipo As TipoLeitor) As String
              ' Case Else handles WiegandComFC and also any number outside the five members. It
              ' assembles the text from translated words with the fixed "Wiegand" and "FC" between
              ' them, so word order stays fixed whatever the language.
              Select Case tipo
                     Case TipoLeitor.PadraoLivre
                            Return Tradutor.Traduzir("Padrão Livre")
                     Case TipoLeitor.Topdata
                            Return "Topdata"
                     Case TipoLeitor.T1000
                            Return "T1000"
                     Case TipoLeitor.Wiegand
                            Return String.Format("{0} {1}", Tradutor.Traduzir("Formato"), "Wiegand")
                     Case Else
                            Return String.Format("{0} {1} {2} {3}", Tradutor.Traduzir("Formato"), "Wiegand", Tradutor.Traduzir("com"), "FC")
              End Select
       End Function

       Public Function ListarTipoLeitoras() As IEnumerable(Of DadosCombo)
              Dim ret = New List(Of DadosCombo)

              ' GetValues yields the members in ascending value order. The Byte value is widened
              ' to Integer for Id, giving PadraoLivre 0, Topdata 1, T1000 2, Wiegand 3 and
              ' WiegandComFC 4. A selected Id can be cast back to TipoLeitor.
              For Each item As TipoLeitor In [Enum].GetValues(GetType(TipoLeitor))
                     ret.Add(New DadosCombo() With {.Id = Convert.ToInt32(item), .Descricao = TraduzirTipoLeitora(item)})
              Next

              Return ret
       End Function

       Public Function ListarTipoRede() As IEnumerable(Of DadosCombo)
              Dim ret = New List(Of DadosCombo)

              For Each item As TipoRede In [Enum].GetValues(GetType(TipoRede))
                     ' Local gives Id 0 and Remota gives Id 1. Each description is translated
                     ' after being read from the attribute.
                     ret.Add(New DadosCombo() With {.Id = Convert.ToInt32(item), .Descricao = Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))})
              Next

              Return ret
       End Function

       Public Function ListarModoConexao() As IEnumerable(Of DadosCombo)
              Dim ret = New List(Of DadosCombo)

              For Each item As TipoModoConexao In [Enum].GetValues(GetType(TipoModoConexao))
                     ' ComputadorIniciaConexao gives Id 0 and InnerIniciaConexao gives Id 1. These
                     ' match the values that ModoConexao stores.
                     ret.Add(New DadosCombo() With {.Id = Convert.ToInt32(item), .Descricao = Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))})
              Next

              Return ret
       End Function

End Class
