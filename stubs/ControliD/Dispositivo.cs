// Stand-in for the Control iD devices (iDAccess, iDFlex, iDFace): serves their HTTP API on 127.0.0.1 — POST JSON to /<name>.fcgi, with
// ?session=<id> from login.fcgi — and keeps each device's state in files under $CONTROLID_DIR/<ip>_<port>/: objetos.json (the tables:
// users, cards, templates, time_zones, time_spans, access rules, access_logs, ...), sistema.json (login, network, serial, clock offset,
// settings) and faces.json. Errors answer an HTTP status with {"error","code"}. Endpoints live in Servidor.Rotas.
// Usage: ControliD [port=80] [ip=127.0.0.1] | acesso <ip>_<port> <user id> [event=7]
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace ControliD
{
    /// <summary>An answer other than 200: its HTTP status and message.</summary>
    public class ErroDispositivo : Exception
    {
        public readonly int Status;
        public ErroDispositivo(int status, string mensagem) : base(mensagem) { Status = status; }
    }

    /// <summary>One endpoint: the device and the request's JSON body; returns the JSON answered with 200.</summary>
    public delegate JToken Rota(Dispositivo dispositivo, JObject corpo);

    /// <summary>One device's state, in files under its folder.</summary>
    public class Dispositivo
    {
        public readonly string Pasta, Ip;
        public readonly int Porta;

        public Dispositivo(string ip, int porta)
        {
            Ip = ip;
            Porta = porta;
            Pasta = Path.Combine(Environment.GetEnvironmentVariable("CONTROLID_DIR") ?? "ControliD", ip + "_" + porta);
            Directory.CreateDirectory(Pasta);
        }

        public JObject Ler(string nome) => File.Exists(Path.Combine(Pasta, nome + ".json")) ? JObject.Parse(File.ReadAllText(Path.Combine(Pasta, nome + ".json"))) : new JObject();

        public void Gravar(string nome, JObject dados) => File.WriteAllText(Path.Combine(Pasta, nome + ".json"), dados.ToString());

        /// <summary>The rows of one table.</summary>
        public JArray Tabela(string nome) => Ler("objetos")[nome] as JArray ?? new JArray();

        public void Gravar(string tabela, JArray linhas)
        {
            var objetos = Ler("objetos");
            objetos[tabela] = linhas;
            Gravar("objetos", objetos);
        }

        /// <summary>The device's clock: the host's plus the offset the last set_system_time left.</summary>
        public DateTime AgoraUtc => DateTime.UtcNow.AddSeconds((double?)Ler("sistema")["ajuste"] ?? 0);

        /// <summary>Logs an access of a user (event 7 granted, 6 denied); returns its id.</summary>
        public long Acesso(long usuario, int evento = 7)
        {
            var logs = Tabela("access_logs");
            long id = logs.Select(l => (long)l["id"]).DefaultIfEmpty(0).Max() + 1;
            logs.Add(new JObject { ["id"] = id, ["time"] = (long)(AgoraUtc - new DateTime(1970, 1, 1)).TotalSeconds, ["event"] = evento, ["device_id"] = 0, ["identifier_id"] = "0", ["user_id"] = usuario, ["portal_id"] = 1 });
            Gravar("access_logs", logs);
            return id;
        }
    }

    public static class Servidor
    {
        static readonly ConcurrentDictionary<string, string> s_sessoes = new ConcurrentDictionary<string, string>();
        static readonly object s_trava = new object();

        /// <summary>The endpoints by name (without ".fcgi"); all but login need a session.</summary>
        public static readonly Dictionary<string, Rota> Rotas = new Dictionary<string, Rota>
        {
            ["login"] = Login,
            ["logout"] = (d, c) => new JObject(),
            ["create_objects"] = Criar,
            ["load_objects"] = (d, c) => new JObject { [Objeto(c)] = new JArray(d.Tabela(Objeto(c)).Where(l => Atende(l, c, Objeto(c)))) },
            ["modify_objects"] = Alterar,
            ["destroy_objects"] = Apagar,
            ["set_system_time"] = (d, c) => { var s = d.Ler("sistema"); s["ajuste"] = Math.Round((new DateTime((int)c["year"], (int)c["month"], (int)c["day"], (int)c["hour"], (int)c["minute"], (int)c["second"]) - DateTime.Now).TotalSeconds); d.Gravar("sistema", s); return new JObject(); },
            ["set_system_network"] = (d, c) => { var s = d.Ler("sistema"); s["network"] = c; d.Gravar("sistema", s); return new JObject(); },
            ["system_information"] = Informacoes,
            ["set_configuration"] = (d, c) => { var s = d.Ler("sistema"); var cfg = s["configuration"] as JObject ?? new JObject(); cfg.Merge(c); s["configuration"] = cfg; d.Gravar("sistema", s); return new JObject(); },
            ["user_hash_password"] = (d, c) => { string sal = Guid.NewGuid().ToString("N"); return new JObject { ["password"] = Hash(sal + (string)c["password"]), ["salt"] = sal }; },
            ["user_set_image_list"] = (d, c) => { var f = d.Ler("faces"); foreach (var face in c["Faces"]) f[(string)face["user_id"]] = face; d.Gravar("faces", f); return new JObject(); },
            ["user_get_image_list"] = (d, c) => { var f = d.Ler("faces"); return new JObject { ["user_images"] = new JArray(c["Ids"].Select(i => f[(string)i]).Where(x => x != null).Select(x => new JObject { ["id"] = x["user_id"], ["timestamp"] = x["timestamp"], ["image"] = x["image"] })) }; },
            ["user_destroy_image"] = (d, c) => { var f = d.Ler("faces"); foreach (var i in c["Ids"]) f.Remove((string)i); d.Gravar("faces", f); return new JObject(); },
        };

        static string Hash(string texto) { using (var sha = SHA256.Create()) return string.Concat(sha.ComputeHash(Encoding.UTF8.GetBytes(texto)).Select(b => b.ToString("x2"))); }

        /// <summary>The table a request names ("object", or "object_name" as the driver also writes it).</summary>
        static string Objeto(JObject corpo) => (string)(corpo["object"] ?? corpo["object_name"]) ?? throw new ErroDispositivo(400, "object missing");

        static JToken Login(Dispositivo d, JObject corpo)
        {
            var login = d.Ler("sistema")["login"] as JObject ?? new JObject { ["login"] = "admin", ["password"] = "admin" };
            if ((string)corpo["login"] != (string)login["login"] || (string)corpo["password"] != (string)login["password"])
                throw new ErroDispositivo(401, "Invalid login or password");
            string sessao = Guid.NewGuid().ToString("N");
            s_sessoes[sessao] = d.Pasta;
            return new JObject { ["session"] = sessao };
        }

        static JToken Informacoes(Dispositivo d, JObject corpo)
        {
            var s = d.Ler("sistema");
            var rede = s["network"] as JObject ?? new JObject();
            return new JObject
            {
                ["time"] = (long)(d.AgoraUtc - new DateTime(1970, 1, 1)).TotalSeconds,
                ["network"] = new JObject { ["ip"] = rede["ip"] ?? d.Ip, ["netmask"] = rede["netmask"] ?? "", ["gateway"] = rede["gateway"] ?? "", ["web_server_port"] = rede["web_server_port"] ?? d.Porta, ["mac"] = s["mac"] ?? "" },
                ["serial"] = s["serial"],
                ["version"] = s["version"],
                ["online"] = false
            };
        }

        /// <summary>
        /// Whether a row meets the request's "where" for this table: each field's condition is a value (equal), an array (in) or an
        /// object of operators ("=", "!=", "&gt;", "&lt;", "&gt;=", "&lt;=", "IN").
        /// </summary>
        static bool Atende(JToken linha, JObject corpo, string tabela)
        {
            if (!(corpo["where"]?[tabela] is JObject condicoes)) return true;
            foreach (var campo in condicoes.Properties())
            {
                var valor = linha[campo.Name];
                bool ok;
                switch (campo.Value)
                {
                    case JArray lista: ok = lista.Any(v => Igual(valor, v)); break;
                    case JObject ops: ok = ops.Properties().All(op => Compara(valor, op.Name, op.Value)); break;
                    default: ok = Igual(valor, campo.Value); break;
                }
                if (!ok) return false;
            }
            return true;
        }

        static bool Igual(JToken a, JToken b) => a != null && string.Equals(a.ToString(), b.ToString(), StringComparison.Ordinal);

        static bool Compara(JToken valor, string operador, JToken alvo)
        {
            if (operador.ToUpperInvariant() == "IN") return alvo is JArray lista && lista.Any(v => Igual(valor, v));
            if (valor == null) return false;
            int c = decimal.TryParse(valor.ToString(), out decimal x) && decimal.TryParse(alvo.ToString(), out decimal y) ? x.CompareTo(y) : string.CompareOrdinal(valor.ToString(), alvo.ToString());
            switch (operador)
            {
                case "=": return c == 0;
                case "!=": case "<>": return c != 0;
                case ">": return c > 0;
                case "<": return c < 0;
                case ">=": return c >= 0;
                case "<=": return c <= 0;
                default: throw new ErroDispositivo(400, "invalid operator " + operador);
            }
        }

        /// <summary>Adds rows; one without an id gets the next; an id already there is refused (400). Answers the ids.</summary>
        static JToken Criar(Dispositivo d, JObject corpo)
        {
            string tabela = Objeto(corpo);
            var linhas = d.Tabela(tabela);
            var ids = new JArray();
            foreach (JObject valor in corpo["values"])
            {
                if (valor["id"] == null) valor["id"] = linhas.Select(l => (long?)l["id"] ?? 0).DefaultIfEmpty(0).Max() + 1;
                else if (linhas.Any(l => Igual(l["id"], valor["id"]))) throw new ErroDispositivo(400, "UNIQUE constraint failed: " + tabela + ".id");
                linhas.Add(valor);
                ids.Add(valor["id"]);
            }
            d.Gravar(tabela, linhas);
            return new JObject { ["ids"] = ids };
        }

        static JToken Alterar(Dispositivo d, JObject corpo)
        {
            string tabela = Objeto(corpo);
            var linhas = d.Tabela(tabela);
            var alvo = linhas.Where(l => Atende(l, corpo, tabela)).Cast<JObject>().ToList();
            foreach (var linha in alvo) linha.Merge(corpo["values"]);
            d.Gravar(tabela, linhas);
            return new JObject { ["changes"] = alvo.Count };
        }

        static JToken Apagar(Dispositivo d, JObject corpo)
        {
            string tabela = Objeto(corpo);
            var linhas = d.Tabela(tabela);
            var restantes = new JArray(linhas.Where(l => !Atende(l, corpo, tabela)));
            d.Gravar(tabela, restantes);
            return new JObject { ["changes"] = linhas.Count - restantes.Count };
        }

        static void Atender(HttpListenerContext contexto, Dispositivo dispositivo)
        {
            int status = 200;
            JToken resposta;
            try
            {
                string nome = contexto.Request.Url.AbsolutePath.Trim('/');
                if (!nome.EndsWith(".fcgi") || !Rotas.TryGetValue(nome.Substring(0, nome.Length - 5), out Rota rota))
                    throw new ErroDispositivo(404, "Not found");
                string sessao = contexto.Request.QueryString["session"];
                if (nome != "login.fcgi" && (sessao == null || !s_sessoes.TryGetValue(sessao, out string pasta) || pasta != dispositivo.Pasta))
                    throw new ErroDispositivo(401, "Not logged in");
                string texto;
                using (var leitor = new StreamReader(contexto.Request.InputStream, Encoding.UTF8)) texto = leitor.ReadToEnd();
                var corpo = string.IsNullOrWhiteSpace(texto) ? new JObject() : JObject.Parse(texto);
                lock (s_trava) resposta = rota(dispositivo, corpo);
                if (nome == "logout.fcgi") s_sessoes.TryRemove(sessao, out _);
            }
            catch (ErroDispositivo e) { status = e.Status; resposta = new JObject { ["error"] = e.Message, ["code"] = 1 }; }
            catch (Exception e)
            {
                status = 400;
                resposta = new JObject { ["error"] = e.Message, ["code"] = 1 };
            }
            var bytes = Encoding.UTF8.GetBytes(resposta.ToString(Formatting.None));
            contexto.Response.StatusCode = status;
            contexto.Response.ContentType = "application/json";
            contexto.Response.ContentLength64 = bytes.Length;
            contexto.Response.OutputStream.Write(bytes, 0, bytes.Length);
            contexto.Response.OutputStream.Close();
        }

        /// <summary>A device listening on http://ip:porta/; its state is keyed by that address.</summary>
        public static HttpListener Ouvir(int porta, string ip = "127.0.0.1")
        {
            var ouvinte = new HttpListener();
            ouvinte.Prefixes.Add("http://" + ip + ":" + porta + "/");
            ouvinte.Start();
            new Thread(() =>
            {
                while (ouvinte.IsListening)
                {
                    HttpListenerContext contexto;
                    try { contexto = ouvinte.GetContext(); } catch (HttpListenerException) { break; }
                    ThreadPool.QueueUserWorkItem(_ => Atender(contexto, new Dispositivo(ip, porta)));
                }
            }) { IsBackground = true }.Start();
            return ouvinte;
        }

        public static int Main(string[] args)
        {
            if (args.Length >= 3 && args[0] == "acesso")
            {
                var partes = args[1].Split('_');
                Console.WriteLine(new Dispositivo(partes[0], int.Parse(partes[1])).Acesso(long.Parse(args[2]), args.Length > 3 ? int.Parse(args[3]) : 7));
                return 0;
            }
            int porta = args.Length > 0 ? int.Parse(args[0]) : 80;
            string ip = args.Length > 1 ? args[1] : "127.0.0.1";
            Ouvir(porta, ip);
            Console.WriteLine("ControliD em http://{0}:{1}/", ip, porta);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
