''' <summary>
''' Tests two parts of the web structures. EstruturasContractResolver is tested with Json.NET: a DTO
''' built through its public properties must serialize to camelCase names without underscores, taken
''' from its private fields, with the enum as a number. The same JSON must then read back into the
''' properties. ConfiguracoesEspeciaisDTO.DefinirTipo is tested by passing each known configuration
''' name to one reused DTO and checking Tipo after each call. An unknown name, the wrong-case
''' "PONTO10", an empty string and Nothing all fall back to BloquearPeriodoEncerrado.
''' </summary>
Public Class EstruturasTests

    <Fact>
    Public Sub ContractResolver_SerializaCamposPrivadosSemUnderscoreEmCamelCase()
        Dim dto As New AlterarEstadoBatidaManualDTO With {.Id = 7, .NomeComputadorAceito = "PC1", .Estado = BatidasManuaisDTO.TipoEstado.Aceito}
        Dim config As New JsonSerializerSettings With {.ContractResolver = New EstruturasContractResolver()}

        Dim json = JsonConvert.SerializeObject(dto, config)
        ' Aceito is written as 1, and the names come out in declaration order.
        Assert.Equal("{""id"":7,""nomeComputadorAceito"":""PC1"",""estado"":1}", json)

        ' Private fields are written back when the JSON is read.
        Dim lido = JsonConvert.DeserializeObject(Of AlterarEstadoBatidaManualDTO)(json, config)
        Assert.Equal("PC1", lido.NomeComputadorAceito)
        Assert.Equal(BatidasManuaisDTO.TipoEstado.Aceito, lido.Estado)
    End Sub

    <Fact>
    Public Sub DefinirTipo_MapeiaNomesDeConfiguracao()
        Dim casos As New Dictionary(Of String, ConfiguracoesEspeciaisDTO.TipoConfiguracao) From {
            {"ponto10", ConfiguracoesEspeciaisDTO.TipoConfiguracao.HabilitarPonto10Batidas},
            {"ModWeb_BloqNovasJust", ConfiguracoesEspeciaisDTO.TipoConfiguracao.NaoPermitirCriarNovasJustificativas},
            {"ModWeb_ObsObrigatoria", ConfiguracoesEspeciaisDTO.TipoConfiguracao.ObrigatorioPreenchimentoObservacao},
            {"ModWeb_BloqEditMarcacoes", ConfiguracoesEspeciaisDTO.TipoConfiguracao.BloquearEdicaoMarcacoes},
            {"ModWeb_ExigirMotDescarte", ConfiguracoesEspeciaisDTO.TipoConfiguracao.ExigirMotivoDescartarSolicitacoes},
            {"ModWeb_PermitirRegistrar", ConfiguracoesEspeciaisDTO.TipoConfiguracao.PermitirRegistrarPonto},
            {"ModWeb_AjusteRelogio", ConfiguracoesEspeciaisDTO.TipoConfiguracao.AjusteRelogio},
            {"ModWeb_JustificativaInclusaoPonto", ConfiguracoesEspeciaisDTO.TipoConfiguracao.PreenchimentoJustificativaInclusaoPonto},
            {"ModWeb_ColunasOcultas", ConfiguracoesEspeciaisDTO.TipoConfiguracao.ColunasOcultas},
            {"ModWeb_BloquearRegistroManualSeModoDesenvolvedor", ConfiguracoesEspeciaisDTO.TipoConfiguracao.BloquearRegistroManualSeModoDesenvolvedor},
            {"ModWeb_EspecificarNomeEmpresa", ConfiguracoesEspeciaisDTO.TipoConfiguracao.NomeAlternativoEmpresa},
            {"ModWeb_PermitirRegistrarSemGeolocalizacao", ConfiguracoesEspeciaisDTO.TipoConfiguracao.PermitirRegistrarSemGeolocalizacao},
            {"PONTO10", ConfiguracoesEspeciaisDTO.TipoConfiguracao.BloquearPeriodoEncerrado},
            {"", ConfiguracoesEspeciaisDTO.TipoConfiguracao.BloquearPeriodoEncerrado},
            {"ModWeb_Desconhecida", ConfiguracoesEspeciaisDTO.TipoConfiguracao.BloquearPeriodoEncerrado}
        }
        Dim dto As New ConfiguracoesEspeciaisDTO()
        ' One DTO is reused, so each call must overwrite Tipo; a value left over from the previous
        ' case would fail here. The key is passed as the assertion message so a failure names its
        ' case.
        For Each caso In casos
            dto.DefinirTipo(caso.Key)
            Assert.True(caso.Value = dto.Tipo, caso.Key)
        Next
        dto.DefinirTipo(Nothing)
        Assert.Equal(ConfiguracoesEspeciaisDTO.TipoConfiguracao.BloquearPeriodoEncerrado, dto.Tipo)
    End Sub

End Class
