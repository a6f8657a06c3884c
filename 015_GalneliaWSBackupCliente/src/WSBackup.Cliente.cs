using System;
using System.Collections.Generic;
using System.Net;
using System.IO;
using Newtonsoft.Json;

namespace Galnelia.WSBackup.Cliente
{
    public class WSBackupCliente
    {
        /// <summary>
        /// Cliente para interação com o serviço de Backups
        /// </summary>
        /// <param name="urlWebService">Url do WebService (sem a falta de / no final). Ex: http://localhost/</param>
        public WSBackupCliente(string urlWebService)
        {
            if (!urlWebService.EndsWith("/"))
                urlWebService += "/";

            m_urlWebService = urlWebService;

            PrepararWebClient();
        }

        /// <summary>
        /// Envia o arquivo para o serviço de Backups
        /// </summary>
        /// <remarks>
        /// As ações de arquivo existente e limite esgotado são feitas na rota de envio
        /// para evitar múltiplas chamadas na rota de consulta.
        /// </remarks>
        /// <param name="nome">Caminho e nome do arquivo que será enviado</param>
        /// <param name="acaoArquivoExistente">Ação na hora do recebimento caso o arquivo já exista</param>
        /// <param name="acaoLimiteEsgotado">Ação na hora do recebimento caso o limite do cliente seja excedido</param>
        public void EnviarArquivo(string nome, TipoAcaoArquivoExistente acaoArquivoExistente, TipoAcaoLimiteEsgotado acaoLimiteEsgotado)
        {
            var arquivo = new FileInfo(nome);            
            var espaco_disponivel = ConsultarEspacoDisponivel(arquivo.Name, acaoArquivoExistente, acaoLimiteEsgotado);
            var tamanho_arquivo = arquivo.Length;

            if (espaco_disponivel < tamanho_arquivo)
                throw new WSBackupException("Limite excedido", WSBackupException.WSBackupTipoException.LimiteExcedido);

            try
            {
                var urlRenomear = new Uri($"{m_urlWebService}File/{acaoArquivoExistente}/{acaoLimiteEsgotado}");

                m_webClient.UploadFileAsync(urlRenomear, "POST", nome);
            }
            catch (WebException ex)
            {
                throw TratarWebException(ex);
            }
        }

        /// <summary>
        /// Baixar o arquivo do servidor
        /// </summary>
        /// <param name="nome">Nome do arquivo</param>
        /// <param name="caminho">Caminho de onde será salvo</param>
        public void BaixarArquivo(string nome, string caminho)
        {
            BaixarArquivo(nome, caminho, m_urlWebService + "File/" + nome);
        }

        /// <summary>
        /// Baixar o arquivo do servidor
        /// </summary>
        /// <param name="nome">Nome do arquivo</param>
        /// <param name="caminho">Caminho de onde será salvo</param>
        /// <param name="url">Url completa do arquivo que será baixado</param>
        public void BaixarArquivo(string nome, string caminho, string url)
        {
            try
            {
                m_webClient.DownloadFileAsync(new Uri(url), Path.Combine(caminho, nome));
            }
            catch (WebException ex)
            {
                throw TratarWebException(ex);
            }
        }

        /// <summary>
        /// Excluir o arquivo do servidor
        /// </summary>
        /// <param name="nome">Nome do arquivo</param>
        public void ExcluirArquivo(string nome)
        {
            var url = m_urlWebService + "File/" + nome;

            FazerRequisicao(url, "DELETE");
        }

        /// <summary>
        /// Listar os arquivos do servidor
        /// </summary>
        /// <returns>Lista de dados de arquivo</returns>
        public List<WSBackupDadosArquivo> ListarArquivos()
        {
            var url = m_urlWebService + "File";
            var resposta = FazerRequisicao(url, "GET");

            return JsonHelper.FromJson<List<WSBackupDadosArquivo>>(resposta);
        }

        /// <summary>
        /// Verifica espaço atual utilizado no servidor
        /// </summary>
        /// <returns>Espaço utilizado em bytes</returns>
        public long VerificarTamanhoAtual()
        {
            var url = m_urlWebService + "File/ObterTamanhoAtual";
            var resposta = FazerRequisicao(url, "GET");
            return long.Parse(resposta);
        }

        /// <summary>
        /// Verifica espaço disponível no servidor para consultar se o arquivo pode ser salvo
        /// </summary>
        /// <param name="nomeArquivo">Nome do arquivo que será salvo</param>
        /// <param name="acaoArquivoExistente">Ação a ser executada caso o arquivo já exista no servidor</param>
        /// <param name="acaoLimiteEsgotado">Ação a ser executada caso o limite do cliente seja excedido</param>
        /// <returns>Pode retornar um valor negativo indicando que o limite foi estourado e se o arquivo permite o salvamento (apenas por substituição)</returns>
        private long ConsultarEspacoDisponivel(string nomeArquivo, TipoAcaoArquivoExistente acaoArquivoExistente, TipoAcaoLimiteEsgotado acaoLimiteEsgotado)
        {
            var url = m_urlWebService + $"File/ObterEspacoDisponivel/{nomeArquivo}/{acaoArquivoExistente}/{acaoLimiteEsgotado}";
            var resposta = FazerRequisicao(url, "GET");

            return long.Parse(resposta);
        }

        /// <summary>
        /// Cancela a operação atual
        /// </summary>
        public void Cancelar()
        {
            m_webClient.CancelAsync();
        }

        /// <summary>
        /// Envia uma requisição para o webservice
        /// </summary>
        /// <param name="url">Url da requisição</param>
        /// <param name="method">Método da requisição</param>
        /// <returns></returns>
        private string FazerRequisicao(string url, string method)
        {
            try
            {
                var request = (HttpWebRequest)WebRequest.Create(url);
                request.Headers.Add("x-cod", "CODIGO_PLACEHOLDER");
                request.Method = method;

                using (var httpResponse = (HttpWebResponse)request.GetResponse())
                {
                    using (var streamReader = new StreamReader(httpResponse.GetResponseStream()))
                    {
                        var resposta = streamReader.ReadToEnd();

                        return resposta;
                    }
                }
            }
            catch (WebException ex)
            {
                throw TratarWebException(ex);
            }
        }

        /// <summary>
        /// Extrair mensagem da resposta da exception 
        /// </summary>
        /// <param name="ex"></param>
        /// <returns></returns>
        private WSBackupException TratarWebException(WebException ex)
        {
            if (ex.Response == null)
                return new WSBackupException("Houve um erro ao conectar com o web service", ex);

            using (var errorResponse = (HttpWebResponse)ex.Response)
            {
                using (var stream = new StreamReader(errorResponse.GetResponseStream()))
                {
                    if (errorResponse.StatusCode == HttpStatusCode.BadRequest)
                        return new WSBackupException(stream.ReadToEnd(), ex);
                    else
                        return new WSBackupException($"{(int)errorResponse.StatusCode} - {errorResponse.StatusDescription}", ex);
                }
            }
        }

        /// <summary>
        /// Preenche headers e prepara eventos de progresso
        /// </summary>
        private void PrepararWebClient()
        {
            m_webClient = new WebClient();

            m_webClient.Headers.Set("X-cod", "CODIGO_PLACEHOLDER");

            m_webClient.UploadProgressChanged += (sender, e) =>
            {
                var progress = ((float)e.BytesSent / (float)e.TotalBytesToSend) * 100.0f;

                OnEnvioProgresso?.Invoke(this, new WSBackupProgressoEventArgs()
                {
                    Progresso = progress.ToString("0.00"),
                    TotalBytesProcessados = e.BytesSent,
                    TotalBytesArquivo = e.TotalBytesToSend
                });
            };

            m_webClient.UploadFileCompleted += (sender, e) =>
            {
                OnEnvioConcluido?.Invoke(this, new WSBackupConcluidoEventArgs()
                {
                    Cancelado = e.Cancelled,
                    Erro = e.Error
                });
            };

            m_webClient.DownloadProgressChanged += (sender, e) =>
            {
                var progress = ((float)e.BytesReceived / (float)e.TotalBytesToReceive) * 100.0f;

                OnRecebimentoProgresso?.Invoke(this, new WSBackupProgressoEventArgs()
                {
                    Progresso = progress.ToString("0.00"),
                    TotalBytesProcessados = e.BytesReceived,
                    TotalBytesArquivo = e.TotalBytesToReceive
                });
            };

            m_webClient.DownloadFileCompleted += (sender, e) =>
            {
                OnRecebimentoConcluido?.Invoke(this, new WSBackupConcluidoEventArgs()
                {
                    Cancelado = e.Cancelled,
                    Erro = e.Error
                });
            };
        }

        /// <summary>
        /// Evento que informa o percentual baixado de um arquivo
        /// </summary>
        public event EventHandler<WSBackupProgressoEventArgs> OnRecebimentoProgresso;

        /// <summary>
        /// Evento que informa o fim da operação de um arquivo
        /// </summary>
        public event EventHandler<WSBackupConcluidoEventArgs> OnRecebimentoConcluido;

        /// <summary>
        /// Evento que informa o percentual enviado de um arquivo
        /// </summary>
        public event EventHandler<WSBackupProgressoEventArgs> OnEnvioProgresso;

        /// <summary>
        /// Evento que informa o fim da operação de um arquivo
        /// </summary>
        public event EventHandler<WSBackupConcluidoEventArgs> OnEnvioConcluido;

        public enum TipoAcaoArquivoExistente
        {
            /// <summary>
            /// Caso já exista o arquivo com mesmo nome, será substituído
            /// </summary>
            Sobrescrever,

            /// <summary>
            /// Caso já exista o arquivo com mesmo nome, será renomeado
            /// </summary>
            Renomear
        }

        public enum TipoAcaoLimiteEsgotado
        {
            /// <summary>
            /// Caso o limite seja estourado, os arquivos mais antigos serão apagados
            /// </summary>
            ApagarArquivosAntigos,

            /// <summary>
            /// Caso o limite seja estourado, apenas irá gerar um erro na aplicação
            /// </summary>
            AvisarErro
        }

        private string m_urlWebService;

        private WebClient m_webClient;
    }
}
