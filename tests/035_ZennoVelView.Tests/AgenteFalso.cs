// Stand-in for the agent of the communication service (033; AgenteReal.cs runs the real one): a SignalR client with TipoCliente=2 on the gateway stand-in that answers the hub commands as 033's ServicoComunicacao does, its device kept in memory.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using Galnelia.Autenticacao.Client;
using Microsoft.AspNet.SignalR.Client;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace ZennoVel.View.Tests
{
    public class AgenteFalso : IDisposable
    {
        /// <summary>The hub commands received, as "Name id [args]".</summary>
        public readonly List<string> Comandos = new List<string>();
        /// <summary>The device: punches not yet collected, and what the sends left on it.</summary>
        public readonly List<JObject> Registros = new List<JObject>();
        public JToken Pessoas, Empregador;
        public int PausaMs;

        private readonly string _url;
        private string _token;
        private HubConnection _conexao;
        private IHubProxy _proxy;
        private volatile bool _cancelar;

        public AgenteFalso(string url) { _url = url; }

        public void Marcar(int equipamentoId, long nsr, DateTime dataHora, string pis) =>
            Registros.Add(JObject.FromObject(new { Nsr = nsr, DataHora = dataHora.ToString("s"), PIS = pis, EquipamentoId = equipamentoId, TipoEvento = 0 }));

        public async Task ConectarAsync(params int[] equipamentos)
        {
            _token = (await new RequisicaoToken(new RequisicaoOptions { ClientId = "1", UrlServidorAutenticacao = _url }).BuscarTokenPorSenhaAsync("demo@gateway.local", "demo123")).AccessToken;
            _conexao = new HubConnection(_url, $"Bearer={_token}&TipoCliente=2&BancoIdentificador=DEMO&Language=pt-BR&Version=1.0.0");
            _proxy = _conexao.CreateHubProxy("ComunicacaoHub");
            // 033's TipoTarefa numbers: EnviarDataHora 1, EnviarListaPessoas 2, ReceberRegistros 8, EnviarEmpregador 17.
            _proxy.On<int>("EnviarDataHora", id => Tarefa($"EnviarDataHora {id}", id, 1, () => Task.FromResult(0)));
            _proxy.On<int>("EnviarEmpregador", id => Tarefa($"EnviarEmpregador {id}", id, 17, async () => Empregador = await Rest(HttpMethod.Get, $"Empregador/{id}")));
            _proxy.On<int, bool, bool>("EnviarPessoas", (id, bloqueados, biometria) => Tarefa($"EnviarPessoas {id} {bloqueados} {biometria}", id, 2, async () =>
            {
                Pessoas = await Rest(HttpMethod.Get, $"Pessoas?naoEnviarEstadoBloqueado={(bloqueados ? 1 : 0)}&somenteVerificarBiometriaDesmarcado={(biometria ? 1 : 0)}");
                await Rest(HttpMethod.Delete, $"EnvioAutomatico/{id}");
            }));
            _proxy.On<int>("ReceberRegistros", id => Tarefa($"ReceberRegistros {id}", id, 8, () => ReceberAsync(id)));
            _proxy.On<int>("CancelarComunicacao", id => { Anotar($"CancelarComunicacao {id}"); _cancelar = true; });
            await _conexao.Start();
            await _proxy.Invoke("InformarEquipamentosControlados", new { NomeComputador = "AGENTE-TESTE", Instancia = "", VersaoServicoComunicacao = "1.0.0", BancoIdentificador = "DEMO", ListaEquipamentos = equipamentos });
        }

        private void Anotar(string comando)
        {
            lock (Comandos) Comandos.Add(comando);
            Console.WriteLine("agente: " + comando);
        }

        /// <summary>As 033: the work runs apart and its end goes to the gateway, "" or the error text.</summary>
        private void Tarefa(string comando, int id, int tarefa, Func<Task> trabalho)
        {
            Anotar(comando);
            Task.Run(async () =>
            {
                var erro = "";
                try { await trabalho(); }
                catch (Exception ex) { erro = ex.Message; }
                await _proxy.Invoke("InformarTerminoComunicacao", id, tarefa, erro);
            });
        }

        /// <summary>Reads the device's punches one by one with progress; a cancel stops it, and what was read still goes to the gateway.</summary>
        private async Task ReceberAsync(int id)
        {
            _cancelar = false;
            var lidos = Registros.Where(x => (int)x["EquipamentoId"] == id).ToList();
            var i = 0;
            for (; i < lidos.Count && !_cancelar; i++)
            {
                await _proxy.Invoke("InformarAndamentoComunicacao", id, new { Mensagem = "Recebendo registros", TipoTarefa = 8, Atual = i + 1, Total = lidos.Count, Tipo = 1 });
                await Task.Delay(PausaMs);
            }
            await Rest(HttpMethod.Post, "Registros", lidos.Take(i));
            foreach (var r in lidos.Take(i)) Registros.Remove(r);
            if (_cancelar) throw new Exception("Comunicação cancelada pelo usuário.");
        }

        private async Task<JToken> Rest(HttpMethod metodo, string caminho, object corpo = null)
        {
            using (var cliente = new HttpClient())
            {
                var pedido = new HttpRequestMessage(metodo, _url + "/api/" + caminho);
                pedido.Headers.Add("Authorization", "Bearer " + _token);
                pedido.Headers.Add("Cookie", "banco-selecionado=DEMO");
                if (corpo != null) pedido.Content = new StringContent(JsonConvert.SerializeObject(corpo), Encoding.UTF8, "application/json");
                var resposta = await cliente.SendAsync(pedido);
                var texto = await resposta.Content.ReadAsStringAsync();
                if (!resposta.IsSuccessStatusCode) throw new Exception($"{caminho}: {(int)resposta.StatusCode} {texto}");
                return texto == "" ? null : JToken.Parse(texto);
            }
        }

        public void Dispose() => _conexao?.Dispose();

        /// <summary>
        /// For a run by hand, from bin/Debug: csharp -r:035_ZennoVelView.Tests.dll -r:Microsoft.AspNet.SignalR.Client.dll -r:Newtonsoft.Json.dll
        /// -r:Galnelia.Autenticacao.Client.dll -r:System.Net.Http -e 'ZennoVel.View.Tests.AgenteFalso.Rodar("http://127.0.0.1:8090", 1500, "1;101;2025-03-10T08:00;12345678919");'
        /// (device;NSR;date/time;PIS per punch, pause in ms between punches read); answers until killed.
        /// </summary>
        public static void Rodar(string url, int pausaMs, params string[] marcacoes)
        {
            var agente = new AgenteFalso(url) { PausaMs = pausaMs };
            foreach (var m in marcacoes.Select(x => x.Split(';')))
                agente.Marcar(int.Parse(m[0]), long.Parse(m[1]), DateTime.Parse(m[2]), m[3]);
            agente.ConectarAsync(1, 2, 3).Wait();
            Console.WriteLine("agente conectado");
            System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite);
        }
    }
}
