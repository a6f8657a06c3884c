/*
 * Holds the connection, security and reader settings of a Watch Comm device and moves them between
 * this object and a single backslash-separated text line. The object-taking ConverterConfiguracao
 * writes properties in a fixed order. The string-taking overload reads them back purely by
 * position, so both must keep the same field order. Parsing and ConverterConfiguracaoExportador
 * both start from BuscarConfiguracaoPadrao, which picks the model from the equipment type, and
 * then overwrite fields. ConsistirDados checks a configuration, and asks for extra credentials
 * only for the models EhRepInmetro accepts.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Globalization;
using Galnelia.Comunicacao;

namespace Galnelia.Comunicacao
{
    public class WatchCommConfiguracao
    {
        /// <summary>
        /// Values 0 to 9 are stored as a number in the serialized string, so reordering members
        /// changes what saved strings mean. Each second-group name is an alias with the same value
        /// as the name it is assigned; for example, RepInmetro equals PrintPointIII, which is 2.
        /// </summary>
        public enum TipoModelo : int { PrintPoint, MiniPrint, PrintPointIII, MadisMDRep, MadisMDRepEvo, MadisMD0705Rep, SmartPrint, SmartPoint, MadisMdRepEvoII, MadisMd0706,
                                      Ponto = PrintPoint, MiniPonto = MiniPrint, RepInmetro = PrintPointIII, PontoMXP = MadisMDRep, RepInmetroBio5 = MadisMDRepEvo, MiniPontoMXP = MadisMD0705Rep, RepInmetroBio5MXP = SmartPrint, MiniPontoBio102MXP = SmartPoint, RepInmetroBio102 = MadisMdRepEvoII, RepInmetroBio102MXP = MadisMd0706 };

        /// <summary>
        /// Like the enums that follow, this one is stored by its numeric value (here 0 to 4) in the
        /// serialized string, so member order is part of the format.
        /// </summary>
        public enum TipoAutenticacao : int
        {
            SemAutenticação,
            ApenasSenha,
            ApenasBiometria,
            BiometriaOuSenha,
            BiometriaESenha
        };

        public enum TipoAutenticacaoBio : int { NaoPermiteSemDigital, PermiteSemDigital };
        public enum TipoAutenticacaoBio1N : int { SemAutenticacao, ApenasSenha }       
        public enum TipoAvanco : int { Pequeno, Medio, Longo };
        public enum TipoCorte : int { Parcial, Total };
        public enum TipoCredencial : int { Credencial, Pis };

        public string NumeroSerial { get; set; }
        public TipoModelo Modelo { get; set; }
        public string VersaoFirmware { get; set; }
        public int Porta { get; set; }
        public string RsaChave { get; set; }
        public string RsaExpoente { get; set; }
        public string Cpf { get; set; }
        public string Usuario { get; set; }
        public string Senha { get; set; }
        public Boolean HabilitarHorarioVerao { get; set; }
        /// <summary>
        /// VeraoInicio and VeraoFim only carry parsed dates when HabilitarHorarioVerao is true;
        /// otherwise parsing sets both to DateTime.MinValue.
        /// </summary>
        public DateTime VeraoInicio { get; set; }
        public DateTime VeraoFim { get; set; }
        public TipoAvanco Avanco { get; set; }
        public TipoCorte Corte { get; set; }
        public Boolean HabilitarTeclado { get; set; }
        public TipoCredencial TecladoCodigo { get; set; }
        public TipoAutenticacao TecladoAutenticacao { get; set; }
        public Boolean HabilitarCracha { get; set; }
        public TipoCredencial CrachaCodigo { get; set; }
        public TipoAutenticacao CrachaAutenticacao { get; set; }
        /// <summary>
        /// The property's type is the namespace-level TipoBiometria, not the enum nested in
        /// TrixConfiguracao; the defaults set it to its Sagem member.
        /// </summary>
        public TipoBiometria TipoBiometria { get; set; }
        public TipoAutenticacaoBio TipoAutenticacaoBiometria { get; set; }
        public Boolean HabilitarBiometria1N { get; set; }
        public TipoAutenticacaoBio1N AutenticacaoBiometria1N { get; set; }
        public int UltimoNSRLido { get; set; }

        /// <summary>
        /// Checks the configuration passed in rather than this instance, and collects every failure
        /// instead of stopping at the first; an empty list means all checks passed.
        /// </summary>
        public List<Erro> ConsistirDados(WatchCommConfiguracao configuracao)
        {
            List<Erro> erros = new List<Erro>();
            
            // The port must lie in 1..65535; for example, the default 3000 passes, while 0 or
            // 70000 adds a "porta" error.
            if (configuracao.Porta < 1 || configuracao.Porta > 65535)
            {
                erros.Add(new Erro("porta", "Preencha a porta de comunicação corretamente."));
            }            
            // Only models accepted by EhRepInmetro require CPF, RSA key and exponent, user,
            // password and firmware version, and null and empty both fail. For other models only
            // the port is checked.
            if (EhRepInmetro(configuracao.Modelo))
            {
                if(string.IsNullOrEmpty(configuracao.Cpf))
                {
                    erros.Add(new Erro("cpf", "Preencha o CPF corretamente."));
                }
                if (string.IsNullOrEmpty(configuracao.RsaChave))
                {
                    erros.Add(new Erro("rsaChave", "Preencha a chave RSA corretamente."));
                }
                if (string.IsNullOrEmpty(configuracao.RsaExpoente))
                {
                    erros.Add(new Erro("rsaExpoente", "Preencha o Expoente corretamente."));
                }
                if (string.IsNullOrEmpty(configuracao.Usuario))
                {
                    erros.Add(new Erro("usuario", "Preencha o Usuário corretamente."));
                }
                if (string.IsNullOrEmpty(configuracao.Senha))
                {
                    erros.Add(new Erro("senha", "Preencha a senha corretamente."));
                }
                if (string.IsNullOrEmpty(configuracao.VersaoFirmware))
                {
                    erros.Add(new Erro("versaoFirmware", "Preencha a versão do firmware corretamente."));
                }
            }
          

            return erros;
        }

        /// <summary>
        /// Converte a configuração de string para a classe WatchCommConfiguracao
        /// </summary>
        public WatchCommConfiguracao ConverterConfiguracao(string configuracao, EquipamentoModelo.TipoEquipamento tipo)
        {
            // Null, empty or whitespace-only input yields the defaults for the equipment type
            // instead of failing on the split below.
            if (string.IsNullOrWhiteSpace(configuracao))
            {
                return BuscarConfiguracaoPadrao(tipo);
            }
            else
            {
                // The serializer turns every line break, including the last one, into a backslash,
                // so its output ends with one; dropping the final character removes it before
                // splitting. Input without that trailing separator would lose the last character
                // of UltimoNSRLido.
                var configs = configuracao.Substring(0, configuracao.Length - 1).Split('\\');
                // All 25 properties are overwritten below, so on this path every value in the
                // result, Modelo included, comes from the string.
                var configWatchComm = this.BuscarConfiguracaoPadrao(tipo);
                configWatchComm.NumeroSerial = configs[0];
                // Enum fields are read as bytes and cast. Convert.ToByte throws on non-numeric
                // text or values above 255, while the cast accepts a number that matches no member
                // unchanged.
                configWatchComm.Modelo = (TipoModelo)Convert.ToByte(configs[1]);                
                configWatchComm.VersaoFirmware = configs[2];
                configWatchComm.Porta = Convert.ToInt32(configs[3]);
                configWatchComm.RsaChave = configs[4];
                configWatchComm.RsaExpoente = configs[5];
                configWatchComm.Cpf = configs[6];
                configWatchComm.Usuario = configs[7];
                configWatchComm.Senha = configs[8];
                // Booleans round-trip as the "True"/"False" text written by bool.ToString, which
                // Convert.ToBoolean accepts.
                configWatchComm.HabilitarHorarioVerao = Convert.ToBoolean(configs[9]);
                // Dates are parsed only when daylight saving is enabled. When it is off, the
                // serializer still writes "01/01/0001" for DateTime.MinValue in fields 10 and 11,
                // and those are ignored here.
                if (configWatchComm.HabilitarHorarioVerao)
                {
                    // The format is the exact pattern the serializer uses: two-digit day,
                    // two-digit month and four-digit year separated by slashes; any other layout
                    // throws FormatException.
                    configWatchComm.VeraoInicio = DateTime.ParseExact(configs[10], "dd/MM/yyyy", CultureInfo.InvariantCulture);
                    configWatchComm.VeraoFim = DateTime.ParseExact(configs[11], "dd/MM/yyyy", CultureInfo.InvariantCulture);
                }
                else
                {
                    configWatchComm.VeraoInicio = DateTime.MinValue;
                    configWatchComm.VeraoFim = DateTime.MinValue;
                }
                configWatchComm.Avanco = (TipoAvanco)Convert.ToByte(configs[12]);
                configWatchComm.Corte = (TipoCorte)Convert.ToByte(configs[13]);
                configWatchComm.HabilitarTeclado = Convert.ToBoolean(configs[14]);
                configWatchComm.TecladoCodigo = (TipoCredencial)Convert.ToByte(configs[15]);
                configWatchComm.TecladoAutenticacao = (TipoAutenticacao)Convert.ToByte(configs[16]);
                configWatchComm.HabilitarCracha = Convert.ToBoolean(configs[17]);
                configWatchComm.CrachaCodigo = (TipoCredencial)Convert.ToByte(configs[18]);
                configWatchComm.CrachaAutenticacao = (TipoAutenticacao)Convert.ToByte(configs[19]);
                configWatchComm.TipoBiometria = (TipoBiometria)Convert.ToByte(configs[20]);
                configWatchComm.TipoAutenticacaoBiometria = (TipoAutenticacaoBio)Convert.ToByte(configs[21]);
                configWatchComm.HabilitarBiometria1N = Convert.ToBoolean(configs[22]);
                configWatchComm.AutenticacaoBiometria1N = (TipoAutenticacaoBio1N)Convert.ToByte(configs[23]);
                // Index 24 is the last field the serializer writes, so a shorter string throws
                // IndexOutOfRangeException before this point.
                configWatchComm.UltimoNSRLido = Convert.ToInt32(configs[24]);

                return configWatchComm;
            }
        }
        /// <summary>
        /// Converte a configuração da classe para formato de string.
        /// </summary>
        public string ConverterConfiguracao(WatchCommConfiguracao configuracoesWatchComm)
        {
            // Each AppendLine produces one field, and the final Replace turns every line break
            // into a backslash. The 25 fields therefore yield 25 backslashes, including the
            // trailing one the parser strips.
            var str = new StringBuilder();

            // A null string property appends only a line break, giving an empty field that parses
            // back as an empty string, not null.
            str.AppendLine(configuracoesWatchComm.NumeroSerial);
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.Modelo).ToString());            
            str.AppendLine(configuracoesWatchComm.VersaoFirmware);
            str.AppendLine(configuracoesWatchComm.Porta.ToString());
            str.AppendLine(configuracoesWatchComm.RsaChave);
            str.AppendLine(configuracoesWatchComm.RsaExpoente);
            // Cpf is null-guarded before it is passed to ModuloGeral.RetornarSomenteNumeros, and
            // whatever that call returns is what the parser later reads into Cpf.
            str.AppendLine(ModuloGeral.RetornarSomenteNumeros(configuracoesWatchComm.Cpf == null ? string.Empty : configuracoesWatchComm.Cpf));
            str.AppendLine(configuracoesWatchComm.Usuario);
            str.AppendLine(configuracoesWatchComm.Senha);
            str.AppendLine(configuracoesWatchComm.HabilitarHorarioVerao.ToString());
            // Dates are always written, even with daylight saving off, so the positions of the
            // fields after them stay fixed.
            str.AppendLine(configuracoesWatchComm.VeraoInicio.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            str.AppendLine(configuracoesWatchComm.VeraoFim.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.Avanco).ToString());
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.Corte).ToString());
            str.AppendLine(configuracoesWatchComm.HabilitarTeclado.ToString());
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.TecladoCodigo).ToString());
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.TecladoAutenticacao).ToString());
            str.AppendLine(configuracoesWatchComm.HabilitarCracha.ToString());
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.CrachaCodigo).ToString());
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.CrachaAutenticacao).ToString());
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.TipoBiometria).ToString());
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.TipoAutenticacaoBiometria).ToString());
            str.AppendLine(configuracoesWatchComm.HabilitarBiometria1N.ToString());
            str.AppendLine(Convert.ToByte(configuracoesWatchComm.AutenticacaoBiometria1N).ToString());
            str.AppendLine(configuracoesWatchComm.UltimoNSRLido.ToString());

            // Environment.NewLine is the separator AppendLine inserts, so replacing it catches
            // every field boundary on the current platform.
            return str.ToString().Replace(Environment.NewLine, @"\");
        }

        /// <summary>
        /// Converte a configuração da classe para formato de string.
        /// </summary>
        public string ConverterConfiguracaoExportador(List<string> configuracao, EquipamentoModelo.TipoEquipamento tipoEquipamento)
        {
            // Defaults fill every property the list does not supply, such as model, reader flags
            // and port 3000 when configuracao[1] is empty.
            var config = this.BuscarConfiguracaoPadrao(tipoEquipamento);
            // The list must hold at least eight entries, and its order differs from the serialized
            // one; for example, the exponent is at index 5, before the key at 6.
            config.NumeroSerial = configuracao[0];

            if (!string.IsNullOrEmpty(configuracao[1]))
            {
                config.Porta = Convert.ToInt32(configuracao[1]);
            }
            config.VersaoFirmware = configuracao[2];
            config.Usuario = configuracao[3];
            config.Senha = configuracao[4];
            config.RsaExpoente = configuracao[5];
            config.RsaChave = configuracao[6];
            config.Cpf = configuracao[7];

            // The result is in the same backslash format that the string-taking
            // ConverterConfiguracao reads.
            return this.ConverterConfiguracao(config);
        }
        
        /// <summary>
        /// Busca a configuração padrão para o tipo de relógio Watch Comm
        /// </summary>
        private WatchCommConfiguracao BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento tipo)
        {
            // These defaults are shared by every model; HabilitarHorarioVerao stays false, both
            // dates stay DateTime.MinValue and UltimoNSRLido stays 0.
            WatchCommConfiguracao configPadrao = new WatchCommConfiguracao();
            configPadrao.Porta = 3000;                
            configPadrao.TipoBiometria = Galnelia.Comunicacao.TipoBiometria.Sagem;
            configPadrao.HabilitarCracha = true;
            configPadrao.HabilitarTeclado = true;
            configPadrao.Avanco = TipoAvanco.Pequeno;
            configPadrao.Corte = TipoCorte.Total;
            configPadrao.TipoAutenticacaoBiometria = TipoAutenticacaoBio.NaoPermiteSemDigital;
            configPadrao.AutenticacaoBiometria1N = TipoAutenticacaoBio1N.SemAutenticacao;
            // Maps the equipment type to the model; DimepPrintPointII and any type not listed both
            // get PrintPoint.
            switch (tipo)
            {
                case EquipamentoModelo.TipoEquipamento.MadisMDRep:
                    configPadrao.Modelo = TipoModelo.MadisMDRep;
                    break;
                case EquipamentoModelo.TipoEquipamento.MadisMDRepEvo:
                    configPadrao.Modelo = TipoModelo.MadisMDRepEvo;
                    break;
                case EquipamentoModelo.TipoEquipamento.MadisMD0705Rep:
                    configPadrao.Modelo = TipoModelo.MadisMD0705Rep;
                    break;
                case EquipamentoModelo.TipoEquipamento.DimepPrintPointII:
                    configPadrao.Modelo = TipoModelo.PrintPoint;
                    break;
                case EquipamentoModelo.TipoEquipamento.DimepPrintPointIII:
                    configPadrao.Modelo = TipoModelo.PrintPointIII;
                    break;
                case EquipamentoModelo.TipoEquipamento.DimepMiniPrint:
                    configPadrao.Modelo = TipoModelo.MiniPrint;
                    break;
                case EquipamentoModelo.TipoEquipamento.SmartPrint:
                    configPadrao.Modelo = TipoModelo.SmartPrint;
                    break;
                case EquipamentoModelo.TipoEquipamento.SmartPoint:
                    configPadrao.Modelo = TipoModelo.SmartPoint;
                    break;
                case EquipamentoModelo.TipoEquipamento.MadisMdRepEvoII:
                    configPadrao.Modelo = TipoModelo.MadisMdRepEvoII;
                    break;
                case EquipamentoModelo.TipoEquipamento.MadisMd0706:
                    configPadrao.Modelo = TipoModelo.MadisMd0706;
                    break;
                default:
                    configPadrao.Modelo = TipoModelo.PrintPoint;
                    break;
            }

            return configPadrao;
        }

        /// <summary>
        /// Retorna true se o tipo do relógio for um tipo Inmetro, isto é, é um relógio que produdz comprovantes de marcação AFD
        /// </summary>        
        private bool EhRepInmetro(TipoModelo modelo)
        {
            // Six of the ten models qualify. PrintPoint, MiniPrint, MadisMDRep and MadisMD0705Rep
            // do not, so ConsistirDados checks only the port for them.
            return modelo == TipoModelo.PrintPointIII || modelo == TipoModelo.MadisMDRepEvo
                || modelo == TipoModelo.SmartPrint || modelo == TipoModelo.SmartPoint || modelo == TipoModelo.MadisMdRepEvoII || modelo == TipoModelo.MadisMd0706;
        }
    }
}
