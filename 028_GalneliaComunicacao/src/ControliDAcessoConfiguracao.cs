/*
 * Holds the connection settings for an access-control device and converts them to and from a
 * single backslash-delimited string. The string parser starts from the defaults in
 * BuscarConfiguracaoPadrao and overwrites them field by field. The serializer writes fields in the
 * same positional order the parser reads them. ConsistirDados checks a populated instance and
 * reports each invalid field as an Erro.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Text;

namespace Galnelia.Comunicacao
{
    public class ControliDAcessoConfiguracao
    {
        public string NumeroSerial { get; set; }
        public int PortaTcp { get; set; }
        public string MascaraSubRede { get; set; }
        public string Gateway { get; set; }
        public string Usuario { get; set; }
        public string Senha { get; set; }
        public long UltimoRegistroLido { get; set; }
        /// <summary>
        /// Set by the property initializer and not by BuscarConfiguracaoPadrao, so the parser keeps
        /// this value when the stored string has only six fields.
        /// </summary>
        public int FusoHorarioId { get; set; } = ModuloGeral.ID_FUSO_HORARIO_BRASILIA;
        /// <summary>
        /// Push and Geral are not part of the delimited string, so after parsing they always hold
        /// the defaults from BuscarConfiguracaoPadrao.
        /// </summary>
        public PushServerConfiguracoes Push { get; set; }
        public GeneralConfiguracoes Geral { get; set; }

        public class PushServerConfiguracoes
        {
            [JsonProperty("push_request_timeout")]
            public string Timeout { get; set; }

            [JsonProperty("push_request_period")]
            public string Periodo { get; set; }

            [JsonProperty("push_remote_address")]
            public string Endereco { get; set; }
        }

        public class GeneralConfiguracoes
        {
            [JsonProperty("online")]
            public string Online { get; set; }

            [JsonProperty("local_identification")]
            public string IdentificacaoLocal { get; set; }
        }

        /// <summary>
        /// Validates the argument, not this instance, and returns an empty list when every check
        /// passes. The serial number is required only when tipoComunicacao equals PushControliD;
        /// with the default of 1, that check depends on that enum value.
        /// </summary>
        public List<Erro> ConsistirDados(ControliDAcessoConfiguracao configuracao, int tipoComunicacao = 1)
        {
            List<Erro> erros = new List<Erro>();

            if (configuracao.PortaTcp < 1 || configuracao.PortaTcp > 65535)
            {
                erros.Add(new Erro("portaTcp", "Preencha a porta de comunicação corretamente."));
            }

            if (string.IsNullOrEmpty(configuracao.Usuario))
            {
                erros.Add(new Erro("usuario", "Preencha o usuário corretamente."));
            }

            if (string.IsNullOrEmpty(configuracao.Senha))
            {
                erros.Add(new Erro("senha", "Preencha a senha corretamente."));
            }

            if (tipoComunicacao == (int)EquipamentoModelo.TipoComunicacao.PushControliD && string.IsNullOrEmpty(configuracao.NumeroSerial))
            {
                erros.Add(new Erro("numeroSerial", "Preencha o número serial corretamente."));
            }

            return erros;
        }

        /// <summary>
        /// Fields are positional: port, mask, gateway, user, password and last record are required.
        /// The timezone ID and serial number are optional and added only when present.
        /// </summary>
        public ControliDAcessoConfiguracao ConverterConfiguracao(string configuracaoEquipamento)
        {
            if (string.IsNullOrWhiteSpace(configuracaoEquipamento))
            {
                return BuscarConfiguracaoPadrao();
            }

            // Drops the trailing backslash that the serializer always leaves, because its last
            // AppendLine line break becomes a backslash. For example,
            // "80\m\g\admin\admin\0\3\ABC\" becomes eight parts.
            string[] linhasConfiguracao = configuracaoEquipamento.Substring(0, configuracaoEquipamento.Length - 1).Split('\\');
            ControliDAcessoConfiguracao configuracao = BuscarConfiguracaoPadrao();
            configuracao.PortaTcp = Convert.ToInt32(linhasConfiguracao[0]);
            configuracao.MascaraSubRede = Convert.ToString(linhasConfiguracao[1]);
            configuracao.Gateway = Convert.ToString(linhasConfiguracao[2]);
            configuracao.Usuario = Convert.ToString(linhasConfiguracao[3]);
            configuracao.Senha = Convert.ToString(linhasConfiguracao[4]);
            configuracao.UltimoRegistroLido = Convert.ToInt32(linhasConfiguracao[5]);

            // Strings with only six fields keep the default timezone and an empty serial number.
            if(linhasConfiguracao.Length > 6)
            {
                configuracao.FusoHorarioId = Convert.ToInt32(linhasConfiguracao[6]);
            }

            if(linhasConfiguracao.Length > 7)
            {
                configuracao.NumeroSerial = Convert.ToString(linhasConfiguracao[7]);
            }

            return configuracao;
        }

        /// <summary>
        /// Each AppendLine ends with Environment.NewLine, so replacing that exact sequence gives
        /// one backslash after every field, including the last.
        /// </summary>
        public string ConverterConfiguracao(ControliDAcessoConfiguracao configuracoes)
        {
            StringBuilder sb = new StringBuilder();

            sb.AppendLine(configuracoes.PortaTcp.ToString());
            sb.AppendLine(configuracoes.MascaraSubRede);
            sb.AppendLine(configuracoes.Gateway);
            sb.AppendLine(configuracoes.Usuario);
            sb.AppendLine(configuracoes.Senha);
            sb.AppendLine(configuracoes.UltimoRegistroLido.ToString());
            sb.AppendLine(configuracoes.FusoHorarioId.ToString());
            sb.AppendLine(configuracoes.NumeroSerial);

            return sb.ToString().Replace(Environment.NewLine, "\\");
        }

        /// <summary>
        /// Used both as the fallback for blank input and as the base object that parsing
        /// overwrites.
        /// </summary>
        private ControliDAcessoConfiguracao BuscarConfiguracaoPadrao()
        {
            return new ControliDAcessoConfiguracao
                       {
                           NumeroSerial = string.Empty,
                           PortaTcp = 80,
                           Usuario = "admin",
                           Senha = "admin",
                           UltimoRegistroLido = 0,
                           Push = new PushServerConfiguracoes() { Timeout = "3000", Periodo = "60", Endereco = "" },
                           Geral = new GeneralConfiguracoes() { Online = "0", IdentificacaoLocal = "0" }
                       };
        }
    }
}
