// Stand-in for the gateway's REST API under /api/: the controllers and routes that 033, 035 and 037 call, answered from the stored state.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using Newtonsoft.Json.Linq;
using static Gateway.Estado;

namespace Gateway
{
    public static class Api
    {
        private static Estado E => Program.Estado;

        /// <summary>
        /// Every route but versao needs "Authorization: Bearer" with a live token (else 401); every
        /// route but versao and Toolbar needs the "banco-selecionado" cookie naming one of the user's
        /// valid databases (else 403).
        /// </summary>
        public static void Atender(HttpListenerContext ctx, string[] segmentos, NameValueCollection q, string corpo)
        {
            var metodo = ctx.Request.HttpMethod;
            var rota = string.Join("/", segmentos.Select(s => s.ToLowerInvariant()));
            if (metodo == "GET" && rota == "versao")
            {
                lock (E.Sync)
                {
                    var v = E.Geral["Versao"];
                    Program.Responder(ctx, 200, new JObject { ["versaoAtual"] = S(v, "VersaoAtual"), ["versaoNaoPermitida"] = S(v, "VersaoNaoPermitida") });
                }
                return;
            }

            var autorizacao = ctx.Request.Headers["Authorization"] ?? "";
            var usuario = autorizacao.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase) ? Autenticacao.UsuarioDoToken(autorizacao.Substring(7).Trim()) : null;
            if (usuario == null)
            {
                Program.Responder(ctx, 401, new JObject { ["Message"] = "Authorization has been denied for this request." });
                return;
            }
            var cookie = LerCookie(ctx.Request.Headers["Cookie"], "banco-selecionado");

            lock (E.Sync)
            {
                var validos = Autenticacao.BancosValidos(usuario);
                var banco = validos.FirstOrDefault(b => string.Equals(S(b, "Identificador"), cookie, StringComparison.OrdinalIgnoreCase));
                if (metodo == "GET" && rota == "toolbar")
                {
                    var dias = banco == null ? (int?)null : Autenticacao.DiasRestantes(banco);
                    Program.Responder(ctx, 200, new JObject
                    {
                        ["nome"] = S(usuario, "Nome"),
                        ["foto"] = S(usuario, "Foto"),
                        ["email"] = S(usuario, "Email"),
                        ["listaBancos"] = new JObject(validos.Select(b => new JProperty(S(b, "Identificador"), S(b, "Nome")))),
                        ["diasRestantesValidadeBanco"] = dias == int.MaxValue ? null : dias,
                    });
                    return;
                }
                if (banco == null)
                {
                    Program.Responder(ctx, 403, new JObject { ["Message"] = "Banco de dados não selecionado ou com a validade expirada." });
                    return;
                }
                var corpoJson = string.IsNullOrWhiteSpace(corpo) ? null : Ler(corpo);
                var resposta = Rotear(S(banco, "Identificador"), metodo, rota, segmentos, q, corpoJson, out var status);
                Program.Responder(ctx, status, resposta);
            }
        }

        private static JToken Rotear(string banco, string metodo, string rota, string[] seg, NameValueCollection q, JToken corpo, out int status)
        {
            status = 200;
            JArray Col(string nome) => E.Colecao(banco, nome);
            long Id(int i) => long.TryParse(seg.ElementAtOrDefault(i), out var n) ? n : 0;
            long Q(string nome) => long.TryParse(q[nome], out var n) ? n : 0;
            var lista = corpo as JArray ?? (corpo is JObject ? new JArray(corpo) : new JArray());
            var s0 = seg.Length > 0 ? seg[0].ToLowerInvariant() : "";
            var s1 = seg.Length > 1 ? seg[1].ToLowerInvariant() : "";
            var numerico1 = seg.Length == 2 && long.TryParse(seg[1], out _);

            switch (metodo + " " + s0)
            {
                // ---- Equipamentos (037, 035, 033)
                case "GET equipamentos" when seg.Length == 1:
                    return new JArray(Col("Equipamentos").OfType<JObject>().Select(e => new JObject
                    {
                        ["id"] = N(e, "Id"),
                        ["marcaModelo"] = MarcaModelo(e),
                        ["tipo"] = N(e, "Tipo"),
                        ["descricao"] = S(e, "Descricao"),
                        ["ip"] = S(e, "Ip"),
                        ["nomeComputador"] = S(e, "NomeComputador"),
                        ["tipoDeComunicacao"] = N(e, "TipoDeComunicacao"),
                        ["desativarEnvioAutomatico"] = B(e, "DesativarEnvioAutomatico"),
                    }));
                case "GET equipamentos" when s1 == "obterdadosequipamento":
                    {
                        var e = PorId(Col("Equipamentos"), Id(2));
                        if (e == null) break;
                        var dados = (JObject)e.DeepClone();
                        if (q["enviarConfiguracao"] != "1") Definir(dados, "Configuracao", null);
                        return dados;
                    }
                case "GET equipamentos" when s1 == "verificarconfiguracoesmodeloequipamento":
                    {
                        var e = PorId(Col("Equipamentos"), Q("id"));
                        if (e == null) break;
                        return new JObject
                        {
                            ["ehRep"] = Catalogo("EhEquipamentoREP", e) ?? B(e, "EhRep"),
                            ["obrigaCpf"] = Catalogo("EhEquipamentoUsaCPF", e) ?? B(e, "ObrigaCpf"),
                        };
                    }
                case "PUT equipamentos" when numerico1:
                    {
                        var e = PorId(Col("Equipamentos"), Id(1));
                        if (e == null || !(corpo is JObject novo)) break;
                        Mesclar(e, SemCampos(novo, "Id"));
                        return Salvo(banco, out status);
                    }

                // ---- Empregador (033 by device id; 035 posts one)
                case "GET empregador" when numerico1:
                    {
                        var emp = Col("Empregadores").FirstOrDefault(x => N(x, "EquipamentoId") == Id(1));
                        if (emp == null) break;
                        return emp;
                    }
                case "PUT empregador" when numerico1:
                case "POST empregador" when seg.Length == 1:
                    {
                        if (!(corpo is JObject novo)) break;
                        var equipamentoId = metodo == "PUT" ? Id(1) : N(novo, "EquipamentoId");
                        if (PorId(Col("Equipamentos"), equipamentoId) == null) break;
                        var emp = Col("Empregadores").OfType<JObject>().FirstOrDefault(x => N(x, "EquipamentoId") == equipamentoId);
                        if (emp == null) Col("Empregadores").Add(emp = new JObject());
                        Mesclar(emp, novo);
                        Definir(emp, "EquipamentoId", equipamentoId);
                        return Salvo(banco, out status);
                    }

                // ---- Horarios, Niveis
                case "GET horarios" when s1 == "obterlistahorariositens":
                    return Col("Horarios");
                case "POST horarios" when s1 == "salvarhorarios":
                    foreach (JObject h in lista)
                    {
                        var existente = PorId(Col("Horarios"), N(h, "Id"));
                        if (existente != null) Mesclar(existente, h); else Col("Horarios").Add(h);
                    }
                    return Salvo(banco, out status);
                case "GET niveis" when s1 == "obterlistaniveisitens":
                    return Col("Niveis");

                // ---- Pessoas
                case "GET pessoas" when seg.Length == 1:
                    return new JArray(Col("Pessoas").OfType<JObject>()
                        .Where(p => !B(p, "Excluido"))
                        .Where(p => q["naoEnviarEstadoBloqueado"] != "1" || N(p, "Estado") != 0)
                        .Where(p => q["somenteVerificarBiometriaDesmarcado"] != "1" || !B(p, "VerificarBiometria"))
                        .Select(p => ComBiometrias(banco, p)));
                case "GET pessoas" when s1 == "obterlistapessoasidentificadores":
                    {
                        var ids = (q.GetValues("id") ?? new string[0]).ToList();
                        return new JArray(Col("Pessoas").OfType<JObject>().Where(p => ids.Contains(N(p, "Id").ToString())).Select(p => ComBiometrias(banco, p)));
                    }
                case "GET pessoas" when s1 == "obterlistapessoasporpis" || s1 == "obterlistapessoasporcpf" || s1 == "obterlistapessoasporidentificador":
                    {
                        var campo = s1.EndsWith("pis") ? "Pis" : s1.EndsWith("cpf") ? "Cpf" : "NumeroIdentificador";
                        var numeros = (q.GetValues("n") ?? new string[0]).Select(Normalizar).ToList();
                        return new JArray(Col("Pessoas").OfType<JObject>().Where(p => numeros.Contains(Normalizar(S(p, campo)))).Select(p => ComBiometrias(banco, p)));
                    }
                case "POST pessoas" when s1 == "salvarpessoas":
                    {
                        // People read from a device: matched by PIS, CPF or identifier; manterEstadoBanco keeps the stored Estado.
                        var manterEstado = (q["manterEstadoBanco"] ?? "").Equals("true", StringComparison.OrdinalIgnoreCase);
                        foreach (JObject p in lista)
                        {
                            var salvo = Col("Pessoas").OfType<JObject>().FirstOrDefault(x => MesmaPessoa(x, p));
                            if (salvo == null)
                            {
                                Col("Pessoas").Add(salvo = SemCampos(p, "Biometrias"));
                                Definir(salvo, "Id", ProximoId(Col("Pessoas")));
                            }
                            else
                            {
                                Mesclar(salvo, manterEstado ? SemCampos(p, "Id", "Biometrias", "Estado") : SemCampos(p, "Id", "Biometrias"));
                            }
                            foreach (JObject bio in P(p, "Biometrias") as JArray ?? new JArray())
                            {
                                Definir(bio, "PessoaId", N(salvo, "Id"));
                                SalvarBiometria(banco, bio);
                            }
                        }
                        return Salvo(banco, out status);
                    }
                case "POST pessoas" when s1 == "atualizarpessoaenvio":
                    foreach (JObject envio in lista)
                    {
                        foreach (var velho in Col("PessoasEnvio").Where(x => N(x, "EquipamentoId") == N(envio, "EquipamentoId") && N(x, "PessoaId") == N(envio, "PessoaId")).ToList())
                            velho.Remove();
                        Col("PessoasEnvio").Add(envio);
                    }
                    return Salvo(banco, out status);
                case "POST pessoas" when seg.Length == 1:
                    return SalvarPessoasVisualizador(banco, lista, q["equipamentoId"], out status);
                case "DELETE pessoas" when seg.Length == 2:
                    {
                        var chave = Normalizar(WebUtility.UrlDecode(seg[1]));
                        var p = Col("Pessoas").OfType<JObject>().FirstOrDefault(x => !B(x, "Excluido") &&
                            new[] { "Pis", "Cpf", "NumeroIdentificador" }.Any(c => Normalizar(S(x, c)) == chave && chave != ""));
                        if (p == null) break;
                        Definir(p, "Excluido", true);
                        CriarEnviosAutomaticos(banco, p, q["equipamentoId"]);
                        return Salvo(banco, out status);
                    }

                // ---- PessoasBiometrias
                case "POST pessoasbiometrias" when s1 == "salvarlistabiometrias":
                    foreach (JObject bio in lista) SalvarBiometria(banco, bio);
                    return Salvo(banco, out status);
                case "DELETE pessoasbiometrias" when s1 == "apagardigitaispessoa":
                    {
                        var ids = (P(corpo, "ListaPessoasIds") as JArray ?? new JArray()).Select(x => (long)x).ToList();
                        foreach (var bio in Col("Biometrias").Where(x => ids.Contains(N(x, "PessoaId")) && N(x, "Tipo") == N(corpo, "Tipo")).ToList())
                            bio.Remove();
                        return Salvo(banco, out status);
                    }

                // ---- EnvioAutomatico (queued by the viewer's people changes; 033 sends them and reports them done)
                case "GET envioautomatico" when s1 == "listarenviosautomaticos":
                    return new JArray(Col("EnviosAutomaticos").Where(x => N(x, "EquipamentoId") == Id(2)));
                case "GET envioautomatico" when s1 == "verificarexisteenvioautomatico":
                    return Col("EnviosAutomaticos").Any(x => N(x, "EquipamentoId") == Q("id"));
                case "POST envioautomatico" when seg.Length == 1:
                    {
                        var ids = lista.Select(x => (long)x).ToList();
                        foreach (var envio in Col("EnviosAutomaticos").Where(x => ids.Contains(N(x, "Id"))).ToList()) envio.Remove();
                        return Salvo(banco, out status);
                    }
                case "DELETE envioautomatico" when numerico1:
                    foreach (var envio in Col("EnviosAutomaticos").Where(x => N(x, "EquipamentoId") == Id(1)).ToList()) envio.Remove();
                    return Salvo(banco, out status);

                // ---- AgendamentoComunicacao
                case "GET agendamentocomunicacao" when s1 == "obterlistaagendamentoscomunicacaocorrente":
                    {
                        var data = DateTime.TryParseExact(q["data"], "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out var d) ? d : DateTime.Today;
                        return new JArray(Col("Agendamentos").Where(x => !DateTime.TryParse(S(x, "DataInicio"), CultureInfo.InvariantCulture, DateTimeStyles.None, out var inicio) || inicio.Date <= data));
                    }
                case "PUT agendamentocomunicacao" when s1 == "salvarultimaexecucao":
                    {
                        var agendamento = PorId(Col("Agendamentos"), Id(2));
                        if (agendamento == null || !(corpo is JObject execucao)) break;
                        if (!(P(agendamento, "Equipamentos") is JArray equipamentos)) Definir(agendamento, "Equipamentos", equipamentos = new JArray());
                        var item = PorId(equipamentos, N(execucao, "Id"));
                        if (item == null) equipamentos.Add(item = new JObject { ["Id"] = N(execucao, "Id") });
                        Definir(item, "UltimaExecucao", P(execucao, "UltimaExecucao"));
                        return Salvo(banco, out status);
                    }

                // ---- ConfiguracoesExportacaoArquivo: none stored is a null answer, which 033 reads as "no export".
                case "GET configuracoesexportacaoarquivo" when numerico1:
                    return Col("ConfiguracoesExportacaoArquivo").FirstOrDefault(x => N(x, "EquipamentoId") == Id(1)) ?? JValue.CreateNull();

                // ---- Registros: 033 posts what it read from a device; 035 pages through them after registroId.
                case "POST registros" when seg.Length == 1:
                    foreach (JObject r in lista)
                    {
                        var equipamentoId = N(r, "EquipamentoId");
                        var nsr = N(r, "Nsr");
                        if (nsr > 0 && Col("Registros").Any(x => N(x, "EquipamentoId") == equipamentoId && N(x, "Nsr") == nsr)) continue;
                        var novo = SemCampos(r, "Id");
                        novo.AddFirst(new JProperty("Id", ProximoId(Col("Registros"))));
                        Col("Registros").Add(novo);
                    }
                    return Salvo(banco, out status);
                case "GET registros" when seg.Length == 1:
                    {
                        var quantidade = Math.Max(1, (int)Q("quantidade"));
                        var restantes = Col("Registros").Where(x => N(x, "EquipamentoId") == Q("equipamentoId") && N(x, "Id") > Q("registroId")).OrderBy(x => N(x, "Id")).ToList();
                        var pagina = restantes.Take(quantidade).ToList();
                        return new JObject
                        {
                            ["registros"] = new JArray(pagina.Select(r => new JObject
                            {
                                ["id"] = N(r, "Id"),
                                ["nsr"] = S(r, "Nsr"),
                                ["dataHora"] = P(r, "DataHora"),
                                ["matricula"] = S(r, "Matricula"),
                                ["pis"] = S(r, "PIS"),
                                ["cpf"] = S(r, "CPF"),
                                ["equipamentoId"] = N(r, "EquipamentoId"),
                            })),
                            ["idProximosRegistros"] = restantes.Count > quantidade ? N(pagina.Last(), "Id") : (long?)null,
                        };
                    }
            }
            status = 404;
            return new JObject { ["Message"] = "Recurso não encontrado." };
        }

        /// <summary>
        /// 035's people as its Funcionario model (Acao 2 = exclusion). Each change is queued as an
        /// automatic send for the devices (only ?equipamentoId= when given). A person without a name or
        /// without PIS, CPF and identifier is refused: the answer is then 400 with one DadosErro
        /// (Propriedade, Mensagem) per refused person, the others being kept.
        /// </summary>
        private static JToken SalvarPessoasVisualizador(string banco, JArray lista, string equipamentoId, out int status)
        {
            var erros = new JArray();
            for (var i = 0; i < lista.Count; i++)
            {
                var f = (JObject)lista[i];
                var nome = S(f, "Nome");
                if (string.IsNullOrWhiteSpace(nome))
                {
                    erros.Add(new JObject { ["Propriedade"] = $"[{i}].Nome", ["Mensagem"] = $"{S(f, "NumeroIdentificador") ?? S(f, "Pis")}: o nome é obrigatório." });
                    continue;
                }
                if (new[] { "Pis", "Cpf", "NumeroIdentificador" }.All(c => Normalizar(S(f, c)) == ""))
                {
                    erros.Add(new JObject { ["Propriedade"] = $"[{i}].Pis", ["Mensagem"] = $"{nome}: informe o PIS, o CPF ou o número identificador." });
                    continue;
                }
                var salvo = E.Colecao(banco, "Pessoas").OfType<JObject>().FirstOrDefault(x => MesmaPessoa(x, f));
                if (N(f, "Acao") == 2)
                {
                    if (salvo == null)
                    {
                        erros.Add(new JObject { ["Propriedade"] = $"[{i}].Acao", ["Mensagem"] = $"{nome}: pessoa não encontrada para exclusão." });
                        continue;
                    }
                    Definir(salvo, "Excluido", true);
                }
                else
                {
                    if (salvo == null)
                    {
                        E.Colecao(banco, "Pessoas").Add(salvo = new JObject { ["Id"] = ProximoId(E.Colecao(banco, "Pessoas")) });
                    }
                    foreach (var campo in new[] { "Nome", "Pis", "Cpf", "NumeroIdentificador", "Senha", "NivelId", "NumeroProvisorio", "Estado", "Master" })
                        if (P(f, campo) != null) Definir(salvo, campo, P(f, campo));
                    Definir(salvo, "VerificarBiometria", B(f, "VerificarDigital"));
                    Definir(salvo, "Excluido", false);
                }
                CriarEnviosAutomaticos(banco, salvo, equipamentoId);
            }
            E.SalvarBanco(banco);
            status = erros.Count > 0 ? 400 : 204;
            return erros.Count > 0 ? erros : null;
        }

        private static void CriarEnviosAutomaticos(string banco, JObject pessoa, string equipamentoId)
        {
            var envios = E.Colecao(banco, "EnviosAutomaticos");
            foreach (var e in E.Colecao(banco, "Equipamentos").Where(x => !B(x, "DesativarEnvioAutomatico") && (equipamentoId == null || S(x, "Id") == equipamentoId)))
            {
                envios.Add(new JObject
                {
                    ["Id"] = ProximoId(envios),
                    ["EquipamentoId"] = N(e, "Id"),
                    ["Tipo"] = 0,
                    ["Excluido"] = B(pessoa, "Excluido"),
                    ["ChaveAnterior"] = null,
                    ["Pessoa"] = ComBiometrias(banco, pessoa),
                    ["Horario"] = null,
                });
            }
        }

        /// <summary>A template replaces the person's one of the same type and finger; without a finger, the one of the same code.</summary>
        private static void SalvarBiometria(string banco, JObject bio)
        {
            var lista = E.Colecao(banco, "Biometrias");
            var chave = string.IsNullOrEmpty(S(bio, "Dedo")) ? "TemplateCodigo" : "Dedo";
            foreach (var igual in lista.Where(x => N(x, "PessoaId") == N(bio, "PessoaId") && N(x, "Tipo") == N(bio, "Tipo") && S(x, "Dedo") == S(bio, "Dedo") && S(x, chave) == S(bio, chave)).ToList())
                igual.Remove();
            lista.Add(bio);
        }

        private static JObject ComBiometrias(string banco, JObject pessoa)
        {
            var copia = (JObject)pessoa.DeepClone();
            Definir(copia, "Biometrias", new JArray(E.Colecao(banco, "Biometrias").Where(b => N(b, "PessoaId") == N(pessoa, "Id"))));
            return copia;
        }

        /// <summary>Two people are the same when their PIS, CPF or identifier match (digits, leading zeros ignored).</summary>
        public static bool MesmaPessoa(JToken a, JToken b) =>
            new[] { "Pis", "Cpf", "NumeroIdentificador" }.Any(c => Normalizar(S(a, c)) != "" && Normalizar(S(a, c)) == Normalizar(S(b, c)));

        private static string Normalizar(string valor) => (valor ?? "").Trim().TrimStart('0');

        private static JObject SemCampos(JObject o, params string[] campos)
        {
            var copia = (JObject)o.DeepClone();
            foreach (var p in copia.Properties().Where(p => campos.Contains(p.Name, StringComparer.OrdinalIgnoreCase)).ToList()) p.Remove();
            return copia;
        }

        private static JToken Salvo(string banco, out int status)
        {
            E.SalvarBanco(banco);
            status = 204;
            return null;
        }

        private static string LerCookie(string cabecalho, string nome)
        {
            foreach (var parte in (cabecalho ?? "").Split(';', ','))
            {
                var i = parte.IndexOf('=');
                if (i > 0 && parte.Substring(0, i).Trim().Equals(nome, StringComparison.OrdinalIgnoreCase))
                    return WebUtility.UrlDecode(parte.Substring(i + 1).Trim().Trim('"'));
            }
            return null;
        }

        // ---- Device models: the product's own catalogue (028's EquipamentoModelo in Galnelia.Comunicacao.dll beside
        // this exe) when it is there; otherwise the device's stored MarcaModelo/EhRep/ObrigaCpf.
        private static object _catalogo;
        private static bool _catalogoProcurado;

        private static object CatalogoInstancia()
        {
            if (!_catalogoProcurado)
            {
                _catalogoProcurado = true;
                try
                {
                    var dll = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Galnelia.Comunicacao.dll");
                    if (File.Exists(dll)) _catalogo = Activator.CreateInstance(Assembly.LoadFrom(dll).GetType("Galnelia.Comunicacao.EquipamentoModelo", true));
                }
                catch (Exception ex) { Console.WriteLine("Catálogo de modelos indisponível: " + ex.Message); }
            }
            return _catalogo;
        }

        private static object ChamarCatalogo(string metodo, JObject equipamento)
        {
            var catalogo = CatalogoInstancia();
            if (catalogo == null) return null;
            try
            {
                var m = catalogo.GetType().GetMethod(metodo);
                return m.Invoke(catalogo, new[] { Enum.ToObject(m.GetParameters()[0].ParameterType, (int)N(equipamento, "Tipo")) });
            }
            catch (Exception) { return null; }
        }

        private static bool? Catalogo(string metodo, JObject equipamento) => ChamarCatalogo(metodo, equipamento) as bool?;

        private static string MarcaModelo(JObject equipamento)
        {
            var guardado = S(equipamento, "MarcaModelo");
            if (guardado != null) return guardado;
            var modelo = ChamarCatalogo("BuscarDadosEquipamento", equipamento);
            if (modelo == null) return null;
            string Campo(string nome) => modelo.GetType().GetProperty(nome)?.GetValue(modelo) as string;
            return $"{Campo("Marca")} {Campo("Modelo")}";
        }
    }
}
