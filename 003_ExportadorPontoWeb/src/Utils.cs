/*
 * Static helpers shared across the exporter: service addresses read from app settings with
 * built-in fallbacks, the translation object and message boxes that use it, and append-only error
 * and export logs. It also offers time formatting, enum descriptions, control centring and
 * Triple-DES decryption of Base64 text. Every log writer goes through Log, which retries while the
 * file cannot be opened. Tradutor stays null until CarregarTraducao runs, so that must happen
 * before ExibirMensagem.
 */
using ExportadorPontoWeb.Exportacao;
using Galnelia.Traducao;
using System;
using System.ComponentModel;
using System.Configuration;
using System.Diagnostics;
using System.Drawing;
using System.Security.Cryptography;
using System.Text;
using System.Windows.Forms;

namespace ExportadorPontoWeb
{
    public static class Utils
    {
        /// <summary>
        /// Set in this class only by CarregarTraducao.
        /// </summary>
        public static Traducao Tradutor { get; set; }

        public static string CaminhoAutenticador
        {
            get
            {
                // Nothing is cached here: each get reads AppSettings again and uses the fallback
                // when the key is null or empty.
                string caminho = ConfigurationManager.AppSettings["CaminhoAutenticador"];

                if (string.IsNullOrEmpty(caminho))
                    caminho = "https://autenticador.example";

                return caminho;
            }
        }

        public static string CaminhoPontoWebIntegracaoExterna
        {
            get
            {
                string caminho = ConfigurationManager.AppSettings["CaminhoPontoWebIntegracaoExterna"];

                // Unlike CaminhoPontoWeb, the fallback here also passes through the trailing-slash
                // check below, so it gets a slash appended too.
                if (string.IsNullOrEmpty(caminho))
                    caminho = "https://pontoweb.example/IntegracaoExterna/{0}";

                if (!caminho.EndsWith("/"))
                    caminho += "/";

                return caminho;
            }
        }

        public static string CaminhoPontoWeb
        {
            get
            {
                string caminho = ConfigurationManager.AppSettings["CaminhoPontoWeb"];

                if (string.IsNullOrEmpty(caminho))
                    return "https://pontoweb.example/{0}";

                if (!caminho.EndsWith("/"))
                    caminho += "/";

                return caminho;
            }
        }

        public static string CaminhoWebServiceBackups
        {
            get
            {
                // No trailing slash is added, whether the value is configured or not.
                string caminho = ConfigurationManager.AppSettings["CaminhoWebServiceBackups"];

                if (string.IsNullOrEmpty(caminho))
                    caminho = "https://pontowebbackup.example/{0}";

                return caminho;
            }
        }

        /// <summary>
        /// Callers append file and folder names straight onto this string.
        /// </summary>
        public static string CaminhoAplicacao => AppDomain.CurrentDomain.BaseDirectory;

        public static void CarregarTraducao()
        {
            // CaminhoApp points one folder above the base directory, and it has to be set before
            // LerArquivoIdioma reads the language file.
            Tradutor = new Traducao
            {
                CaminhoApp = CaminhoAplicacao + @"..\"
            };

            Tradutor.LerArquivoIdioma();
        }

        public static void GravarErro(Exception ex)
        {
            // Builds one block: a dashed separator, a timestamp, the message, the full inner
            // exception text or a blank line, then the source and stack trace.
            var sb = new StringBuilder();
            sb.AppendLine(new string('-', 30));
            sb.AppendLine(DateTime.Now.ToString());
            sb.AppendLine(ex.Message);

            if (ex.InnerException != null)
                sb.AppendLine(ex.InnerException.ToString());
            else
                sb.AppendLine("");

            sb.AppendLine(ex.Source);
            sb.AppendLine(ex.StackTrace);
            Log(CaminhoAplicacao + "Log-Erros.txt", sb.ToString());
        }

        /// <summary>
        /// All three overloads write one timestamped line to the same Log-Exportacao.txt and differ
        /// only in how the text is produced.
        /// </summary>
        public static void GravarLogExportacao(string linha)
        {
            var sb = new StringBuilder();
            sb.Append(DateTime.Now.ToString() + " ");
            sb.AppendLine(linha);

            Log(CaminhoAplicacao + "Log-Exportacao.txt", sb.ToString());
        }

        public static void GravarLogExportacao(ExportacaoException ex)
        {
            var sb = new StringBuilder();
            sb.Append(DateTime.Now.ToString() + " ");
            sb.AppendLine(ex.CriarMensagemErroCompacta());

            Log(CaminhoAplicacao + "Log-Exportacao.txt", sb.ToString());
        }

        public static void GravarLogExportacao(ExportacaoRequisicaoException ex)
        {
            var sb = new StringBuilder();
            sb.Append(DateTime.Now.ToString() + " ");
            sb.AppendLine(ex.CriarMensagemErro());

            Log(CaminhoAplicacao + "Log-Exportacao.txt", sb.ToString());
        }

        /// <summary>
        /// Formats signed minutes as hours:minutes. For example, -75 gives % = -15 and / = -1; both
        /// become positive, and the result is "-01:15", or "-001:15" when formatacaoSaldoBHoras
        /// pads the hours to three digits. More hours than the padding just gives a longer string.
        /// </summary>
        public static string TransformarMinutosParaHora(int minutos, bool formatacaoSaldoBHoras = false)
        {
            var retorno = new StringBuilder();
            // C# % and / truncate toward zero and keep the sign of the dividend, so both parts are
            // made positive and the sign is added once in front.
            var minutosAjustados = Math.Abs(minutos % 60);
            var horasAjustadas = Math.Abs(Convert.ToInt32(minutos / 60));
            var formatacao = formatacaoSaldoBHoras ? "000" : "00";

            // Testing minutos rather than the hours keeps the sign below one hour: -30 gives
            // "-00:30".
            retorno.Append(minutos < 0 ? "-" : "");
            retorno.Append(horasAjustadas.ToString(formatacao));
            retorno.Append(":");
            retorno.Append(minutosAjustados.ToString("00"));

            return retorno.ToString();
        }

        /// <summary>
        /// Extension on any enum value: finds the field whose name ToString returns and gives the
        /// text of its first DescriptionAttribute, or an empty string when it has none. The value
        /// must be a named member, or the field lookup finds nothing.
        /// </summary>
        public static string RetornarDescricaoValorEnum(this Enum valorEnum)
        {
            var descricao = (DescriptionAttribute[])valorEnum
                .GetType()
                .GetField(valorEnum.ToString())
                .GetCustomAttributes(typeof(DescriptionAttribute), false);

            if (descricao.Length > 0)
                return descricao[0].Description;

            return string.Empty;
        }

        public static void CentralizarObjeto(Control controle, Control pai)
        {
            var alturaPai = pai.Height;

            // Only a direct subclass of Form triggers the subtraction of 34; a plain Form or a
            // deeper subclass does not. For example, a 400x300 form subclass and a 100x50 control
            // give alturaPai 266 and Location (150, 108).
            if (pai.GetType().BaseType == typeof(Form))
                alturaPai -= 34;

            try
            {
                controle.Location = new Point(pai.Width / 2 - controle.Width / 2, alturaPai / 2 - controle.Height / 2);
            }
            catch (Exception) { }
        }

        public static DialogResult ExibirMensagem(string texto, MessageBoxIcon icon, MessageBoxButtons buttons = MessageBoxButtons.OK)
        {
            // The caption is translated through Tradutor, so this throws if CarregarTraducao has
            // not run.
            return MessageBox.Show(texto, Tradutor.TraduzPalavra("Exportação para Ponto Web", false, false), buttons, icon);
        }

        public static string DecryptPrisma(string str)
        {
            // Null or empty input returns an empty string without decrypting.
            if (string.IsNullOrEmpty(str))
                return "";

            byte[] key = { 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16 };
            // Uses ECB mode with the key above, and leaves padding at the provider's default.
            var tripleDes = new TripleDESCryptoServiceProvider { Key = key, Mode = CipherMode.ECB };

            // The Base64 text is decoded twice, once for the bytes and once for the length, and
            // the decrypted bytes are read as ASCII.
            return Encoding.ASCII.GetString(tripleDes.CreateDecryptor().TransformFinalBlock(
                Convert.FromBase64String(str), 0, Convert.FromBase64String(str).Length));
        }

        private static void Log(string caminho, string texto)
        {
            // Tries up to ten times, sleeping 500 ms after each failed open or write; after the
            // tenth failure the text is dropped and no error reaches the caller.
            for (int i = 0; i < 10; i++)
            {
                try
                {
                    using (var sw = new System.IO.StreamWriter(caminho, true))
                    {
                        sw.Write(texto);
                        // The break sits inside the using block, so the writer is disposed and the
                        // text flushed before the loop ends.
                        break;
                    }
                }
                catch
                {
                    System.Threading.Thread.Sleep(500);
                }
            }
        }
    }
}
