Imports ZennoVel.Estruturas

''' <summary>
''' The combo lists and computed names of 019, on 028's enums (whose older spellings 019 uses as aliases), with
''' English chosen in cfglan.ini beside the tests and no translation data: every text comes back in Portuguese.
''' </summary>
Public Class EstruturasTests

    Private Shared Function Entradas(lista As IEnumerable(Of DadosCombo)) As String()
        Return lista.Select(Function(x) $"{x.Id}={x.Descricao}").ToArray()
    End Function

    <Fact>
    Public Sub InnerAcesso_RelesUmaVezCadaComOTextoDoGiro()
        Dim itens = New InnerAcessoDTO().ListarTipoRele().ToList()

        Assert.Equal(Enumerable.Range(0, 10), itens.Select(Function(x) x.Id))
        Assert.Equal("Catraca liberada nos dois sentidos", itens(8).Descricao)
        Assert.StartsWith("Catraca liberada nos dois sentidos " & vbNewLine, itens(9).Descricao)
        Assert.EndsWith("(acesso registrado conforme giro)", itens(9).Descricao)
        Assert.Equal({"0=Porta Variável", "1=Porta Fixa"}, Entradas(New InnerAcessoDTO().ListarTipoPortaTcp()))
        Assert.Equal({"0=Código de Barras", "1=Magnético", "2=Proximidade Abatrack2", "3=Proximidade Wiegand", "4=Proximidade Smart Card"},
                     Entradas(New InnerAcessoDTO().ListarTipoLeitor()))
    End Sub

    <Fact>
    Public Sub GarvedexPrimmeAcesso_LeitorasEModosDeComunicacao()
        Dim dto As New GarvedexPrimmeAcessoDTO()

        Assert.Equal({"0=Nenhum", "1=Código de Barras", "2=Wiegand", "3=Abatrack II", "4=Proximidade e Barras", "5=Mifare",
                      "6=Barras, Wiegand e Mifare", "7=Barras e Mifare", "8=Wiegand e Mifare"}, Entradas(dto.ListarTiposLeitoras()))
        Assert.Equal({"0=Offline", "1=Online", "2=OnOff", "3=Smart Acesso"}, Entradas(dto.ListarModoComunicacao()))
    End Sub

    <Fact>
    Public Sub GarvedexRep_LeitorasEComunicacao()
        Dim dto As New GarvedexRepDTO()

        Assert.Equal({"0=Nenhum", "1=Código de Barras", "2=Wiegand", "3=Abatrack II", "4=Proximidade e Barras"}, Entradas(dto.ListarTipoLeitoras()))
        Assert.Equal({"0=Serial", "1=Serial 485", "2=TCP/IP", "3=WiFi", "4=GPRS/3G", "5=Garvedex"}, Entradas(dto.ListarTipoComunicacao()))
        Assert.Equal(GarvedexRepConfiguracao.TipoComunicacao.Garvedex, dto.Comunicacao)
    End Sub

    <Fact>
    Public Sub BrarerixRep_ListasFeitasAMao()
        Dim dto As New BrarerixRepDTO()

        Assert.Equal({"0=2 de 5 I.", "1=3 de 9", "2=2 de 5 I. Cripto."}, Entradas(dto.ListarTipoBarras()))
        Assert.Equal({"0=Desabilitado", "1=Módulo 10", "2=Módulo 10-1", "3=Módulo 11", "4=Módulo 11-1"}, Entradas(dto.ListarTipoDigitoVerificador()))
    End Sub

    <Fact>
    Public Sub NomesCalculados_LeemADescricaoMesmoDosValoresComDoisNomes()
        Assert.Equal("Polegar Direito", New PessoaBiometriaDTO With {.Dedo = TipoDedo.PolegarDireito}.TipoDoDedo)
        Assert.Equal("(Desconhecido)", New PessoaBiometriaDTO().TipoDoDedo)
        Assert.Equal("LC", New PessoaBiometriaDTO With {.Tipo = TipoBiometria.LC}.TipoDeBiometria)
        Assert.Equal("Innovatrics", New PessoaBiometriaDTO With {.Tipo = TipoBiometria.IDBio}.TipoDeBiometria)
        Assert.Equal("LC", New InnerRepDTO With {.TipoBiometria = TipoBiometria.LC}.BiometriaNome)
        Assert.Equal("Desconhecido", New InnerRepDTO With {.TipoBiometria = TipoBiometria.Suprema}.BiometriaNome)
        Assert.Equal("Argos - 1.0.0.26", New GarvedexPrimmeAcessoDTO With {.Modelo = GarvedexPrimmeAcessoConfiguracao.TipoModelo.Argos, .VersaoProduto = "1.0.0.26"}.ModeloVersao)
        Assert.True(New GarvedexPrimmeAcessoDTO With {.Modelo = GarvedexPrimmeAcessoConfiguracao.TipoModelo.Argos, .VersaoProduto = "1.0.0.26"}.InverterLeitoras)
        Assert.False(New GarvedexPrimmeAcessoDTO With {.Modelo = GarvedexPrimmeAcessoConfiguracao.TipoModelo.Argos, .VersaoProduto = "1.0.0.25"}.InverterLeitoras)
    End Sub

End Class
