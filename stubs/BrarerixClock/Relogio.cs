// Stand-in for the Brarerix clocks: answers Brarerix packets ('{' command lenHi lenLo data '}', or one byte ACK/NAK/DNY) on 127.0.0.1
// and keeps each clock's state (time offset, password, punch records with NSR, employees, templates, firmware, REP employer and settings) in files under
// $BRARERIX_CLOCK_DIR/<device number>/. Usage: BrarerixClock [port=1001] | marcar <number> <PIS> | pendrive <number> <folder>
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using Brarerix.Comunicador373;

namespace BrarerixClock
{
    public static class Relogio
    {
        const byte ACK = 0x06, NAK = 0x15, DNY = 0x1C;
        const int CapacidadeBobina = 3000, Lote = 500;

        static string Arquivo(string numero, string nome)
        {
            string pasta = Path.Combine(Environment.GetEnvironmentVariable("BRARERIX_CLOCK_DIR") ?? "BrarerixClock", numero);
            Directory.CreateDirectory(pasta);
            return Path.Combine(pasta, nome);
        }

        static string[] Linhas(string numero, string nome) => File.Exists(Arquivo(numero, nome)) ? File.ReadAllLines(Arquivo(numero, nome)) : new string[0];

        static DateTime Agora(string numero) => DateTime.Now.AddSeconds(File.Exists(Arquivo(numero, "relogio.txt")) ? double.Parse(File.ReadAllText(Arquivo(numero, "relogio.txt")), CultureInfo.InvariantCulture) : 0);

        public static int Main(string[] args)
        {
            if (args.Length == 3 && args[0] == "marcar") return Marcar(args[1], args[2]) ? 0 : 1;
            if (args.Length == 3 && args[0] == "pendrive") { PenDrive(args[1], args[2]); return 0; }
            int porta = args.Length > 0 ? int.Parse(args[0]) : Conexao.PortaPadrao;
            Ouvir(porta);
            Console.WriteLine("BrarerixClock em 127.0.0.1:{0}", porta);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }

        public static TcpListener Ouvir(int porta)
        {
            var ouvinte = new TcpListener(IPAddress.Loopback, porta);
            ouvinte.Start();
            new Thread(() => { while (true) { TcpClient c = ouvinte.AcceptTcpClient(); new Thread(() => Atender(c)) { IsBackground = true }.Start(); } }) { IsBackground = true }.Start();
            return ouvinte;
        }

        /// <summary>Someone punches at the clock: a record with the next NSR, if the PIS is an employee of the clock.</summary>
        public static bool Marcar(string numero, string pis)
        {
            if (!Linhas(numero, "funcionarios.txt").Any(l => l.Split(';')[0] == pis)) return false;
            long nsr = Linhas(numero, "registros.txt").Select(Conexao.Nsr).DefaultIfEmpty(0).Max() + 1;
            File.AppendAllLines(Arquivo(numero, "registros.txt"), new[] { string.Format("{0:D9}3{1:ddMMyyyyHHmm}{2}", nsr, Agora(numero), pis.PadLeft(12, '0')) });
            return true;
        }

        /// <summary>The pen drive goes into the clock: it runs the queued requests, then leaves its records and employees.
        /// One that a communicator ejected (/e: the folder became &lt;folder&gt;.ejetado) is plugged again.</summary>
        public static void PenDrive(string numero, string pasta)
        {
            pasta = pasta.TrimEnd('/', '\\');
            if (!Directory.Exists(pasta) && Directory.Exists(pasta + ".ejetado")) Directory.Move(pasta + ".ejetado", pasta);
            string fila = Path.Combine(pasta, numero + ".cmd");
            if (File.Exists(fila))
            {
                foreach (string[] pedido in File.ReadAllLines(fila).Select(l => l.Split('|')))
                    Executar(numero, (Cmd)short.Parse(pedido[0]), Convert.FromBase64String(pedido[1]));
                File.Delete(fila);
            }
            File.WriteAllLines(Path.Combine(pasta, numero + ".afd"), Linhas(numero, "registros.txt"));
            File.WriteAllLines(Path.Combine(pasta, numero + ".fun"), Linhas(numero, "funcionarios.txt"));
        }

        static void Atender(TcpClient cliente)
        {
            string numero = null;
            using (cliente)
            using (NetworkStream s = cliente.GetStream())
            {
                try
                {
                    for (int b; (b = s.ReadByte()) >= 0;)
                    {
                        if (b != '{') continue;
                        byte[] cab = Ler(s, 3), dados = Ler(s, (cab[1] << 8) | cab[2]);
                        Ler(s, 1);
                        byte[] resposta;
                        try
                        {
                            if (cab[0] == (byte)Cmd.Login)
                            {
                                string[] l = Encoding.UTF8.GetString(dados).Split(';');
                                resposta = Entrar(l[0], l[1]) ? null : new[] { DNY };
                                numero = resposta == null ? l[0] : null;
                            }
                            else resposta = numero == null ? new[] { DNY } : Executar(numero, (Cmd)cab[0], dados);
                        }
                        catch (Exception ex)
                        {
                            Console.Error.WriteLine("BrarerixClock: " + ex.Message);
                            resposta = new[] { NAK };
                        }
                        if (resposta == null) resposta = new[] { ACK };
                        else if (resposta.Length != 1 || (resposta[0] != NAK && resposta[0] != DNY))
                            resposta = new byte[] { (byte)'{', cab[0], (byte)(resposta.Length >> 8), (byte)resposta.Length }.Concat(resposta).Concat(new[] { (byte)'}' }).ToArray();
                        s.Write(resposta, 0, resposta.Length);
                    }
                }
                catch (IOException) { }
            }
        }

        static byte[] Ler(Stream s, int n)
        {
            var buffer = new byte[n];
            for (int lidos = 0, r; lidos < n; lidos += r)
                if ((r = s.Read(buffer, lidos, n - lidos)) <= 0) throw new IOException("conexão encerrada");
            return buffer;
        }

        /// <summary>A new clock takes the first password it is given; after that the password must match.</summary>
        static bool Entrar(string numero, string senha)
        {
            string arquivo = Arquivo(numero, "senha.txt");
            if (!File.Exists(arquivo)) File.WriteAllText(arquivo, senha);
            return File.ReadAllText(arquivo) == senha;
        }

        /// <summary>Runs one request on the clock's state; null means ACK.</summary>
        static byte[] Executar(string numero, Cmd cmd, byte[] dados)
        {
            string texto = Encoding.UTF8.GetString(dados);
            switch (cmd)
            {
                case Cmd.LerHora:
                    return Encoding.UTF8.GetBytes(Agora(numero).ToString(Conexao.FormatoHora));
                case Cmd.AjustarHora:
                    double diferenca = (DateTime.ParseExact(texto, Conexao.FormatoHora, CultureInfo.InvariantCulture) - DateTime.Now).TotalSeconds;
                    File.WriteAllText(Arquivo(numero, "relogio.txt"), diferenca.ToString(CultureInfo.InvariantCulture));
                    return null;
                case Cmd.Registros:
                    long desde = long.Parse(texto);
                    return Encoding.UTF8.GetBytes(string.Join("\n", Linhas(numero, "registros.txt").Where(r => Conexao.Nsr(r) >= desde).Take(Lote)));
                case Cmd.EnviarFuncionarios:
                    var funcionarios = Linhas(numero, "funcionarios.txt").ToDictionary(l => l.Split(';')[0]);
                    foreach (string l in Conexao.Linhas(texto)) funcionarios[l.Split(';')[0]] = l;
                    File.WriteAllLines(Arquivo(numero, "funcionarios.txt"), funcionarios.Values);
                    return null;
                case Cmd.SubstituirFuncionarios:
                    File.WriteAllLines(Arquivo(numero, "funcionarios.txt"), Conexao.Linhas(texto));
                    return null;
                case Cmd.LerFuncionarios:
                    return Encoding.UTF8.GetBytes(string.Join("\n", Linhas(numero, "funcionarios.txt")));
                case Cmd.Firmware:
                    File.WriteAllBytes(Arquivo(numero, "firmware.bin"), dados);
                    return null;
                case Cmd.LerDigitais:
                    return Encoding.UTF8.GetBytes(string.Join("\n", Linhas(numero, "digitais.txt")));
                case Cmd.GravarDigitais:
                    File.WriteAllLines(Arquivo(numero, "digitais.txt"), Conexao.Linhas(texto));
                    return null;
                case Cmd.Bobina:
                    return Encoding.UTF8.GetBytes((CapacidadeBobina - Linhas(numero, "registros.txt").Length).ToString());
                case (Cmd)12:   // REP: read the employer ("type;document;CEI;name;place"), empty when none
                    return Encoding.UTF8.GetBytes(File.Exists(Arquivo(numero, "empregador.txt")) ? File.ReadAllText(Arquivo(numero, "empregador.txt")) : "");
                case (Cmd)13:   // REP: record the employer; a document that is not 14 digits (CNPJ, type 1) or 11 (CPF, type 2) is refused
                    string[] empregador = texto.Split(';');
                    if (empregador.Length != 5 || !empregador[1].All(char.IsDigit) || empregador[1].Length != (empregador[0] == "1" ? 14 : 11)) return new[] { NAK };
                    File.WriteAllText(Arquivo(numero, "empregador.txt"), texto);
                    return null;
                case (Cmd)14:   // REP: read the settings ("NAME=value" lines)
                    return Encoding.UTF8.GetBytes(string.Join("\n", Linhas(numero, "ajustes.txt")));
                case (Cmd)15:   // REP: the settings sent replace those of the same name
                    var ajustes = Linhas(numero, "ajustes.txt").ToDictionary(l => l.Split('=')[0]);
                    foreach (string l in Conexao.Linhas(texto)) ajustes[l.Split('=')[0]] = l;
                    File.WriteAllLines(Arquivo(numero, "ajustes.txt"), ajustes.Values);
                    return null;
                default:
                    return new[] { NAK };
            }
        }
    }
}
