// Stand-in for the Garvedex 8x terminals (the access models; the REP models share the protocol): answers "II+CMD+VV[+data]" requests,
// framed as STX lenLo lenHi payload XOR ETX, with "II+CMD+EE[+data]" (EE the error code, "00" none) on 127.0.0.1, and keeps each
// terminal's state (clock, settings, users, cards, schedules, periods, templates, messages, events with NSR) in files under
// $GARVEDEX8X_DIR/<ip>_<port>/. A frame whose checksum does not match is dropped unanswered. Commands live in Servidor.Comandos.
// Usage: Garvedex8x [port=3000] [ip=127.0.0.1] | conectar <pc ip> <pc port> <ip>_<port> | marcar <ip>_<port> <card> [event=1] [direction=1]
// | modelo <ip>_<port> <n> (the REP model it plays, Rep.cs)
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace Garvedex8x
{
    /// <summary>What a command answers: the error code ("00" none) and the data after it (null: none).</summary>
    public class Resposta
    {
        public string Erro;
        public string Dados;
        public Resposta(string dados = null, string erro = "00") { Dados = dados; Erro = erro; }
    }

    /// <summary>One command: the terminal, the request's version field and its data.</summary>
    public delegate Resposta Comando(Terminal terminal, string versao, string dados);

    /// <summary>One terminal's state, in files under its folder.</summary>
    public class Terminal
    {
        /// <summary>One char per byte both ways, so templates and names travel as sent.</summary>
        public static readonly Encoding Bytes = Encoding.GetEncoding(28591);
        public readonly string Pasta;

        public Terminal(string endereco)
        {
            Pasta = Path.Combine(Environment.GetEnvironmentVariable("GARVEDEX8X_DIR") ?? "Garvedex8x", endereco);
            Directory.CreateDirectory(Pasta);
        }

        string Arquivo(string nome) => Path.Combine(Pasta, nome + ".txt");

        /// <summary>A list of records: one a line, fields joined by '['.</summary>
        public List<string[]> Lista(string nome) =>
            File.Exists(Arquivo(nome)) ? File.ReadAllLines(Arquivo(nome), Bytes).Where(l => l.Length > 0).Select(l => l.Split('[')).ToList() : new List<string[]>();

        public void Gravar(string nome, IEnumerable<string[]> registros) => File.WriteAllLines(Arquivo(nome), registros.Select(r => string.Join("[", r)), Bytes);

        /// <summary>Name/value pairs, "NAME=value" a line.</summary>
        public Dictionary<string, string> Valores(string nome) =>
            File.Exists(Arquivo(nome)) ? File.ReadAllLines(Arquivo(nome), Bytes).Where(l => l.Contains("=")).ToDictionary(l => l.Substring(0, l.IndexOf('=')), l => l.Substring(l.IndexOf('=') + 1)) : new Dictionary<string, string>();

        public void Gravar(string nome, Dictionary<string, string> valores) => File.WriteAllLines(Arquivo(nome), valores.Select(v => v.Key + "=" + v.Value), Bytes);

        /// <summary>The terminal's clock: the host's plus the offset set by the last date/time it was sent.</summary>
        public DateTime Agora => DateTime.Now.AddSeconds(Valores("relogio").TryGetValue("AJUSTE", out string s) ? double.Parse(s, CultureInfo.InvariantCulture) : 0);

        /// <summary>Records an access event (NSR, event code, card, time, direction, reader, collected flag); returns its NSR.</summary>
        public int Marcar(string cartao, int evento = 1, int sentido = 1)
        {
            var eventos = Lista("eventos");
            int nsr = eventos.Count + 1;
            eventos.Add(new[] { nsr.ToString(), evento.ToString(), cartao, Agora.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture), sentido.ToString(), "1", "0" });
            Gravar("eventos", eventos);
            return nsr;
        }
    }

    public static class Servidor
    {
        const byte STX = 0x02, ETX = 0x03;
        public const string NAO_CADASTRADO = "22", JA_CADASTRADO = "23", SEM_DIGITAL = "26", OPCAO_INVALIDA = "63", NAO_EXISTE = "242";
        static readonly object s_trava = new object();
        static Servidor() => Rep.Registrar(Comandos);   // the REP models' commands (Rep.cs)

        /// <summary>The commands the terminal answers, by command letters; a model adds its own here.</summary>
        public static readonly Dictionary<string, Comando> Comandos = new Dictionary<string, Comando>
        {
            ["EC"] = (t, v, d) => { var c = t.Valores("configuracoes"); foreach (var item in d.Split(new[] { ']' }, StringSplitOptions.RemoveEmptyEntries).Where(i => i.Contains("["))) c[item.Substring(0, item.IndexOf('['))] = item.Substring(item.IndexOf('[') + 1); t.Gravar("configuracoes", c); return new Resposta(); },
            ["RC"] = (t, v, d) => { var c = t.Valores("configuracoes"); return new Resposta(string.Concat(d.Split(']').Where(c.ContainsKey).Select(n => n + "[" + c[n] + "]"))); },
            ["EH"] = EnviarDataHora,
            ["RH"] = (t, v, d) => { var r = t.Valores("relogio"); return new Resposta(t.Agora.ToString("dd/MM/yy HH:mm:ss", CultureInfo.InvariantCulture) + "]" + r.Get("VERAO_INICIO") + "]" + r.Get("VERAO_FIM")); },
            ["EMSG"] = (t, v, d) => { t.Gravar("mensagens", new[] { new[] { d } }); return new Resposta(); },
            ["RMSG"] = (t, v, d) => new Resposta(t.Lista("mensagens").Select(m => string.Join("[", m)).FirstOrDefault()),
            ["EU"] = (t, v, d) => Alterar(t, "usuarios", 0, d, true),
            ["ECAR"] = (t, v, d) => Alterar(t, "cartoes", 1, d, false),
            ["EHOR"] = (t, v, d) => Alterar(t, "horarios", 0, d, false),
            ["EPER"] = (t, v, d) => Alterar(t, "periodos", 0, d, false),
            ["RU"] = (t, v, d) => Listar(t.Lista("usuarios"), d, r => new[] { r[0], r[4] }),
            ["RCAR"] = (t, v, d) => Listar(t.Lista("cartoes"), d, r => new[] { r[1] }),
            ["RHOR"] = (t, v, d) => Listar(t.Lista("horarios"), d, r => new[] { r[0] }),
            ["RPER"] = (t, v, d) => Listar(t.Lista("periodos"), d, r => new[] { r[0] }),
            ["ED"] = EnviarDigital,
            ["RD"] = ReceberDigital,
            ["RQ"] = Status,
            ["RR"] = ReceberEventos,
            ["ER"] = (t, v, d) => { var lidos = d.Substring(d.IndexOf('+') + 1).Split(']'); var e = t.Lista("eventos"); foreach (var r in e.Where(r => lidos.Contains(r[0]))) r[6] = "1"; t.Gravar("eventos", e); return new Resposta(); },
        };

        static string Get(this Dictionary<string, string> valores, string nome) => valores.TryGetValue(nome, out string valor) ? valor : "";

        static string SemZeros(string texto) => texto.TrimStart('0');

        /// <summary>"dd/MM/yy HH:mm:ss]dst start]dst end": the clock keeps the offset from the host's and the daylight-saving dates.</summary>
        static Resposta EnviarDataHora(Terminal t, string versao, string dados)
        {
            var partes = dados.Split(']');
            if (!DateTime.TryParseExact(partes[0], "dd/MM/yy HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, out DateTime hora) || partes.Length < 3)
                return new Resposta(null, OPCAO_INVALIDA);
            t.Gravar("relogio", new Dictionary<string, string>
            {
                ["AJUSTE"] = Math.Round((hora - DateTime.Now).TotalSeconds).ToString(CultureInfo.InvariantCulture),
                ["VERAO_INICIO"] = partes[1],
                ["VERAO_FIM"] = partes[2]
            });
            return new Resposta();
        }

        /// <summary>
        /// "N+" then records joined by ']', each an operation letter (I include, A change or include, E exclude) and '[' and its fields,
        /// or "L" to clear the list. The key is the field at chave. Answers "N+" and one status a record, "0" for done.
        /// </summary>
        static Resposta Alterar(Terminal t, string lista, int chave, string dados, bool estrito)
        {
            var registros = t.Lista(lista);
            var status = new List<string>();
            foreach (var registro in dados.Substring(dados.IndexOf('+') + 1).Split(']'))
            {
                if (registro == "L") { registros.Clear(); status.Add("0"); continue; }
                var campos = registro.Substring(2).Split('[');
                int indice = registros.FindIndex(r => r.Length > chave && SemZeros(r[chave]) == SemZeros(campos[chave]));
                switch (registro[0])
                {
                    case 'I' when indice >= 0 && estrito:
                        status.Add(JA_CADASTRADO); continue;
                    case 'A' when indice < 0 && estrito:
                    case 'E' when indice < 0 && estrito:
                        status.Add(NAO_CADASTRADO); continue;
                    case 'E':
                        if (indice >= 0)
                        {
                            // A user takes the cards it refers to with it.
                            if (lista == "usuarios") t.Gravar("cartoes", t.Lista("cartoes").Where(c => SemZeros(c[1]) != SemZeros(registros[indice][4])));
                            registros.RemoveAt(indice);
                        }
                        break;
                    default:
                        if (indice >= 0) registros[indice] = campos; else registros.Add(campos);
                        break;
                }
                status.Add("0");
            }
            t.Gravar(lista, registros);
            return new Resposta(status.Count + "+" + string.Join("]", status));
        }

        /// <summary>"count]first" pages the list; "1]-1]id" looks one record up by its keys. Answers "N+" and the records joined by ']'.</summary>
        static Resposta Listar(List<string[]> registros, string dados, Func<string[], string[]> chaves)
        {
            var partes = dados.Split(']');
            IEnumerable<string[]> achados;
            if (partes.Length > 2 && partes[1] == "-1")
            {
                achados = registros.Where(r => chaves(r).Any(c => SemZeros(c) == SemZeros(partes[2]))).Take(1).ToList();
                if (!achados.Any()) return new Resposta(null, NAO_EXISTE);
            }
            else
            {
                achados = registros.Skip(int.Parse(partes[1])).Take(int.Parse(partes[0])).ToList();
            }
            return new Resposta(achados.Count() + "+" + string.Join("]", achados.Select(r => string.Join("[", r))));
        }

        static bool Cadastrado(Terminal t, string id) =>
            t.Lista("usuarios").Any(r => SemZeros(r[0]) == SemZeros(id) || SemZeros(r[4]) == SemZeros(id)) || t.Lista("cartoes").Any(r => SemZeros(r[1]) == SemZeros(id));

        /// <summary>
        /// "D]id}1}finger{template" (standard module) or "T]id}format}finger}length{template" (multi-finger and face modules) store a
        /// template of a registered person; "E]id" deletes all of that person's. Templates: id[finger[base64 a line.
        /// </summary>
        static Resposta EnviarDigital(Terminal t, string versao, string dados)
        {
            var digitais = t.Lista("digitais");
            if (dados.StartsWith("E]"))
            {
                t.Gravar("digitais", digitais.Where(r => r[0] != SemZeros(dados.Substring(2))));
                return new Resposta();
            }
            int chave = dados.IndexOf('{');
            var campos = dados.Substring(2, chave - 2).Split('}');
            if (!Cadastrado(t, campos[0])) return new Resposta(null, NAO_CADASTRADO);
            string id = SemZeros(campos[0]), dedo = campos[dados[0] == 'T' ? 3 : 2];   // the T format is two fields ("S}B")
            digitais.RemoveAll(r => r[0] == id && r[1] == dedo);
            digitais.Add(new[] { id, dedo, Convert.ToBase64String(Terminal.Bytes.GetBytes(dados.Substring(chave + 1))) });
            t.Gravar("digitais", digitais);
            return new Resposta();
        }

        /// <summary>
        /// "L]max}first" lists the ids with templates ("0" none); "D]id" gives each finger as finger '{' template ']'; "G]id" the
        /// finger count; "T]id}format}finger" one template as its 5-digit length, '{' and the template.
        /// </summary>
        static Resposta ReceberDigital(Terminal t, string versao, string dados)
        {
            var digitais = t.Lista("digitais");
            var campos = dados.Substring(2).Split('}');
            string Template(string[] r) => Terminal.Bytes.GetString(Convert.FromBase64String(r[2]));
            var daPessoa = digitais.Where(r => r[0] == SemZeros(campos[0])).ToList();
            switch (dados[0])
            {
                case 'L':
                    var ids = digitais.Select(r => r[0]).Distinct().ToList();
                    return new Resposta(ids.Count == 0 ? "0" : ids.Count + "+" + string.Join("]", ids));
                case 'D' when daPessoa.Any():
                    return new Resposta(campos[0] + "]" + string.Concat(daPessoa.Select(r => r[1] + "{" + Template(r) + "]")));
                case 'G' when daPessoa.Any():
                    return new Resposta(campos[0] + "]" + daPessoa.Count);
                case 'T' when campos.Length > 3 && daPessoa.Any(r => r[1] == campos[3]):
                    string template = Template(daPessoa.First(r => r[1] == campos[3]));
                    return new Resposta(string.Join("}", campos) + "}" + template.Length.ToString("00000") + "{" + template);
                default:
                    return new Resposta(null, SEM_DIGITAL);
            }
        }

        /// <summary>"X" asks one counter and gets "X]value": D templates, U users, C cards, R events, RNC events not collected, PAS entries}exits.</summary>
        static Resposta Status(Terminal t, string versao, string dados)
        {
            var eventos = t.Lista("eventos");
            string valor;
            switch (dados)
            {
                case "D": valor = t.Lista("digitais").Count.ToString(); break;
                case "U": valor = t.Lista("usuarios").Count.ToString(); break;
                case "C": valor = t.Lista("cartoes").Count.ToString(); break;
                case "R": valor = eventos.Count.ToString(); break;
                case "RNC": valor = eventos.Count(e => e[6] == "0").ToString(); break;
                case "PAS": valor = eventos.Count(e => e[4] == "1") + "}" + eventos.Count(e => e[4] == "2"); break;
                default: return new Resposta(null, OPCAO_INVALIDA);
            }
            return new Resposta(dados + "]" + valor);
        }

        /// <summary>"C]max]0" gives the next events not yet collected (the PC then sends ER with their NSRs); "T]max]nsr" the events from nsr on.</summary>
        static Resposta ReceberEventos(Terminal t, string versao, string dados)
        {
            var partes = dados.Split(']');
            var eventos = t.Lista("eventos");
            var lote = partes[0] == "T" ? eventos.Where(e => int.Parse(e[0]) >= int.Parse(partes[2])) : eventos.Where(e => e[6] == "0");
            return new Resposta(string.Join("]", lote.Take(int.Parse(partes[1])).Select(e => string.Join("[", e.Take(6)))));
        }

        /// <summary>Frames a payload: STX, its length low byte then high byte, the payload, the XOR of length and payload, ETX.</summary>
        public static byte[] Quadro(string texto)
        {
            var quadro = new List<byte> { (byte)(texto.Length % 256), (byte)(texto.Length / 256) };
            quadro.AddRange(Terminal.Bytes.GetBytes(texto));
            quadro.Add(quadro.Aggregate((a, b) => (byte)(a ^ b)));
            quadro.Insert(0, STX);
            quadro.Add(ETX);
            return quadro.ToArray();
        }

        /// <summary>Reads one frame: its payload, "" when the checksum or end byte is wrong, null when the connection ends.</summary>
        public static string LerQuadro(Stream fluxo)
        {
            int b;
            do { b = fluxo.ReadByte(); if (b < 0) return null; } while (b != STX);
            var cabecalho = new[] { fluxo.ReadByte(), fluxo.ReadByte() };
            if (cabecalho[1] < 0) return null;
            var resto = new byte[cabecalho[0] + cabecalho[1] * 256 + 2];
            for (int lido = 0, n; lido < resto.Length; lido += n)
                if ((n = fluxo.Read(resto, lido, resto.Length - lido)) <= 0) return null;
            byte soma = (byte)(cabecalho[0] ^ cabecalho[1]);
            for (int i = 0; i < resto.Length - 2; i++) soma ^= resto[i];
            return soma == resto[resto.Length - 2] && resto[resto.Length - 1] == ETX ? Terminal.Bytes.GetString(resto, 0, resto.Length - 2) : "";
        }

        /// <summary>Answers one request "II+CMD+VV[+data]" with "II+CMD+EE[+data]".</summary>
        public static string Responder(Terminal terminal, string pedido)
        {
            var partes = pedido.Split(new[] { '+' }, 4);
            if (partes.Length < 3) return null;
            Resposta resposta;
            lock (s_trava)
                resposta = Comandos.TryGetValue(partes[1], out Comando comando) ? comando(terminal, partes[2], partes.Length > 3 ? partes[3] : "") : new Resposta(null, OPCAO_INVALIDA);
            return partes[0] + "+" + partes[1] + "+" + resposta.Erro + (resposta.Dados == null ? "" : "+" + resposta.Dados);
        }

        static void Atender(TcpClient cliente, string endereco)
        {
            using (cliente)
            using (var fluxo = cliente.GetStream())
            {
                try
                {
                    // A test that ends deletes its terminals' folder, maybe while a device still dials in.
                    var terminal = new Terminal(endereco);
                    string pedido;
                    while ((pedido = LerQuadro(fluxo)) != null)
                    {
                        string resposta = pedido.Length == 0 ? null : Responder(terminal, pedido);
                        if (resposta == null) continue;
                        var quadro = Quadro(resposta);
                        fluxo.Write(quadro, 0, quadro.Length);
                    }
                }
                catch (IOException) { }
            }
        }

        /// <summary>A terminal in server mode: listens on ip:porta; its state is keyed by that address.</summary>
        public static TcpListener Ouvir(int porta, string ip = "127.0.0.1")
        {
            var ouvinte = new TcpListener(IPAddress.Parse(ip), porta);
            ouvinte.Start();
            string endereco = ip + "_" + porta;
            new Thread(() => { while (true) { var c = ouvinte.AcceptTcpClient(); new Thread(() => Atender(c, endereco)) { IsBackground = true }.Start(); } }) { IsBackground = true }.Start();
            return ouvinte;
        }

        /// <summary>A terminal in client mode: dials the PC at ip:porta (retrying until it listens) and answers it; state under endereco.</summary>
        public static void Conectar(string ip, int porta, string endereco)
        {
            new Thread(() =>
            {
                while (true)
                {
                    var cliente = new TcpClient();
                    try { cliente.Connect(ip, porta); }
                    catch (SocketException) { cliente.Close(); Thread.Sleep(200); continue; }
                    Atender(cliente, endereco);
                    return;
                }
            }) { IsBackground = true }.Start();
        }

        public static int Main(string[] args)
        {
            if (args.Length >= 3 && args[0] == "marcar")
            {
                Console.WriteLine(new Terminal(args[1]).Marcar(args[2], args.Length > 3 ? int.Parse(args[3]) : 1, args.Length > 4 ? int.Parse(args[4]) : 1));
                return 0;
            }
            if (args.Length == 3 && args[0] == "modelo")
            {
                var terminal = new Terminal(args[1]);
                var rep = terminal.Valores("rep");
                rep["MODELO"] = args[2];
                terminal.Gravar("rep", rep);
                return 0;
            }
            if (args.Length == 4 && args[0] == "conectar")
            {
                Conectar(args[1], int.Parse(args[2]), args[3]);
                Console.WriteLine("Garvedex8x {0} ligando para {1}:{2}", args[3], args[1], args[2]);
            }
            else
            {
                int porta = args.Length > 0 ? int.Parse(args[0]) : 3000;
                string ip = args.Length > 1 ? args[1] : "127.0.0.1";
                Ouvir(porta, ip);
                Console.WriteLine("Garvedex8x em {0}:{1}", ip, porta);
            }
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
