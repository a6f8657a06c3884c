' Carries the settings of a BrarerixRep device as plain properties and builds option lists for its
' three enum-typed settings: TipoDeLeitor, TipoDeBarras and DigitoVerificador. Each Listar
' function returns a new list of DadosCombo pairs, with an enum value as Id and display text
' passed through Tradutor.Traduzir as Descricao. The functions read no instance state and can be
' called in any order.
Imports System.Collections.Generic

Imports ZennoVel.Traducao
Imports Galnelia.Comunicacao

Public Class BrarerixRepDTO


    Public Property NumeroSerial As String
    Public Property SenhaMenu As String
    Public Property CPF As String
    Public Property SenhaComunicacao As String
    Public Property BioCadastramento As String
    Public Property HabilitarDigitacaoCracha As Boolean
    Public Property HabilitarMarcacaoBiometria As Boolean
    Public Property Digitos As Int32
    Public Property TipoDeLeitor As BrarerixRepConfiguracao.TipoLeitor
    Public Property TipoDeBarras As BrarerixRepConfiguracao.TipoBarras
    Public Property DigitoVerificador As BrarerixRepConfiguracao.TipoDigitoVerificador
    Public Property ValidarQuantidadeDigitosCrachas As Boolean
    Public Property HabilitarHorarioVerao As Boolean
    Public Property VeraoPeriodoInicial As Date
    Public Property VeraoPeriodoFinal As Date
    Public Property MargemSuperior As Int32
    Public Property MargemInferior As Int32


    Public Function ListarTipoLeitor() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)
        ' Enum.GetValues yields every member of TipoLeitor, ordered by numeric value, so this list
        ' follows the enum itself. Each description is the text from RetornarDescricaoValorEnum,
        ' which is then translated.
        For Each item As BrarerixRepConfiguracao.TipoLeitor In [Enum].GetValues(GetType(BrarerixRepConfiguracao.TipoLeitor))
            result.Add(New DadosCombo With {
                       .Id = item,
                       .Descricao = Tradutor.Traduzir(RetornarDescricaoValorEnum(item))})
        Next

        Return result

    End Function

    Public Function ListarTipoBarras() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)

        ' Only these three bar types are offered, in this order. The digits and suffixes stay
        ' literal and only the connecting word is translated, so with an unchanged translation the
        ' first entry reads 2 de 5 I.
        result.Add(New DadosCombo With {
                   .Id = BrarerixRepConfiguracao.TipoBarras.DoisDe5I,
                   .Descricao = "2 " + Tradutor.Traduzir("de") + " 5 I."})

        result.Add(New DadosCombo With {
                   .Id = BrarerixRepConfiguracao.TipoBarras.TresDe9,
                   .Descricao = "3 " + Tradutor.Traduzir("de") + " 9"})

        result.Add(New DadosCombo With {
                   .Id = BrarerixRepConfiguracao.TipoBarras.DoisDe5ICripto,
                   .Descricao = "2 " + Tradutor.Traduzir("de") + " 5 I. Cripto."})


        Return result

    End Function

    Public Function ListarTipoDigitoVerificador() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)

        ' The five entries are written out by hand. The word Módulo is translated and the numeric
        ' variant is appended untranslated, so Modulo10_1 appears as Módulo 10-1 when the
        ' translation leaves the word unchanged.
        result.Add(New DadosCombo With {
                   .Id = BrarerixRepConfiguracao.TipoDigitoVerificador.Desabilitado,
                   .Descricao = Tradutor.Traduzir("Desabilitado")})

        result.Add(New DadosCombo With {
                   .Id = BrarerixRepConfiguracao.TipoDigitoVerificador.Modulo10,
                   .Descricao = Tradutor.Traduzir("Módulo") + " 10"})

        result.Add(New DadosCombo With {
                   .Id = BrarerixRepConfiguracao.TipoDigitoVerificador.Modulo10_1,
                   .Descricao = Tradutor.Traduzir("Módulo") + " 10-1"})

        result.Add(New DadosCombo With {
                   .Id = BrarerixRepConfiguracao.TipoDigitoVerificador.Modulo11,
                   .Descricao = Tradutor.Traduzir("Módulo") + " 11"})

        result.Add(New DadosCombo With {
                   .Id = BrarerixRepConfiguracao.TipoDigitoVerificador.Modulo11_1,
                   .Descricao = Tradutor.Traduzir("Módulo") + " 11-1"})

        Return result

    End Function

End Class
