// Transport of the Brarerix clock communicators: one request, one answer, in Brarerix packets (009 ProtocoloPacotes) over TCP,
// or queued on the pen drive (folder named by BRARERIX_PENDRIVE); plus the message window that closes by itself.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using Brarerix.Net;
using Brarerix.Net.Protocolo;

namespace Brarerix.Comunicador373
{
    /// <summary>
    /// Values start at 1 and run in declaration order; these numbers are the command codes sent in
    /// packets and written to the .cmd queue (EnviarFuncionarios is 5). Inserting or reordering
    /// members changes the codes.
    /// </summary>
    internal enum Cmd : short { Login = 1, LerHora, AjustarHora, Registros, EnviarFuncionarios, LerFuncionarios, SubstituirFuncionarios, Firmware, LerDigitais, GravarDigitais, Bobina }

    internal class Conexao : IDisposable
    {
        public const int PortaPadrao = 1001;
        /// <summary>
        /// Shared by AjustarHora and LerHora: 14 digits giving day, month, four-digit year, hour,
        /// minute and second.
        /// </summary>
        public const string FormatoHora = "ddMMyyyyHHmmss";
        readonly ProtocoloPacotes pacotes = new ProtocoloPacotes();
        /// <summary>
        /// Set by either receive handler once resposta and retorno are filled in. Pedir waits on
        /// it.
        /// </summary>
        readonly AutoResetEvent chegou = new AutoResetEvent(false);
        byte[] resposta;
        PacoteRetornos retorno;

        public Conexao(string ip, int porta, string numero, string senha)
        {
            pacotes.OnRecebePacote += (p, d) => { resposta = d; retorno = PacoteRetornos.ACK; chegou.Set(); };
            pacotes.OnRecebeRetorno += r => { resposta = new byte[0]; retorno = r; chegou.Set(); };
            // A port of 0 selects PortaPadrao.
            pacotes.Conectar(ip, porta == 0 ? PortaPadrao : porta, 5000);
            // Login is the first request. A refusal or no answer throws out of the constructor, so
            // no Conexao is returned.
            Pedir(Cmd.Login, numero + ";" + senha);
        }

        public byte[] Pedir(Cmd cmd, byte[] dados)
        {
            // Reset before sending, so a signal left over from an earlier answer cannot satisfy
            // this wait.
            chegou.Reset();
            pacotes.EnviarPacote((short)cmd, dados);
            if (!chegou.WaitOne(10000))
                throw new TimeoutException("O equipamento não respondeu (" + cmd + ").");
            // A bare return code with any value other than ACK becomes an IOException. Data
            // packets are treated as ACK and return their bytes.
            if (retorno != PacoteRetornos.ACK)
                throw new IOException("O equipamento recusou o comando " + cmd + " (" + retorno + ").");
            return resposta;
        }

        public string Pedir(Cmd cmd, string texto)
        {
            return Encoding.UTF8.GetString(Pedir(cmd, Encoding.UTF8.GetBytes(texto)));
        }

        public DateTime LerHora()
        {
            return DateTime.ParseExact(Pedir(Cmd.LerHora, ""), FormatoHora, CultureInfo.InvariantCulture);
        }

        /// <summary>Punch records from NSR desde on; the clock answers in batches, an empty one ends.</summary>
        public List<string> Registros(long desde)
        {
            var todos = new List<string>();
            // Trace: desde starts at the caller's NSR, say 1. If a batch ends with a record whose
            // first nine characters are 000000050, the next request asks from 51. An empty batch
            // ends the loop.
            for (string[] lote; (lote = Linhas(Pedir(Cmd.Registros, desde.ToString()))).Length > 0; desde = Nsr(lote[lote.Length - 1]) + 1)
                todos.AddRange(lote);
            return todos;
        }

        public static string[] Linhas(string texto)
        {
            // Splitting on both characters and dropping empties handles CRLF and lone LF alike,
            // and turns an empty answer into a zero-length array.
            return texto.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries);
        }

        public static long Nsr(string registro)
        {
            // The first nine characters must be digits, otherwise long.Parse throws.
            return long.Parse(registro.Substring(0, 9));
        }

        public void Dispose()
        {
            pacotes.Desconectar();
        }
    }

    /// <summary>The pen drive: requests wait in &lt;number&gt;.cmd until the clock reads it; the clock leaves its records (.afd) and employees (.fun).</summary>
    internal static class PenDrive
    {
        static string Arquivo(string numero, string extensao)
        {
            // The folder comes from the BRARERIX_PENDRIVE environment variable each time, so a
            // change takes effect on the next call.
            return Path.Combine(Environment.GetEnvironmentVariable("BRARERIX_PENDRIVE"), numero + extensao);
        }

        public static void Enfileirar(string numero, Cmd cmd, byte[] dados)
        {
            // Appends one line per request, "code|base64 data", so successive requests queue up in
            // order in <number>.cmd.
            File.AppendAllText(Arquivo(numero, ".cmd"), (short)cmd + "|" + Convert.ToBase64String(dados) + "\n");
        }

        public static string[] Ler(string numero, string extensao)
        {
            return File.ReadAllLines(Arquivo(numero, extensao));
        }
    }

    internal static class Aviso
    {
        /// <summary>Shows texto; the window closes after segundos (0: when the user closes it).</summary>
        public static void Mostrar(string titulo, string texto, int segundos)
        {
            using (var form = new Form { Text = titulo, Width = 420, Height = 200, StartPosition = FormStartPosition.CenterScreen })
            using (var timer = new System.Windows.Forms.Timer { Interval = Math.Max(segundos, 1) * 1000 })
            {
                form.Controls.Add(new TextBox { Multiline = true, ReadOnly = true, Dock = DockStyle.Fill, ScrollBars = ScrollBars.Vertical, Text = texto });
                timer.Tick += (s, e) => form.Close();
                // Any value of 0 or less leaves the timer off, so only the user can close the
                // window.
                timer.Enabled = segundos > 0;
                form.ShowDialog();
            }
        }
    }
}
