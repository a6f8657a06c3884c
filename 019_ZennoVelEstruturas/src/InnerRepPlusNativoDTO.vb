' Holds device settings as plain auto-properties with no validation, and supplies fixed
' id/description lists for selection controls covering card reader types and connection mode. The
' list methods read no instance state, so they work on a freshly built instance, and each call
' returns a new list. Ids are bytes widened to Int32, numbered from 0 in the order the entries are
' written.
Imports System.Collections.Generic
Imports Galnelia.Comunicacao
Imports Galnelia.Comunicacao.InnerRepPlusNativoConfiguracao
Imports ZennoVel.Traducao

Public Class InnerRepPlusNativoDTO
    ''' <summary>
    ''' Nullable; nothing here checks that this end date follows VeraoDataInicio or that
    ''' HabilitarHorarioVerao is set when it has a value.
    ''' </summary>
    Public Property VeraoDataFim As Date?
    Public Property NivelSegurancaVerificacao As Integer
    Public Property NivelSegurancaIdentificacao As Integer
    ''' <summary>
    ''' Nullable, so Nothing marks an unset biometric type, unlike the card reader enums below,
    ''' which always hold a value.
    ''' </summary>
    Public Property TipoBiometria As TipoBiometria?
    Public Property SenhaPendrive As String
    Public Property SenhaBiometria As String
    Public Property SenhaConfiguracao As String
    Public Property HabilitarTeclado As Boolean
    ''' <summary>
    ''' Declared as Byte, so the digit count is limited to 0–255.
    ''' </summary>
    Public Property QuantidadeDigitos As Byte
    Public Property UsarDigitosVariaveis As Boolean
    Public Property CartaoProximidade As TipoCartaoProximidade
    Public Property CartaoBarras As TipoCartaoBarras
    Public Property FiltroDigitalLatente As Boolean
    Public Property VeraoDataInicio As Date?
    Public Property HabilitarHorarioVerao As Boolean
    Public Property CpfResponsavel As String
    Public Property ChaveComunicacao As String
    Public Property TempoEntreTentativasConexao As Integer
    Public Property QuantidadeTentativasParaTentarReconexao As Integer
    Public Property QuantidadeTentativasConexao As Integer
    Public Property GravarLogComunicacao As Boolean
    Public Property DesativarIcmp As Boolean
    Public Property PortaDoComputador As Integer
    Public Property PortaDoInner As Integer
    Public Property ModoConexao As TipoModoConexao
    Public Property UltimoNsrLido As Integer
    Public Property NumeroSerial As String
    Public Property CapturaAdaptativa As Boolean
    Public Property NivelLfd As Integer
    Public Property TimeoutCaptura As Integer
    Public Property VerificarDigitalDuplicada As Boolean
    Public Property IntervaloConexao As Integer
    Public Property Gateway As String
    Public Property IpServidor As String
    Public Property MascaraRede As String

    ''' <summary>
    ''' Leaves every property at its default: Nothing for strings and nullable dates, 0 or False for
    ''' the rest.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Only the Id 0 entry is translated at call time; the brand names at Id 1 and 2 stay literal.
    ''' For example, Id 2 maps to "T1000".
    ''' </summary>
    Public Function ListarTipoLeitorasCartao() As IEnumerable(Of DadosCombo)
        Return New List(Of DadosCombo)() From {
            New DadosCombo() With {
                .Id = Convert.ToInt32(CByte(0)),
                .Descricao = Tradutor.Traduzir("Padrão Livre")
            },
            New DadosCombo() With {
                .Id = Convert.ToInt32(CByte(1)),
                .Descricao = "Topdata"
            },
            New DadosCombo() With {
                .Id = Convert.ToInt32(CByte(2)),
                .Descricao = "T1000"
            }
        }
    End Function

    ''' <summary>
    ''' No description here is translated, so all three appear the same in every language.
    ''' </summary>
    Public Function ListarTipoLeitorasProximidade() As IEnumerable(Of DadosCombo)
        Return New List(Of DadosCombo)() From {
            New DadosCombo() With {
                .Id = Convert.ToInt32(CByte(0)),
                .Descricao = "Abatrack"
            },
            New DadosCombo() With {
                .Id = Convert.ToInt32(CByte(1)),
                .Descricao = "Wiegand"
            },
            New DadosCombo() With {
                .Id = Convert.ToInt32(CByte(2)),
                .Descricao = "Wiegand com Facility Code"
            }
        }
    End Function

    ''' <summary>
    ''' Both descriptions go through Tradutor.Traduzir, so their text follows the language active
    ''' when the method is called, while Id 0 and 1 stay fixed.
    ''' </summary>
    Public Function ListarModoConexao() As IEnumerable(Of DadosCombo)
        Return New List(Of DadosCombo)() From {
            New DadosCombo() With {
                .Id = Convert.ToInt32(CByte(0)),
                .Descricao = Tradutor.Traduzir("Computador inicia conexão")
            },
            New DadosCombo() With {
                .Id = Convert.ToInt32(CByte(1)),
                .Descricao = Tradutor.Traduzir("REP inicia conexão")
            }
        }
    End Function
End Class
