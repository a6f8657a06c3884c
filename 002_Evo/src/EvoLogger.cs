/*
 * Appends timestamped entries to text files in the application's startup folder, exceptions to
 * LogErro.txt and communication text to LogComunicacao.txt. Each entry is a 30-dash separator
 * line, the current time and the text. The file is opened in append mode, created if absent, and
 * closed after every write.
 */
using System;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace Evo
{
    public class EvoLogger
    {
        public static void GravaLogErro(Exception excecao)
        {
            StringBuilder sb = new StringBuilder();
            sb.Append('-', 30);
            sb.AppendLine();
            sb.AppendLine(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss"));
            // Exception.ToString includes the type, message and stack trace, not just the message.
            sb.AppendLine(excecao.ToString());

            using (StreamWriter writer = new StreamWriter(Application.StartupPath + @"\LogErro.txt", true))
            {
                writer.WriteLine(sb);
            }
        }

        public static void GravaMensagem(string mensagem)
        {
            var sb = new StringBuilder();
            sb.Append('-', 30);
            sb.AppendLine();
            sb.AppendLine(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss"));
            sb.AppendLine(mensagem);

            using (var writer = new StreamWriter(Application.StartupPath + @"\LogComunicacao.txt", true))
            {
                writer.WriteLine(sb);
            }
        }
    }
}
