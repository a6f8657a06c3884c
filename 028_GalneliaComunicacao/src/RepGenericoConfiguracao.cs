/*
 * Holds the two settings of a generic REP, a serial number and the last NSR, and stores them as
 * backslash-separated text. The reader starts from defaults and overwrites them by position, and
 * the writer emits them in the same order, so a written string reads back to the same values.
 */
using System;

namespace Galnelia.Comunicacao
{
    public class RepGenericoConfiguracao
    {
        #region ## Propriedades ##

        public string NumeroSerial { get; set; }

        public int UltimoNsr { get; set; }

        #endregion

        #region ## Métodos ##

        public System.Collections.Generic.List<Erro> ConsistirDados(RepGenericoConfiguracao configuracao)
        {
            var erros = new System.Collections.Generic.List<Erro>();

            if (string.IsNullOrEmpty(configuracao.NumeroSerial))
            {
                erros.Add(new Erro("numeroSerial", "Preencha o número serial corretamente."));
            }

            return erros;
        }

        /// <summary>
        /// Null or whitespace returns the defaults: NSR 0 and a null serial. Otherwise field 0 is
        /// the serial and field 1 the NSR; a string with no backslash throws
        /// IndexOutOfRangeException, and a non-numeric NSR throws FormatException.
        /// </summary>
        public RepGenericoConfiguracao ConverterConfiguracao(string configuracao)
        {
            var configuracaoGenerico = BuscarConfiguracaoPadrao();

            if (string.IsNullOrWhiteSpace(configuracao))
            {
                return configuracaoGenerico;
            }

            var lstConfigGenerico = configuracao.Substring(0, configuracao.Length).Split('\\');

            configuracaoGenerico.NumeroSerial = lstConfigGenerico[0];

            configuracaoGenerico.UltimoNsr = Convert.ToInt32(lstConfigGenerico[1]);

            return configuracaoGenerico;
        }

        /// <summary>
        /// Each value is followed by Environment.NewLine, which is replaced by a backslash, so
        /// serial "ABC" and NSR 42 give "ABC\42\". That splits into "ABC", "42" and an empty entry
        /// that the reader ignores.
        /// </summary>
        public string ConverterConfiguracao(RepGenericoConfiguracao configuracaoGenerico)
        {
            var configGenericoString = new System.Text.StringBuilder();
            configGenericoString.AppendLine(configuracaoGenerico.NumeroSerial);
            configGenericoString.AppendLine(configuracaoGenerico.UltimoNsr.ToString());
            
            return configGenericoString.ToString().Replace(System.Environment.NewLine, "\\");
        }

        private RepGenericoConfiguracao BuscarConfiguracaoPadrao()
        {
            var configuracaoGenerico = new RepGenericoConfiguracao { UltimoNsr = 0 };

            return configuracaoGenerico;
        }

        #endregion
    }
}
