// Stand-in for the Ponto4 web service: Toolbar, IntegracaoExterna/…, Backups/… and Versao on 127.0.0.1, state kept as JSON files.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace PontoWeb
{
    /// <summary>
    /// PontoWeb.exe [--porta 8093] [--dados DIR] [--autenticador URL] (or PONTOWEB_PORTA,
    /// PONTOWEB_DADOS, PONTOWEB_AUTENTICADOR). Bearer tokens are checked with the token service's
    /// /ReinvidicacoesToken (default http://127.0.0.1:8090): its list of valid databases decides
    /// what a user may reach. DIR/&lt;database&gt;.json keeps what each database received, per route;
    /// DIR/versao.json is the version answer and DIR/downloads/ the files it names.
    /// </summary>
    public static class Program
    {
        private static readonly object Sync = new object();
        private static string _pasta;
        private static string _autenticador;

        public static void Main(string[] args)
        {
            string Opcao(string nome, string ambiente, string padrao)
            {
                var i = Array.IndexOf(args, "--" + nome);
                if (i >= 0 && i + 1 < args.Length) return args[i + 1];
                return Environment.GetEnvironmentVariable(ambiente) ?? padrao;
            }

            var porta = int.Parse(Opcao("porta", "PONTOWEB_PORTA", "8093"));
            _pasta = Path.GetFullPath(Opcao("dados", "PONTOWEB_DADOS", "pontoweb-dados"));
            _autenticador = Opcao("autenticador", "PONTOWEB_AUTENTICADOR", "http://127.0.0.1:8090").TrimEnd('/');
            Directory.CreateDirectory(Path.Combine(_pasta, "downloads"));

            var listener = new HttpListener();
            listener.Prefixes.Add($"http://127.0.0.1:{porta}/");
            listener.Start();
            Console.WriteLine($"PontoWeb em http://127.0.0.1:{porta}/ (dados em {_pasta})");
            while (true)
            {
                var ctx = listener.GetContext();
                new Thread(() => Atender(ctx)) { IsBackground = true }.Start();
            }
        }

        private static void Atender(HttpListenerContext ctx)
        {
            try
            {
                var seg = ctx.Request.Url.AbsolutePath.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries);
                var rota = string.Join("/", seg).ToLowerInvariant();
                var metodo = ctx.Request.HttpMethod;
                string corpo;
                using (var leitor = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) corpo = leitor.ReadToEnd();

                if (metodo == "GET" && rota == "versao")
                {
                    var arquivo = Path.Combine(_pasta, "versao.json");
                    Responder(ctx, File.Exists(arquivo) ? 200 : 404, File.Exists(arquivo) ? JToken.Parse(File.ReadAllText(arquivo)) : null);
                    return;
                }
                if (metodo == "GET" && seg.Length == 2 && rota.StartsWith("download/"))
                {
                    var arquivo = Path.Combine(_pasta, "downloads", Path.GetFileName(seg[1]));
                    if (!File.Exists(arquivo)) { Responder(ctx, 404, null); return; }
                    var bytes = File.ReadAllBytes(arquivo);
                    ctx.Response.ContentType = "application/octet-stream";
                    ctx.Response.ContentLength64 = bytes.Length;
                    ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
                    ctx.Response.Close();
                    return;
                }

                var autorizacao = ctx.Request.Headers["Authorization"] ?? "";
                var reivindicacoes = autorizacao.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase) ? Reivindicacoes(autorizacao.Substring(7).Trim()) : null;
                if (reivindicacoes == null)
                {
                    Responder(ctx, 401, new JObject { ["Message"] = "Authorization has been denied for this request." });
                    return;
                }
                var bancos = (reivindicacoes["bancos"] as JArray ?? new JArray()).Select(b => (string)b).ToList();

                if (metodo == "GET" && rota == "toolbar")
                {
                    // A user whose databases have all expired is refused like an expired login.
                    if (bancos.Count == 0) { Responder(ctx, 401, new JObject { ["Message"] = "Validade expirada." }); return; }
                    Responder(ctx, 200, new JObject
                    {
                        ["nome"] = reivindicacoes["nome"],
                        ["email"] = reivindicacoes["email"],
                        ["revendaId"] = 0,
                        ["listaBancos"] = new JArray(bancos.Select(b => new JObject { ["identificador"] = b, ["nome"] = null, ["diasRestantesValidade"] = null })),
                        ["limitePessoasBanco"] = null,
                    });
                    return;
                }

                var banco = bancos.FirstOrDefault(b => string.Equals(b, ctx.Request.Headers["galneliabancoselecionado"], StringComparison.OrdinalIgnoreCase));
                if (banco == null)
                {
                    Responder(ctx, 401, new JObject { ["Message"] = "Banco de dados não selecionado ou com a validade expirada." });
                    return;
                }

                lock (Sync)
                {
                    var estado = Ler(banco);
                    if (seg.Length >= 2 && seg[0].Equals("Backups", StringComparison.OrdinalIgnoreCase))
                        Backups(ctx, banco, estado, metodo, seg[1].ToLowerInvariant());
                    else if (seg.Length >= 2 && seg[0].Equals("IntegracaoExterna", StringComparison.OrdinalIgnoreCase))
                        Integracao(ctx, banco, estado, metodo, seg.Skip(1).ToArray(), corpo);
                    else
                        Responder(ctx, 404, null);
                }
            }
            catch (Exception ex)
            {
                Console.WriteLine("Erro: " + ex);
                try { Responder(ctx, 500, new JObject { ["Message"] = ex.Message }); } catch { }
            }
        }

        /// <summary>POST PontoOff copies the database's current state as a restore point; StatusUltimo answers the last one's status (0 running, 1 done, 2 done with errors).</summary>
        private static void Backups(HttpListenerContext ctx, string banco, JObject estado, string metodo, string acao)
        {
            var lista = Colecao(estado, "Backups");
            if (metodo == "POST" && acao == "pontooff")
            {
                var numero = lista.Count + 1;
                var copia = (JObject)estado.DeepClone();
                copia.Remove("Backups");
                var status = 1;
                try { File.WriteAllText(Path.Combine(_pasta, $"{banco}.backup{numero}.json"), copia.ToString(Formatting.Indented)); }
                catch (IOException) { status = 2; }
                var backup = new JObject { ["Numero"] = numero, ["Data"] = DateTime.Now.ToString("s"), ["Status"] = status };
                lista.Add(backup);
                Salvar(banco, estado);
                Responder(ctx, 200, backup);
            }
            else if (metodo == "GET" && acao == "statusultimo")
                Responder(ctx, lista.Count == 0 ? 404 : 200, lista.Count == 0 ? null : lista.Last()["Status"]);
            else
                Responder(ctx, 404, null);
        }

        private static void Integracao(HttpListenerContext ctx, string banco, JObject estado, string metodo, string[] seg, string corpo)
        {
            var nome = seg.Length > 0 ? seg[0] : "";
            var lote = seg.Length > 1 && seg[1].Equals("Varias", StringComparison.OrdinalIgnoreCase);
            if (metodo == "GET")
            {
                Responder(ctx, 200, Colecao(estado, nome));
                return;
            }
            if (metodo != "POST") { Responder(ctx, 404, null); return; }

            if (nome.Equals("GravarLogsIniciarBkp", StringComparison.OrdinalIgnoreCase))
            {
                Colecao(estado, nome).Add(new JObject { ["Data"] = DateTime.Now.ToString("s") });
                Salvar(banco, estado);
                Responder(ctx, 200, null);
                return;
            }

            var dados = string.IsNullOrWhiteSpace(corpo) ? new JObject() : JToken.Parse(corpo);
            if (lote)
            {
                // A batch is taken whole or refused whole; the refusal lists each row (1-based) with its errors.
                var itens = dados as JArray ?? new JArray();
                var erros = new JArray();
                for (int i = 0; i < itens.Count; i++)
                {
                    var problemas = Validar(nome, (JObject)itens[i], estado);
                    if (problemas.Count > 0)
                        erros.Add(new JObject
                        {
                            ["id"] = i + 1,
                            ["linha"] = i + 1,
                            ["erros"] = new JArray(problemas.Select(p => p.Value)),
                            ["informacoes"] = new JArray(Informacoes(nome, (JObject)itens[i])),
                        });
                }
                if (erros.Count > 0) { Responder(ctx, 400, erros); return; }
                foreach (JObject item in itens) Guardar(estado, nome, item);
                Salvar(banco, estado);
                Responder(ctx, 200, null);
                return;
            }

            // A list (the layouts) is kept as one entry.
            var registro = dados as JObject ?? new JObject { ["itens"] = dados };
            var falhas = Validar(nome, registro, estado);
            if (falhas.Count > 0)
            {
                Responder(ctx, 400, CorpoErro(nome, falhas));
                return;
            }
            Guardar(estado, nome, registro);
            Salvar(banco, estado);
            Responder(ctx, 200, null);
        }

        /// <summary>The refusal body each route answers: schedules per part, settings as Propriedade/Mensagem, the rest as Property/Message.</summary>
        private static JToken CorpoErro(string rota, List<KeyValuePair<string, string>> falhas)
        {
            if (rota.Equals("Horarios", StringComparison.OrdinalIgnoreCase))
                return new JObject { ["erros"] = new JArray(falhas.Select(f => new JObject { ["property"] = f.Key, ["message"] = f.Value })) };
            if (rota.Equals("Configuracoes", StringComparison.OrdinalIgnoreCase) || rota.Equals("OpcoesCartaoPonto", StringComparison.OrdinalIgnoreCase))
                return new JArray(falhas.Select(f => new JObject { ["propriedade"] = f.Key, ["mensagem"] = f.Value }));
            return new JArray(falhas.Select(f => new JObject { ["property"] = f.Key, ["message"] = f.Value }));
        }

        /// <summary>
        /// The rules the service checks: required names, and references to what it already holds
        /// (an employee's company and schedule, a punch's employee).
        /// </summary>
        private static List<KeyValuePair<string, string>> Validar(string rota, JObject item, JObject estado)
        {
            var falhas = new List<KeyValuePair<string, string>>();
            void Obrigatorio(string campo, string nome)
            {
                if (string.IsNullOrWhiteSpace((string)item[campo])) falhas.Add(new KeyValuePair<string, string>(nome, $"O campo {nome} é obrigatório."));
            }
            bool Existe(string colecao, string campo, string valor) =>
                Colecao(estado, colecao).OfType<JObject>().Any(x => string.Equals((string)x[campo], valor, StringComparison.OrdinalIgnoreCase));

            switch (rota.ToLowerInvariant())
            {
                case "empresas":
                    Obrigatorio("nome", "Nome");
                    Obrigatorio("documento", "Documento");
                    break;
                case "horarios":
                    Obrigatorio("descricao", "Descricao");
                    if ((int?)item["numero"] <= 0) falhas.Add(new KeyValuePair<string, string>("Numero", "O número do horário deve ser maior que zero."));
                    break;
                case "funcionarios":
                    Obrigatorio("nome", "Nome");
                    if (!Existe("Empresas", "documento", (string)item["empresaCnpjCpf"]))
                        falhas.Add(new KeyValuePair<string, string>("EmpresaCnpjCpf", $"Empresa {(string)item["empresaCnpjCpf"]} não cadastrada."));
                    if (!Colecao(estado, "Horarios").OfType<JObject>().Any(h => (int?)h["numero"] == (int?)item["horarioNumero"]))
                        falhas.Add(new KeyValuePair<string, string>("HorarioNumero", $"Horário {(int?)item["horarioNumero"]} não cadastrado."));
                    break;
                case "batidas":
                    if (!Existe("Funcionarios", "numeroPis", (string)item["funcionarioNPis"]))
                        falhas.Add(new KeyValuePair<string, string>("FuncionarioNPis", $"Funcionário com PIS {(string)item["funcionarioNPis"]} não cadastrado."));
                    break;
                case "fontedados":
                    if (!string.IsNullOrEmpty((string)item["funcionarioPis"]) && !Existe("Funcionarios", "numeroPis", (string)item["funcionarioPis"]))
                        falhas.Add(new KeyValuePair<string, string>("FuncionarioPis", $"Funcionário com PIS {(string)item["funcionarioPis"]} não cadastrado."));
                    break;
                case "configuracoes":
                case "opcoescartaoponto":
                    Obrigatorio("chave", "Chave");
                    break;
                case "departamentos":
                case "funcoes":
                case "motivosdemissao":
                case "cidades":
                case "centrodecustos":
                case "eventos":
                case "equipamentos":
                    Obrigatorio("descricao", "Descricao");
                    break;
            }
            return falhas;
        }

        private static IEnumerable<string> Informacoes(string rota, JObject item) =>
            rota.Equals("Batidas", StringComparison.OrdinalIgnoreCase)
                ? new[] { "PIS: " + (string)item["funcionarioNPis"], "Data: " + (string)item["data"] }
                : new[] { "PIS: " + (string)item["funcionarioPis"], "Data: " + (string)item["data"], "Hora: " + (string)item["hora"] };

        /// <summary>What identifies a record on each route: a second post of the same key replaces the first; routes without a key keep every post.</summary>
        private static readonly Dictionary<string, string[]> Chaves = new Dictionary<string, string[]>(StringComparer.OrdinalIgnoreCase)
        {
            ["Empresas"] = new[] { "documento" },
            ["Horarios"] = new[] { "numero", "tipo" },
            ["Funcionarios"] = new[] { "numeroPis", "numeroFolha" },
            ["Departamentos"] = new[] { "descricao" },
            ["Funcoes"] = new[] { "descricao" },
            ["Filtros1"] = new[] { "descricao" },
            ["Filtros2"] = new[] { "descricao" },
            ["MotivosDemissao"] = new[] { "descricao" },
            ["Cidades"] = new[] { "descricao" },
            ["CentroDeCustos"] = new[] { "descricao" },
            ["Equipamentos"] = new[] { "descricao" },
            ["ConfiguracaoEquipamento"] = new[] { "equipamentoDescricao" },
            ["Justificativas"] = new[] { "nomeAbreviado" },
            ["Eventos"] = new[] { "codigo" },
            ["Configuracoes"] = new[] { "chave" },
            ["OpcoesCartaoPonto"] = new[] { "chave" },
        };

        private static void Guardar(JObject estado, string rota, JObject item)
        {
            var lista = Colecao(estado, rota);
            if (Chaves.TryGetValue(rota, out var campos))
            {
                string Chave(JObject x) => string.Join("|", campos.Select(c => ((string)x[c] ?? "").ToUpperInvariant()));
                var existente = lista.OfType<JObject>().FirstOrDefault(x => Chave(x) == Chave(item));
                if (existente != null) existente.Replace(item);
                else lista.Add(item);
            }
            else
                lista.Add(item);
        }

        private static JArray Colecao(JObject estado, string nome)
        {
            var propriedade = estado.Properties().FirstOrDefault(p => p.Name.Equals(nome, StringComparison.OrdinalIgnoreCase));
            if (propriedade?.Value is JArray lista) return lista;
            lista = new JArray();
            estado[nome] = lista;
            return lista;
        }

        private static JObject Ler(string banco)
        {
            var arquivo = Path.Combine(_pasta, banco + ".json");
            return File.Exists(arquivo) ? JObject.Parse(File.ReadAllText(arquivo)) : new JObject();
        }

        private static void Salvar(string banco, JObject estado) =>
            File.WriteAllText(Path.Combine(_pasta, banco + ".json"), estado.ToString(Formatting.Indented));

        /// <summary>The token's claims from the token service, or null when it refuses the token.</summary>
        private static JObject Reivindicacoes(string token)
        {
            var requisicao = (HttpWebRequest)WebRequest.Create(_autenticador + "/ReinvidicacoesToken");
            requisicao.Method = "POST";
            requisicao.ContentType = "application/x-www-form-urlencoded";
            var corpo = Encoding.UTF8.GetBytes("AccessToken=" + WebUtility.UrlEncode(token));
            using (var s = requisicao.GetRequestStream()) s.Write(corpo, 0, corpo.Length);
            try
            {
                using (var resposta = (HttpWebResponse)requisicao.GetResponse())
                using (var leitor = new StreamReader(resposta.GetResponseStream()))
                    return JObject.Parse(leitor.ReadToEnd());
            }
            catch (WebException ex) when (ex.Response is HttpWebResponse r && (int)r.StatusCode == 400)
            {
                r.Close();
                return null;
            }
        }

        private static void Responder(HttpListenerContext ctx, int status, JToken conteudo)
        {
            ctx.Response.StatusCode = status;
            if (conteudo != null)
            {
                var bytes = Encoding.UTF8.GetBytes(conteudo.ToString(Formatting.None));
                ctx.Response.ContentType = "application/json; charset=utf-8";
                ctx.Response.ContentLength64 = bytes.Length;
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            }
            else
                ctx.Response.ContentLength64 = 0;
            ctx.Response.Close();
            Console.WriteLine($"{DateTime.Now:HH:mm:ss} {ctx.Request.HttpMethod} {ctx.Request.Url.AbsolutePath} {status}");
        }
    }
}
