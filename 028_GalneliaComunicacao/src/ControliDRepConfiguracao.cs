/*
 * Holds the settings of a ControliD clock and converts them to and from one backslash-separated
 * string, with one field per position. BuscarConfiguracaoPadrao builds the defaults for each
 * model. ConverterConfiguracao(string, tipo) lays the stored positions over those defaults, and
 * ConverterConfiguracao(ControliDRepConfiguracao) writes the fields back in the same order, so the
 * two must be changed together. ConverterConfiguracaoExportador maps an exported field list onto
 * the defaults and serializes it. ConsistirDados checks a filled instance and returns the errors
 * it finds.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.Text;

namespace Galnelia.Comunicacao
{
    public class ControliDRepConfiguracao
    {

        public int Id { get; set; }
        public int PortaTcp { get; set; }
        public string ChaveComunicacao { get; set; }
        public bool HabilitarHorarioVerao { get; set; }
        public DateTime VeraoInicio { get; set; }
        public DateTime VeraoFim { get; set; }
        public string UltimoNsr { get; set; }
        public int DigitosBarra { get; set; }
        public string NumeroSerial { get; set; }
        /// <summary>
        /// Written into the string as its byte value, RepIdx 0 and IdClass 1, at position 7.
        /// </summary>
        public TipoModelo ModeloEquipamento { get; set; }
        /// <summary>
        /// ConsistirDados requires CPF, user and password only when the model is IdClass; the
        /// IdClass defaults already fill user and password.
        /// </summary>
        public string Cpf { get; set; }
        public string Usuario { get; set; }
        public string SenhaUsuario { get; set; }
        public bool EhRepIdx
        {
            get
            {
                return this.ModeloEquipamento == TipoModelo.RepIdx;
            }
        }

        public bool EhIdClass
        {
            get
            {
                return this.ModeloEquipamento == TipoModelo.IdClass;
            }
        }
        public TipoNumeroProvisorio NumeroProvisorio { get; set; }
        public TipoEnvioRfid EnvioRfid { get; set; }

        /// <summary>
        /// Validates the instance passed in, not this one, and returns one Erro per failing check,
        /// keyed by the form field name; an empty list means valid. The port must be 1 to 65535.
        /// With summer time enabled, both dates must be set and later than now, and the start must
        /// not be after the end.
        /// </summary>
        public List<Erro> ConsistirDados(ControliDRepConfiguracao configuracao)
        {
            List<Erro> erros = new List<Erro>();

            if (configuracao.PortaTcp < 1 || configuracao.PortaTcp > 65535)
            {
                erros.Add(new Erro("portaTcp", "Preencha a porta de comunicação corretamente."));
            }
            if (configuracao.ModeloEquipamento == TipoModelo.IdClass)
            {
                if (string.IsNullOrEmpty(configuracao.Cpf))
                {
                    erros.Add(new Erro("cpf", "Preencha o CPF corretamente."));
                }
                if (string.IsNullOrEmpty(configuracao.Usuario))
                {
                    erros.Add(new Erro("usuario", "Preencha o usuário corretamente."));
                }
                if (string.IsNullOrEmpty(configuracao.SenhaUsuario))
                {
                    erros.Add(new Erro("senhaUsuario", "Preencha a senha corretamente."));
                }
            }

            if (configuracao.HabilitarHorarioVerao)
            {
                // DateTime.Now is read at each check, and parsed dates carry time 00:00, so a date
                // equal to today already fails.
                if (configuracao.VeraoInicio == DateTime.MinValue || configuracao.VeraoInicio <= DateTime.Now)
                {
                    erros.Add(new Erro("veraoInicio", "Preencha o horário de verão corretamente."));
                }

                if (configuracao.VeraoFim == DateTime.MinValue || configuracao.VeraoFim <= DateTime.Now)
                {
                    erros.Add(new Erro("veraoFim", "Preencha o horário de verão corretamente."));
                }
                // This can add a second veraoInicio error on top of the one above.
                if (configuracao.VeraoInicio > configuracao.VeraoFim)
                {
                    erros.Add(new Erro("veraoInicio", "A data inicial não pode ser maior do que a data final."));
                }
            }

            return erros;
        }

        /// <summary>
        /// Blank input returns the model defaults. Otherwise positions 0 to 6 are required, and
        /// later positions are read only when the split has more entries, so shorter strings keep
        /// the defaults for the fields they lack. Example:
        /// "1818\0\5\10\False\01/01/0001\01/01/0001\" loses its trailing backslash and splits into
        /// 7 entries: port 1818, NSR "5", 10 digits, summer time off, and the model taken from the
        /// defaults.
        /// </summary>
        public ControliDRepConfiguracao ConverterConfiguracao(string configuracaoEquipamento, EquipamentoModelo.TipoEquipamento tipo)
        {
            if (string.IsNullOrWhiteSpace(configuracaoEquipamento))
            {
                return BuscarConfiguracaoPadrao(tipo);
            }

            // Pegando substring 0,-1 para remover o caracter "" que fica no final
            var configArray = configuracaoEquipamento.Substring(0, configuracaoEquipamento.Length - 1).Split('\\');

            // Starting from the defaults keeps model values, such as the IdClass user and
            // password, for positions the string does not have.
            var dadosConfiguracao = this.BuscarConfiguracaoPadrao(tipo);

            dadosConfiguracao.PortaTcp = Convert.ToInt32(configArray[0]);
            dadosConfiguracao.ChaveComunicacao = Convert.ToString(configArray[1]);
            dadosConfiguracao.UltimoNsr = Convert.ToString(configArray[2]);
            dadosConfiguracao.DigitosBarra = Convert.ToInt32(configArray[3]);
            // Convert.ToBoolean accepts the "True"/"False" text that bool.ToString writes in the
            // serializer.
            dadosConfiguracao.HabilitarHorarioVerao = Convert.ToBoolean(configArray[4]);
            if (dadosConfiguracao.HabilitarHorarioVerao)
            {
                // Dates are read only when summer time is enabled; otherwise positions 5 and 6 are
                // ignored and both dates become MinValue, which the serializer treats as summer
                // time off.
                dadosConfiguracao.VeraoInicio = DateTime.ParseExact(configArray[5], "dd/MM/yyyy", CultureInfo.InvariantCulture);
                dadosConfiguracao.VeraoFim = DateTime.ParseExact(configArray[6], "dd/MM/yyyy", CultureInfo.InvariantCulture);
            }
            else
            {
                dadosConfiguracao.VeraoInicio = DateTime.MinValue;
                dadosConfiguracao.VeraoFim = DateTime.MinValue;
            }

            if (configArray.Length > 7)
            {
                dadosConfiguracao.ModeloEquipamento = (TipoModelo)Convert.ToByte(configArray[7]);
            }

            if (configArray.Length > 8)
            {
                dadosConfiguracao.NumeroSerial = configArray[8];
            }

            // Positions 9 to 11 are read as a group.
            if (configArray.Length > 9)
            {
                dadosConfiguracao.Cpf = configArray[9];
                dadosConfiguracao.Usuario = configArray[10];
                dadosConfiguracao.SenhaUsuario = configArray[11];
            }

            if (configArray.Length > 12)
            {
                dadosConfiguracao.NumeroProvisorio = (TipoNumeroProvisorio)Convert.ToByte(configArray[12]);
            }

            if (configArray.Length > 13)
            {
                dadosConfiguracao.EnvioRfid = (TipoEnvioRfid)Convert.ToByte(configArray[13]);
            }

            return dadosConfiguracao;
        }

        /// <summary>
        /// Each field is followed by a newline, and every newline is then replaced by a backslash,
        /// so the result ends in one trailing backslash that the parser strips. Null strings become
        /// empty positions, and a value containing a backslash would split into extra positions
        /// when parsed. Example: the ControlIdRepIdx defaults give
        /// "1818\0\0\10\False\01/01/0001\01/01/0001\0\\\\\0\0\".
        /// </summary>
        public string ConverterConfiguracao(ControliDRepConfiguracao configuracoes)
        {
            StringBuilder sb = new StringBuilder();

            // Changes the argument itself: when both dates are unset, summer time is written as
            // False even if the flag was set.
            if (configuracoes.VeraoInicio == DateTime.MinValue && configuracoes.VeraoFim == DateTime.MinValue)
            {
                configuracoes.HabilitarHorarioVerao = false;
            }
            sb.AppendLine(configuracoes.PortaTcp.ToString());
            sb.AppendLine(configuracoes.ChaveComunicacao);
            sb.AppendLine(configuracoes.UltimoNsr);
            sb.AppendLine(configuracoes.DigitosBarra.ToString());
            sb.AppendLine(configuracoes.HabilitarHorarioVerao.ToString());
            sb.AppendLine(configuracoes.VeraoInicio.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            sb.AppendLine(configuracoes.VeraoFim.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            sb.AppendLine(Convert.ToByte(configuracoes.ModeloEquipamento).ToString());
            sb.AppendLine(configuracoes.NumeroSerial);
            sb.AppendLine(configuracoes.Cpf);
            sb.AppendLine(configuracoes.Usuario);
            sb.AppendLine(configuracoes.SenhaUsuario);
            sb.AppendLine(Convert.ToByte(configuracoes.NumeroProvisorio).ToString());
            sb.AppendLine(Convert.ToByte(configuracoes.EnvioRfid).ToString());

            // Trocando o \n pelo caracter \
            return sb.ToString().Replace(Environment.NewLine, "\\");
        }

        /// <summary>
        /// Maps the exported list by index: 0 serial, 1 port (blank keeps the model default), 2
        /// last NSR, 3 user, 4 password, 5 communication key. The CPF is fixed to "0". The list
        /// needs at least six entries, and the method returns the serialized string, not an object.
        /// </summary>
        public string ConverterConfiguracaoExportador(List<string> configuracao, EquipamentoModelo.TipoEquipamento tipoEquipamento)
        {
            var dadosConfiguracao = this.BuscarConfiguracaoPadrao(tipoEquipamento);
            dadosConfiguracao.NumeroSerial = configuracao[0];

            if (!string.IsNullOrEmpty(configuracao[1]))
            {
                dadosConfiguracao.PortaTcp = Convert.ToInt32(configuracao[1]);
            }

            dadosConfiguracao.UltimoNsr = configuracao[2];
            dadosConfiguracao.Cpf = "0";
            dadosConfiguracao.Usuario = configuracao[3];
            dadosConfiguracao.SenhaUsuario = configuracao[4];
            dadosConfiguracao.ChaveComunicacao = configuracao[5];
            return ConverterConfiguracao(dadosConfiguracao);
        }

        /// <summary>
        /// RepIdx gets port 1818, and both IdClass types get port 443 with a default user and
        /// password. Any other type keeps the model at RepIdx, the enum default, and the port at 0.
        /// </summary>
        private ControliDRepConfiguracao BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento tipo)
        {
            var configuracao = new ControliDRepConfiguracao()
            {
                UltimoNsr = "0",
                DigitosBarra = 10, // Somente isso é fixo para o equipamento
                ChaveComunicacao = "0",
            };

            if (tipo == EquipamentoModelo.TipoEquipamento.ControlIdRepIdx)
            {
                configuracao.ModeloEquipamento = TipoModelo.RepIdx;
                configuracao.PortaTcp = 1818;
            }
            else if (tipo == EquipamentoModelo.TipoEquipamento.ControlIdIdClass || tipo == EquipamentoModelo.TipoEquipamento.ControlIdIdClass671)
            {
                configuracao.ModeloEquipamento = TipoModelo.IdClass;
                configuracao.PortaTcp = 443;
                configuracao.Usuario = "admin";
                configuracao.SenhaUsuario = "admin";
            }

            return configuracao;
        }

        public enum TipoModelo : byte
        {
            RepIdx,
            IdClass
        }

        public enum TipoNumeroProvisorio : byte
        {
            [Description("Não Utilizar")]
            NaoUtiliza,
            [Description("Enviar como Barras")]
            ComoBarras,
            [Description("Enviar como RFID")]
            ComoRfid
        }

        public enum TipoEnvioRfid : byte
        {
            [Description("Decimal")]
            Decimal,
            [Description("Simples (com vírgula)")]
            Simples
        }
    }
}
