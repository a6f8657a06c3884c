/*
 * Holds the settings of one Brarerix REP device, checks them, and turns them into and out of a
 * single text value whose fields are separated by backslashes. The writer
 * ConverterConfiguracao(BrarerixRepConfiguracao) emits 23 fields in a fixed order, and the reader
 * ConverterConfiguracao(string, tipo) takes them back by position, so both must change together
 * and keep the same indices. An empty string makes the reader return per-model defaults from
 * BuscarConfiguracoesPadrao instead of parsing. ConsistirDados reports problems as a list of Erro
 * values rather than throwing.
 */
using System;

namespace Galnelia.Comunicacao
{
    public class BrarerixRepConfiguracao
    {
        public string NumeroSerial { get; set; }

        public string SenhaMenu { get; set; }

        public string CPF { get; set; }

        public string SenhaComunicacao { get; set; }

        public string BioCadastramento { get; set; }

        public bool HabilitarDigitacaoCracha { get; set; }

        public bool HabilitarMarcacaoBiometria { get; set; }

        public int Digitos { get; set; }

        public TipoLeitor TipoDeLeitor { get; set; }

        public TipoBarras TipoDeBarras { get; set; }

        public TipoDigitoVerificador DigitoVerificador { get; set; }

        public bool ValidarQuantidadeDigitosCrachas { get; set; }

        public bool HabilitarHorarioVerao { get; set; }

        public DateTime VeraoPeriodoInicial { get; set; }

        public DateTime VeraoPeriodoFinal { get; set; }

        public int MargemSuperior { get; set; }

        public int MargemInferior { get; set; }

        public TipoModelo ModeloEquipamento { get; set; }

        /// <summary>
        /// Model checks derived from ModeloEquipamento; EhBrinorixRep3 decides in ConsistirDados
        /// whether CPF is mandatory.
        /// </summary>
        public bool EhBrinorix373II => this.ModeloEquipamento == TipoModelo.Brinorix373II;

        public bool EhBrinorixRep3 => this.ModeloEquipamento == TipoModelo.BrinorixRep3;
        public bool EhBrinorixRep2 => this.ModeloEquipamento == TipoModelo.BrinorixRep2;

        /// <summary>
        /// Written as field 18 and read back only when the stored string has more than 18 fields;
        /// otherwise it stays 0.
        /// </summary>
        public int UltimoNsrColetado { get; set; }

        public TipoColeta TipoDeColeta { get; set; }

        public DateTime ColetaPeriodoInicio { get; set; }

        public DateTime ColetaPeriodoFim { get; set; }

        /// <summary>
        /// Field 22, the last one written; strings with 22 or fewer fields leave it false.
        /// </summary>
        public bool VerificarVinculoIdentificadorPis { get; set; }

        /// <summary>
        /// The Description attributes carry display text, but the stored value is the member's
        /// number, 0 to 3, through the int cast in the writer.
        /// </summary>
        public enum TipoLeitor
        {
            [System.ComponentModel.Description("Infravermelho")]
            Infravermelho,
            [System.ComponentModel.Description("Transparente")]
            Transparente,
            [System.ComponentModel.Description("Proximidade")]
            Proximidade,
            [System.ComponentModel.Description("Magnético")]
            Magnetico
        }

        /// <summary>
        /// The second set of names are aliases with the same values 0, 1 and 2, so either name is
        /// written and read back as the same number.
        /// </summary>
        public enum TipoBarras
        {
            DoisDeCinco,
            TresDeNove,
            DoisDeCincoCripto,
            DoisDe5I = DoisDeCinco,
            TresDe9 = TresDeNove,
            DoisDe5ICripto = DoisDeCincoCripto
        }

        /// <summary>
        /// Stored as the numbers 0 to 4; the Modulo10-style names are aliases of the spelled-out
        /// ones.
        /// </summary>
        public enum TipoDigitoVerificador
        {
            Desabilitado = 0,
            ModuloDez = 1,
            ModuloDezUm = 2,
            ModuloOnze = 3,
            ModuloOnzeUm = 4,
            Modulo10 = ModuloDez,
            Modulo10_1 = ModuloDezUm,
            Modulo11 = ModuloOnze,
            Modulo11_1 = ModuloOnzeUm
        }

        /// <summary>
        /// Byte-backed so the writer can cast it straight to byte; a field 15 outside 0 to 2 is
        /// cast in without checks and matches none of the EhBrinorix properties.
        /// </summary>
        public enum TipoModelo : byte
        {
            Brinorix373II = 0,
            BrinorixRep3 = 1,
            BrinorixRep2 = 2
        }

        public enum TipoColeta : byte
        {
            RegistrosAindaNaoRecebidos,
            APartirDoUltimoNsr,
            DataEspecifica
        }

        /// <summary>
        /// Validates the instance passed in, not this one, and collects every failure instead of
        /// stopping at the first; the first argument of each Erro is the field key. An empty list
        /// means every check passed. A null configuracao throws NullReferenceException at the first
        /// property read.
        /// </summary>
        public System.Collections.Generic.List<Erro> ConsistirDados(BrarerixRepConfiguracao configuracao)
        {
            var erros = new System.Collections.Generic.List<Erro>();

            if (string.IsNullOrEmpty(configuracao.NumeroSerial))
            {
                erros.Add(new Erro("numeroSerial", "Preencha o número serial corretamente."));
            }

            // CPF is required only when the model is BrinorixRep3; other models accept an empty
            // CPF.
            if (configuracao.EhBrinorixRep3 && string.IsNullOrEmpty(configuracao.CPF))
            {
                erros.Add(new Erro("cPF", "Preencha o CPF corretamente."));
            }
            // Both margins must pass ModuloGeral.IsBetween with bounds 0 and 9, and each margin
            // adds its own error.
            if (!ModuloGeral.IsBetween(configuracao.MargemInferior, 0, 9))
            {
                erros.Add(new Erro("margemInferior", "Preencha a margem inferior corretamente."));
            }
            if (!ModuloGeral.IsBetween(configuracao.MargemSuperior, 0, 9))
            {
                erros.Add(new Erro("margemSuperior", "Preencha a margem superior corretamente."));
            }

            return erros;
        }


        /// <summary>
        /// Writes every field with AppendLine, so each is followed by Environment.NewLine, then
        /// replaces those newlines with a backslash; the last field uses Append, so the result has
        /// 22 separators and no trailing one. Text fields are written as they are, so a backslash
        /// inside one would add a separator and shift every later index on reading.
        /// </summary>
        public string ConverterConfiguracao(BrarerixRepConfiguracao configuracaoBrarerix)
        {
            var configBrarerixString = new System.Text.StringBuilder();
            configBrarerixString.AppendLine(configuracaoBrarerix.NumeroSerial);
            configBrarerixString.AppendLine(configuracaoBrarerix.SenhaMenu);
            configBrarerixString.AppendLine(configuracaoBrarerix.CPF);
            configBrarerixString.AppendLine(configuracaoBrarerix.SenhaComunicacao);
            configBrarerixString.AppendLine(configuracaoBrarerix.BioCadastramento);
            configBrarerixString.AppendLine(configuracaoBrarerix.Digitos.ToString());
            // Enums are written as their numeric values, for example TipoBarras.TresDeNove becomes
            // 1.
            configBrarerixString.AppendLine(((int)configuracaoBrarerix.TipoDeLeitor).ToString());
            configBrarerixString.AppendLine(((int)configuracaoBrarerix.TipoDeBarras).ToString());
            configBrarerixString.AppendLine(((int)configuracaoBrarerix.DigitoVerificador).ToString());
            // Booleans go out as 0 or 1 through Convert.ToByte.
            configBrarerixString.AppendLine(Convert.ToByte(configuracaoBrarerix.ValidarQuantidadeDigitosCrachas).ToString());
            configBrarerixString.AppendLine(Convert.ToByte(configuracaoBrarerix.HabilitarHorarioVerao).ToString());
            // The daylight-saving dates are always written, even when HabilitarHorarioVerao is
            // false; InvariantCulture keeps the '/' separator independent of the machine's
            // culture, matching ParseExact in the reader.
            configBrarerixString.AppendLine(configuracaoBrarerix.VeraoPeriodoInicial.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture));
            configBrarerixString.AppendLine(configuracaoBrarerix.VeraoPeriodoFinal.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture));
            configBrarerixString.AppendLine(configuracaoBrarerix.MargemSuperior.ToString());
            configBrarerixString.AppendLine(configuracaoBrarerix.MargemInferior.ToString());
            configBrarerixString.AppendLine(((byte)configuracaoBrarerix.ModeloEquipamento).ToString());
            configBrarerixString.AppendLine(Convert.ToByte(configuracaoBrarerix.HabilitarDigitacaoCracha).ToString());
            configBrarerixString.AppendLine(Convert.ToByte(configuracaoBrarerix.HabilitarMarcacaoBiometria).ToString());
            // Fields 18 to 21 hold the collection state that the reader's optional block reads
            // back.
            configBrarerixString.AppendLine(Convert.ToInt32(configuracaoBrarerix.UltimoNsrColetado).ToString());
            configBrarerixString.AppendLine(((byte)configuracaoBrarerix.TipoDeColeta).ToString());
            configBrarerixString.AppendLine(configuracaoBrarerix.ColetaPeriodoInicio.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture));
            configBrarerixString.AppendLine(configuracaoBrarerix.ColetaPeriodoFim.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture));
            configBrarerixString.Append(Convert.ToByte(configuracaoBrarerix.VerificarVinculoIdentificadorPis).ToString());

            return configBrarerixString.ToString().Replace(System.Environment.NewLine, "\\");
        }

        /// <summary>
        /// Reads the text back by fixed index: fields 0 to 17 must all exist, 18 to 21 are read
        /// only when there are more than 18 fields, and 22 only when there are more than 22, so a
        /// string with more than 18 fields must have at least 22. Numbers that fail to parse throw
        /// FormatException, and dates must match dd/MM/yyyy exactly.
        /// </summary>
        public BrarerixRepConfiguracao ConverterConfiguracao(string configuracao, EquipamentoModelo.TipoEquipamento tipo)
        {
            // Null or empty input returns fresh defaults for the given equipment type; tipo is
            // used only on this path.
            if (string.IsNullOrEmpty(configuracao))
            {
                return this.BuscarConfiguracoesPadrao(tipo);
            }

            var configuracaoBrarerix = new BrarerixRepConfiguracao();

            // Split keeps empty entries, so a null text field written as an empty line still
            // occupies its index.
            var lstConfigBrarerix = configuracao.Split('\\');

            configuracaoBrarerix.NumeroSerial = lstConfigBrarerix[0];
            configuracaoBrarerix.SenhaMenu = lstConfigBrarerix[1];
            configuracaoBrarerix.CPF = lstConfigBrarerix[2];
            configuracaoBrarerix.SenhaComunicacao = lstConfigBrarerix[3];
            configuracaoBrarerix.BioCadastramento = lstConfigBrarerix[4];
            configuracaoBrarerix.Digitos = Convert.ToInt32(lstConfigBrarerix[5]);
            // Enum casts do not check the range; an unknown number becomes an undefined enum value
            // instead of an error.
            configuracaoBrarerix.TipoDeLeitor = (TipoLeitor)Convert.ToInt32(lstConfigBrarerix[6]);
            configuracaoBrarerix.TipoDeBarras = (TipoBarras)Convert.ToInt32(lstConfigBrarerix[7]);
            configuracaoBrarerix.DigitoVerificador = (TipoDigitoVerificador)Convert.ToInt32(lstConfigBrarerix[8]);
            // Booleans are read as bytes: any non-zero value becomes true, and a value above 255
            // throws OverflowException.
            configuracaoBrarerix.ValidarQuantidadeDigitosCrachas = Convert.ToBoolean(Convert.ToByte(lstConfigBrarerix[9]));
            configuracaoBrarerix.HabilitarHorarioVerao = Convert.ToBoolean(Convert.ToByte(lstConfigBrarerix[10]));

            // Fields 11 and 12 are parsed only when the flag is on; otherwise they are ignored and
            // set to DateTime.MinValue, so a disabled flag never fails on those fields.
            if (configuracaoBrarerix.HabilitarHorarioVerao)
            {
                configuracaoBrarerix.VeraoPeriodoInicial = System.DateTime.ParseExact(lstConfigBrarerix[11], "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture);
                configuracaoBrarerix.VeraoPeriodoFinal = System.DateTime.ParseExact(lstConfigBrarerix[12], "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture);
            }
            else
            {
                configuracaoBrarerix.VeraoPeriodoInicial = System.DateTime.MinValue;
                configuracaoBrarerix.VeraoPeriodoFinal = System.DateTime.MinValue;
            }

            configuracaoBrarerix.MargemSuperior = Convert.ToInt32(lstConfigBrarerix[13]);
            configuracaoBrarerix.MargemInferior = Convert.ToInt32(lstConfigBrarerix[14]);
            configuracaoBrarerix.ModeloEquipamento = (TipoModelo)Convert.ToInt32(lstConfigBrarerix[15]);
            configuracaoBrarerix.HabilitarDigitacaoCracha = Convert.ToBoolean(Convert.ToByte(lstConfigBrarerix[16]));
            configuracaoBrarerix.HabilitarMarcacaoBiometria = Convert.ToBoolean(Convert.ToByte(lstConfigBrarerix[17]));

            // Optional collection block; when absent, the properties keep the defaults of a new
            // instance: 0, RegistrosAindaNaoRecebidos and DateTime.MinValue.
            if (lstConfigBrarerix.Length > 18)
            {
                configuracaoBrarerix.UltimoNsrColetado = Convert.ToInt32(lstConfigBrarerix[18]);
                configuracaoBrarerix.TipoDeColeta = (TipoColeta)Convert.ToByte(lstConfigBrarerix[19]);
                configuracaoBrarerix.ColetaPeriodoInicio = System.DateTime.ParseExact(lstConfigBrarerix[20], "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture);
                configuracaoBrarerix.ColetaPeriodoFim = System.DateTime.ParseExact(lstConfigBrarerix[21], "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture);
            }

            if (lstConfigBrarerix.Length > 22)
            {
                configuracaoBrarerix.VerificarVinculoIdentificadorPis = Convert.ToBoolean(Convert.ToByte(lstConfigBrarerix[22]));
            }

            return configuracaoBrarerix;
        }

        /// <summary>
        /// Builds defaults shared by all models, then adjusts by equipment type: Rep2 sets
        /// BrinorixRep2, Rep3 sets BrinorixRep3 and replaces the communication password, and any
        /// other type keeps ModeloEquipamento at 0, Brinorix373II. NumeroSerial and CPF stay null.
        /// </summary>
        private BrarerixRepConfiguracao BuscarConfiguracoesPadrao(EquipamentoModelo.TipoEquipamento tipo)
        {
            var configuracaoBrarerix = new BrarerixRepConfiguracao
            {
                SenhaMenu = "100001",
                SenhaComunicacao = "1001",
                BioCadastramento = "0987654321",
                Digitos = 10,
                TipoDeBarras = TipoBarras.DoisDeCinco,
                TipoDeLeitor = TipoLeitor.Infravermelho,
                HabilitarMarcacaoBiometria = true
            };
            
            if (tipo == EquipamentoModelo.TipoEquipamento.BrarerixBrinorixRep2)
            {
                configuracaoBrarerix.ModeloEquipamento = TipoModelo.BrinorixRep2;
            }
            else if (tipo == EquipamentoModelo.TipoEquipamento.BrarerixBrinorixRep3)
            {
                configuracaoBrarerix.ModeloEquipamento = TipoModelo.BrinorixRep3;
                configuracaoBrarerix.SenhaComunicacao = "10000001";
            }

            return configuracaoBrarerix;
        }
    }
}
