Imports ZennoVel.Estruturas

''' <summary>
''' The combo lists of 019, on 028's enums (whose older spellings 019 uses as aliases), with English chosen in
''' cfglan.ini beside the tests: the texts that 019 hands to Tradutor come back in English.
''' </summary>
Public Class EstruturasTests

    ''' <summary>
    ''' Flattens a combo list to "Id=Descricao" strings in list order, so a whole list can be
    ''' compared in one assertion. For example, Id 0 with "Barcode" becomes "0=Barcode".
    ''' </summary>
    Private Shared Function Entradas(lista As IEnumerable(Of DadosCombo)) As String()
        Return lista.Select(Function(x) $"{x.Id}={x.Descricao}").ToArray()
    End Function

    ''' <summary>The list in a domain of its own, in a folder whose cfglan.ini holds idioma, as another program's folder.</summary>
    Private Shared Function LeitoresNoIdioma(idioma As String) As String()
        ' The folder name includes the language code, so each code gets its own folder. Copy with
        ' overwrite lets a rerun reuse it.
        Dim pasta = IO.Path.Combine(IO.Path.GetTempPath(), "019_idioma_" & idioma)
        IO.Directory.CreateDirectory(pasta)
        For Each dll In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll")
            IO.File.Copy(dll, IO.Path.Combine(pasta, IO.Path.GetFileName(dll)), True)
        Next
        IO.File.WriteAllText(IO.Path.Combine(pasta, "cfglan.ini"), idioma)
        ' A new AppDomain whose ApplicationBase is that folder makes the code under test read the
        ' folder's cfglan.ini instead of the one beside the tests. The list is built inside that
        ' domain and comes back through SetData/GetData as a plain string array.
        Dim dominio = AppDomain.CreateDomain(idioma, Nothing, New AppDomainSetup With {.ApplicationBase = pasta})
        dominio.DoCallBack(Sub() AppDomain.CurrentDomain.SetData("lista", Entradas(New InnerAcessoDTO().ListarTipoLeitor())))
        Return dominio.GetData("lista")
    End Function

    <Fact>
    Public Sub InnerAcesso_LeitoresNoIdiomaDoCfglan()
        ' This call runs in the test's own domain, so it gets the English chosen beside the tests.
        ' Codes "2" and "0" each give their own set of texts.
        Assert.Equal({"0=Barcode", "1=Magnetic", "2=Proximity Abatrack2", "3=Proximity Wiegand", "4=Proximity Smart Card"},
                     Entradas(New InnerAcessoDTO().ListarTipoLeitor()))
        Assert.Equal({"0=Código de Barras", "1=Magnético", "2=Proximidad Abatrack2", "3=Proximidad Wiegand", "4=Proximidad Smart Card"},
                     LeitoresNoIdioma("2"))
        Assert.Equal({"0=Código de Barras", "1=Magnético", "2=Proximidade Abatrack2", "3=Proximidade Wiegand", "4=Proximidade Smart Card"},
                     LeitoresNoIdioma("0"))
    End Sub

    <Fact>
    Public Sub InnerAcesso_RelesUmaVezCadaComOTextoDoGiro()
        Dim itens = New InnerAcessoDTO().ListarTipoRele().ToList()

        ' Ids run from 0 to 9 in order with no repeats, so each relay type appears exactly once.
        Assert.Equal(Enumerable.Range(0, 10), itens.Select(Function(x) x.Id))
        ' Item 8 comes back in Portuguese even with English chosen. Item 9 is in English and spans
        ' two lines: the text, a newline, then the parenthesised note.
        Assert.Equal("Catraca liberada nos dois sentidos", itens(8).Descricao)
        Assert.StartsWith("Turnstile free in both directions " & vbNewLine, itens(9).Descricao)
        Assert.EndsWith("(access recorded by turn direction)", itens(9).Descricao)
        ' The TCP port types also come back untranslated.
        Assert.Equal({"0=Porta Variável", "1=Porta Fixa"}, Entradas(New InnerAcessoDTO().ListarTipoPortaTcp()))
    End Sub

    <Fact>
    Public Sub GarvedexPrimmeAcesso_LeitorasEModosDeComunicacao()
        Dim dto As New GarvedexPrimmeAcessoDTO()

        ' The reader list keeps its order of nine entries, numbered from 0.
        Assert.Equal({"0=None", "1=Barcode", "2=Wiegand", "3=Abatrack II", "4=Proximity and Barcode", "5=Mifare",
                      "6=Barcode, Wiegand and Mifare", "7=Barcode and Mifare", "8=Wiegand and Mifare"}, Entradas(dto.ListarTiposLeitoras()))
        Assert.Equal({"0=Offline", "1=Online", "2=OnOff", "3=Smart Access"}, Entradas(dto.ListarModoComunicacao()))
    End Sub

    <Fact>
    Public Sub GarvedexRep_LeitorasEComunicacao()
        Dim dto As New GarvedexRepDTO()

        Assert.Equal({"0=None", "1=Barcode", "2=Wiegand", "3=Abatrack II", "4=Proximity and Barcode"}, Entradas(dto.ListarTipoLeitoras()))
        Assert.Equal({"0=Serial", "1=Serial 485", "2=TCP/IP", "3=WiFi", "4=GPRS/3G", "5=Garvedex"}, Entradas(dto.ListarTipoComunicacao()))
        ' A new DTO's Comunicacao starts as the last type in the communication list.
        Assert.Equal(GarvedexRepConfiguracao.TipoComunicacao.Garvedex, dto.Comunicacao)
    End Sub

    <Fact>
    Public Sub TipoDeBiometria_DescricaoDosValoresComDoisNomes()
        ' The description can differ from the enum member's name, as IDBio shows; LC is described
        ' by its own name.
        Assert.Equal("LC", New PessoaBiometriaDTO With {.Tipo = TipoBiometria.LC}.TipoDeBiometria)
        Assert.Equal("Innovatrics", New PessoaBiometriaDTO With {.Tipo = TipoBiometria.IDBio}.TipoDeBiometria)
    End Sub

End Class
