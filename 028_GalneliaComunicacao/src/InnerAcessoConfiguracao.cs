/*
 * Holds the settings of one access-control device and turns them into, and back from, a single
 * line of 22 fields separated by backslashes. The object-to-text ConverterConfiguracao writes the
 * fields in a fixed order, and the text-to-object overload reads them back by position, so both
 * methods must keep the same order. Enums and booleans are stored as their byte values, and each
 * relay is stored as an "acionar/tempo" pair handled by ConfiguracaoRele. ConsistirDados checks a
 * configuration for errors, and BuscarConfiguracaoPadrao supplies the settings used when the
 * stored text is blank.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.ComponentModel;

namespace Galnelia.Comunicacao
{
    public class InnerAcessoConfiguracao
    {
        #region Propriedades

        /// <summary>
        /// Serialized as field 0; the default configuration leaves it at 0.
        /// </summary>
        public int NumeroInner { get; set; }

        public ModoComunicacao ModoDeComunicao { get; set; }

        public TipoLeitor TipoDeLeitor { get; set; }

        public TipoConfiguracaoLeitor Leitor1 { get; set; }

        public TipoConfiguracaoLeitor Leitor2 { get; set; }

        public bool HabilitarTeclado { get; set; }

        public bool HabilitarDigitais { get; set; }

        /// <summary>
        /// Set to a new instance by the constructor, so ConsistirDados and the serializer can read
        /// its members without a null check.
        /// </summary>
        public ConfiguracaoRele Rele1 { get; set; }

        public ConfiguracaoRele Rele2 { get; set; }

        public TipoAcesso Acesso { get; set; }

        public TipoRegistroNegado RegistroNegado { get; set; }

        public byte QuantidadeDigitos { get; set; }

        public bool PadraoTopdata { get; set; }

        public int CodigoEmpresa { get; set; }

        /// <summary>
        /// Written as field 14 exactly as it is, so it must contain no backslash or line break for
        /// the text to split back into the same 22 fields.
        /// </summary>
        public string Master { get; set; }

        public bool MasterLibera { get; set; }

        public bool OcultarDigitos { get; set; }

        public TipoModuloBiometrico ModuloBimetrico { get; set; }

        public bool LeitorasNaoVerificamDigital { get; set; }

        public TipoLeitorEspecifico TipoDeLeitorEspecifico { get; set; }

        /// <summary>
        /// PortaTcp is range-checked by ConsistirDados only when this is Fixa.
        /// </summary>
        public TipoPortaTcp TipoPorta { get; set; }

        public int PortaTcp { get; set; }

        #endregion      

        #region Construtores e Destrutores

        /// <summary>
        /// Both relays must exist before BuscarConfiguracaoPadrao runs: its nested initializers
        /// (Rele1 = { ... }) set members on these instances and do not create new ones.
        /// </summary>
        public InnerAcessoConfiguracao()
        {
            this.Rele1 = new ConfiguracaoRele();
            this.Rele2 = new ConfiguracaoRele();
        }

        #endregion

        #region Métodos

        /// <summary>
        /// Validates the argument, not this instance, and returns an empty list when nothing is
        /// wrong. Each Erro pairs a field key with a message, for example a relay set to Entrada
        /// with Tempo 0 yields "rele1Tempo".
        /// </summary>
        public List<Erro> ConsistirDados(InnerAcessoConfiguracao configuracao)
        {
            List<Erro> retorno = new List<Erro>();

            // A variable port is not checked, so the default PortaTcp of 0 passes.
            if (configuracao.TipoPorta == TipoPortaTcp.Fixa)
            {
                if (configuracao.PortaTcp < 1 || configuracao.PortaTcp > 65535)
                {
                    retorno.Add(new Erro("portaTcp", "Preencha a porta de comunicação corretamente"));
                }
            }

            // Tempo is a byte, so 0 is the only value rejected here; a disabled relay may keep 0.
            if (configuracao.Rele1.Acionar != TipoRele.Desativado && configuracao.Rele1.Tempo == 0)
            {
                retorno.Add(new Erro("rele1Tempo", "Você deve configurar um tempo maior do que 0 para o acionamento do relé 1."));
            }

            if (configuracao.Rele2.Acionar != TipoRele.Desativado && configuracao.Rele2.Tempo == 0)
            {
                retorno.Add(new Erro("rele2Tempo", "Você deve configurar um tempo maior do que 0 para o acionamento do relé 2."));
            }

            return retorno;
        }

        /// <summary>
        /// Null, empty or whitespace-only text gives the defaults, and the novoInner built above is
        /// then discarded. A field that is not a number makes Convert throw FormatException.
        /// </summary>
        public InnerAcessoConfiguracao ConverterConfiguracao(string configuracao)
        {
            InnerAcessoConfiguracao novoInner = new InnerAcessoConfiguracao();

            if (String.IsNullOrWhiteSpace(configuracao))
            {
                return BuscarConfiguracaoPadrao();
            }

            // Used only to call Parse, which returns a new object each time, so one instance
            // serves both relays.
            ConfiguracaoRele confRele = new ConfiguracaoRele();

            // Drops the trailing backslash left by the serializer, then splits. For
            // "5\0\...\3000\" the last field read is "3000". Fewer than 22 fields throws
            // IndexOutOfRangeException, and extra fields are ignored.
            string[] propriedades = configuracao.Substring(0, (configuracao.Length - 1)).Split('\\');

            novoInner.NumeroInner = Convert.ToInt32(propriedades[0]);
            // The cast does not check that the byte is a defined member, so an unknown number is
            // kept as is.
            novoInner.ModoDeComunicao = (ModoComunicacao)Convert.ToByte(propriedades[1]);
            novoInner.TipoDeLeitor = (TipoLeitor)Convert.ToByte(propriedades[2]);
            novoInner.Leitor1 = (TipoConfiguracaoLeitor)Convert.ToByte(propriedades[3]);
            novoInner.Leitor2 = (TipoConfiguracaoLeitor)Convert.ToByte(propriedades[4]);
            // Any nonzero byte reads as true, so "2" also enables the keypad.
            novoInner.HabilitarTeclado = Convert.ToBoolean(Convert.ToByte(propriedades[5]));
            novoInner.HabilitarDigitais = Convert.ToBoolean(Convert.ToByte(propriedades[6]));
            // The field holds "acionar/tempo", for example "2/5" for Entrada with a time of 5.
            novoInner.Rele1 = confRele.Parse(propriedades[7]);
            novoInner.Rele2 = confRele.Parse(propriedades[8]);
            novoInner.Acesso = (TipoAcesso)Convert.ToByte(propriedades[9]);
            novoInner.RegistroNegado = (TipoRegistroNegado)Convert.ToByte(propriedades[10]);
            novoInner.QuantidadeDigitos = Convert.ToByte(propriedades[11]);
            novoInner.PadraoTopdata = Convert.ToBoolean(Convert.ToByte(propriedades[12]));
            novoInner.CodigoEmpresa = Convert.ToInt32(propriedades[13]);
            novoInner.Master = propriedades[14].ToString();
            novoInner.MasterLibera = Convert.ToBoolean(Convert.ToByte(propriedades[15]));
            novoInner.OcultarDigitos = Convert.ToBoolean(Convert.ToByte(propriedades[16]));
            novoInner.ModuloBimetrico = (TipoModuloBiometrico)Convert.ToByte(propriedades[17]);
            novoInner.LeitorasNaoVerificamDigital = Convert.ToBoolean(Convert.ToByte(propriedades[18]));
            novoInner.TipoDeLeitorEspecifico = (TipoLeitorEspecifico)Convert.ToByte(propriedades[19]);
            novoInner.TipoPorta = (TipoPortaTcp)Convert.ToByte(propriedades[20]);
            novoInner.PortaTcp = Convert.ToInt32(propriedades[21]);

            return novoInner;
        }

        /// <summary>
        /// Each AppendLine ends its field with Environment.NewLine, and the final Replace turns
        /// every break into a backslash. The result therefore ends with a backslash, which the
        /// parsing overload strips before splitting.
        /// </summary>
        public string ConverterConfiguracao(InnerAcessoConfiguracao innerConfiguracao)
        {
            StringBuilder configuracao = new StringBuilder();

            configuracao.AppendLine(innerConfiguracao.NumeroInner.ToString());
            // Convert.ToByte on an enum gives its underlying number, for example Online becomes
            // "1".
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.ModoDeComunicao).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.TipoDeLeitor).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.Leitor1).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.Leitor2).ToString());
            // Booleans become "1" or "0".
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.HabilitarTeclado).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.HabilitarDigitais).ToString());
            // The relay text uses '/', not a backslash, so it stays inside one field.
            configuracao.AppendLine(innerConfiguracao.Rele1.ToString());
            configuracao.AppendLine(innerConfiguracao.Rele2.ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.Acesso).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.RegistroNegado).ToString());
            configuracao.AppendLine(innerConfiguracao.QuantidadeDigitos.ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.PadraoTopdata).ToString());
            configuracao.AppendLine(innerConfiguracao.CodigoEmpresa.ToString());
            // A null Master makes AppendLine write only the line break, which leaves an empty
            // field that parses back as an empty string.
            configuracao.AppendLine(innerConfiguracao.Master);
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.MasterLibera).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.OcultarDigitos).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.ModuloBimetrico).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.LeitorasNaoVerificamDigital).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.TipoDeLeitorEspecifico).ToString());
            configuracao.AppendLine(Convert.ToByte(innerConfiguracao.TipoPorta).ToString());
            configuracao.AppendLine(innerConfiguracao.PortaTcp.ToString());

            // Field 0 comes first, so a NumeroInner of 5 gives text starting "5\".
            return configuracao.ToString().Replace(Environment.NewLine, "\\");
        }

        /// <summary>
        /// Members not listed keep their type defaults: NumeroInner and PortaTcp are 0, and
        /// HabilitarDigitais, OcultarDigitos, PadraoTopdata and LeitorasNaoVerificamDigital are
        /// false. With a variable port these defaults pass ConsistirDados.
        /// </summary>
        public InnerAcessoConfiguracao BuscarConfiguracaoPadrao()
        {
            return new InnerAcessoConfiguracao
            {
                ModoDeComunicao = ModoComunicacao.Offline,
                TipoPorta = TipoPortaTcp.Variavel,
                TipoDeLeitor = TipoLeitor.CodigoDeBarras,
                Leitor1 = TipoConfiguracaoLeitor.EntradaESaida,
                Leitor2 = TipoConfiguracaoLeitor.Desativado,
                HabilitarTeclado = true,
                Rele1 = { Acionar = TipoRele.Desativado, Tempo = 0 },
                Rele2 = { Acionar = TipoRele.Desativado, Tempo = 0 },
                Acesso = TipoAcesso.ControlaTodos,
                RegistroNegado = TipoRegistroNegado.NaoRegistrar,
                QuantidadeDigitos = 14,
                CodigoEmpresa = 0,
                Master = "0",
                MasterLibera = true,
                ModuloBimetrico = TipoModuloBiometrico.PerguntaES,
                TipoDeLeitorEspecifico = TipoLeitorEspecifico.Desativado
            };
        }

        #endregion

        #region Enumeradores

        /// <summary>
        /// Serialized as 0 or 1.
        /// </summary>
        public enum ModoComunicacao : byte
        {
            Offline = 0,
            Online = 1
        }

        /// <summary>
        /// The Proximidade members share numbers with AbaTrack2, Wiegand and SmartCard, so a parsed
        /// 3 equals both Wiegand and ProximidadeWiegand.
        /// </summary>
        public enum TipoLeitor : byte
        {
            CodigoDeBarras = 0,
            Magnetico = 1,
            AbaTrack2 = 2,
            Wiegand = 3,
            SmartCard = 4,
            ProximidadeAbatrack2 = AbaTrack2,
            ProximidadeWiegand = Wiegand,
            ProximidadeSmartCard = SmartCard
        }

        /// <summary>
        /// The Description attributes hold display text; only the numbers are written by the
        /// serializer.
        /// </summary>
        public enum TipoLeitorEspecifico : byte
        {
            [Description("Desativado")]
            Desativado = 0,
            [Description("Wiegand")]
            Wiegand = 1,
            [Description("HID Abatrack 2")]
            HidAbatrack2 = 2,
            [Description("Motorola Abatrack 2")]
            MotorolaAbatrack2 = 3,
            [Description("Smart Card Serial")]
            SmartCardSerial = 4,
            [Description("Acura Abatrack 2")]
            AcuraAbatrack2 = 5,
            [Description("Wiegand (Facility Code)")]
            WiegandFacilityCode = 6,
            [Description("Smart Card Abatrack 2")]
            SmartCardAbatrack2 = 7
        }

        /// <summary>
        /// Leitor1 and Leitor2 use this; the defaults set Leitor1 to EntradaESaida (3) and Leitor2
        /// to Desativado (0).
        /// </summary>
        public enum TipoConfiguracaoLeitor : byte
        {
            [Description("Desativado")]
            Desativado = 0,
            [Description("Somente para entrada")]
            Entrada = 1,
            [Description("Somente para saída")]
            Saida = 2,
            [Description("Entrada e saída")]
            EntradaESaida = 3,
            [Description("Entrada e saída invertidas")]
            EntradaESaidaInvertidas = 4
        }

        /// <summary>
        /// Only Desativado is allowed a Tempo of 0 by ConsistirDados.
        /// CatracaLiberadaNosDoisSentidos is another name for 9 and has no Description.
        /// </summary>
        public enum TipoRele : byte
        {
            [Description("Desativado")]
            Desativado = 0,
            [Description("Acionar em entrada ou saída")]
            EntradaOuSaida = 1,
            [Description("Acionar na entrada")]
            Entrada = 2,
            [Description("Acionar na saída")]
            Saida = 3,
            [Description("Sirene")]
            Sirene = 4,
            [Description("Acionar na revista")]
            Revista = 5,
            [Description("Catraca com saída liberada")]
            SaidaLiberada = 6,
            [Description("Catraca com entrada liberada")]
            EntradaLiberada = 7,
            [Description("Catraca liberada nos dois sentidos")]
            LiberadaAmbos = 8,
            LiberadaAmbosRegistraConformeGiro = 9,
            CatracaLiberadaNosDoisSentidos = LiberadaAmbosRegistraConformeGiro
        }

        /// <summary>
        /// The default configuration uses PerguntaES (0).
        /// </summary>
        public enum TipoModuloBiometrico : byte
        {
            [Description("Pergunta ES")]
            PerguntaES = 0,
            [Description("Entrada")]
            Entrada = 1,
            [Description("Saída")]
            Saida = 2
        }

        /// <summary>
        /// The default configuration uses ControlaTodos (1).
        /// </summary>
        public enum TipoAcesso : byte
        {
            [Description("Livre para todos")]
            Livre = 0,
            [Description("Controlar todos")]
            ControlaTodos = 1,
            [Description("Controlar somente cadastrados")]
            ControlarCadastrados = 2
        }

        /// <summary>
        /// The default configuration uses NaoRegistrar (0).
        /// </summary>
        public enum TipoRegistroNegado : byte
        {
            [Description("Não registrar")]
            NaoRegistrar = 0,
            [Description("Registrar somente negados")]
            AcessoNegado = 1,
            [Description("Registrar somente erro na validação de digitais")]
            DigitalInvalida = 2,
            [Description("Registrar tudo")]
            AcessoNegadoEDigitalInvalida = 3
        }

        public enum FuncaoSensor1 : byte
        {
            [Description("Sensor de Porta")]
            SensorPorta = 0,
            [Description("Botoeira - Normalmente Aberto")]
            BotoeiraNormalmenteAberto = 1,
            [Description("Botoeira - Normalmente Fechado")]
            BotoeiraNormalmenteFechado = 2
        }

        /// <summary>
        /// Windows shares 0 with Variavel, so a parsed 0 equals both names.
        /// </summary>
        public enum TipoPortaTcp : byte
        {
            [Description("Porta Variável")]
            Variavel = 0,
            [Description("Porta Fixa")]
            Fixa = 1,
            [Description("Porta Variável")]
            Windows = Variavel
        }

        #endregion

        #region SubClasses

        /// <summary>
        /// Holds one relay's mode and time, and converts it to and from the "acionar/tempo" text
        /// that sits inside a single field of the main configuration string.
        /// </summary>
        public class ConfiguracaoRele
        {
            #region Propriedades

            public TipoRele Acionar { get; set; }

            /// <summary>
            /// A byte, so 0 to 255; ConsistirDados rejects 0 unless the relay is disabled.
            /// </summary>
            public byte Tempo { get; set; }

            #endregion

            #region Métodos

            /// <summary>
            /// Writes the mode's byte value, a slash and the time, for example Sirene with a time
            /// of 10 gives "4/10".
            /// </summary>
            public override string ToString()
            {
                StringBuilder sb = new StringBuilder();

                sb.Append(Convert.ToByte(this.Acionar));
                sb.Append("/");
                sb.Append(this.Tempo);

                return sb.ToString();
            }

            /// <summary>
            /// Does not read this instance's state and always returns a new object. The text needs
            /// at least one '/', or config[1] throws IndexOutOfRangeException; parts after the
            /// second are ignored.
            /// </summary>
            public ConfiguracaoRele Parse(string configuracao)
            {
                ConfiguracaoRele retorno = new ConfiguracaoRele();

                string[] config = configuracao.Split('/');
                retorno.Acionar = (TipoRele)Convert.ToByte(config[0]);
                retorno.Tempo = Convert.ToByte(config[1]);

                return retorno;
            }

            #endregion
        }

        #endregion

        #region Enumeradores RepInner

        /// <summary>
        /// Numbered 0 to 6 explicitly.
        /// </summary>
        public enum TipoOrigemDados
        {
            Teclado = 0,
            Leitor1 = 1,
            Leitor2 = 2,
            Sensor1 = 3,
            Sensor2 = 4,
            Sensor3 = 5,
            Biometrico = 6
        }

        /// <summary>
        /// Only the first member is numbered, so the rest count up from it: ConfigurarOff is 2 and
        /// VerificarDados is 8.
        /// </summary>
        public enum EstadoOnline : Byte
        {
            Conectar = 1,
            ConfigurarOff,
            ColetarOff,
            ConfigurarReconectar,
            ConfigurarOn,
            EnviarMensagemPadraoOnline,
            ConfigurarFormasDeEntrada,
            VerificarDados
        }

        /// <summary>
        /// Private and numbered from 0, so IncluirTeclado is 3.
        /// </summary>
        private enum TipoForcaLeitora
        {
            NaoForcar = 0,
            SomenteTeclado,
            Nenhum,
            IncluirTeclado
        }

        /// <summary>
        /// Numbered 0 to 4 explicitly, with Indefinido as 0, the value a new field of this type
        /// starts with.
        /// </summary>
        public enum TipoRegistroOnline : byte
        {
            Indefinido = 0,
            Entrada = 1,
            Saida = 2,
            Funcao = 3,
            LibAmbos = 4
        }

        #endregion
    }
}
