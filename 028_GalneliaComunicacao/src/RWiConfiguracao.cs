/*
 * Holds one device's connection and clock settings, checks them, and round-trips them through a
 * single text line. ConverterConfiguracao(RWiConfiguracao) writes twelve fields in a fixed order
 * separated by backslashes. ConverterConfiguracao(string) reads them back by position, so the two
 * methods must change together. The reader accepts shorter lines by leaving the missing later
 * properties at their defaults. An empty line yields BuscarConfiguracoesPadrao, and ConsistirDados
 * reports every problem it finds rather than stopping at the first.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace Galnelia.Comunicacao
{
    public class RWiConfiguracao
    {
        public string NumeroSerial { get; set; }
        public int PortaTcp { get; set; }
        public string Cpf { get; set; }
        public string ChaveComunicacao { get; set; }
        /// <summary>
        /// A configuration also keeps this time zone when a stored line is too short to carry the
        /// time zone field, and in the defaults from BuscarConfiguracoesPadrao.
        /// </summary>
        public int FusoHorarioId { get; set; } = ModuloGeral.ID_FUSO_HORARIO_BRASILIA;
        public bool HabilitarHorarioVerao { get; set; }
        public DateTime VeraoInicio { get; set; }
        public DateTime VeraoFim { get; set; }
        public string UltimoNsr { get; set; }
        public ModeloDeEquipamento ModeloEquipamento { get; set; }
        public TipoCodigoFuncionario CodigoFuncionario { get; set; }
        public bool UsarNumeroProvisorioParaCadastroDeProximidade { get; set; }

        public enum ModeloDeEquipamento : byte
        {
            V1,
            V2,
            BLUE,
            BLUE671
        }

        public enum TipoCodigoFuncionario : byte
        {
            Automatico,
            NumeroIdentificador,
            /// <summary>
            /// Linear shares the value 0 with Automatico, so a stored 0 reads back as Automatico.
            /// </summary>
            Linear = Automatico
        }

        /// <summary>
        /// Validates the argument, not this instance, and adds one Erro per failed rule, keyed by
        /// field name. With summer time on and only VeraoInicio set, VeraoFim stays MinValue, so
        /// both the veraoFim error and the start-after-end error are added. With both dates unset,
        /// only the two missing-date errors appear, because MinValue is not greater than MinValue.
        /// </summary>
        public List<Erro> ConsistirDados(RWiConfiguracao configuracao)
        {
            var erros = new List<Erro>();

            if (string.IsNullOrEmpty(configuracao.NumeroSerial))
            {
                erros.Add(new Erro("numeroSerial", "Preencha o número serial corretamente."));
            }

            if (configuracao.PortaTcp < 1 || configuracao.PortaTcp > 65535)
            {
                erros.Add(new Erro("portaTcp", "Preencha a porta de comunicação corretamente"));
            }

            if (string.IsNullOrEmpty(configuracao.ChaveComunicacao))
            {
                erros.Add(new Erro("chaveComunicacao", "Preencha a chave de comunicação corretamente"));
            }

            if (!ModuloGeral.ValidarCpf(configuracao.Cpf))
            {
                erros.Add(new Erro("cpf", "Preencha o CPF da Comunicação corretamente."));
            }

            if (configuracao.HabilitarHorarioVerao)
            {
                if (configuracao.VeraoInicio == DateTime.MinValue)
                {
                    erros.Add(new Erro("veraoInicio", "Preencha o horário de verão corretamente."));
                }

                if (configuracao.VeraoFim == DateTime.MinValue)
                {
                    erros.Add(new Erro("veraoFim", "Preencha o horário de verão corretamente."));
                }

                if (configuracao.VeraoInicio > configuracao.VeraoFim)
                {
                    erros.Add(new Erro("veraoInicio", "A data inicial não pode ser maior do que a data final."));
                }
            }

            return erros;
        }

        /// <summary>
        /// AppendLine ends every field, the last one included, with Environment.NewLine, and each
        /// of these becomes a backslash. The result therefore ends with a backslash and splits into
        /// 13 parts. The summer time dates are written even when disabled, and the enums are
        /// written as their byte values. No field may contain a backslash, or every later position
        /// shifts when the line is read back.
        /// </summary>
        public string ConverterConfiguracao(RWiConfiguracao configuracaoRW)
        {
            StringBuilder configuracao = new StringBuilder();
            configuracao.AppendLine(configuracaoRW.NumeroSerial);
            configuracao.AppendLine(configuracaoRW.PortaTcp.ToString());
            configuracao.AppendLine(configuracaoRW.Cpf);
            configuracao.AppendLine(configuracaoRW.ChaveComunicacao);
            configuracao.AppendLine(configuracaoRW.HabilitarHorarioVerao.ToString());
            configuracao.AppendLine(configuracaoRW.VeraoInicio.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            configuracao.AppendLine(configuracaoRW.VeraoFim.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            configuracao.AppendLine(configuracaoRW.UltimoNsr);
            configuracao.AppendLine(((byte)configuracaoRW.ModeloEquipamento).ToString());
            configuracao.AppendLine(((byte)configuracaoRW.CodigoFuncionario).ToString());
            configuracao.AppendLine(configuracaoRW.UsarNumeroProvisorioParaCadastroDeProximidade.ToString());
            configuracao.AppendLine(configuracaoRW.FusoHorarioId.ToString());

            return configuracao.ToString().Replace(Environment.NewLine, @"\");
        }

        public RWiConfiguracao ConverterConfiguracao(string configuracao)
        {
            if (string.IsNullOrEmpty(configuracao))
            {
                return BuscarConfiguracoesPadrao();
            }

            // A full line from the writer above splits into 13 parts, the last one empty. The
            // length checks below count that empty part, so Length > 12 means the time zone at
            // index 11 is present.
            string[] configuracoes = configuracao.Split(new char[] { '\\' });
            var config = new RWiConfiguracao()
            {
                NumeroSerial = configuracoes[0],
                PortaTcp = Convert.ToInt32(configuracoes[1]),
                Cpf = configuracoes[2],
                ChaveComunicacao = configuracoes[3],
                HabilitarHorarioVerao = Convert.ToBoolean(configuracoes[4]),
            };

            // The stored dates are parsed only when summer time is enabled. Otherwise they are
            // reset to MinValue, which ConsistirDados treats as unset.
            if (config.HabilitarHorarioVerao)
            {
                config.VeraoInicio = DateTime.ParseExact(configuracoes[5], "dd/MM/yyyy", CultureInfo.InvariantCulture);
                config.VeraoFim = DateTime.ParseExact(configuracoes[6], "dd/MM/yyyy", CultureInfo.InvariantCulture);
            }
            else
            {
                config.VeraoInicio = DateTime.MinValue;
                config.VeraoFim = DateTime.MinValue;
            }

            config.UltimoNsr = configuracoes[7];
            if (configuracoes.Length > 8)
            {
                config.ModeloEquipamento = (ModeloDeEquipamento)(Convert.ToByte(configuracoes[8]));
            }

            if (configuracoes.Length > 10)
            {
                config.CodigoFuncionario = (TipoCodigoFuncionario)Convert.ToByte(configuracoes[9]);
                config.UsarNumeroProvisorioParaCadastroDeProximidade = Convert.ToBoolean(configuracoes[10]);
            }

            if (configuracoes.Length > 12)
            {
                config.FusoHorarioId = Convert.ToInt32(configuracoes[11]);
            }

            return config;
        }

        private RWiConfiguracao BuscarConfiguracoesPadrao()
        {
            return new RWiConfiguracao()
            {
                PortaTcp = 1001,
                UltimoNsr = "0"
            };
        }
    }
}
