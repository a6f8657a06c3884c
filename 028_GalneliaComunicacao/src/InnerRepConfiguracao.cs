/*
 * Holds the settings of one time-clock device and converts them to and from a single
 * backslash-separated text. BuscarConfiguracaoPadrao builds the default object. The
 * string-to-object ConverterConfiguracao starts from those defaults and overwrites them field by
 * field, so a shorter string leaves the later settings at their defaults. The object-to-string
 * ConverterConfiguracao always writes the full sequence of 40 fields in the order the reader
 * expects. ConsistirDados checks a filled-in object and returns one Erro per invalid field, with
 * the field name and a message.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Globalization;
using System.Xml.Serialization;

namespace Galnelia.Comunicacao
{
    public class InnerRepConfiguracao
    {

        #region Enums

        public enum TipoDocumento : byte
        {
            Cnpj = 0,
            Cpf = 1
        }

        #endregion

        /// <summary>
        /// When PortaPadrao is true, Porta is validated only if the equipment initiates the
        /// connection. The defaults are PortaPadrao true and Porta 0, and both are stored as fields
        /// 1 and 2 of the text.
        /// </summary>
        public bool PortaPadrao { get; set; }
        public int Porta { get; set; }
        public bool ChaveComunicacaoPadrao { get; set; }
        public string ChaveComunicacao { get; set; }

        public enum TipoModelo : byte
        {
            InnerRep = 0,
            InnerRepPlus = 1
        }

        public enum TipoRede : byte
        {
            Local = 0,
            Remota = 1,
            Wifi = 2
        }

        /// <summary>
        /// InnerRepInicia is a second name for value 1, so a value read as InnerRepInicia compares
        /// equal to InnerIniciaConexao in every check below.
        /// </summary>
        public enum TipoModoConexao : byte
        {
            ComputadorIniciaConexao = 0,
            InnerIniciaConexao = 1,
            InnerRepInicia = InnerIniciaConexao
        }

        public TipoRede TipoRedeComunicacao { get; set; }
        public TipoModelo ModeloEquipamento { get; set; }
        public bool SenhaPadrao { get; set; }
        public string Senha { get; set; }
        public bool SenhaRelogioPadrao { get; set; }
        public string SenhaRelogio { get; set; }
        public bool SenhaBiometriaPadrao { get; set; }
        public string SenhaBiometria { get; set; }

        #region Configuração escrita Cracha

        /// <summary>
        /// Stored as its numeric byte value in field 16 of the text. The parser casts without
        /// checking that the number is a defined member.
        /// </summary>
        public enum TipoLeitor : byte
        {
            PadraoLivre = 0,
            Topdata = 1,
            T1000 = 2,
            Wiegand = 3,
            WiegandComFc = 4,
            hid_iclass_padrao = 5,
            Nova_Padrao = 6,
            Rp_senha = 7,
            Galnelia = 8,
            Wiegand_64bits = 9
        }

        #endregion

        public TipoLeitor PadraoCracha { get; set; }
        public Boolean UsarDigitosVariaveis { get; set; }
        public int Digitos { get; set; }
        public bool HabilitarTeclado { get; set; }
        public bool UsaHorarioVerao { get; set; }
        /// <summary>
        /// The start and end dates travel as dd/MM/yyyy text. BuscarConfiguracaoPadrao does not set
        /// them, so a default object carries DateTime.MinValue, which is written as 01/01/0001 and
        /// parses back to the same value.
        /// </summary>
        public DateTime VeraoDataInicio { get; set; }
        public string VeraoHoraInicio { get; set; }
        public DateTime VeraoDataFim { get; set; }
        public string VeraoHoraFim { get; set; }
        /// <summary>
        /// Field 18 of the text. InnerRepPipe.AtualizarUltimoRegistroRecebido rewrites only this
        /// value and serializes again.
        /// </summary>
        public int UltimoNSRLido { get; set; }
        public bool HabilitarBiometria { get; set; }
        public string CpfResponsavel { get; set; }
        public string NumeroSerial { get; set; }

        public TipoBiometria TipoBiometria { get; set; }
        public bool CapturaAdaptativa { get; set; }
        public bool FiltroDigitalLatente { get; set; }
        public int Identificacao { get; set; }
        public int Verificacao { get; set; }
        public int Timeout { get; set; }
        public int Lfd { get; set; }
        public bool DuplicarDedo { get; set; }
        public bool DesativarICMP { get; set; }

        public TipoModoConexao ModoConexao { get; set; }
        public int TempoEspera { get; set; }

        public string IpServidor { get; set; }
        public string MascaraRede { get; set; }
        public string Gateway { get; set; }

        public int IntervaloComunicacao { get; set; }

        /// <summary>
        /// Validates the object passed in, not this instance, and returns an empty list when
        /// nothing is wrong. Every failing rule adds its own entry, so several errors can come back
        /// at once.
        /// </summary>
        public List<Erro> ConsistirDados(InnerRepConfiguracao configuracao)
        {
            var listaErros = new List<Erro>();


            // The port must be in 1..65535 when a custom port is chosen, and also whenever the
            // equipment opens the connection, even if PortaPadrao is set.
            if (!configuracao.PortaPadrao || configuracao.ModoConexao == TipoModoConexao.InnerIniciaConexao)
            {
                if (configuracao.Porta < 1 || configuracao.Porta > 65535)
                {
                    listaErros.Add(new Erro("porta", "Preencha a porta do equipamento corretamente."));
                }
            }

            // A custom key is required only when the computer initiates. In the other mode an
            // empty key passes.
            if (!configuracao.ChaveComunicacaoPadrao && configuracao.ModoConexao == TipoModoConexao.ComputadorIniciaConexao && string.IsNullOrEmpty(configuracao.ChaveComunicacao))
            {
                listaErros.Add(new Erro("chaveComunicacao", "Preencha a chave de comunicação corretamente."));
            }

            if (!configuracao.SenhaPadrao)
            {
                // A null password gives a null length, which is not 6, so null fails the same way
                // as a wrong length. Only the length is checked, not that the characters are
                // digits.
                if (configuracao.Senha?.Length != 6)
                {
                    listaErros.Add(new Erro("senha", "O campo deve ter 6 dígitos."));
                }

            }
            if (!configuracao.SenhaRelogioPadrao)
            {
                if (configuracao.SenhaRelogio?.Length != 6)
                {
                    listaErros.Add(new Erro("senhaRelogio", "O campo deve ter 6 dígitos."));
                }

            }
            if (!configuracao.SenhaBiometriaPadrao)
            {
                if (configuracao.SenhaBiometria?.Length != 6)
                {
                    listaErros.Add(new Erro("senhaBiometria", "O campo deve ter 6 dígitos."));
                }
            }

            // Only the Plus model requires a CPF, and only emptiness is checked, not the CPF
            // format.
            if (configuracao.ModeloEquipamento == TipoModelo.InnerRepPlus && string.IsNullOrEmpty(configuracao.CpfResponsavel))
            {
                listaErros.Add(new Erro("cpfResponsavel", "Preencha o CPF corretamente."));
            }

            // Server IP, mask and gateway are required only for the plain InnerRep model when it
            // opens the connection. Whitespace-only values also fail.
            if (configuracao.ModeloEquipamento == TipoModelo.InnerRep && configuracao.ModoConexao == TipoModoConexao.InnerIniciaConexao)
            {
                if (string.IsNullOrWhiteSpace(configuracao.IpServidor))
                {
                    listaErros.Add(new Erro("ipServidor", "Preencha o ip do servidor corretamente."));
                }

                if (string.IsNullOrWhiteSpace(configuracao.MascaraRede))
                {
                    listaErros.Add(new Erro("mascaraRede", "Preencha a máscara de rede corretamente."));
                }

                if (string.IsNullOrWhiteSpace(configuracao.Gateway))
                {
                    listaErros.Add(new Erro("gateway", "Preencha o gateway corretamente."));
                }
            }

            return listaErros;
        }

        /// <summary>
        /// An empty or blank string returns the defaults for the given equipment type. Otherwise
        /// the string must hold at least 24 fields (indices 0 to 23), or the indexing below throws.
        /// </summary>
        public InnerRepConfiguracao ConverterConfiguracao(string configuracao, EquipamentoModelo.TipoEquipamento tipo)
        {
            if (string.IsNullOrWhiteSpace(configuracao))
            {
                return BuscarConfiguracaoPadrao(tipo);
            }

            // The writer ends every field with a backslash, so the last character is dropped
            // before splitting. For example, "A\1\" becomes "A\1" and splits into two fields
            // instead of three with an empty last one.
            var dados = configuracao.Substring(0, configuracao.Length - 1).Split('\\');
            var ret = BuscarConfiguracaoPadrao(tipo);
            ret.NumeroSerial = dados[0];
            // Flags are stored as 0 or 1. Any non-zero number reads as true, and non-numeric text
            // throws a FormatException.
            ret.PortaPadrao = Convert.ToBoolean(Convert.ToInt32(dados[1]));
            ret.Porta = Convert.ToInt32(dados[2]);
            ret.ChaveComunicacaoPadrao = Convert.ToBoolean(Convert.ToInt32(dados[3]));
            ret.ChaveComunicacao = dados[4];
            // Enum fields go through Convert.ToByte, so a number above 255 throws. Any value from
            // 0 to 255 is cast even if the enum does not define it.
            ret.TipoRedeComunicacao = (TipoRede)Convert.ToByte(dados[5]);
            ret.ModeloEquipamento = (TipoModelo)Convert.ToByte(dados[6]);
            ret.SenhaPadrao = Convert.ToBoolean(Convert.ToInt32(dados[7]));
            ret.Senha = dados[8];
            ret.SenhaRelogioPadrao = Convert.ToBoolean(Convert.ToInt32(dados[9]));
            ret.SenhaRelogio = dados[10];
            ret.SenhaBiometriaPadrao = Convert.ToBoolean(Convert.ToInt32(dados[11]));
            ret.SenhaBiometria = dados[12];
            ret.Digitos = Convert.ToInt32(dados[13]);
            ret.HabilitarBiometria = Convert.ToBoolean(Convert.ToInt32(dados[14]));
            ret.HabilitarTeclado = Convert.ToBoolean(Convert.ToInt32(dados[15]));
            ret.PadraoCracha = (TipoLeitor)Convert.ToByte(dados[16]);
            ret.CpfResponsavel = dados[17];
            ret.UltimoNSRLido = Convert.ToInt32(dados[18]);
            ret.UsaHorarioVerao = Convert.ToBoolean(Convert.ToInt32(dados[19]));
            // The dates must be exactly dd/MM/yyyy. The writer formats them under invariant culture,
            // so its separator matches the one ParseExact expects under invariant culture.
            ret.VeraoDataInicio = DateTime.ParseExact(dados[20], "dd/MM/yyyy", CultureInfo.InvariantCulture);
            ret.VeraoDataFim = DateTime.ParseExact(dados[21], "dd/MM/yyyy", CultureInfo.InvariantCulture);
            ret.VeraoHoraInicio = dados[22];
            ret.VeraoHoraFim = dados[23];

            // From here on, each block is read only when the string is long enough. Shorter
            // strings keep the values from BuscarConfiguracaoPadrao, while a string from the
            // writer always has all 40 fields.
            if (dados.Length > 24)
            {
                ret.UsarDigitosVariaveis = Convert.ToBoolean(Convert.ToInt32(dados[24]));
            }

            // Once index 25 exists, this block reads through index 32, so the string must then
            // contain at least 33 fields.
            if (dados.Length > 25)
            {
                ret.TipoBiometria = (TipoBiometria)Convert.ToByte(dados[25]);
                ret.CapturaAdaptativa = Convert.ToBoolean(Convert.ToInt32(dados[26]));
                ret.FiltroDigitalLatente = Convert.ToBoolean(Convert.ToInt32(dados[27]));
                ret.Identificacao = Convert.ToInt32(dados[28]);
                ret.Verificacao = Convert.ToInt32(dados[29]);
                ret.Timeout = Convert.ToInt32(dados[30]);
                ret.Lfd = Convert.ToInt32(dados[31]);
                ret.DuplicarDedo = Convert.ToBoolean(Convert.ToInt32(dados[32]));
            }

            if (dados.Length > 33)
            {
                ret.DesativarICMP = Convert.ToBoolean(Convert.ToInt32(dados[33]));
            }

            if (dados.Length > 34)
            {
                // Accepts "True"/"False" text, mapped to equipment-initiates and
                // computer-initiates, or the numeric byte that the writer produces. Index 35 must
                // exist whenever index 34 does.
                if (bool.TryParse(dados[34], out var modoConexao))
                {
                    ret.ModoConexao = modoConexao ? TipoModoConexao.InnerIniciaConexao : TipoModoConexao.ComputadorIniciaConexao;
                }
                else
                {
                    ret.ModoConexao = (TipoModoConexao)Convert.ToByte(dados[34]);
                }

                ret.TempoEspera = Convert.ToInt32(dados[35]);
            }

            // Once index 36 exists, indices 37 to 39 must exist as well.
            if (dados.Length > 36)
            {
                ret.IpServidor = dados[36];
                ret.MascaraRede = dados[37];
                ret.Gateway = dados[38];
                ret.IntervaloComunicacao = Convert.ToInt32(dados[39]);
            }

            return ret;
        }

        /// <summary>
        /// Serializes every property, in the same index order the parser reads, one field per
        /// AppendLine. A null string property appends only the line break, so it comes back from
        /// the parser as an empty string.
        /// </summary>
        public string ConverterConfiguracao(InnerRepConfiguracao innerConfiguracao)
        {
            var configString = new StringBuilder();

            configString.AppendLine(innerConfiguracao.NumeroSerial);
            configString.AppendLine(Convert.ToByte(innerConfiguracao.PortaPadrao).ToString());
            configString.AppendLine(innerConfiguracao.Porta.ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.ChaveComunicacaoPadrao).ToString());
            configString.AppendLine(innerConfiguracao.ChaveComunicacao);
            configString.AppendLine(Convert.ToByte(innerConfiguracao.TipoRedeComunicacao).ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.ModeloEquipamento).ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.SenhaPadrao).ToString());
            configString.AppendLine(innerConfiguracao.Senha);
            configString.AppendLine(Convert.ToByte(innerConfiguracao.SenhaRelogioPadrao).ToString());
            configString.AppendLine(innerConfiguracao.SenhaRelogio);
            configString.AppendLine(Convert.ToByte(innerConfiguracao.SenhaBiometriaPadrao).ToString());
            configString.AppendLine(innerConfiguracao.SenhaBiometria);
            configString.AppendLine(innerConfiguracao.Digitos.ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.HabilitarBiometria).ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.HabilitarTeclado).ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.PadraoCracha).ToString());
            configString.AppendLine(innerConfiguracao.CpfResponsavel);
            configString.AppendLine(innerConfiguracao.UltimoNSRLido.ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.UsaHorarioVerao).ToString());
            // Invariant culture keeps the separator as "/" whatever the machine culture, matching
            // the ParseExact call in the reader.
            configString.AppendLine(innerConfiguracao.VeraoDataInicio.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            configString.AppendLine(innerConfiguracao.VeraoDataFim.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            configString.AppendLine(innerConfiguracao.VeraoHoraInicio);
            configString.AppendLine(innerConfiguracao.VeraoHoraFim);
            configString.AppendLine(Convert.ToByte(innerConfiguracao.UsarDigitosVariaveis).ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.TipoBiometria).ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.CapturaAdaptativa).ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.FiltroDigitalLatente).ToString());
            configString.AppendLine(innerConfiguracao.Identificacao.ToString());
            configString.AppendLine(innerConfiguracao.Verificacao.ToString());
            configString.AppendLine(innerConfiguracao.Timeout.ToString());
            configString.AppendLine(innerConfiguracao.Lfd.ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.DuplicarDedo).ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.DesativarICMP).ToString());
            configString.AppendLine(Convert.ToByte(innerConfiguracao.ModoConexao).ToString());
            configString.AppendLine(innerConfiguracao.TempoEspera.ToString());
            configString.AppendLine(innerConfiguracao.IpServidor);
            configString.AppendLine(innerConfiguracao.MascaraRede);
            configString.AppendLine(innerConfiguracao.Gateway);
            configString.AppendLine(innerConfiguracao.IntervaloComunicacao.ToString());

            // Each line break becomes the separator, so the result ends with a trailing backslash,
            // which the parser strips. Example: serial "S1" and PortaPadrao true begin the text as
            // "S1\1\".
            return configString.ToString().Replace(Environment.NewLine, "\\");
        }

        /// <summary>
        /// Expects a list with at least three items: serial, last NSR and CPF responsible. An empty
        /// NSR keeps the default 0. All other settings are defaults, and the result is the
        /// serialized text.
        /// </summary>
        public string ConverterConfiguracaoExportador(List<string> configuracao, EquipamentoModelo.TipoEquipamento tipoEquipamento)
        {
            var configuracaoRetorno = BuscarConfiguracaoPadrao(tipoEquipamento);
            configuracaoRetorno.NumeroSerial = configuracao[0];
            if (!string.IsNullOrEmpty(configuracao[1]))
            {
                configuracaoRetorno.UltimoNSRLido = Convert.ToInt32(configuracao[1]);
            }
            configuracaoRetorno.CpfResponsavel = configuracao[2];

            return ConverterConfiguracao(configuracaoRetorno);
        }

        /// <summary>
        /// Returns a new object and leaves this instance unchanged. The unset properties keep the
        /// CLR defaults: dates at MinValue, IP fields null, and DuplicarDedo and
        /// UsarDigitosVariaveis false.
        /// </summary>
        public InnerRepConfiguracao BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento tipo)
        {
            var configuracao = new InnerRepConfiguracao();
            configuracao.NumeroSerial = string.Empty;
            configuracao.PortaPadrao = true;
            configuracao.Porta = 0;
            configuracao.ChaveComunicacaoPadrao = true;
            configuracao.ChaveComunicacao = "**AUTENTICACAO**";
            configuracao.TipoRedeComunicacao = TipoRede.Local;

            // Any other equipment type leaves ModeloEquipamento at its default 0, which is
            // InnerRep.
            if (tipo == EquipamentoModelo.TipoEquipamento.TopdataInnerRep)
            {
                configuracao.ModeloEquipamento = TipoModelo.InnerRep;
            }
            else if (tipo == EquipamentoModelo.TipoEquipamento.TopdataInnerRepPlus)
            {
                configuracao.ModeloEquipamento = TipoModelo.InnerRepPlus;
            }

            configuracao.SenhaPadrao = true;
            configuracao.Senha = "123456";
            configuracao.SenhaRelogioPadrao = true;
            configuracao.SenhaRelogio = "123456";
            configuracao.SenhaBiometriaPadrao = true;
            configuracao.SenhaBiometria = "123456";
            configuracao.Digitos = 10;
            configuracao.HabilitarBiometria = true;
            configuracao.HabilitarTeclado = false;
            configuracao.PadraoCracha = TipoLeitor.PadraoLivre;
            configuracao.CpfResponsavel = string.Empty;
            configuracao.UltimoNSRLido = 0;
            configuracao.UsaHorarioVerao = false;
            configuracao.VeraoHoraInicio = string.Empty;
            configuracao.VeraoHoraFim = string.Empty;
            configuracao.TipoBiometria = TipoBiometria.Nitgen;
            configuracao.CapturaAdaptativa = true;
            configuracao.FiltroDigitalLatente = true;
            configuracao.Identificacao = 8;
            configuracao.Verificacao = 5;
            configuracao.Timeout = 5;
            configuracao.Lfd = 0;
            configuracao.DesativarICMP = false;
            configuracao.ModoConexao = TipoModoConexao.ComputadorIniciaConexao;
            configuracao.TempoEspera = 60;
            configuracao.IntervaloComunicacao = 5;

            return configuracao;
        }
    }
}
