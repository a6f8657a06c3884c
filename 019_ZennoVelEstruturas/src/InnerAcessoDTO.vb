' Holds device settings such as reader types, relay bytes, digit counts and the TCP port as plain
' properties, and supplies option lists for the enum-typed settings. Every Listar function builds
' a new list of DadosCombo pairs, with the enum value as Id and a display string as Descricao.
' None of them reads or changes the properties. Eight of the nine lists walk Enum.GetValues and so
' follow their enum automatically, while ListarTipoLeitor is written out by hand. Descriptions
' come from the raw member name, from RetornarDescricaoValorEnum, or from Tradutor.Traduzir.
Imports System.Collections.Generic

Imports ZennoVel.Traducao
Imports Galnelia.Comunicacao.InnerAcessoConfiguracao

Public Class InnerAcessoDTO

    Public Property NumeroInner As Int32
    Public Property ModoDeComunicao As ModoComunicacao
    Public Property TipoDeLeitor As TipoLeitor
    Public Property Leitor1 As TipoConfiguracaoLeitor
    Public Property Leitor2 As TipoConfiguracaoLeitor
    Public Property HabilitarTeclado As Boolean
    Public Property HabilitarDigitais As Boolean
    Public Property Rele1Acionar As Byte
    Public Property Rele1Tempo As Byte
    Public Property Rele2Acionar As Byte
    Public Property Rele2Tempo As Byte
    Public Property Acesso As TipoAcesso
    Public Property RegistroNegado As TipoRegistroNegado
    Public Property QuantidadeDigitos As Byte
    Public Property PadraoTopdata As Boolean
    Public Property CodigoEmpresa As Int32
    Public Property Master As String
    Public Property MasterLibera As Boolean
    Public Property OcultarDigitos As Boolean
    Public Property ModuloBimetrico As TipoModuloBiometrico
    Public Property LeitorasNaoVerificamDigital As Boolean
    Public Property TipoDeLeitorEspecifico As TipoLeitorEspecifico
    Public Property TipoPorta As TipoPortaTcp
    Public Property PortaTcp As Int32


    Public Function ListarModoComunicacao() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)
        ' Unlike the other lists, this description is the enum member name from ToString. It is
        ' neither translated nor passed through RetornarDescricaoValorEnum.
        For Each item As ModoComunicacao In [Enum].GetValues(GetType(ModoComunicacao))
            result.Add(New DadosCombo With {
                       .Id = item,
                       .Descricao = item.ToString})
        Next

        Return result

    End Function

    Public Function ListarTipoLeitor() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)

        ' Only these five reader types are listed, in this order, whatever else TipoLeitor
        ' declares. The suffixes Abatrack2 and Wiegand are appended after the translated word and
        ' are never translated themselves.
        result.Add(New DadosCombo With {
                   .Id = TipoLeitor.CodigoDeBarras,
                   .Descricao = Tradutor.Traduzir("Código de Barras")})

        result.Add(New DadosCombo With {
                   .Id = TipoLeitor.Magnetico,
                   .Descricao = Tradutor.Traduzir("Magnético")})

        result.Add(New DadosCombo With {
                   .Id = TipoLeitor.ProximidadeAbatrack2,
                   .Descricao = Tradutor.Traduzir("Proximidade") + " Abatrack2"})

        result.Add(New DadosCombo With {
                   .Id = TipoLeitor.ProximidadeWiegand,
                   .Descricao = Tradutor.Traduzir("Proximidade") + " Wiegand"})

        result.Add(New DadosCombo With {
                   .Id = TipoLeitor.ProximidadeSmartCard,
                   .Descricao = Tradutor.Traduzir("Proximidade Smart Card")})

        Return result

    End Function

    Public Function ListarTipoConfiguracaoLeitor() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)
        ' Descriptions come straight from RetornarDescricaoValorEnum with no call to
        ' Tradutor.Traduzir. The same holds for the following lists, apart from one relay entry.
        For Each item As TipoConfiguracaoLeitor In [Enum].GetValues(GetType(TipoConfiguracaoLeitor))
            result.Add(New DadosCombo With {
                       .Id = item,
                       .Descricao = RetornarDescricaoValorEnum(item)})
        Next

        Return result

    End Function

    Public Function ListarTipoAcesso() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)
        For Each item As TipoAcesso In [Enum].GetValues(GetType(TipoAcesso))
            result.Add(New DadosCombo With {
                       .Id = item,
                       .Descricao = RetornarDescricaoValorEnum(item)})
        Next

        Return result

    End Function

    Public Function ListarTipoRegistroNegado() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)
        For Each item As TipoRegistroNegado In [Enum].GetValues(GetType(TipoRegistroNegado))
            result.Add(New DadosCombo With {
                       .Id = item,
                       .Descricao = RetornarDescricaoValorEnum(item)})
        Next

        Return result

    End Function

    Public Function ListarTipoModuloBiometrico() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)
        For Each item As TipoModuloBiometrico In [Enum].GetValues(GetType(TipoModuloBiometrico))
            result.Add(New DadosCombo With {
                       .Id = item,
                       .Descricao = RetornarDescricaoValorEnum(item)})
        Next

        Return result

    End Function

    Public Function ListarTipoLeitorEspecifico() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)
        For Each item As TipoLeitorEspecifico In [Enum].GetValues(GetType(TipoLeitorEspecifico))
            result.Add(New DadosCombo With {
                       .Id = item,
                       .Descricao = RetornarDescricaoValorEnum(item)})
        Next

        Return result

    End Function

    Public Function ListarTipoPortaTcp() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)
        ' Enum.GetValues returns one entry per member name, so two names that share a numeric
        ' value would appear twice. Cast and Distinct keep each underlying value only once, so the
        ' combo never shows duplicate Ids.
        For Each item As TipoPortaTcp In [Enum].GetValues(GetType(TipoPortaTcp)).Cast(Of TipoPortaTcp).Distinct()
            result.Add(New DadosCombo With {
                       .Id = item,
                       .Descricao = RetornarDescricaoValorEnum(item)})
        Next

        Return result

    End Function

    Public Function ListarTipoRele() As IEnumerable(Of DadosCombo)

        Dim result As New List(Of DadosCombo)
        ' The same Distinct step keeps each relay value once, even if the enum gives several names
        ' to one number.
        For Each item As TipoRele In [Enum].GetValues(GetType(TipoRele)).Cast(Of TipoRele).Distinct()

            Dim novoDadoCombo As New DadosCombo
            novoDadoCombo.Id = item

            ' This one option gets a hand-built description from two translated phrases. A
            ' vbNewLine followed by a run of spaces pushes the bracketed note onto an indented
            ' second line, giving the first phrase, a line break, then (acesso registrado conforme
            ' giro) when the translation is unchanged.
            If item = TipoRele.CatracaLiberadaNosDoisSentidos Then
                novoDadoCombo.Descricao = Tradutor.Traduzir("Catraca liberada nos dois sentidos") + " " + vbNewLine + "                                   (" + Tradutor.Traduzir("acesso registrado conforme giro") + ")"
            Else
                ' Every other relay option uses the untranslated enum description.
                novoDadoCombo.Descricao = RetornarDescricaoValorEnum(item)
            End If

            result.Add(novoDadoCombo)

        Next

        Return result

    End Function

End Class
