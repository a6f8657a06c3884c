using System;
using System.Collections.Generic;
using System.Text;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Settings for one Trix terminal, stored as a single line of 13 values separated by
    /// backslashes in a fixed order.
    /// </summary>
    public class TrixConfiguracao
    {
        /// <summary>
        /// Porta Serial
        /// </summary>
        public int Porta { get; set; }
        /// <summary>
        /// Ultimo NSR lindo pelo TRIX
        /// </summary>
        public int UltimoNSRLido { get; set; }
        /// <summary>
        /// Habilitar o leitor de código de barras
        /// </summary>
        public Boolean LeitorCodigoBarras { get; set; }
        /// <summary>
        /// Habilita o leitor de proximidade
        /// </summary>
        public Boolean LeitorProximidade { get; set; }
        /// <summary>
        /// Habilita leitor por teclado
        /// </summary>
        public Boolean LeitorTeclado { get; set; }
        /// <summary>
        /// Habilita o leitor de biometria
        /// </summary>
        public Boolean LeitorBiometria { get; set; }
        /// <summary>
        /// Tipo de leitor de biometria
        /// </summary>
        public TipoBiometria Biometria { get; set; }
        /// <summary>
        /// Habilita a leitura avançada do código de barras, para leitura de outros tipos de código de barras. Só pode ser habilitado se TamanhoCodigoBarrasPadrao = false
        /// </summary>
        public Boolean HabilitarConfiguracoesAvancadas { get; set; }
        /// <summary>
        /// O tamanho que deverá ser lido do código de barras. Esta propriedade só será consistida se estiver TamanhoCodigoBarrasPadrao=false
        /// </summary>
        public byte? TamanhoCodigoBarras { get; set; }
        /// <summary>
        /// Se ativado efetua a leitura do código de barras e altera a propriedade TamanhoCodigoBarras para o tamanho do código de barras lindo
        /// </summary>
        public Boolean TamanhoCodigoBarrasPadrao { get; set; }
        /// <summary>
        /// Corte da bobina do comprovante.
        /// </summary>
        public TipoGuilhotina Guilhotina { get; set; }
        /// <summary>
        /// Versão do firmware do TRIX
        /// </summary>
        public String VersaoFirmware { get; set; }
        /// <summary>
        /// Número serial do TRIX
        /// </summary>
        public String NumeroSerial { get; set; }

        public enum TipoBiometria : byte
        {
            UmPraUm,
            UmPraN
        }

        public enum TipoGuilhotina : byte
        {
            CorteParcial = 1,
            CorteTotal = 2
        }

        /// <summary>
        /// Consiste os dados de configuração do Trix antes de salvar
        /// </summary>
        /// <param name="configuracao">Configuração que deverá ser consistida</param>
        /// <returns>Lista com mensagem de erro</returns>
        public List<Erro> ConsistirDados(TrixConfiguracao configuracao)
        {
            List<Erro> erros = new List<Erro>();

            if (string.IsNullOrEmpty(configuracao.NumeroSerial))
            {
                erros.Add(new Erro("numeroSerial", "Preencha o número serial corretamente."));
            }
            // Accepts the full TCP port range, 1 to 65535; 0 and negative values are rejected.
            if (configuracao.Porta < 1 || configuracao.Porta > 65535)
            {
                erros.Add(new Erro("porta", "Preencha a porta de comunicação corretamente"));
            }
            // The length is checked only when advanced settings are on and the default length is
            // off; then it must be present and from 2 to 15, so null, 1 or 16 each add an error.
            if (configuracao.HabilitarConfiguracoesAvancadas && !configuracao.TamanhoCodigoBarrasPadrao &&
                  (!configuracao.TamanhoCodigoBarras.HasValue || configuracao.TamanhoCodigoBarras < 2 || configuracao.TamanhoCodigoBarras > 15))
            {
                erros.Add(new Erro("tamanhoCodigoBarras", "Preencha o tamanho do código de barras corretamente"));
            }

            return erros;
        }

        /// <summary>
        /// Writes the 13 fields in the order the string overload reads them back; reordering either
        /// side breaks existing stored lines.
        /// </summary>
        public string ConverterConfiguracao(TrixConfiguracao configuracaoTrix)
        {
            StringBuilder str = new StringBuilder();
            str.AppendLine(configuracaoTrix.Porta.ToString());
            str.AppendLine(configuracaoTrix.UltimoNSRLido.ToString());
            str.AppendLine(configuracaoTrix.LeitorCodigoBarras.ToString());
            str.AppendLine(configuracaoTrix.LeitorProximidade.ToString());
            str.AppendLine(configuracaoTrix.LeitorTeclado.ToString());
            str.AppendLine(configuracaoTrix.LeitorBiometria.ToString());
            // Enums are stored as their numeric byte value, not by name, so renaming members keeps
            // stored data valid but renumbering does not.
            str.AppendLine(Convert.ToByte(configuracaoTrix.Biometria).ToString());
            str.AppendLine(configuracaoTrix.HabilitarConfiguracoesAvancadas.ToString());
            // A null length gives an empty field, which the reader turns back into null.
            str.AppendLine(configuracaoTrix.TamanhoCodigoBarras.ToString());
            str.AppendLine(configuracaoTrix.TamanhoCodigoBarrasPadrao.ToString());
            str.AppendLine(Convert.ToByte(configuracaoTrix.Guilhotina).ToString());
            // Firmware and serial must not be null here, or ToString throws.
            str.AppendLine(configuracaoTrix.VersaoFirmware.ToString());
            str.AppendLine(configuracaoTrix.NumeroSerial.ToString());

            // Each AppendLine ends with a newline, so the result ends with a trailing backslash;
            // Split then yields a fourteenth, empty element that the reader ignores.
            return str.ToString().Replace(Environment.NewLine, @"\");
        }

        /// <summary>
        /// Converte a configuração em formato de string para a clase TrixConfiguracao
        /// </summary>
        public TrixConfiguracao ConverterConfiguracao(string configuracao)
        {
            // A null or empty line yields the defaults rather than an error.
            if (string.IsNullOrEmpty(configuracao))
            {
                return BuscarConfiguracoesPadrao();
            }
            else
            {
                TrixConfiguracao configTrix = new TrixConfiguracao();

                // A value containing a backslash would shift every later field, since no escaping
                // is done.
                var parametros = configuracao.Split('\\');

                configTrix.Porta = Convert.ToInt32(parametros[0]);
                configTrix.UltimoNSRLido = Convert.ToInt32(parametros[1]);
                configTrix.LeitorCodigoBarras = Convert.ToBoolean(parametros[2]);
                configTrix.LeitorProximidade = Convert.ToBoolean(parametros[3]);
                configTrix.LeitorTeclado = Convert.ToBoolean(parametros[4]);
                configTrix.LeitorBiometria = Convert.ToBoolean(parametros[5]);
                // The cast does not check the range, so an unknown number becomes an undefined
                // enum value instead of failing.
                configTrix.Biometria = (TipoBiometria)Convert.ToByte(parametros[6]);
                configTrix.HabilitarConfiguracoesAvancadas = Convert.ToBoolean(parametros[7]);
                configTrix.TamanhoCodigoBarras = !string.IsNullOrEmpty(parametros[8]) ? (byte?)Convert.ToByte(parametros[8]) : null;                
                configTrix.TamanhoCodigoBarrasPadrao = Convert.ToBoolean(parametros[9]);
                configTrix.Guilhotina = (TipoGuilhotina)Convert.ToByte(parametros[10]);
                configTrix.VersaoFirmware = Convert.ToString(parametros[11]);
                configTrix.NumeroSerial = Convert.ToString(parametros[12]);

                return configTrix;
            }
        }
        
        /// <summary>
        /// Busca a configuração Padrão do Trix
        /// </summary>
        private TrixConfiguracao BuscarConfiguracoesPadrao()
        {
            // Defaults leave serial and firmware empty, so ConsistirDados reports the serial until
            // it is filled in.
            return new TrixConfiguracao()
            {
                Porta = 2101,
                UltimoNSRLido = 0,
                LeitorCodigoBarras = true,
                LeitorProximidade = true,
                LeitorTeclado = true,
                LeitorBiometria = true,
                Biometria = TipoBiometria.UmPraUm,
                HabilitarConfiguracoesAvancadas = false,
                TamanhoCodigoBarras = null,
                TamanhoCodigoBarrasPadrao = false,
                Guilhotina = TipoGuilhotina.CorteParcial,
                VersaoFirmware = "",
                NumeroSerial = ""
            };
        }
    }
}
