// Stand-in for the ZK push devices (SpeedFace): dials the communication service's push server as the device does (POST
// /iclock/registry and /iclock/push, then GET /iclock/getrequest every RequestDelay seconds, all with ?SN=<serial>), runs the commands it
// gets ("C:<id>:DATA UPDATE|DELETE|QUERY|COUNT ...", "SET OPTIONS", "GET OPTIONS"), posts query results to /iclock/querydata before the
// return codes ("ID=<id>&Return=<code>&CMD=...") to /iclock/devicecmd, and keeps its state (tables user, extuser, userauthorize,
// templatev10, biophoto, transaction; options; clock offset) in files under $ZKPUSH_DIR/<serial>/.
// Usage: ZKPush <serial> [server=127.0.0.1] [port=8083] | marcar <serial> <pin> [eventtype=0] [inoutstate=0]
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;

namespace ZKPush
{
    public class Dispositivo
    {
        /// <summary>Return codes of the push protocol that this device gives.</summary>
        public const int OK = 0, TEMPLATE_VAZIA = -26, DIGITAL_SEM_PIN = -27, NAO_IMPLEMENTADO = -708;

        public readonly string Serial, Pasta;
        readonly string m_servidor;
        volatile bool m_parar;
        Thread m_thread;

        public Dispositivo(string serial, string servidor = "127.0.0.1", int porta = 8083)
        {
            Serial = serial;
            m_servidor = "http://" + servidor + ":" + porta;
            Pasta = Path.Combine(Environment.GetEnvironmentVariable("ZKPUSH_DIR") ?? "ZKPush", serial);
            Directory.CreateDirectory(Pasta);
        }

        string Arquivo(string nome) => Path.Combine(Pasta, nome);

        /// <summary>The rows of every table: "table" then its fields "name=value" (lower-case names), tab-separated, one row a line.</summary>
        public List<string[]> Linhas() => File.Exists(Arquivo("tabelas.txt")) ? File.ReadAllLines(Arquivo("tabelas.txt")).Select(l => l.Split('\t')).ToList() : new List<string[]>();

        void Gravar(IEnumerable<string[]> linhas) => File.WriteAllLines(Arquivo("tabelas.txt"), linhas.Select(l => string.Join("\t", l)));

        /// <summary>The rows of one table as name/value pairs.</summary>
        public List<Dictionary<string, string>> Tabela(string tabela) => Linhas().Where(l => l[0] == tabela).Select(Campos).ToList();

        static Dictionary<string, string> Campos(string[] linha) => linha.Skip(1).ToDictionary(c => c.Substring(0, c.IndexOf('=')), c => c.Substring(c.IndexOf('=') + 1));

        /// <summary>The device's options (set by SET OPTIONS, or its own settings written in opcoes.txt as "Name=value").</summary>
        public Dictionary<string, string> Opcoes()
        {
            var opcoes = File.Exists(Arquivo("opcoes.txt")) ? File.ReadAllLines(Arquivo("opcoes.txt")).Where(l => l.Contains("=")).ToDictionary(l => l.Substring(0, l.IndexOf('=')), l => l.Substring(l.IndexOf('=') + 1)) : new Dictionary<string, string>();
            if (!opcoes.ContainsKey("SerialNumber")) opcoes["SerialNumber"] = Serial;
            return opcoes;
        }

        void Gravar(Dictionary<string, string> opcoes) => File.WriteAllLines(Arquivo("opcoes.txt"), opcoes.Select(o => o.Key + "=" + o.Value));

        /// <summary>The device clock: UTC plus the offset the last "SET OPTIONS DateTime=" left.</summary>
        public DateTime Agora => DateTime.UtcNow.AddSeconds(Opcoes().TryGetValue("Ajuste", out string a) ? double.Parse(a, CultureInfo.InvariantCulture) : 0);

        /// <summary>The protocol's time: seconds counted with 31-day months and 12-month years from 2000.</summary>
        public static int Segundos(DateTime t) => (((t.Year - 2000) * 12 * 31 + (t.Month - 1) * 31 + t.Day - 1) * 86400) + ((t.Hour * 60 + t.Minute) * 60) + t.Second;

        static DateTime Data(int s) => new DateTime(s / 86400 / 31 / 12 + 2000, s / 86400 / 31 % 12 + 1, s / 86400 % 31 + 1, s / 3600 % 24, s / 60 % 60, s % 60);

        /// <summary>Records an access of a person (a "transaction" row); returns its index.</summary>
        public int Marcar(string pin, int tipoEvento = 0, int sentido = 0)
        {
            var linhas = Linhas();
            int indice = linhas.Count(l => l[0] == "transaction") + 1;
            linhas.Add(new[] { "transaction", "cardno=0", "pin=" + pin, "verified=1", "doorid=1", "eventtype=" + tipoEvento, "inoutstate=" + sentido, "time_second=" + Segundos(Agora), "index=" + indice });
            Gravar(linhas);
            return indice;
        }

        static string[] Pares(string texto, char separador) => texto.Split(new[] { separador }, StringSplitOptions.RemoveEmptyEntries).Where(p => p.Contains("=")).ToArray();

        static bool Atende(string[] linha, string filtro) =>
            Pares(filtro, '\t').All(p => linha.Skip(1).Contains(p.Substring(0, p.IndexOf('=')).ToLowerInvariant() + "=" + p.Substring(p.IndexOf('=') + 1)));

        /// <summary>Runs one command; what it answers for /iclock/querydata goes to consulta (null: nothing to post).</summary>
        int Executar(string comando, out string tabela, out string consulta)
        {
            tabela = null;
            consulta = null;
            var partes = comando.Split(new[] { ' ' }, 4);
            var linhas = Linhas();
            switch (partes[0] + " " + (partes.Length > 1 ? partes[1] : ""))
            {
                case "DATA UPDATE":
                    {
                        tabela = partes[2];
                        var campos = Pares(partes[3], '\t').Select(p => p.Substring(0, p.IndexOf('=')).ToLowerInvariant() + p.Substring(p.IndexOf('='))).ToList();
                        var novo = Campos(new[] { "" }.Concat(campos).ToArray());
                        if (tabela == "templatev10" || tabela == "biophoto")
                        {
                            if (!linhas.Any(l => l[0] == "user" && Campos(l)["pin"] == novo["pin"])) return DIGITAL_SEM_PIN;
                            if ((novo.ContainsKey("template") ? novo["template"] : novo.ContainsKey("content") ? novo["content"] : "") == "") return TEMPLATE_VAZIA;
                        }
                        // A row is replaced by the one with the same person (and finger or photo type).
                        var chave = new[] { "pin", "fingerid", "type" }.Where(novo.ContainsKey).ToList();
                        string t = tabela;
                        int indice = linhas.FindIndex(l => l[0] == t && chave.All(c => Campos(l).TryGetValue(c, out string v) && v == novo[c]));
                        var linha = new[] { tabela }.Concat(campos).ToArray();
                        if (indice >= 0) linhas[indice] = linha; else linhas.Add(linha);
                        Gravar(linhas);
                        return OK;
                    }
                case "DATA DELETE":
                    {
                        string t = tabela = partes[2];
                        linhas.RemoveAll(l => l[0] == t && Atende(l, partes[3]));
                        Gravar(linhas);
                        return OK;
                    }
                case "DATA QUERY":
                    {
                        // tablename=<t>,fielddesc=*,filter=<* or Name=value>: rows as "<t> uid=<n>\t<fields>".
                        var argumentos = partes.Skip(2).Aggregate((a, b) => a + " " + b).Split(',').ToDictionary(a => a.Substring(0, a.IndexOf('=')), a => a.Substring(a.IndexOf('=') + 1));
                        string t = tabela = argumentos["tablename"];
                        string filtro = argumentos["filter"] == "*" ? "" : argumentos["filter"];
                        var achadas = linhas.Where(l => l[0] == t).Select((l, i) => new { l, uid = i + 1 }).Where(x => Atende(x.l, filtro));
                        consulta = string.Join("\n", achadas.Select(x => t + " uid=" + x.uid + "\t" + string.Join("\t", x.l.Skip(1))));
                        return OK;
                    }
                case "DATA COUNT":
                    {
                        string t = tabela = partes[2];
                        consulta = t + "=" + linhas.Count(l => l[0] == t);
                        return OK;
                    }
                case "SET OPTIONS":
                    {
                        var opcoes = Opcoes();
                        foreach (var par in Pares(partes[2], ','))
                        {
                            string nome = par.Substring(0, par.IndexOf('=')), valor = par.Substring(par.IndexOf('=') + 1);
                            if (nome == "DateTime") opcoes["Ajuste"] = Math.Round((Data(int.Parse(valor)) - DateTime.UtcNow).TotalSeconds).ToString(CultureInfo.InvariantCulture);
                            else opcoes[nome] = valor;
                        }
                        Gravar(opcoes);
                        return OK;
                    }
                case "GET OPTIONS":
                    {
                        var opcoes = Opcoes();
                        consulta = string.Join(",", partes[2].Split(',').Select(n => n + "=" + (opcoes.TryGetValue(n.TrimStart('~'), out string v) ? v : "")));
                        return OK;
                    }
                default:
                    return NAO_IMPLEMENTADO;
            }
        }

        string Pedir(string caminho, string corpo = null)
        {
            var pedido = (HttpWebRequest)WebRequest.Create(m_servidor + caminho + (caminho.Contains("?") ? "&" : "?") + "SN=" + Serial);
            pedido.Method = corpo == null ? "GET" : "POST";
            pedido.KeepAlive = false;
            pedido.Timeout = 5000;
            if (corpo != null)
            {
                var bytes = Encoding.ASCII.GetBytes(corpo);
                pedido.ContentLength = bytes.Length;
                using (var s = pedido.GetRequestStream()) s.Write(bytes, 0, bytes.Length);
            }
            using (var resposta = pedido.GetResponse())
            using (var leitor = new StreamReader(resposta.GetResponseStream()))
                return leitor.ReadToEnd();
        }

        void Conversar()
        {
            int espera = 1;
            bool registrado = false;
            while (!m_parar)
            {
                try
                {
                    if (!registrado)
                    {
                        Pedir("/iclock/registry", "DeviceType=acc");
                        var parametros = Pedir("/iclock/push", "").Split('\n').Select(l => l.Trim()).Where(l => l.Contains("=")).ToDictionary(l => l.Substring(0, l.IndexOf('=')), l => l.Substring(l.IndexOf('=') + 1));
                        espera = parametros.TryGetValue("RequestDelay", out string d) ? int.Parse(d) : 1;
                        registrado = true;
                    }
                    string comandos = Pedir("/iclock/getrequest");
                    var retornos = new List<string>();
                    foreach (var linha in comandos.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries).Where(l => l.StartsWith("C:")))
                    {
                        var partes = linha.Split(new[] { ':' }, 3);
                        int retorno = Executar(partes[2], out string tabela, out string consulta);
                        if (consulta != null)
                            Pedir("/iclock/querydata?type=" + (tabela == null ? "options" : "tabledata&tablename=" + tabela) + "&cmdid=" + partes[1], consulta);
                        retornos.Add("ID=" + partes[1] + "&Return=" + retorno + "&CMD=" + partes[2].Split(' ')[0]);
                    }
                    if (retornos.Count > 0) Pedir("/iclock/devicecmd", string.Join("\r\n", retornos));
                }
                catch (WebException) { registrado = false; }
                Thread.Sleep(espera * 1000);
            }
        }

        /// <summary>Starts the device: it registers with the push server at servidor:porta and polls it until Desligar.</summary>
        public static Dispositivo Ligar(string serial, string servidor = "127.0.0.1", int porta = 8083)
        {
            var dispositivo = new Dispositivo(serial, servidor, porta);
            dispositivo.m_thread = new Thread(dispositivo.Conversar) { IsBackground = true };
            dispositivo.m_thread.Start();
            return dispositivo;
        }

        public void Desligar()
        {
            m_parar = true;
            m_thread?.Join(10000);
        }

        public static int Main(string[] args)
        {
            if (args.Length >= 3 && args[0] == "marcar")
            {
                Console.WriteLine(new Dispositivo(args[1]).Marcar(args[2], args.Length > 3 ? int.Parse(args[3]) : 0, args.Length > 4 ? int.Parse(args[4]) : 0));
                return 0;
            }
            Ligar(args[0], args.Length > 1 ? args[1] : "127.0.0.1", args.Length > 2 ? int.Parse(args[2]) : 8083);
            Console.WriteLine("ZKPush {0} ligado a {1}:{2}", args[0], args.Length > 1 ? args[1] : "127.0.0.1", args.Length > 2 ? args[2] : "8083");
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
