// Stand-in for the Welsato time clock (network device): answers the line protocol of 016's Comunicacao on
// 127.0.0.1:PORT. One command line in, data lines and "OK" (or "ERRO text") out, Latin-1.
// State lives in $WELSATOCLOCK_DIR/<ip>_<port>/ (default ./welsatoclock), keyed by the address the program
// reached: rede.txt (KEY=VALUE set at the keypad), relogio.txt (clock offset in seconds), pessoas.txt
// (number;name), digitais.txt (number;finger;template base 64), registros.txt (nsr;number;yyyy-MM-dd HH:mm:ss;E|S).
//
//   WelsatoClock serve [PORT]                          answer until stopped (default port 3050)
//   WelsatoClock ADDRESS set KEY=VALUE...              settings made at the keypad: GATEWAY, MAC, MASCARA, SERVER
//   WelsatoClock ADDRESS punch NUMBER [E|S]            a person punches at the clock's time
//   WelsatoClock ADDRESS enroll NUMBER FINGER FILE     a finger of a person on the clock enrolled (template from FILE)
// ADDRESS is ip:port, e.g. 127.0.0.1:3050.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace WelsatoClock
{
    static class Program
    {
        static readonly Encoding Latin1 = Encoding.GetEncoding(28591);
        static readonly object Trava = new object();
        const string Formato = "yyyy-MM-dd HH:mm:ss";

        static int Main(string[] args)
        {
            if (args.Length >= 1 && args[0] == "serve")
            {
                var listener = new TcpListener(IPAddress.Loopback, args.Length > 1 ? int.Parse(args[1]) : 3050);
                listener.Start();
                Console.WriteLine("Welsato clock stand-in on " + listener.LocalEndpoint + ", state in " + Raiz());
                while (true)
                {
                    var cliente = listener.AcceptTcpClient();
                    new Thread(() => Atender(cliente)) { IsBackground = true }.Start();
                }
            }
            if (args.Length >= 2)
            {
                var dir = Pasta(args[0].Replace(':', '_'));
                var resposta = new List<string>();
                lock (Trava)
                {
                    switch (args[1])
                    {
                        case "set":
                            var rede = Ler(dir, "rede.txt").Where(l => !args.Skip(2).Any(a => l.Split('=')[0] == a.Split('=')[0])).ToList();
                            rede.AddRange(args.Skip(2));
                            Gravar(dir, "rede.txt", rede);
                            break;
                        case "punch":
                            Executar(dir, "BATIDA " + args[2] + ";" + (args.Length > 3 ? args[3] : "E"), resposta);
                            break;
                        case "enroll":
                            Executar(dir, "ENROLL " + args[2] + ";" + args[3] + ";" + Convert.ToBase64String(File.ReadAllBytes(args[4])), resposta);
                            break;
                        default:
                            resposta.Add("ERRO comando desconhecido");
                            break;
                    }
                }
                resposta.ForEach(Console.WriteLine);
                return resposta.Any(r => r.StartsWith("ERRO")) ? 1 : 0;
            }
            Console.Error.WriteLine("usage: WelsatoClock serve [PORT] | WelsatoClock IP:PORT set|punch|enroll ...");
            return 2;
        }

        static string Raiz() => Environment.GetEnvironmentVariable("WELSATOCLOCK_DIR") is string s && s != "" ? s : "welsatoclock";

        static string Pasta(string chave)
        {
            var dir = Path.Combine(Raiz(), chave);
            Directory.CreateDirectory(dir);
            return dir;
        }

        static void Atender(TcpClient cliente)
        {
            using (cliente)
            {
                var local = (IPEndPoint)cliente.Client.LocalEndPoint;
                var dir = Pasta(local.Address + "_" + local.Port);
                var fluxo = cliente.GetStream();
                var leitor = new StreamReader(fluxo, Latin1);
                try
                {
                    string linha;
                    while ((linha = leitor.ReadLine()) != null)
                    {
                        var resposta = new List<string>();
                        lock (Trava) Executar(dir, linha, resposta);
                        var bytes = Latin1.GetBytes(string.Join("", resposta.Select(r => r + "\n")));
                        fluxo.Write(bytes, 0, bytes.Length);
                    }
                }
                catch (IOException) { }
            }
        }

        static void Executar(string dir, string linha, List<string> resposta)
        {
            int espaco = linha.IndexOf(' ');
            string cmd = espaco < 0 ? linha : linha.Substring(0, espaco);
            string[] p = espaco < 0 ? new string[0] : linha.Substring(espaco + 1).Split(';');
            var pessoas = Ler(dir, "pessoas.txt");
            var digitais = Ler(dir, "digitais.txt");
            var registros = Ler(dir, "registros.txt");
            Func<string, string> nome = n => pessoas.Select(x => x.Split(';')).Where(x => x[0] == n).Select(x => x[1]).FirstOrDefault();

            switch (cmd)
            {
                case "REDE":
                    resposta.AddRange(Ler(dir, "rede.txt"));
                    resposta.Add("PESSOAS=" + pessoas.Count);
                    resposta.Add("DIGITAIS=" + digitais.Count);
                    resposta.Add("REGISTROS=" + registros.Count);
                    break;
                case "DATAHORA":
                    if (!DateTime.TryParseExact(p.FirstOrDefault(), Formato, CultureInfo.InvariantCulture, DateTimeStyles.None, out var hora))
                    {
                        resposta.Add("ERRO Data e hora inválidas");
                        return;
                    }
                    Gravar(dir, "relogio.txt", new[] { (hora - DateTime.Now).TotalSeconds.ToString(CultureInfo.InvariantCulture) });
                    break;
                case "PESSOA":
                    pessoas.RemoveAll(x => x.Split(';')[0] == p[0]);
                    pessoas.Add(p[0] + ";" + p[1]);
                    Gravar(dir, "pessoas.txt", pessoas);
                    break;
                case "REGISTROS":
                    resposta.AddRange(registros);
                    break;
                case "APAGAR_REGISTROS":
                    registros.RemoveAll(x => long.Parse(x.Split(';')[0]) <= long.Parse(p[0]));
                    Gravar(dir, "registros.txt", registros);
                    break;
                case "DIGITAIS":
                    resposta.AddRange(digitais.Select(x => x.Split(';')).Select(x => x[0] + ";" + x[1] + ";" + nome(x[0]) + ";" + x[2]));
                    break;
                case "DIGITAL":
                    if (nome(p[0]) == null)
                    {
                        pessoas.Add(p[0] + ";" + p[2]);
                        Gravar(dir, "pessoas.txt", pessoas);
                    }
                    digitais.RemoveAll(x => x.StartsWith(p[0] + ";" + p[1] + ";"));
                    digitais.Add(p[0] + ";" + p[1] + ";" + p[3]);
                    Gravar(dir, "digitais.txt", digitais);
                    break;
                case "APAGAR_DIGITAL":
                    if (digitais.RemoveAll(x => x.StartsWith(p[0] + ";" + p[1] + ";")) == 0)
                    {
                        resposta.Add("ERRO Digital não encontrada: " + p[0] + " dedo " + p[1]);
                        return;
                    }
                    Gravar(dir, "digitais.txt", digitais);
                    break;
                // Keypad/sensor events (command line only).
                case "BATIDA":
                    if (nome(p[0]) == null) { resposta.Add("ERRO Pessoa não cadastrada: " + p[0]); return; }
                    var offset = Ler(dir, "relogio.txt").Select(s => double.Parse(s, CultureInfo.InvariantCulture)).FirstOrDefault();
                    long nsr = Ler(dir, "nsr.txt").Select(long.Parse).FirstOrDefault() + 1;
                    registros.Add(nsr + ";" + p[0] + ";" + DateTime.Now.AddSeconds(offset).ToString(Formato, CultureInfo.InvariantCulture) + ";" + p[1]);
                    Gravar(dir, "registros.txt", registros);
                    Gravar(dir, "nsr.txt", new[] { nsr.ToString() });
                    break;
                case "ENROLL":
                    if (nome(p[0]) == null) { resposta.Add("ERRO Pessoa não cadastrada: " + p[0]); return; }
                    digitais.RemoveAll(x => x.StartsWith(p[0] + ";" + p[1] + ";"));
                    digitais.Add(p[0] + ";" + p[1] + ";" + p[2]);
                    Gravar(dir, "digitais.txt", digitais);
                    break;
                default:
                    resposta.Add("ERRO comando desconhecido: " + cmd);
                    return;
            }
            resposta.Add("OK");
        }

        static List<string> Ler(string dir, string arquivo)
        {
            var caminho = Path.Combine(dir, arquivo);
            return File.Exists(caminho) ? File.ReadAllLines(caminho, Latin1).Where(l => l != "").ToList() : new List<string>();
        }

        static void Gravar(string dir, string arquivo, IEnumerable<string> linhas) => File.WriteAllLines(Path.Combine(dir, arquivo), linhas, Latin1);
    }
}
