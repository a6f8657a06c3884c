/*
 * Holds equipment settings and converts them to and from one backslash-separated text of nine
 * fields, and it checks the port and digit count. Reading starts from the defaults of
 * BuscarConfiguracaoPadrao and overwrites them by position. Writing emits the same nine fields in
 * the same order, so text from one overload is read back by the other. The methods work on the
 * instance passed in, not on this one.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace Galnelia.Comunicacao
{
    public class ZPMConfiguracao
    {
        public String NumeroSerial { get; set; }

        public int Porta { get; set; }

        public bool DigitosAutomatico { get; set; }

        public int DigitosCracha { get; set; }

        public bool HabilitarTeclado { get; set; }

        public DateTime DataUltimaColeta { get; set; }

        public DateTime VeraoInicio { get; set; }

        public DateTime VeraoFim { get; set; }

        public String UltimoNsr { get; set; }

        /// <summary>
        /// Validates the given instance and returns one Erro for each failed rule, or an empty list
        /// when everything passes. Porta must be 1 to 65535, and DigitosCracha must be 2 to 20 only
        /// when DigitosAutomatico is false. For example, Porta 0 with DigitosAutomatico false and
        /// DigitosCracha 25 gives two errors, first porta, then digitosCracha.
        /// </summary>
        public List<Erro> ConsistirDados(ZPMConfiguracao configuracao)
        {
            List<Erro> erros = new List<Erro>();

            if (configuracao.Porta < 1 || configuracao.Porta > 65535)
            {
                erros.Add(new Erro("porta", "Preencha a porta de comunicação corretamente."));
            }

            if (!configuracao.DigitosAutomatico)
            {
                if (configuracao.DigitosCracha < 2 || configuracao.DigitosCracha > 20)
                {
                    erros.Add(new Erro("digitosCracha", "A quantidade de dígitos deve ser entre 2 e 20."));
                }
            }

            return erros;
        }

        /// <summary>
        /// Null or whitespace text returns the defaults unchanged. Other text must split into at
        /// least nine segments, or IndexOutOfRangeException follows. Convert.ToBoolean accepts only
        /// True or False in any letter case, and a malformed number or date throws FormatException.
        /// Segment 5 is always parsed, but an empty segment 6 or 7 leaves VeraoInicio or VeraoFim
        /// at DateTime.MinValue.
        /// </summary>
        public ZPMConfiguracao ConverterConfiguracao(String configuracao)
        {
            ZPMConfiguracao _ZPMConfiguracao = BuscarConfiguracaoPadrao();
            if (String.IsNullOrWhiteSpace(configuracao)) return _ZPMConfiguracao;
            
            // Substring over the full length returns the whole text. The trailing backslash added
            // by the writer yields a tenth, empty segment that is never read.
            String[] linhas = configuracao.Substring(0, configuracao.Length).Split('\\');

            _ZPMConfiguracao.NumeroSerial = linhas[0];
            _ZPMConfiguracao.Porta = Convert.ToInt32(linhas[1]);
            _ZPMConfiguracao.HabilitarTeclado = Convert.ToBoolean(linhas[2]);
            _ZPMConfiguracao.DigitosAutomatico = Convert.ToBoolean(linhas[3]);
            _ZPMConfiguracao.DigitosCracha = Convert.ToInt32(linhas[4]);
            _ZPMConfiguracao.DataUltimaColeta = DateTime.ParseExact(linhas[5], "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture);
            if (linhas[6].ToString().Length > 0)
            { 
                _ZPMConfiguracao.VeraoInicio = DateTime.ParseExact(linhas[6], "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture);
            }

            if (linhas[7].ToString().Length > 0)
            {
                _ZPMConfiguracao.VeraoFim = DateTime.ParseExact(linhas[7], "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture);
            }
            _ZPMConfiguracao.UltimoNsr = linhas[8].ToString();

            return _ZPMConfiguracao;
        }

        /// <summary>
        /// Writes the nine fields in reading order, ends each with AppendLine, then turns every
        /// Environment.NewLine into a backslash, so the result ends with one. Dates use dd/MM/yyyy
        /// in the invariant culture, and the Verao dates are written even when unset, as
        /// DateTime.MinValue. A null NumeroSerial or UltimoNsr becomes an empty segment. A
        /// backslash or line break inside either field adds segments and shifts every later field
        /// when the text is read back.
        /// </summary>
        public String ConverterConfiguracao(ZPMConfiguracao configuracoesZPM) 
        {
            StringBuilder configuracao = new StringBuilder();            
            configuracao.AppendLine(configuracoesZPM.NumeroSerial);
            configuracao.AppendLine(configuracoesZPM.Porta.ToString());
            configuracao.AppendLine(configuracoesZPM.HabilitarTeclado.ToString());
            configuracao.AppendLine(configuracoesZPM.DigitosAutomatico.ToString());
            configuracao.AppendLine(Convert.ToInt32(configuracoesZPM.DigitosCracha).ToString());
            configuracao.AppendLine(configuracoesZPM.DataUltimaColeta.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            configuracao.AppendLine(configuracoesZPM.VeraoInicio.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            configuracao.AppendLine(configuracoesZPM.VeraoFim.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            configuracao.AppendLine(configuracoesZPM.UltimoNsr);
            return configuracao.ToString().Replace(Environment.NewLine,"\\");
        }

        /// <summary>
        /// Supplies the defaults used before parsing: Porta 5000, keyboard off and automatic digits
        /// on. DigitosCracha stays 0, which ConsistirDados skips because DigitosAutomatico is true.
        /// </summary>
        private ZPMConfiguracao BuscarConfiguracaoPadrao()
        {
            ZPMConfiguracao configuracao = new ZPMConfiguracao();
            configuracao.Porta = 5000;
            configuracao.HabilitarTeclado = false;
            configuracao.DigitosAutomatico = true;
            return configuracao;
        }
    }
}
