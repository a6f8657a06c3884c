/*
 * Exposes an integer-return API for talking to clocks. Comunicador373 owns a ListaEquipamentos,
 * which hands out integer indices for Equipamento objects. Each Equipamento call wraps its work in
 * Executar, which turns any exception into return code 1 and writes a message to standard error.
 * Network calls go through a Conexao that Conectar opens and Desconectar closes, so Conectar must
 * succeed before the other network calls. The USB variants read and write PenDrive files instead
 * and need no connection.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;

namespace Brarerix.Comunicador373
{
    /// <summary>Communicator of the 373 clocks: a list of devices, each reached over the network or the pen drive.</summary>
    public class Comunicador373
    {
        public ListaEquipamentos ListaEquipamentos { get; } = new ListaEquipamentos();

        /// <summary>Returns this library's folder in caminhoComunicador; tempoFormulario (seconds) closes its windows.</summary>
        public int Inicializar(ref string caminhoComunicador, int tempoFormulario)
        {
            caminhoComunicador = Path.GetDirectoryName(typeof(Comunicador373).Assembly.Location);
            // The value is copied into each Equipamento when it is created, so it reaches only
            // devices added after this call.
            ListaEquipamentos.TempoFormulario = tempoFormulario;
            return 0;
        }
    }

    public class ListaEquipamentos
    {
        internal int TempoFormulario;
        readonly Dictionary<int, Equipamento> itens = new Dictionary<int, Equipamento>();
        /// <summary>
        /// Next index to hand out. It only grows, so removed indices are never reused: add A gets
        /// 0, add B gets 1, remove 0, then add C gets 2.
        /// </summary>
        int proximo;

        /// <summary>Fails (1) when the device number is in the list already.</summary>
        public int AdicionarEquipamento(string numero, string ip, short porta, out int indice)
        {
            indice = -1;
            // Numbers are compared by exact string equality. On a duplicate, indice stays -1 and
            // nothing is added.
            if (itens.Values.Any(e => e.Numero == numero))
                return 1;
            indice = proximo++;
            itens[indice] = new Equipamento(numero, ip, porta, TempoFormulario);
            return 0;
        }

        public int RemoverEquipamento(int indice)
        {
            // Returns 1 when the index is unknown or was already removed.
            return itens.Remove(indice) ? 0 : 1;
        }

        /// <summary>
        /// Throws KeyNotFoundException for an index that is unknown or was removed.
        /// </summary>
        public Equipamento this[int indice] => itens[indice];
    }

    /// <summary>One 373 clock. Every call returns 0 on success, 1 on failure (the reason goes to standard error).</summary>
    public class Equipamento
    {
        internal readonly string Numero;
        readonly string ip;
        readonly short porta;
        readonly int tempoFormulario;
        /// <summary>
        /// Stays null until Conectar succeeds. A network method called before that throws
        /// NullReferenceException inside Executar and so returns 1.
        /// </summary>
        Conexao conexao;

        internal Equipamento(string numero, string ip, short porta, int tempoFormulario)
        {
            Numero = numero;
            this.ip = ip;
            this.porta = porta;
            this.tempoFormulario = tempoFormulario;
        }

        /// <summary>
        /// Funnels every public call through one try/catch: 0 if the action completes, otherwise 1,
        /// with the device number and the exception message on standard error.
        /// </summary>
        int Executar(Action acao)
        {
            try
            {
                acao();
                return 0;
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine("Equipamento {0}: {1}", Numero, ex.Message);
                return 1;
            }
        }

        /// <summary>
        /// Aviso.Mostrar shows a modal window, so this returns only after the window closes, either
        /// by the user or by the timer.
        /// </summary>
        void Mostrar(bool exibir, string texto)
        {
            if (exibir)
                Aviso.Mostrar("Equipamento " + Numero, texto, tempoFormulario);
        }

        /// <summary>
        /// If connecting or logging in throws, the assignment does not happen and conexao keeps its
        /// previous value.
        /// </summary>
        public int Conectar(string senha) => Executar(() => conexao = new Conexao(ip, porta, Numero, senha));

        /// <summary>
        /// The ?. lets Desconectar return 0 even when no connection was ever made.
        /// </summary>
        public int Desconectar() => Executar(() => { conexao?.Dispose(); conexao = null; });

        /// <summary>Sends the employees of arquivo (lines "PIS;Name") to the clock.</summary>
        public int AtualizarEquipamento(string arquivo, bool exibir) =>
            Executar(() => { conexao.Pedir(Cmd.EnviarFuncionarios, File.ReadAllBytes(arquivo)); Mostrar(exibir, "Equipamento atualizado."); });

        /// <summary>
        /// Only appends the request to the pen drive queue file. It succeeds without a connection,
        /// and nothing reaches the clock at this point.
        /// </summary>
        public int AtualizarEquipamentoUSB(string arquivo, bool exibir) =>
            Executar(() => { PenDrive.Enfileirar(Numero, Cmd.EnviarFuncionarios, File.ReadAllBytes(arquivo)); Mostrar(exibir, "Atualização gravada no pen drive."); });

        public int ColetarRegistros(string caminho, string nomeArquivo, bool exibir) =>
            Executar(() => Gravar(caminho, nomeArquivo, conexao.Registros(1), exibir));

        /// <summary>
        /// Reads &lt;number&gt;.afd from the pen drive folder. The empty file name makes Gravar
        /// write &lt;number&gt;.txt.
        /// </summary>
        public int ColetarRegistrosUSB(string caminho, bool exibir) =>
            Executar(() => Gravar(caminho, "", PenDrive.Ler(Numero, ".afd"), exibir));

        void Gravar(string caminho, string nomeArquivo, IList<string> registros, bool exibir)
        {
            // An empty or null nomeArquivo falls back to the device number plus ".txt".
            // WriteAllLines replaces any existing file.
            string arquivo = Path.Combine(caminho, string.IsNullOrEmpty(nomeArquivo) ? Numero + ".txt" : nomeArquivo);
            File.WriteAllLines(arquivo, registros);
            Mostrar(exibir, string.Format("{0} registros coletados em {1}.", registros.Count, arquivo));
        }

        public int AjustarDataHora(int dia, int mes, int ano, int hora, int minuto, int segundo) =>
            Executar(() => conexao.Pedir(Cmd.AjustarHora, new DateTime(ano, mes, dia, hora, minuto, segundo).ToString(Conexao.FormatoHora)));

        /// <summary>The year comes back with two digits.</summary>
        public int ObterDataHora(ref int dia, ref int mes, ref int ano, ref int hora, ref int minuto, ref int segundo)
        {
            DateTime data = DateTime.MinValue;
            // The lambda assigns the captured local. On failure, the ref arguments are left
            // exactly as the caller passed them.
            if (Executar(() => data = conexao.LerHora()) != 0)
                return 1;
            dia = data.Day; mes = data.Month; ano = data.Year % 100;
            hora = data.Hour; minuto = data.Minute; segundo = data.Second;
            return 0;
        }

        /// <summary>Shows the fingerprint templates held by the clock, by PIS.</summary>
        public int GerenciadorBiometrico() =>
            Executar(() =>
            {
                // Each line's text before the first ';' is listed; the count is the number of
                // non-empty lines in the answer.
                string[] digitais = Conexao.Linhas(conexao.Pedir(Cmd.LerDigitais, ""));
                Mostrar(true, string.Format("{0} digitais no equipamento:\r\n{1}", digitais.Length,
                    string.Join("\r\n", digitais.Select(d => d.Split(';')[0]))));
            });

        /// <summary>
        /// Stores the clock's answer text as-is. RealizarRestoreBiometria sends a file's bytes back
        /// with GravarDigitais, so a file written here can be fed to it.
        /// </summary>
        public int RealizarBackupBiometria(string caminho, string nomeArquivo) =>
            Executar(() => File.WriteAllText(Path.Combine(caminho, nomeArquivo), conexao.Pedir(Cmd.LerDigitais, "")));

        /// <summary>
        /// Parameters come in the order (nomeArquivo, caminho), the reverse of
        /// RealizarBackupBiometria.
        /// </summary>
        public int RealizarRestoreBiometria(string nomeArquivo, string caminho) =>
            Executar(() => conexao.Pedir(Cmd.GravarDigitais, File.ReadAllBytes(Path.Combine(caminho, nomeArquivo))));
    }
}
