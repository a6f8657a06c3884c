/*
 * Models the settings of one equipment and moves them between three forms: the object, a
 * backslash-delimited string, and a short list from an exporter. Reading a string starts from the
 * BuscarConfiguracaoPadrao defaults and overwrites fields by position, so a shorter string keeps
 * the defaults for the fields it lacks. Writing emits every field in that same order, so the two
 * ConverterConfiguracao overloads must change together. ConsistirDados checks an object that is
 * already built and returns errors keyed by field instead of throwing. The nested enums are stored
 * as their numeric byte values, while the reader and biometric settings round-trip through
 * one-letter codes.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.Text;

namespace Galnelia.Comunicacao
{
    public class GarvedexRepConfiguracao : Garvedex8xConfiguracaoBase
    {
        public TipoModelo ModeloEquipamento { get; set; }

        public string NumeroSerial { get; set; }

        /// <summary>
        /// BuscarConfiguracaoPadrao fills this with a per-model text padded to 15 characters, and
        /// it is read back from position 20 of the string.
        /// </summary>
        public string MensagemDisplay { get; set; }

        public string SenhaMenu { get; set; }

        public bool ComunicacaoWifi { get; set; }

        public TipoCorte Corte { get; set; }

        /// <summary>
        /// Written and read at position 6 of the string; the defaults never set it, so it starts at
        /// 0.
        /// </summary>
        public int UltimoNSRColetado { get; set; }

        public TipoComunicacao Comunicacao { get; set; }

        public bool GravarLogComunicacao { get; set; }

        public ConfiguracaoLeitoraPadrao LeitoraPadrao { get; set; }

        public ConfiguracaoModuloBiometrico ModuloBiometrico { get; set; }

        public string Usuario { get; set; }

        public string SenhaUsuario { get; set; }

        /// <summary>
        /// Declared as int but read back through Convert.ToByte, so a stored value outside 0–255
        /// makes parsing throw.
        /// </summary>
        public int ModoRapido { get; set; }

        /// <summary>
        /// Validates the argument rather than this instance and collects every rule that fails, so
        /// one call can report several problems; an empty list means the configuration passed. Each
        /// Erro carries a camelCase field key plus a message for the user.
        /// </summary>
        public IEnumerable<Erro> ConsistirDados(GarvedexRepConfiguracao configuracao)
        {
            List<Erro> erros = new List<Erro>();

            if (string.IsNullOrEmpty(configuracao.NumeroSerial))
            {
                // A missing serial is an error only for these three models; other models may leave
                // it empty.
                if(configuracao.ModeloEquipamento == TipoModelo.PrimmePonto || configuracao.ModeloEquipamento == TipoModelo.PrimmePontoSF || configuracao.ModeloEquipamento == TipoModelo.PrismaSF)
				{
                    erros.Add(new Erro("numeroSerial", "Preencha o número serial corretamente."));
				}            
            }

            // Valid TCP ports are 1 through 65535 inclusive, so 0 and 70000 both fail.
            if (configuracao.PortaTcp < 1 || configuracao.PortaTcp > 65535)
            {
                erros.Add(new Erro("portaTcp", "Preencha a porta de comunicação corretamente"));
            }

            // Only PrismaSF checks the menu password length, requiring at least 6 characters.
            if (configuracao.ModeloEquipamento == TipoModelo.PrismaSF && configuracao.SenhaMenu.Length < 6)
            {
                erros.Add(new Erro("senhaMenu", "A Senha do Menu deve ter 6 dígitos"));
            }

            // These six models log in with a user and password, so both must be non-empty; other
            // models skip the check.
            if (configuracao.ModeloEquipamento == TipoModelo.Hexa || configuracao.ModeloEquipamento == TipoModelo.HexaAdvanced ||
                configuracao.ModeloEquipamento == TipoModelo.HexaAdvanced671 ||
                configuracao.ModeloEquipamento == TipoModelo.PrismaSFAdvanced || configuracao.ModeloEquipamento == TipoModelo.PrismaSFAdvanced671 || configuracao.ModeloEquipamento == TipoModelo.PontoE)
            {
                if (string.IsNullOrEmpty(configuracao.Usuario))
                {
                    erros.Add(new Erro("usuario", "Preencha o usuário corretamente."));
                }

                if (string.IsNullOrEmpty(configuracao.SenhaUsuario))
                {
                    erros.Add(new Erro("senhaUsuario", "Preencha a senha corretamente."));
                }
            }

            // The server address matters only when the equipment acts as a TCP client; a blank or
            // whitespace-only value counts as missing.
            if (configuracao.ModoTcp == TipoModoTcp.Cliente && string.IsNullOrWhiteSpace(configuracao.IpServidor))
            {
                erros.Add(new Erro("ipServidor", "Preencha o ip do servidor corretamente."));
            }

            // The three retry settings share the range 1 to 999; the defaults 5, 3 and 1 all fall
            // inside it.
            if (configuracao.QuantidadeTentativasConexao < 1 || configuracao.QuantidadeTentativasConexao > 999)
            {
                erros.Add(new Erro("quantidadeTentativasConexao", "Preencha o número de tentativas de conexão corretamente."));
            }

            if (configuracao.QuantidadeTentativasParaTentarReconexao < 1 || configuracao.QuantidadeTentativasParaTentarReconexao > 999)
            {
                erros.Add(new Erro("quantidadeTentativasParaTentarReconexao", "Preencha a partir de qual tentativa o equipamento deverá reconectar corretamente."));
            }

            if (configuracao.TempoEntreTentativasConexao < 1 || configuracao.TempoEntreTentativasConexao > 999)
            {
                erros.Add(new Erro("tempoEntreTentativasConexao", "Preencha o tempo entre tentativas de conexão corretamente."));
            }

            return erros;
        }

        /// <summary>
        /// Rebuilds a configuration from the string produced by the other overload; null, empty or
        /// whitespace input yields plain defaults for the given equipment type.
        /// </summary>
        public GarvedexRepConfiguracao ConverterConfiguracao(string configuracoes, EquipamentoModelo.TipoEquipamento tipo)
        {
            if (string.IsNullOrWhiteSpace(configuracoes))
            {
                return BuscarConfiguracaoPadrao(tipo);
            }

            // Drops the final character, the trailing backslash left by the writer, before
            // splitting. Without this the split would add an empty last element and inflate
            // Length: a 21-field string would split into 22 parts, pass the check for more than
            // 21, and then fail reading index 22.
            string[] configSeparada = configuracoes.Substring(0, configuracoes.Length - 1).Split('\\');

            // Defaults come first so that any optional group absent from a shorter string keeps
            // its default value instead of staying unset.
            GarvedexRepConfiguracao configGarvedex = BuscarConfiguracaoPadrao(tipo);
            // Indexes 0 to 19 are required; a string with fewer fields throws
            // IndexOutOfRangeException here rather than returning partial data. Booleans parse the
            // True/False text that bool.ToString writes, and enums parse the numeric byte the
            // writer stores.
            configGarvedex.NumeroSerial = Convert.ToString(configSeparada[0]);
            configGarvedex.SenhaMenu = Convert.ToString(configSeparada[1]);
            configGarvedex.Volume = Convert.ToInt32(configSeparada[2]);
            configGarvedex.Corte = (TipoCorte)Convert.ToByte(configSeparada[3]);
            configGarvedex.EmitirSom = Convert.ToBoolean(configSeparada[4]);
            configGarvedex.LayoutTeclado = (TipoLayoutTeclado)Convert.ToByte(configSeparada[5]);
            configGarvedex.UltimoNSRColetado = Convert.ToInt32(configSeparada[6]);
            configGarvedex.Comunicacao = (TipoComunicacao)Convert.ToByte(configSeparada[7]);
            configGarvedex.ComunicacaoWifi = Convert.ToBoolean(configSeparada[8]);
            configGarvedex.Ip = Convert.ToString(configSeparada[9]);
            configGarvedex.PortaTcp = Convert.ToInt32(configSeparada[10]);
            configGarvedex.MascaraSubRede = Convert.ToString(configSeparada[11]);
            configGarvedex.Gateway = Convert.ToString(configSeparada[12]);
            configGarvedex.DNS = Convert.ToString(configSeparada[13]);
            configGarvedex.MAC = Convert.ToString(configSeparada[14]);
            configGarvedex.DesativarICMP = Convert.ToBoolean(configSeparada[15]);
            configGarvedex.HabilitarConexaoSegura = Convert.ToBoolean(configSeparada[16]);
            configGarvedex.IpConexaoSegura = Convert.ToString(configSeparada[17]);
            configGarvedex.LeitoraPadrao = ConfiguracaoLeitoraPadrao.Parse(configSeparada[18]);
            configGarvedex.ModuloBiometrico = ConfiguracaoModuloBiometrico.Parse(configSeparada[19]);

            // From here on, fields come in groups guarded by Length, and each group is read whole:
            // 20; 21–22; 23–25; 26–27; 28–36; 37; 38–40.
            if (configSeparada.Length > 20)
            {
                configGarvedex.MensagemDisplay = Convert.ToString(configSeparada[20]);
            }

            // A Length above 21 is taken to mean both 21 and 22 exist, since the writer always
            // emits the user and password together.
            if (configSeparada.Length > 21)
            {
                configGarvedex.Usuario = Convert.ToString(configSeparada[21]);
                configGarvedex.SenhaUsuario = Convert.ToString(configSeparada[22]);
            }

            if (configSeparada.Length > 23)
            {
                configGarvedex.HabilitarHorarioVerao = Convert.ToBoolean(configSeparada[23]);
                // Dates are parsed only when the flag is true, in dd/MM/yyyy with the invariant
                // culture; when it is false, both are reset to DateTime.MinValue whatever text the
                // string holds.
                if (configGarvedex.HabilitarHorarioVerao)
                {
                    configGarvedex.VeraoInicio = DateTime.ParseExact(configSeparada[24], "dd/MM/yyyy", CultureInfo.InvariantCulture);
                    configGarvedex.VeraoFim = DateTime.ParseExact(configSeparada[25], "dd/MM/yyyy", CultureInfo.InvariantCulture);
                }
                else
                {
                    configGarvedex.VeraoInicio = DateTime.MinValue;
                    configGarvedex.VeraoFim = DateTime.MinValue;
                }
            }

            if (configSeparada.Length > 26)
            {
                // Reads the mode as its numeric byte; index 27 is taken as raw text with no
                // conversion.
                configGarvedex.ModoTcp = (TipoModoTcp)Convert.ToByte(configSeparada[26]);
                configGarvedex.IpServidor = configSeparada[27];
            }

            if (configSeparada.Length > 28)
            {
                // These nine values form one group; the byte conversions reject any text that is
                // not numeric or lies outside 0–255.
                configGarvedex.Sensibilidade = Convert.ToByte(configSeparada[28]);
                configGarvedex.Seguranca = Convert.ToByte(configSeparada[29]);
                configGarvedex.QualidadeImagem = Convert.ToByte(configSeparada[30]);
                configGarvedex.QualidadeMinimaCadastro = Convert.ToByte(configSeparada[31]);
                configGarvedex.ModoRapido = Convert.ToByte(configSeparada[32]);
                configGarvedex.Luminosidade = (TipoLuminosidade)Convert.ToByte(configSeparada[33]);
                configGarvedex.AutoOn = Convert.ToBoolean(configSeparada[34]);
                configGarvedex.Bio1N = Convert.ToBoolean(configSeparada[35]);
                configGarvedex.BiometriaOnline = Convert.ToBoolean(configSeparada[36]);
            }

            if (configSeparada.Length > 37)
            {
                configGarvedex.GravarLogComunicacao = Convert.ToBoolean(configSeparada[37]);
            }

            if (configSeparada.Length > 38)
            {
                // Shorter strings without this group keep the defaults 5, 3 and 1.
                configGarvedex.QuantidadeTentativasConexao = Convert.ToInt32(configSeparada[38]);
                configGarvedex.QuantidadeTentativasParaTentarReconexao = Convert.ToInt32(configSeparada[39]);
                configGarvedex.TempoEntreTentativasConexao = Convert.ToInt32(configSeparada[40]);
            }
            
            return configGarvedex;
        }

        /// <summary>
        /// Serializes every field, one per line, in exactly the order the parser indexes them, then
        /// joins them with backslashes. Adding a field means appending it here and reading it in a
        /// new Length-guarded group at the end of the parser. No field value may contain a
        /// backslash or line break, because either would split into extra fields when read.
        /// </summary>
        public string ConverterConfiguracao(GarvedexRepConfiguracao configuracaoGarvedex)
        {
            var sb = new StringBuilder();

            // AppendLine with a null string writes only the line break, so unset text fields
            // become empty fields.
            sb.AppendLine(configuracaoGarvedex.NumeroSerial);
            sb.AppendLine(configuracaoGarvedex.SenhaMenu);
            sb.AppendLine(configuracaoGarvedex.Volume.ToString());
            // Enums are written as their byte number, matching the byte casts on read.
            sb.AppendLine(Convert.ToByte(configuracaoGarvedex.Corte).ToString());
            sb.AppendLine(configuracaoGarvedex.EmitirSom.ToString());
            sb.AppendLine(Convert.ToByte(configuracaoGarvedex.LayoutTeclado).ToString());
            sb.AppendLine(configuracaoGarvedex.UltimoNSRColetado.ToString());
            sb.AppendLine(Convert.ToByte(configuracaoGarvedex.Comunicacao).ToString());
            sb.AppendLine(configuracaoGarvedex.ComunicacaoWifi.ToString());
            sb.AppendLine(configuracaoGarvedex.Ip);
            sb.AppendLine(configuracaoGarvedex.PortaTcp.ToString());
            sb.AppendLine(configuracaoGarvedex.MascaraSubRede);
            sb.AppendLine(configuracaoGarvedex.Gateway);
            sb.AppendLine(configuracaoGarvedex.DNS);
            sb.AppendLine(configuracaoGarvedex.MAC);
            sb.AppendLine(configuracaoGarvedex.DesativarICMP.ToString());
            sb.AppendLine(configuracaoGarvedex.HabilitarConexaoSegura.ToString());
            sb.AppendLine(configuracaoGarvedex.IpConexaoSegura);
            sb.AppendLine(configuracaoGarvedex.LeitoraPadrao.ToString());
            sb.AppendLine(configuracaoGarvedex.ModuloBiometrico.ToString());
            sb.AppendLine(configuracaoGarvedex.MensagemDisplay);
            sb.AppendLine(configuracaoGarvedex.Usuario);
            sb.AppendLine(configuracaoGarvedex.SenhaUsuario);
            sb.AppendLine(configuracaoGarvedex.HabilitarHorarioVerao.ToString());
            // Dates are written even when the daylight saving flag is off; DateTime.MinValue
            // becomes 01/01/0001, which the parser ignores when the flag is false.
            sb.AppendLine(configuracaoGarvedex.VeraoInicio.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            sb.AppendLine(configuracaoGarvedex.VeraoFim.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            sb.AppendLine(Convert.ToByte(configuracaoGarvedex.ModoTcp).ToString());
            sb.AppendLine(configuracaoGarvedex.IpServidor);
            sb.AppendLine(configuracaoGarvedex.Sensibilidade.ToString());
            sb.AppendLine(configuracaoGarvedex.Seguranca.ToString());
            sb.AppendLine(configuracaoGarvedex.QualidadeImagem.ToString());
            sb.AppendLine(configuracaoGarvedex.QualidadeMinimaCadastro.ToString());
            sb.AppendLine(configuracaoGarvedex.ModoRapido.ToString());
            sb.AppendLine(Convert.ToByte(configuracaoGarvedex.Luminosidade).ToString());
            sb.AppendLine(configuracaoGarvedex.AutoOn.ToString());
            sb.AppendLine(configuracaoGarvedex.Bio1N.ToString());
            sb.AppendLine(configuracaoGarvedex.BiometriaOnline.ToString());
            sb.AppendLine(configuracaoGarvedex.GravarLogComunicacao.ToString());
            sb.AppendLine(configuracaoGarvedex.QuantidadeTentativasConexao.ToString());
            sb.AppendLine(configuracaoGarvedex.QuantidadeTentativasParaTentarReconexao.ToString());
            sb.AppendLine(configuracaoGarvedex.TempoEntreTentativasConexao.ToString());

            // Every field ends with a newline, so the result ends with a backslash; for example,
            // serial X and menu password 1 begin the result as X\1\ and the parser strips that
            // last character.
            return sb.ToString().Replace(Environment.NewLine, @"\");
        }

        /// <summary>
        /// Builds a serialized string from a short list: serial, last NSR, user, password and,
        /// optionally, the menu password. The list needs at least four entries; everything else
        /// comes from the defaults for the equipment type.
        /// </summary>
        public string ConverterConfiguracaoExportador(List<string> configuracao, EquipamentoModelo.TipoEquipamento tipoEquipamento)
        {
            GarvedexRepConfiguracao configGarvedex = BuscarConfiguracaoPadrao(tipoEquipamento);

            configGarvedex.NumeroSerial = configuracao[0];
            // An empty NSR entry leaves the counter at 0 instead of failing the integer
            // conversion.
            if(!string.IsNullOrEmpty(configuracao[1]))
			{
                configGarvedex.UltimoNSRColetado = Convert.ToInt32(configuracao[1]);
            }
            
            configGarvedex.Usuario = configuracao[2];
            configGarvedex.SenhaUsuario = configuracao[3];
            // The fifth entry is optional; without it the menu password stays at its empty
            // default.
            if(configuracao.Count > 4)
			{
                configGarvedex.SenhaMenu = configuracao[4];
            }

            return ConverterConfiguracao(configGarvedex);
        }

        /// <summary>
        /// Creates a new object whose model and display message depend on the equipment type, then
        /// applies the common defaults. Any unlisted type falls back to the Prisma model. Serial,
        /// IP, MAC, TCP mode and server address are not assigned here.
        /// </summary>
        private GarvedexRepConfiguracao BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento tipo)
        {
            GarvedexRepConfiguracao config = new GarvedexRepConfiguracao();

            switch (tipo)
            {
                case EquipamentoModelo.TipoEquipamento.GarvedexPrimmePonto:
                    config.MensagemDisplay = " PRIMME PONTO  ";
                    config.ModeloEquipamento = TipoModelo.PrimmePonto;
                    break;

                case EquipamentoModelo.TipoEquipamento.GarvedexPrismaSF:
                {
                    config.MensagemDisplay = "   PRISMA SF   ";
                    config.ModeloEquipamento = TipoModelo.PrismaSF;
                    break;
                }
                case EquipamentoModelo.TipoEquipamento.GarvedexHexa:
                {
                    config.MensagemDisplay = "     HEXA      ";
                    config.ModeloEquipamento = TipoModelo.Hexa;
                    break;
                }
                case EquipamentoModelo.TipoEquipamento.GarvedexPrimmePontoSF:
                {
                    config.MensagemDisplay = "PRIMME PONTO SF";
                    config.ModeloEquipamento = TipoModelo.PrimmePontoSF;
                    break;
                }
                // Shares the display text of PrimmePontoSF but keeps its own model value.
                case EquipamentoModelo.TipoEquipamento.GarvedexPrimmePontoSF671:
                    {
                        config.MensagemDisplay = "PRIMME PONTO SF";
                        config.ModeloEquipamento = TipoModelo.PrimmePontoSF671;
                        break;
                    }
                // Both types share one display text; the inner check picks the model.
                case EquipamentoModelo.TipoEquipamento.GarvedexHexaAdvanced:
                case EquipamentoModelo.TipoEquipamento.GarvedexHexaAdvanced671:
                {
                    config.MensagemDisplay = "    HEXA ADV   ";

                    if(tipo == EquipamentoModelo.TipoEquipamento.GarvedexHexaAdvanced671)
					{
                        config.ModeloEquipamento = TipoModelo.HexaAdvanced671;
                    }
                    else
					{
                        config.ModeloEquipamento = TipoModelo.HexaAdvanced;
                    }
                    break;
                }
                case EquipamentoModelo.TipoEquipamento.GarvedexPrismaSFAdvanced:
                case EquipamentoModelo.TipoEquipamento.GarvedexPrismaSFAdvanced671:
                {
                    config.MensagemDisplay = " PRISMA SF ADV ";

                    if (tipo == EquipamentoModelo.TipoEquipamento.GarvedexPrismaSFAdvanced671)
                    {
                        config.ModeloEquipamento = TipoModelo.PrismaSFAdvanced671;
                    }
                    else
                    {
                        config.ModeloEquipamento = TipoModelo.PrismaSFAdvanced;
                    }
                    break;
                }
                case EquipamentoModelo.TipoEquipamento.GarvedexPontoE:
                {
                    config.MensagemDisplay = "  PONTO E ADV  ";
                    config.ModeloEquipamento = TipoModelo.PontoE;
                    break;
                }
                default:
                {
                    config.MensagemDisplay = "    PRISMA     ";
                    config.ModeloEquipamento = TipoModelo.Prisma;
                    break;
                }
            }


            // These defaults apply to every model; only the reader and biometric module below
            // vary.
            config.SenhaMenu = "";
            config.Volume = 7;
            config.EmitirSom = true;
            config.Corte = TipoCorte.Parcial;
            config.LayoutTeclado = TipoLayoutTeclado.ABNT2;
            config.PortaTcp = 3000;
            config.MascaraSubRede = "255.255.255.0";
            config.Gateway = "192.168.0.1";
            config.DNS = "192.168.0.1";
            config.DesativarICMP = false;
            config.HabilitarConexaoSegura = false;
            config.IpConexaoSegura = "";

            // PrismaSF starts with a barcode reader and an enabled Suprema module; every other
            // model starts with no reader and the module disabled.
            if (config.ModeloEquipamento == TipoModelo.PrismaSF)
            {
                config.LeitoraPadrao = ConfiguracaoLeitoraPadrao.Parse("B");
                config.ModuloBiometrico = ConfiguracaoModuloBiometrico.Parse("M");
            }
            else
            {
                config.LeitoraPadrao = ConfiguracaoLeitoraPadrao.Parse("N");
                config.ModuloBiometrico = ConfiguracaoModuloBiometrico.Parse("D");
            }

            config.Usuario = "";
            config.SenhaUsuario = "";
            config.Sensibilidade = 55;
            config.Seguranca = 54;
            config.QualidadeImagem = 49;
            config.QualidadeMinimaCadastro = 70;
            config.Luminosidade = TipoLuminosidade.Externa;
            config.AutoOn = false;
            config.Bio1N = false;
            config.BiometriaOnline = false;
            config.QuantidadeTentativasConexao = 5;
            config.QuantidadeTentativasParaTentarReconexao = 3;
            config.TempoEntreTentativasConexao = 1;

            return config;
        }

        /// <summary>
        /// Stored in the string by numeric value, so renumbering members changes how saved strings
        /// are read.
        /// </summary>
        public enum TipoComunicacao : byte
        {
            [Description("Serial")] Serial = 0,
            [Description("Serial 485")] Serial485 = 1,
            [Description("TCP/IP")] TCPIP = 2,
            [Description("WiFi")] WiFi = 3,
            [Description("GPRS/3G")] GPRS = 4,
            [Description("Garvedex")] Garvedex = 5
        }

        public enum TipoCorte : byte
        {
            [Description("Parcial")] Parcial = 0,
            [Description("Total")] Total = 1
        }


        /// <summary>
        /// Not written to the string; when reading, the model comes from the equipment type passed
        /// in.
        /// </summary>
        public enum TipoModelo : byte
        {
            Prisma = 0,
            PrimmePonto = 1,
            PrismaSF = 2,
            PrimmePontoSF = 3,
            Hexa = 4,
            HexaAdvanced = 5,
            PrismaSFAdvanced = 6,
            PontoE = 7,
            PrismaSFAdvanced671 = 8,
            HexaAdvanced671 = 9,
            PrimmePontoSF671 = 10
        }

        public enum TipoLeitora : byte
        {
            [Description("Nenhum")] Nenhum = 0,
            [Description("Código de Barras")] CodigoDeBarras = 1,
            [Description("Wiegand")] Wiegand = 2,
            [Description("Abatrack II")] AbatrackII = 3,
            [Description("Proximidade e Barras")] ProximidadeEBarras = 4,
            /// <summary>
            /// These aliases share the values above, so they convert to the same letters as the
            /// originals.
            /// </summary>
            [Description("Código de Barras")] CodigoBarras = CodigoDeBarras,
            [Description("Proximidade e Barras")] Mista = ProximidadeEBarras,
            [Description("Abatrack II")] AbaTrack = AbatrackII
        }

        /// <summary>
        /// Wraps the reader type so that it round-trips as one letter.
        /// </summary>
        public class ConfiguracaoLeitoraPadrao
        {
            public TipoLeitora Leitora { get; set; }

            public override string ToString()
            {
                switch (Leitora)
                {
                    case TipoLeitora.Nenhum:
                        return "N";
                    case TipoLeitora.CodigoDeBarras:
                        return "B";
                    case TipoLeitora.Wiegand:
                        return "W";
                    case TipoLeitora.AbatrackII:
                        return "A";
                    case TipoLeitora.ProximidadeEBarras:
                        return "H";
                }

                // A value outside the five listed yields an empty field.
                return "";
            }

            /// <summary>
            /// An unknown or null code falls through the switch and leaves Leitora at its default
            /// Nenhum, so, for example, X is later written back as N.
            /// </summary>
            public static ConfiguracaoLeitoraPadrao Parse(string configuracao)
            {
                ConfiguracaoLeitoraPadrao leitora = new ConfiguracaoLeitoraPadrao();
                switch (configuracao)
                {
                    case "N":
                        leitora.Leitora = TipoLeitora.Nenhum;
                        break;
                    case "B":
                        leitora.Leitora = TipoLeitora.CodigoDeBarras;
                        break;
                    case "W":
                        leitora.Leitora = TipoLeitora.Wiegand;
                        break;
                    case "A":
                        leitora.Leitora = TipoLeitora.AbatrackII;
                        break;
                    case "H":
                        leitora.Leitora = TipoLeitora.ProximidadeEBarras;
                        break;
                }

                return leitora;
            }
        }

        /// <summary>
        /// Encodes the module state and type as one letter, with D meaning disabled.
        /// </summary>
        public class ConfiguracaoModuloBiometrico
        {
            public bool Ativado { get; set; }
            public TipoBiometria TipoBiometria { get; set; }

            /// <summary>
            /// A disabled module always writes D whatever its type; an enabled module of an
            /// unlisted type also writes D, so it reads back as disabled.
            /// </summary>
            public override string ToString()
            {
                if (!Ativado)
                {
                    return "D";
                }

                switch (TipoBiometria)
                {
                    case TipoBiometria.Suprema:
                        return "M";
                    case TipoBiometria.Lumidigm:
                        return "I";
                    case TipoBiometria.B1000:
                        return "B";
                    case TipoBiometria.FPC2020:
                        return "F";
                    case TipoBiometria.Verde:
                        return "H";
                    case TipoBiometria.F1000:
                        return "G";
                    default:
                        return "D";
                }
            }

            public static ConfiguracaoModuloBiometrico Parse(string configuracao)
            {
                ConfiguracaoModuloBiometrico biometria = new ConfiguracaoModuloBiometrico();
                // Only the exact code D disables the module; any other text, even an unknown
                // letter, turns it on, with the type left at its enum default.
                biometria.Ativado = configuracao != "D";

                switch (configuracao)
                {
                    case "M":
                        biometria.TipoBiometria = TipoBiometria.Suprema;
                        break;
                    case "I":
                        biometria.TipoBiometria = TipoBiometria.Lumidigm;
                        break;
                    case "B":
                        biometria.TipoBiometria = TipoBiometria.B1000;
                        break;
                    case "F":
                        biometria.TipoBiometria = TipoBiometria.FPC2020;
                        break;
                    case "H":
                        biometria.TipoBiometria = TipoBiometria.Verde;
                        break;
                    // A disabled module is still given Suprema as its type.
                    case "D":
                        biometria.TipoBiometria = TipoBiometria.Suprema;
                        break;
                    case "G":
                        biometria.TipoBiometria = TipoBiometria.F1000;
                        break;
                }

                return biometria;
            }
        }
    }
}
