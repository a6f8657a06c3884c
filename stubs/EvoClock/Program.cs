// Stand-in for the Evo time clock: the device connects to the Evo program (ws://127.0.0.1:PORT/pub/chat),
// registers with "reg", pushes new punches with "sendlog" and answers settime, setuserinfo, deleteuser,
// getuserlist and getnewlog. Its state (clock offset, firmware, users, punches) lives in
// $EVOCLOCK_DIR/<serial>.json (default ./evoclock), keyed by the serial the clock registers with.
//
//   EvoClock SERIAL connect PORT [SECONDS] [PAGE]   connect, answer until the program closes (default 30 s, pages of 40)
//   EvoClock SERIAL punch ENROLLID...               punches at the clock's time
//   EvoClock SERIAL firmware VERSION                e.g. v4.40
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using WebSocketSharp;

namespace EvoClock
{
    class Usuario
    {
        public long enrollid;
        public string name;
        public int admin;
        public long record;
        public long pass;
        public int privilege;
    }

    class Batida
    {
        public int indice;
        public long enrollid;
        public string time;
        public bool lida;
        public bool enviada;
    }

    class Estado
    {
        public string modelname = "Evo50";
        public string firmware = "v4.50";
        public string fpalgo = "thbio3.0";
        public string mac = "00-00-00-00-00-01";
        public double offsetSegundos;
        public List<Usuario> usuarios = new List<Usuario>();
        public List<Batida> batidas = new List<Batida>();
    }

    static class Program
    {
        const string FORMATO = "yyyy-MM-dd HH:mm:ss";
        static string s_arquivo;
        static Estado s_estado;
        static int s_pagina = 40;
        static int s_cursorUsuarios;
        static List<Batida> s_novas = new List<Batida>();
        static int s_cursorBatidas;

        static int Main(string[] args)
        {
            if (args.Length < 2)
            {
                Console.Error.WriteLine("EvoClock SERIAL connect PORT [SECONDS] [PAGE] | punch ENROLLID... | firmware VERSION");
                return 2;
            }

            var pasta = Environment.GetEnvironmentVariable("EVOCLOCK_DIR") ?? "evoclock";
            Directory.CreateDirectory(pasta);
            var serial = args[0].ToUpper();
            s_arquivo = Path.Combine(pasta, serial + ".json");
            s_estado = File.Exists(s_arquivo) ? JsonConvert.DeserializeObject<Estado>(File.ReadAllText(s_arquivo)) : new Estado();

            switch (args[1])
            {
                case "punch":
                    foreach (var id in args.Skip(2))
                        s_estado.batidas.Add(new Batida { indice = s_estado.batidas.Count + 1, enrollid = long.Parse(id), time = Agora() });
                    Salvar();
                    return 0;
                case "firmware":
                    s_estado.firmware = args[2];
                    Salvar();
                    return 0;
                case "connect":
                    var segundos = args.Length > 3 ? int.Parse(args[3]) : 30;
                    if (args.Length > 4) s_pagina = int.Parse(args[4]);
                    return Conectar(serial, int.Parse(args[2]), TimeSpan.FromSeconds(segundos));
            }
            Console.Error.WriteLine("unknown command " + args[1]);
            return 2;
        }

        static string Agora() => DateTime.Now.AddSeconds(s_estado.offsetSegundos).ToString(FORMATO, CultureInfo.InvariantCulture);

        static void Salvar()
        {
            lock (s_estado)
                File.WriteAllText(s_arquivo, JsonConvert.SerializeObject(s_estado, Formatting.Indented));
        }

        /// <summary>Tries to connect as the clock does until the deadline, then serves the program until it closes.</summary>
        static int Conectar(string serial, int porta, TimeSpan tempo)
        {
            var limite = DateTime.Now + tempo;
            while (DateTime.Now < limite)
            {
                var fechou = new ManualResetEvent(false);
                var ws = new WebSocket($"ws://127.0.0.1:{porta}/pub/chat");
                ws.Log.Output = (d, f) => { };
                ws.OnMessage += (s, e) => Tratar(ws, serial, e.Data);
                ws.OnClose += (s, e) => fechou.Set();
                ws.Connect();
                if (ws.ReadyState != WebSocketState.Open)
                {
                    Thread.Sleep(300);
                    continue;
                }

                Console.WriteLine($"connected {serial} to port {porta}");
                Enviar(ws, new JObject
                {
                    ["cmd"] = "reg",
                    ["sn"] = serial,
                    ["devinfo"] = new JObject { ["modelname"] = s_estado.modelname, ["firmware"] = s_estado.firmware, ["fpalgo"] = s_estado.fpalgo, ["mac"] = s_estado.mac }
                });
                var restante = limite - DateTime.Now;
                if (!fechou.WaitOne(restante > TimeSpan.Zero ? restante : TimeSpan.Zero))
                    ws.Close();
                Console.WriteLine("closed");
                return 0;
            }
            Console.Error.WriteLine($"no Evo server on port {porta}");
            return 1;
        }

        static void Enviar(WebSocket ws, JObject mensagem)
        {
            if (ws.ReadyState == WebSocketState.Open)
                ws.Send(mensagem.ToString(Formatting.None));
        }

        static void Responder(WebSocket ws, string comando, JObject corpo)
        {
            // The program registers its waiter only after sending, so the clock answers after its
            // processing time, as the device over a network does.
            Thread.Sleep(20);
            corpo["ret"] = comando;
            Enviar(ws, corpo);
        }

        static void Tratar(WebSocket ws, string serial, string dados)
        {
            var json = JObject.Parse(dados);
            var comando = json.Value<string>("cmd");
            Console.WriteLine("<- " + dados);
            switch (comando)
            {
                case "reg":
                    // Registered: push the punches not yet delivered, as the clock does online.
                    var pendentes = s_estado.batidas.Where(b => !b.enviada).ToList();
                    if (pendentes.Count > 0)
                        Enviar(ws, new JObject
                        {
                            ["cmd"] = "sendlog",
                            ["sn"] = serial,
                            ["count"] = pendentes.Count,
                            ["logindex"] = pendentes[0].indice,
                            ["record"] = new JArray(pendentes.Select(Registro))
                        });
                    break;
                case "sendlog":
                    var primeiro = json.Value<int>("logindex");
                    foreach (var b in s_estado.batidas.Where(b => b.indice >= primeiro && b.indice < primeiro + json.Value<int>("count")))
                        b.enviada = true;
                    Salvar();
                    break;
                case "settime":
                    var data = DateTime.ParseExact(json.Value<string>("datetime"), FORMATO, CultureInfo.InvariantCulture);
                    var agora = DateTime.Now;
                    s_estado.offsetSegundos = (data - agora.AddTicks(-(agora.Ticks % TimeSpan.TicksPerSecond))).TotalSeconds;
                    Salvar();
                    Responder(ws, comando, new JObject { ["result"] = true });
                    break;
                case "setuserinfo":
                    var id = json.Value<long>("enrollid");
                    s_estado.usuarios.RemoveAll(u => u.enrollid == id);
                    s_estado.usuarios.Add(json.ToObject<Usuario>());
                    s_estado.usuarios.Sort((a, b) => a.enrollid.CompareTo(b.enrollid));
                    Salvar();
                    Responder(ws, comando, new JObject { ["result"] = true, ["enrollid"] = id });
                    break;
                case "deleteuser":
                    var apagou = s_estado.usuarios.RemoveAll(u => u.enrollid == json.Value<long>("enrollid")) > 0;
                    Salvar();
                    Responder(ws, comando, new JObject { ["result"] = apagou, ["enrollid"] = json["enrollid"] });
                    break;
                case "getuserlist":
                    if (json.Value<bool>("reload"))
                        s_cursorUsuarios = 0;
                    var usuarios = s_estado.usuarios.Skip(s_cursorUsuarios).Take(s_pagina).ToList();
                    Responder(ws, comando, new JObject
                    {
                        ["result"] = true,
                        ["count"] = usuarios.Count,
                        ["from"] = s_cursorUsuarios,
                        ["to"] = s_cursorUsuarios + usuarios.Count - 1,
                        ["record"] = new JArray(usuarios.Select(u => new JObject { ["enrollid"] = u.enrollid, ["name"] = u.name, ["admin"] = u.admin }))
                    });
                    s_cursorUsuarios += usuarios.Count;
                    break;
                case "getnewlog":
                    // count is the total of new punches; each answer carries the next page of them.
                    if (json.Value<bool>("newonly"))
                    {
                        s_novas = s_estado.batidas.Where(b => !b.lida).ToList();
                        s_cursorBatidas = 0;
                    }
                    var pagina = s_novas.Skip(s_cursorBatidas).Take(s_pagina).ToList();
                    pagina.ForEach(b => b.lida = true);
                    Salvar();
                    Responder(ws, comando, new JObject
                    {
                        ["result"] = true,
                        ["count"] = s_novas.Count,
                        ["from"] = s_cursorBatidas,
                        ["to"] = s_cursorBatidas + pagina.Count - 1,
                        ["record"] = new JArray(pagina.Select(Registro))
                    });
                    s_cursorBatidas += pagina.Count;
                    break;
            }
        }

        static JObject Registro(Batida b) => new JObject { ["enrollid"] = b.enrollid, ["time"] = b.time, ["mode"] = 0, ["inout"] = 0, ["event"] = 0 };
    }
}
