/*
 * Plain property bag for one person record with no logic or validation. Identifiers and contact
 * fields are strings, optional dates are DateTime?, flags are bools that default to false, and the
 * HorarioNumero ints default to 0. It carries two child lists. Nothing here checks the format of
 * Cpf, NumeroPis or any date.
 */
using System;
using System.Collections.Generic;

namespace ExportadorPontoWeb.DTOs
{
    public class FuncionarioDTO
    {
        public string Nome { get; set; }

        public string NumeroFolha { get; set; }

        public string NumeroIdentificador { get; set; }

        public string NumeroPis { get; set; }

        public string Carteira { get; set; }

        public string Observacao { get; set; }

        public string Endereco { get; set; }

        public string Bairro { get; set; }

        public string Cidade { get; set; }

        public string Uf { get; set; }

        public string Cep { get; set; }

        public string Telefone { get; set; }

        public string Celular { get; set; }

        public string Email { get; set; }

        public string Rg { get; set; }

        public DateTime? ExpedicaoRg { get; set; }

        public string Ssp { get; set; }

        public string Cpf { get; set; }

        public string Mae { get; set; }

        public string Pai { get; set; }

        public DateTime? Nascimento { get; set; }

        public bool NaoVerificarDigital { get; set; }

        public bool Masculino { get; set; }

        public bool Master { get; set; }

        public string Nacionalidade { get; set; }

        public string Naturalidade { get; set; }

        public string NumeroProvisorio { get; set; }

        /// <summary>
        /// ExpedicaoRg, Nascimento, Demissao and PeriodoEncerrado are nullable, so null marks
        /// absence; Admissao is not, and an unset one reads as DateTime.MinValue.
        /// </summary>
        public DateTime Admissao { get; set; }

        public DateTime? Demissao { get; set; }

        public string EmpresaCnpjCpf { get; set; }

        /// <summary>
        /// The four HorarioNumero ints default to 0 when unset, and nothing here checks that they
        /// match any HorarioDTO.Numero.
        /// </summary>
        public int HorarioNumero { get; set; }

        public int HorarioAlternativo2Numero { get; set; }

        public int HorarioAlternativo3Numero { get; set; }

        public int HorarioAlternativo4Numero { get; set; }

        public string DepartamentoDescricao { get; set; }

        public string FuncaoDescricao { get; set; }

        public string Filtro1Descricao { get; set; }

        public string Filtro2Descricao { get; set; }

        public string MotivoDemissaoDescricao { get; set; }

        public string SenhaApp { get; set; }

        public bool Invisivel { get; set; }

        public DateTime? PeriodoEncerrado { get; set; }

        public int NivelPermissaoId { get; set; }

        public bool PermiteInclusaoPontoManual { get; set; }

        /// <summary>
        /// This is a public field rather than a property, so reflection that looks only at
        /// properties skips it; it starts null, as does RespostasPerguntasAdicionais.
        /// </summary>
        public List<CentroDeCustosDTO> ListaCentroDeCustos;

        public List<RespostaPerguntaAdicionalDTO> RespostasPerguntasAdicionais { get; set; }

        public string DescricaoEscala { get; set; }

        /// <summary>
        /// Nullable, so an unset EstruturaId is null, unlike NivelPermissaoId, which defaults to 0.
        /// </summary>
        public int? EstruturaId { get; set; }
    }
}
