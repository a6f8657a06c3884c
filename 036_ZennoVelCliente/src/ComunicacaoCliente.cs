using Microsoft.AspNet.SignalR.Client;
using Microsoft.AspNet.SignalR.Client.Infrastructure;
using System;
using System.Threading.Tasks;

namespace ZennoVel.Cliente
{
    /// <summary>
    /// Classe base para comunicação com o gateway
    /// </summary>
    public class ComunicacaoCliente
    {
        #region Atributos privados

        /// <summary>
        /// Informações de conexão do hub
        /// </summary>
        private HubConnection _hubConnection;

        /// <summary>
        /// Proxy para invocar metodos em outro hub (GalneliaServer)
        /// </summary>
        private IHubProxy _hubProxy;

        #endregion

        #region Eventos publicos (interface externa)

        /// <summary>
        /// Usado para informar o andamento de alguma operação de upload/download. Chamado a qualquer momento durante a conexão.
        /// </summary>
        public delegate void AndamentoComunicacaoEventHandler(MensagemComunicacao mensagem);
        public event AndamentoComunicacaoEventHandler OnAndamentoComunicacao;

        /// <summary>
        /// Informa que o upload/download que estava sendo feito foi concluido caso esteja tudo certo ou, caso sejá uma exceção caso esteja algo errado. Gerado pelo servidor
        /// </summary>
        public delegate void ComunicacaoConcluidaEventHandler(string erro);
        public event ComunicacaoConcluidaEventHandler OnTerminoComunicacao;

        /// <summary>
        /// Caso os pings do servidor estejam demorando, o monitoramento da comunicação reclama da lentitude
        /// </summary>
        public delegate void ConexaoInstavelEventHandler();
        public event ConexaoInstavelEventHandler OnConexaoInstavel;

        /// <summary>
        /// Ocorreu um erro no servidor ao processar algum metodo do hub.
        /// Por exemplo: cliente não registrado/relógio em contingência ao tentar enviar algum comando
        /// </summary>
        public delegate void ServerErrorEventHandler(string erro);
        public event ServerErrorEventHandler OnServerError;

        /// <summary>
        /// Erro na conexão com o hub do gateway
        /// </summary>
        public delegate void ConexaoErroEventHandler(Exception ex);
        public event ConexaoErroEventHandler OnConexaoErro;

        /// <summary>
        /// Conexão com o gateway foi feita com sucesso
        /// </summary>
        public delegate void HubConectadoEventHandler();
        public event HubConectadoEventHandler OnConectado;
        #endregion

        #region Propriedades publicas

        /// <summary>
        /// Caminho onde o gateway está rodando 
        /// </summary>
        public string CaminhoGateway { get; set; }

        #endregion

        #region Conexão/desconexão com o Gateway

        /// <summary>
        /// Inicializar a conexão com o gateway
        /// </summary>
        /// <param name="token">Token do equipamento para conectar com o gateway</param>
        /// <param name="banco">Banco de dados que o gateway vai usar. Pode ser null caso o banco venha no token</param>
        /// <param name="idioma">Idioma desejado de retorno de erros e mensagens. Pode ser null se as mensagens estiverem no idioma do servidor</param>
        /// <param name="hub">Nome do hub do relógio no gateway</param>
        /// <returns></returns>
        public async Task ConectarAsync(string token, string banco, string idioma, string hub)
        {
            // Builds a new connection and proxy on every call, replacing any earlier ones without
            // disposing them; a connection left from a previous call keeps its handlers and can
            // still raise events.
            InicializarHub(token, banco, idioma, hub);

            // Handlers are registered before Start so that no server message sent right after the
            // handshake is lost; the names must match the gateway's hub method names exactly.
            _hubProxy.On<MensagemComunicacao>("InformarAndamento", OnInformarAndamento);
            _hubProxy.On<string>("ComunicacaoConcluida", OnComunicacaoConcluida);
            // The server sends two arguments (type and text), so the handler takes two strings
            // even though only the text is passed on.
            _hubProxy.On<string, string>("OnServerError", OnServerErrorHandler); //erro no servidor
            _hubConnection.ConnectionSlow += OnConnectionSlowHandler; //internet do celular/gateway comecou a oscilar
            _hubConnection.Error += OnConnectionErrorHandler; //internet caiu em algum momento/gateway desligado
            // OnConectado is raised from here, not after Start returns, so it also fires again
            // after an automatic reconnection.
            _hubConnection.StateChanged += OnStateChangedHandler; //quando atingiu um dos estados: nao conectado/conectando, conectado, recebendo (pingando, monitoramento de conexão), reconectando
            // Awaiting Start lets a failed handshake surface as an exception to the caller,
            // besides any Error event.
            await _hubConnection.Start(); //Conectar com hub toda vez que inicializar
        }

        /// <summary>
        /// Interrompe a conexão com o hub
        /// </summary>
        public void Desconectar()
        {
            // Dispose stops the connection; the proxy field is kept, so the Enviar and Receber
            // methods still find a non-null proxy afterwards.
            _hubConnection?.Dispose();
        }
        #endregion

        #region Inicialização do HUB

        /// <summary>
        /// Preenche os objetos para poder comunicar com o Hub do gateway.
        /// </summary>
        /// <param name="token"></param>
        /// <param name="banco"></param>
        /// <param name="idioma"></param>
        /// <param name="hub">Nome do hub no gateway que Tipo= 1 (equipamento) vai conectar</param>
        private void InicializarHub(string token, string banco, string idioma, string hub)
        {
            // This string is passed as the query string of the connection; values are inserted
            // without URL encoding, so a null banco or idioma becomes an empty value, as in
            // "BancoIdentificador=&Language=".
            string url =
                $"Bearer={token}" +
                $"&TipoCliente=1" +
                $"&BancoIdentificador={banco}" +
                $"&Language={idioma}";

            // CaminhoGateway must be set before connecting, since it becomes the base URL of the
            // connection.
            _hubConnection = new HubConnection(CaminhoGateway, url);
            _hubProxy = _hubConnection.CreateHubProxy(hub);
        }
        #endregion

        #region Métodos do relógio que estão no Gateway (ler relógio)

        /// <summary>
        /// Ler a data hora do equipamento. Necessario implmentar o evento OnAndamentoComunicacao
        /// </summary>
        /// <param name="equipamentoId"></param>
        public void EnviarDataHora(int equipamentoId)
        {
            // Invoke is not awaited, so the call returns at once and server failures show up only
            // through the events; calling any of these methods before ConectarAsync throws
            // NullReferenceException because the proxy is still null.
            _hubProxy.Invoke("EnviarDataHora", equipamentoId);
        }

        /// <summary>
        /// Ler o empregador do equipamento. Necessario implmentar o evento OnAndamentoComunicacao
        /// </summary>
        /// <param name="equipamentoId"></param>
        public void EnviarEmpregador(int equipamentoId)
        {
            _hubProxy.Invoke("EnviarEmpregador", equipamentoId);
        }

        /// <summary>
        /// Envia a lista de pessoas de acordo com as configurações
        /// </summary>
        /// <param name="equipamentoId"></param>
        /// <param name="naoEnviarBloqueados"></param>
        /// <param name="biometriaDesmarcado"></param>
        public void EnviarListaPessoas(int equipamentoId, bool naoEnviarBloqueados = false, bool biometriaDesmarcado = false)
        {
            // Argument order must match the server method's parameters, since they are sent by
            // position.
            _hubProxy.Invoke("EnviarPessoas", equipamentoId, naoEnviarBloqueados, biometriaDesmarcado);
        }

        /// <summary>
        /// Recebe os registros do relógio para salvar no banco de dados. Envia sincronização de funcionários também.
        /// Necessario implmentar o evento OnAndamentoComunicacao para acompanhar a porcentagem-
        /// </summary>
        /// <param name="equipamentoId"></param>
        public void ReceberRegistros(int equipamentoId)
        {
            _hubProxy.Invoke("ReceberRegistros", equipamentoId);
        }

        /// <summary>
        /// Interromper alguma sequencia de imports/exports que esteja sendo feito
        /// </summary>
        /// <param name="equipamentoId"></param>
        public void CancelarComunicacao(int equipamentoId)
        {
            // The null-conditional lets a cancel before any connection do nothing instead of
            // throwing.
            _hubProxy?.Invoke("CancelarComunicacao", equipamentoId);
        }
        #endregion

        #region EventHandlers
        /// <summary>
        /// Gateway notifica de algum progresso da importação/exportação atual
        /// </summary>
        /// <param name="mensagem"></param>
        private void OnInformarAndamento(MensagemComunicacao mensagem)
        {
            OnAndamentoComunicacao?.Invoke(mensagem);
        }

        /// <summary>
        /// Handler de término de comunicação (gerado pelo servidor ao terminar importação/exportação)
        /// </summary>
        /// <param name="aviso"></param>
        private void OnComunicacaoConcluida(string aviso)
        {
            // A null or empty value means success; otherwise the text describes the error.
            OnTerminoComunicacao?.Invoke(aviso);
        }

        /// <summary>
        /// Mudança no estado da comunicação
        /// 
        /// Podendo ir para um dos estados: Connected, Connecting, Disconnected, Reconnecting
        /// 
        /// Utilizado aqui para disparar o evento de Conectado quando a comunicação de fato acontece
        /// </summary>
        private void OnStateChangedHandler(StateChange state)
        {
            // 0 - Conectando
            // 2 - Reconectando
            // 4 - Desconectado

            if (state.NewState == ConnectionState.Connected)
            {
                // Raised on the connection's own thread, so UI subscribers must marshal to their
                // thread themselves.
                OnConectado?.Invoke();
            }
        }

        /// <summary>
        /// A conexão caiu/hub não está rodando mais
        /// </summary>
        /// <param name="ex"></param>
        private void OnConnectionErrorHandler(Exception ex)
        {
            //SlowCallbackException é normal, já que o ping ocasionalmente faz o servidor notificar sobre o tempo de resposta lento, mas existindo comunicação (diferente de disparar o evento de erro)
            if (ex is SlowCallbackException)
            {
                // Slow callbacks are filtered here so that subscribers to OnConexaoErro hear only
                // real connection failures.
                return;
            }

            OnConexaoErro?.Invoke(ex);
        }

        /// <summary>
        /// A conexão do gateway está instavel
        /// </summary>
        private void OnConnectionSlowHandler()
        {
            // ConnectionSlow means keep-alives are late while the connection still exists, so it
            // is reported apart from errors.
            OnConexaoInstavel?.Invoke();
        }

        /// <summary>
        /// Possivel exceção no server hub (GalneliaServer que comunica com o equipamento)
        /// </summary>
        /// <param name="tipo">Tipo de exceção do servidor</param>
        /// <param name="erro"></param>
        private void OnServerErrorHandler(string tipo, string erro)
        {
            // The type argument is dropped; subscribers get only the message text.
            OnServerError?.Invoke(erro);
        }
        #endregion
    }
}
