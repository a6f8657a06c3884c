// Stand-in for the gateway's SignalR 2 hubs ComunicacaoHub and ComunicacaoIdCloudHub: the SignalR 2 wire protocol by hand (negotiate, longPolling connect/poll, start, send, abort) and the routing between viewers and agents.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Linq;
using System.Net;
using System.Threading;
using Newtonsoft.Json.Linq;
using static Gateway.Estado;

namespace Gateway
{
    /// <summary>
    /// Connection query (033 and 036): Bearer, TipoCliente (1 viewer, 2 agent), BancoIdentificador,
    /// Language, Version. A viewer's device command reaches the agent that reported the device in
    /// InformarEquipamentosControlados; the agent's InformarAndamentoComunicacao and
    /// InformarTerminoComunicacao reach the viewers that commanded that device as InformarAndamento
    /// and ComunicacaoConcluida. Only longPolling is served: the 2.4.2 client's AutoTransport falls
    /// back to it when serverSentEvents is refused (webSockets is switched off in the negotiate answer).
    /// </summary>
    public static class Hub
    {
        private class Conexao
        {
            public string Id, NomeHub, Token, Banco, Versao, NomeComputador;
            public int TipoCliente;
            public bool Autorizada, Removida, HamsterConectado;
            public long Seq;
            public readonly List<KeyValuePair<long, JObject>> Fila = new List<KeyValuePair<long, JObject>>();
            public DateTime UltimaAtividade = DateTime.UtcNow;
            public int PollsAtivos;
            public HashSet<long> Equipamentos = new HashSet<long>();
        }

        private static readonly object Sync = new object();
        private static readonly Dictionary<string, Conexao> Conexoes = new Dictionary<string, Conexao>();
        private static readonly string[] Hubs = { "ComunicacaoHub", "ComunicacaoIdCloudHub" };

        /// <summary>033's hub commands that take the device id first; a viewer's call is passed on to the agent unchanged.</summary>
        private static readonly string[] ComandosEquipamento =
        {
            "ReceberConfiguracoes", "ReceberEmpregador", "EnviarEmpregador", "EnviarConfiguracoes", "EnviarReceberConfiguracoesAdicionais",
            "EnviarDataHora", "EnviarPessoas", "EnviarListaPessoas", "ReceberRegistros", "ReceberPessoas", "ListarPessoas",
            "ApagarPessoas", "ReceberDigitais", "CancelarComunicacao", "DesbloquearEquipamento",
        };

        private static Estado E => Program.Estado;

        public static void Atender(HttpListenerContext ctx, string comando, NameValueCollection q, string corpo)
        {
            Conexao c;
            lock (Sync)
            {
                Conexoes.TryGetValue(q["connectionToken"] ?? "", out c);
                if (c != null) c.UltimaAtividade = DateTime.UtcNow;
            }
            switch (comando)
            {
                case "negotiate": Negociar(ctx, q); return;
                case "ping": Program.Responder(ctx, 200, new JObject { ["Response"] = "pong" }); return;
            }
            if (c == null) { Program.Responder(ctx, 400, new JObject { ["Message"] = "Conexão desconhecida." }); return; }
            if (comando != "send" && comando != "abort" && q["transport"] != "longPolling")
            {
                Program.Responder(ctx, 400, new JObject { ["Message"] = "Transporte não suportado: use longPolling." });
                return;
            }
            switch (comando)
            {
                case "connect":
                    Program.Responder(ctx, 200, new JObject { ["C"] = c.Seq.ToString(), ["S"] = 1, ["M"] = new JArray() });
                    return;
                case "start":
                    lock (Sync) Validar(c);
                    Program.Responder(ctx, 200, new JObject { ["Response"] = "started" });
                    return;
                case "poll":
                case "reconnect":
                    Poll(ctx, c, q["messageId"]);
                    return;
                case "send":
                    Enviar(ctx, c, Program.LerConsulta(corpo)["data"]);
                    return;
                case "abort":
                    lock (Sync) Remover(c);
                    Program.Responder(ctx, 200, null);
                    return;
            }
            Program.Responder(ctx, 404, null);
        }

        public static void IniciarLimpeza()
        {
            // A connection with no poll for 40 s is gone (the negotiate answer gives DisconnectTimeout 30 s).
            new Thread(() =>
            {
                while (true)
                {
                    Thread.Sleep(5000);
                    lock (Sync)
                        foreach (var c in Conexoes.Values.Where(x => x.PollsAtivos == 0 && DateTime.UtcNow - x.UltimaAtividade > TimeSpan.FromSeconds(40)).ToList())
                            Remover(c);
                }
            }) { IsBackground = true }.Start();
        }

        private static void Negociar(HttpListenerContext ctx, NameValueCollection q)
        {
            var nomes = (Ler(q["connectionData"] ?? "[]") as JArray ?? new JArray()).Select(h => S(h, "Name")).ToList();
            var nomeHub = nomes.FirstOrDefault();
            if (nomeHub == null || nomes.Any(n => !Hubs.Contains(n, StringComparer.OrdinalIgnoreCase)))
            {
                Program.Responder(ctx, 400, new JObject { ["Message"] = "Hub não encontrado." });
                return;
            }
            int.TryParse(q["TipoCliente"], out var tipo);
            var c = new Conexao { Id = Guid.NewGuid().ToString(), NomeHub = nomeHub, TipoCliente = tipo, Token = q["Bearer"], Banco = q["BancoIdentificador"], Versao = q["Version"] };
            lock (Sync) Conexoes[c.Id] = c;

            // The client speaks protocol 2.1 and takes servers from 1.4 to 2.1.
            var protocolo = Version.TryParse(q["clientProtocol"], out var v) && v >= new Version(1, 4) && v <= new Version(2, 1) ? v.ToString() : "2.1";
            // KeepAliveTimeout is null here, so the client keeps no keep-alive watch on this
            // server; a SignalR 2 server with default settings sends 20.0 in this field.
            Program.Responder(ctx, 200, new JObject
            {
                ["Url"] = "/signalr",
                ["ConnectionToken"] = c.Id,
                ["ConnectionId"] = c.Id,
                ["KeepAliveTimeout"] = null,
                ["DisconnectTimeout"] = 30.0,
                ["ConnectionTimeout"] = 110.0,
                ["TryWebSockets"] = false,
                ["ProtocolVersion"] = protocolo,
                ["TransportConnectTimeout"] = 5.0,
            });
        }

        /// <summary>
        /// Answers with the messages not yet acknowledged (messageId is the last one the client has),
        /// or waits up to 20 s for one.
        /// </summary>
        private static void Poll(HttpListenerContext ctx, Conexao c, string messageId)
        {
            long.TryParse(messageId, out var recebido);
            JObject resposta;
            lock (Sync)
            {
                c.PollsAtivos++;
                c.Fila.RemoveAll(m => m.Key <= recebido);
                // A poll with nothing to deliver comes back after 20 s with an empty M, whereas
                // SignalR 2's own long-polling transport holds the request open for up to
                // ConnectionTimeout, 110 s by default.
                var limite = DateTime.UtcNow.AddSeconds(20);
                while (c.Fila.Count == 0 && !c.Removida && DateTime.UtcNow < limite)
                    Monitor.Wait(Sync, limite - DateTime.UtcNow);
                c.PollsAtivos--;
                c.UltimaAtividade = DateTime.UtcNow;
                resposta = c.Removida
                    ? new JObject { ["D"] = 1 }
                    : new JObject { ["C"] = (c.Fila.Count > 0 ? c.Fila.Last().Key : c.Seq).ToString(), ["M"] = new JArray(c.Fila.Select(m => m.Value)) };
            }
            Program.Responder(ctx, 200, resposta);
        }

        private static void Enviar(HttpListenerContext ctx, Conexao c, string dados)
        {
            var invocacao = Ler(dados ?? "{}");
            var metodo = S(invocacao, "M") ?? "";
            var args = P(invocacao, "A") as JArray ?? new JArray();
            var resposta = new JObject { ["I"] = S(invocacao, "I") };
            lock (Sync)
            {
                var erro = Invocar(c, metodo, args);
                if (erro != null) resposta["E"] = erro;
            }
            Console.WriteLine($"{DateTime.Now:HH:mm:ss} hub {(c.TipoCliente == 2 ? "agente" : "visualizador")} {c.Banco}: {metodo}{(resposta["E"] != null ? " → " + resposta["E"] : "")}");
            Program.Responder(ctx, 200, resposta);
        }

        /// <summary>Checks the token, the database and (for an agent) the version; a failure reaches the client as OnServerError.</summary>
        private static void Validar(Conexao c)
        {
            c.Autorizada = false;
            var usuario = Autenticacao.UsuarioDoToken(c.Token);
            if (usuario == null) { Chamar(c, "OnServerError", "invalid_token", "O token de acesso é inválido ou expirou."); return; }
            JObject banco, versao;
            lock (E.Sync)
            {
                banco = Autenticacao.BancosValidos(usuario).FirstOrDefault(b => string.Equals(S(b, "Identificador"), c.Banco, StringComparison.OrdinalIgnoreCase));
                versao = (JObject)E.Geral["Versao"];
            }
            if (banco == null) { Chamar(c, "OnServerError", "disconnect_permanently", "O banco de dados não existe para este usuário ou está com a validade expirada."); return; }
            c.Banco = S(banco, "Identificador");
            if (c.TipoCliente != 1 && c.TipoCliente != 2) { Chamar(c, "OnServerError", "disconnect_permanently", "TipoCliente inválido."); return; }
            if (c.TipoCliente == 2 && !(Version.TryParse(c.Versao, out var v) && Version.TryParse(S(versao, "VersaoNaoPermitida"), out var proibida) && v > proibida))
            {
                Chamar(c, "OnServerError", "disconnect_permanently", "Não é possível comunicar com o Gateway com esta versão do Serviço de Comunicação.");
                return;
            }
            c.Autorizada = true;
        }

        /// <summary>Runs one hub method; returns the error text for the invocation, or null.</summary>
        private static string Invocar(Conexao c, string metodo, JArray a)
        {
            if (!c.Autorizada) return "Conexão não autorizada.";
            if (Autenticacao.UsuarioDoToken(c.Token) == null)
            {
                c.Autorizada = false;
                Chamar(c, "OnServerError", "invalid_token", "O token de acesso é inválido ou expirou.");
                return "invalid_token";
            }
            var agentes = Conexoes.Values.Where(x => x.TipoCliente == 2 && x.Autorizada && x.Banco == c.Banco).ToList();

            if (c.TipoCliente == 1)
            {
                var comando = ComandosEquipamento.FirstOrDefault(x => x.Equals(metodo, StringComparison.OrdinalIgnoreCase));
                if (comando != null)
                {
                    var id = a.Count > 0 ? (long)a[0] : 0;
                    lock (E.Sync)
                        if (PorId(E.Colecao(c.Banco, "Equipamentos"), id) == null) return $"Equipamento {id} não encontrado.";
                    c.Equipamentos.Add(id);
                    var agente = agentes.LastOrDefault(x => x.Equipamentos.Contains(id));
                    if (agente == null)
                    {
                        var msg = $"Nenhum agente conectado controla o equipamento {id}.";
                        Chamar(c, "OnServerError", "agente_desconectado", msg);
                        if (comando != "CancelarComunicacao") Chamar(c, "ComunicacaoConcluida", msg);
                        return null;
                    }
                    Chamar(agente, comando, a.ToArray());
                    return null;
                }
                if (metodo.Equals("ReceberStatusEquipamentos", StringComparison.OrdinalIgnoreCase))
                {
                    foreach (var agente in agentes) Chamar(agente, "ReceberStatusEquipamentos");
                    return null;
                }
                if (metodo.Equals("CapturarDigital", StringComparison.OrdinalIgnoreCase))
                {
                    var agente = agentes.LastOrDefault(x => x.HamsterConectado);
                    if (agente == null) return "Nenhum agente com leitor biométrico conectado.";
                    Chamar(agente, "CapturarDigital", a.ToArray());
                    return null;
                }
                return $"Método '{metodo}' não encontrado no hub.";
            }

            var viewers = Conexoes.Values.Where(x => x.TipoCliente == 1 && x.Autorizada && x.Banco == c.Banco).ToList();
            lock (E.Sync)
            {
                switch (metodo.ToLowerInvariant())
                {
                    case "informarequipamentoscontrolados":
                        {
                            var dto = a[0];
                            c.NomeComputador = S(dto, "NomeComputador");
                            c.Equipamentos = new HashSet<long>((P(dto, "ListaEquipamentos") as JArray ?? new JArray()).Select(x => (long)x));
                            var agentesSalvos = E.Colecao(c.Banco, "Agentes");
                            foreach (var velho in agentesSalvos.Where(x => S(x, "NomeComputador") == c.NomeComputador && S(x, "Instancia") == S(dto, "Instancia")).ToList())
                                velho.Remove();
                            var salvo = (JObject)dto.DeepClone();
                            salvo["DataHoraConexao"] = DateTime.Now.ToString("s");
                            agentesSalvos.Add(salvo);
                            foreach (var id in c.Equipamentos)
                                if (PorId(E.Colecao(c.Banco, "Equipamentos"), id) is JObject equipamento)
                                    Definir(equipamento, "NomeComputador", c.NomeComputador);
                            break;
                        }
                    case "informarandamentocomunicacao":
                        foreach (var v in viewers.Where(x => x.Equipamentos.Contains((long)a[0]))) Chamar(v, "InformarAndamento", a[1]);
                        break;
                    case "informarterminocomunicacao":
                        foreach (var v in viewers.Where(x => x.Equipamentos.Contains((long)a[0]))) Chamar(v, "ComunicacaoConcluida", a[2]);
                        Registrar(c, "InformarTerminoComunicacao", (long)a[0], a[1], a[2]);
                        break;
                    case "informarstatusequipamento":
                        Substituir(c.Banco, "StatusEquipamentos", "EquipamentoId", a[0], new JObject { ["EquipamentoId"] = a[0], ["Conectado"] = a[1], ["NomeComputador"] = c.NomeComputador, ["DataHora"] = DateTime.Now.ToString("s") });
                        break;
                    case "informarstatushamster":
                        c.HamsterConectado = (bool)a[1];
                        Substituir(c.Banco, "StatusHamsters", "NomeComputador", c.NomeComputador, new JObject { ["NomeComputador"] = c.NomeComputador, ["Tipo"] = a[0], ["Conectado"] = a[1], ["DataHora"] = DateTime.Now.ToString("s") });
                        break;
                    case "informarstatusconexaoagente":
                        Registrar(c, "InformarStatusConexaoAgente", null, a[0], null);
                        break;
                    case "informarnotificacoeshamster":
                        Registrar(c, "InformarNotificacoesHamster", null, a[1], a[2]);
                        break;
                    case "informarpessoasequipamento":
                        {
                            var lista = E.Colecao(c.Banco, "PessoasEquipamento");
                            foreach (JObject pessoa in a[1])
                            {
                                foreach (var igual in lista.Where(x => N(x, "EquipamentoId") == (long)a[0] && Api.MesmaPessoa(P(x, "Pessoa"), pessoa)).ToList()) igual.Remove();
                                lista.Add(new JObject { ["EquipamentoId"] = a[0], ["Pessoa"] = pessoa, ["DataHora"] = DateTime.Now.ToString("s") });
                            }
                            break;
                        }
                    case "informardigitalcapturada":
                        E.Colecao(c.Banco, "DigitaisCapturadas").Add(new JObject { ["NomeComputador"] = c.NomeComputador, ["Biometria"] = a[0], ["DataHora"] = DateTime.Now.ToString("s") });
                        break;
                    case "informarconfiguracoesadicionais":
                        Substituir(c.Banco, "ConfiguracoesAdicionais", "EquipamentoId", a[0], new JObject { ["EquipamentoId"] = a[0], ["Lista"] = a[1], ["DataHora"] = DateTime.Now.ToString("s") });
                        break;
                    case "exportararquivodebatidas":
                        {
                            // (arquivo, nomeComputador, caminho, equipamentoId, tarefa) → the named agent's ImportarArquivoEmOutroAgente(arquivo, caminho, equipamentoId, tarefa).
                            var destino = agentes.LastOrDefault(x => string.Equals(x.NomeComputador, (string)a[1], StringComparison.OrdinalIgnoreCase));
                            if (destino == null) return $"O computador {a[1]} não está conectado ao gateway.";
                            Chamar(destino, "ImportarArquivoEmOutroAgente", a[0], a[2], a[3], a[4]);
                            return null;
                        }
                    default:
                        return $"Método '{metodo}' não encontrado no hub.";
                }
                E.SalvarBanco(c.Banco);
            }
            return null;
        }

        /// <summary>Queues a server→client invocation; the client's next poll carries it.</summary>
        private static void Chamar(Conexao c, string metodo, params JToken[] args)
        {
            c.Seq++;
            c.Fila.Add(new KeyValuePair<long, JObject>(c.Seq, new JObject { ["H"] = c.NomeHub, ["M"] = metodo, ["A"] = new JArray(args.Select(x => x?.DeepClone() ?? JValue.CreateNull())) }));
            Monitor.PulseAll(Sync);
        }

        private static void Remover(Conexao c)
        {
            if (c.Removida) return;
            c.Removida = true;
            Conexoes.Remove(c.Id);
            Monitor.PulseAll(Sync);
            if (c.TipoCliente == 2 && c.Autorizada)
                lock (E.Sync)
                {
                    Registrar(c, "AgenteDesconectado", null, null, null);
                    E.SalvarBanco(c.Banco);
                }
        }

        private static void Registrar(Conexao c, string evento, long? equipamentoId, JToken tarefa, JToken mensagem) =>
            E.Colecao(c.Banco, "LogComunicacao").Add(new JObject
            {
                ["DataHora"] = DateTime.Now.ToString("s"),
                ["NomeComputador"] = c.NomeComputador,
                ["Evento"] = evento,
                ["EquipamentoId"] = equipamentoId,
                ["Tarefa"] = tarefa,
                ["Mensagem"] = mensagem,
            });

        private static void Substituir(string banco, string colecao, string chave, JToken valor, JObject novo)
        {
            var lista = E.Colecao(banco, colecao);
            foreach (var velho in lista.Where(x => S(x, chave) == valor?.ToString()).ToList()) velho.Remove();
            lista.Add(novo);
        }
    }
}
